Imports System.Data.OleDb
Imports vermoegensbilanz.Class_DBCmd
Imports vermoegensbilanz.DB_Index

Namespace DB
Partial Public Class Class_DB_aktualisieren

    ''' <summary>
    ''' Datenbank wird von Version 4 auf Version 5 aktualisiert
    ''' </summary>
    ''' <remarks>Methode aufrufen mit Class_DB_aktualisieren.DBAkt_4_5(oDB)<br/>
    '''          Wer zuerst die Methode: Class_DB_aktualisieren.DB_akt_and_start(oDB, bAnleger) aufruft<br/>
    '''          stellt sicher, dass die DB auf den aktuellsten Stand gebracht wird!</remarks>
    Private Sub DBAkt_4_5()
        Dim SQL As String
        Dim Trans As System.Data.OleDb.OleDbTransaction
        Dim exi As Exception

        ' oDB.Conn must be closed on entry, because opening an already open OleDbConnection
        ' throws. Every exit path below closes it again.
        oDB.Conn.Open()
        Trans = oDB.Conn.BeginTransaction

        ' The version row Daten.int_LfdNr=17 is updated inside this transaction. After a rollback
        ' the database stays at version 4, and all renames are undone together.
        Try
            ' Update
            SQL = "UPDATE Laender SET Land='- Lateinamerika u. Karibik' WHERE ISONum=3 "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "UPDATE Laender SET Land='Antarktis (Sonderstatus)' WHERE ISONum=10 "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "UPDATE Laender SET Land='Bosnien u. Herzegowina' WHERE ISONum=70 "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "UPDATE Laender SET Land='Kongo (ehem. Zaire)' WHERE ISONum=180 "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "UPDATE Laender SET Land='Korea (Nordkorea)' WHERE ISONum=408 "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "UPDATE Laender SET Land='Korea (Südkorea)' WHERE ISONum=410 "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "UPDATE Laender SET Land='Schweiz' WHERE ISONum=756 "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "UPDATE Laender SET Land='Syrien' WHERE ISONum=760 "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "UPDATE Laender SET Land='Mazedonien' WHERE ISONum=807 "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "UPDATE Laender SET Land='Großbritannien u. Nordirland' WHERE ISONum=826 "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "UPDATE Laender SET Land='USA' WHERE ISONum=840 "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "UPDATE Laender SET Land='Amerik. Jungferninseln' WHERE ISONum=850 "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "UPDATE Laender SET Land='Serbien u. Montenegro' WHERE ISONum=891 "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            ' The same list entry, lon_IdentNr 5, is renamed in both the Sicherheit and
            ' SicherheitAktien categories.
            SQL = "UPDATE Listen SET txt_Text='hohes Ausfallrisiko' WHERE txt_kategorie='Sicherheit' AND lon_IdentNr=5 "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "UPDATE Listen SET txt_Text='hohes Ausfallrisiko' WHERE txt_kategorie='SicherheitAktien' AND lon_IdentNr=5 "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            ' Datenbankversion um 1 erhöhen
            db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=5 WHERE int_LfdNr=17", oDB.Conn, Trans)
            ' Protokoll führen
            Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 4 auf Vers. 5 erfolgreich durchgeführt." & vbNewLine & _
                                               oDB.Get_DBPfadDatei)

            Trans.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        Catch exi
            ' Rollback happens before closing the connection, since the transaction is bound to
            ' this open connection.
            Trans.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Class_Fehler.Fehler(exi, "Fehler bei der Aktualisierung der Datenbank aufgetreten " & _
                                "DBAkt_4_5")
            Fehler = True
        End Try

    End Sub

    ''' <summary>
    ''' Es werden 3 neue Spalten in die Tabelle Personen aufgenommen.
    ''' Von Version 5 => auf Version 6
    ''' </summary>
    ''' <remarks>Methode aufrufen mit Class_DB_aktualisieren.DBakt_5_6(oDB)<br/>
    '''          Wer zuerst die Methode: Class_DB_aktualisieren.DB_akt_and_start(oDB, bAnleger) aufruft<br/>
    '''          stellt sicher, dass die DB auf den aktuellsten Stand gebracht wird!</remarks>
    Private Sub DBAkt_5_6()
        Dim Trans As System.Data.OleDb.OleDbTransaction
        Dim exi As Exception
        Dim SQL As String
        'ADOX-Objekt
        Dim cat As ADOX.Catalog
        Dim tbl As ADOX.Table
        Dim cn As Object

        oDB.Conn.Open()
        Trans = oDB.Conn.BeginTransaction

        Try
            SQL = " ALTER TABLE Personen ADD txt_telefon VARCHAR(50) "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = " ALTER TABLE Personen ADD txt_email VARCHAR(50) "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = " ALTER TABLE Personen ADD txt_sonstiges VARCHAR(255) "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)


            ' Widens Termine.txt_sText to 255 characters in the same transaction as the new
            ' Personen columns.
            db_ExecuteNonQuery("ALTER TABLE Termine ALTER COLUMN txt_sText varchar(255)", oDB.Conn, Trans)


            Trans.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        Catch exi
            Trans.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Class_Fehler.Fehler(exi, "Fehler bei der Aktualisierung der Datenbank aufgetreten - Class_DB_aktualisieren > DBakt_5_6 SQL")
            Fehler = True
            Exit Sub
        End Try

        ' This block runs after the commit and after oDB.Conn is closed, so the three new columns
        ' already exist when ADOX looks them up by name. It uses its own ADODB connection built
        ' from the same connection string.
        Try
            'Leere Zeichenfolgen in den neuen Feldern erlauben
            cat = New ADOX.Catalog
            cn = CreateObject("ADODB.Connection")
            cn.ConnectionString = oDB.Conn.ConnectionString
            cn.Open()
            cat.ActiveConnection = cn
            tbl = New ADOX.Table
            tbl = cat.Tables("Personen")
            tbl.Columns("txt_telefon").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tbl.Columns("txt_email").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tbl.Columns("txt_sonstiges").Properties("Jet OLEDB:Allow Zero Length").Value = True
            cn.Close()
            cn = Nothing
        Catch exi
            If cn IsNot Nothing AndAlso cn.State <> 0 Then cn.Close()
            ' A failure here only sets Fehler. The version still rises to 6, and the new columns
            ' then stay without the zero-length allowance.
            Fehler = True
            Class_Fehler.Fehler(exi, "Class_DB_aktualisieren > DBakt_5_6 ADOX")
        End Try


        ' Datenbankversion um 1 erhöhen (wird auch hochgeboten, wenn in dieser Method zwichendurch abgebrochen wurde
        db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=6 WHERE int_LfdNr=17", oDB.Conn)
        ' Protokoll führen
        Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 5 auf Vers. 6 erfolgreich durchgeführt." & vbNewLine & _
                                           oDB.Get_DBPfadDatei)

    End Sub

    ''' <summary>
    ''' Es wird eine neue Spalten in die Tabelle Vertragspartner aufgenommen.
    ''' Von Version 6 => auf Version 7
    ''' </summary>
    ''' <remarks>Methode aufrufen mit Class_DB_aktualisieren.DBakt_6_7(oDB)<br/>
    '''          Wer zuerst die Methode: Class_DB_aktualisieren.DB_akt_and_start(oDB, bAnleger) aufruft<br/>
    '''          stellt sicher, dass die DB auf den aktuellsten Stand gebracht wird!</remarks>
    Private Sub DBAkt_6_7()
        Dim Trans As System.Data.OleDb.OleDbTransaction
        Dim exi As Exception
        Dim SQL As String

        oDB.Conn.Open()
        Trans = oDB.Conn.BeginTransaction

        Try
            ' Adds a single BIT column. A failure rolls back, returns before the version update
            ' and leaves the database at version 6.
            SQL = " ALTER TABLE Vertragspartner ADD jn__jnVersich BIT "
            db_ExecuteNonQuery(SQL, oDB.Conn, Trans)

            Trans.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        Catch exi
            Trans.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Class_Fehler.Fehler(exi, "Fehler bei der Aktualisierung der Datenbank aufgetreten - Class_DB_aktualisieren > DBakt_6_7 SQL")
            Fehler = True
            Exit Sub
        End Try

        ' Datenbankversion um 1 erhöhen (wird auch hochgeboten, wenn in dieser Method zwichendurch abgebrochen wurde
        db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=7 WHERE int_LfdNr=17", oDB.Conn)
        ' Protokoll führen
        Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 6 auf Vers. 7 erfolgreich durchgeführt." & vbNewLine & _
                                           oDB.Get_DBPfadDatei)

    End Sub

    ''' <summary>
    ''' Es werden 9 neue Zeilen in die Tabelle Laender eingefügt
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    '''   09.01.2010  Erstellt
    ''' </history>
    Private Sub DBAkt_7_8()
        Dim Trans As System.Data.OleDb.OleDbTransaction
        Dim exi As Exception
        Dim SQL As String

        oDB.Conn.Open()
        Trans = oDB.Conn.BeginTransaction

        Try
            ' These rows are groups, not single countries, and are marked with Regionen=true.
            ' Their names start with '- ' like the renamed entry for ISONum 3.
            SQL = "INSERT INTO Laender (ISONum, Land, Regionen) VALUES (1,'- Welt',true)"
            Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, Trans)

            SQL = "INSERT INTO Laender (ISONum, Land, Regionen) VALUES (151,'- Osteuropa',true)"
            Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "INSERT INTO Laender (ISONum, Land, Regionen) VALUES (154,'- Nordeuropa',true)"
            Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "INSERT INTO Laender (ISONum, Land, Regionen) VALUES (39,'- Südeuropa',true)"
            Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "INSERT INTO Laender (ISONum, Land, Regionen) VALUES (155,'- Westeuropa',true)"
            Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, Trans)

            SQL = "INSERT INTO Laender (ISONum, Land, Regionen) VALUES (199,'- Am wenigsten entw. Länder',true)"
            Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "INSERT INTO Laender (ISONum, Land, Regionen) VALUES (432,'- Entwicklungsländer',true)"
            Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, Trans)
            SQL = "INSERT INTO Laender (ISONum, Land, Regionen) VALUES (145,'- Westasien, Naher Osten',true)"
            Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, Trans)

            'mit '~' kenntlich gemacht (daher ist istgroesser ISONUM 999 angesagt)
            'ACHTUNG: wird bij der Benutzereingabe abgefangen, da nicht als String im Datentyp vorhanden
            SQL = "INSERT INTO Laender (ISONum, Land, Regionen) VALUES (1101,'~ Schwellenländer',true)"
            Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, Trans)

            'Schwellenländer sind demnach alle Länder, bei denen 'Regionen'=False ist und 'ISONum' > 999

            Trans.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        Catch exi
            Trans.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Class_Fehler.Fehler(exi, "Fehler bei der Aktualisierung der Datenbank aufgetreten - Class_DB_aktualisieren > DBakt_7_8 SQL")
            Fehler = True
            Exit Sub
        End Try

        ' Datenbankversion um 1 erhöhen (wird auch hochgeboten, wenn in dieser Method zwichendurch abgebrochen wurde
        db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=8 WHERE int_LfdNr=17", oDB.Conn)
        ' Protokoll führen
        Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 7 auf Vers. 8 erfolgreich durchgeführt." & vbNewLine & _
                                           oDB.Get_DBPfadDatei)

    End Sub

    ''' <summary>
    ''' Verträge von Art: Kredit u.a. die das Vertragsende als Anschlussdatum haben
    ''' werden in der Datenbank geändert.
    ''' Zahlungen, die bei Vertragsende definitiv enden, ersetzen das '31.12.9999' als Enddatum
    ''' durch das Vertragsende. Alle anderen Zahlungen (Mieten, Einzahlungen, ...) laufen
    ''' länger als der Vertrag und sind somit unverändert. Das alte Verhalten ändert sich hierdurch nicht.
    ''' </summary>
    ''' <remarks>Ein Nebeneffekt ist, daß bei Wertpapieren sehr viele Zahlungen entstehen können, die
    ''' erst nach Import der Ergänzungsdaten kontrolliert werden können.</remarks>
    ''' <history>
    '''   09.01.2010  Erstellt
    '''   21.09.2010  Fehler bei der Ausführung umformuliert. Das Update selber funzt (auch in der DB kontrolliert)
    '''               Fehlermeldung sollte "Verlängerung von Verträgen von Art Kredit" o.ä. lauten. Dies ist nun erledigt.
    ''' </history>
    Private Sub DBAkt_8_9()

        Dim SQL As String
        Dim DT As Class_DBTabelle
        Dim dtRow As DataRow
        Dim dt_Vertragsende As Date
        Dim ret As Integer
        Dim exi As Exception

        ' Unlike the other steps, this one opens no transaction. The help page below is shown only
        ' when the outer Try finishes without an exception.
        oDB.Conn.Open()

        Try
            ' LON_ART selects the loan-type payment kinds. Each range is inclusive at both ends,
            ' so 199 to 199 matches 199 alone.
            SQL = " SELECT Vertrag.dat_Vertragsende, " & _
                  "        EinAus.ID, " & _
                  "        EinAus.DAT_AB, " & _
                  "        EinAus.DAT_BIS, " & _
                  "        EinAus.BYT_INTERVALLALLMON " & _
                  " FROM (EinAus INNER JOIN  Vertrag ON EinAus.ID__VERTRAG = Vertrag.ID) " & _
                  " WHERE (EinAus.LON_ART = 101) OR " & _
                  " (EinAus.LON_ART >= 175 And EinAus.LON_ART <= 178) Or " & _
                  " (EinAus.LON_ART >= 181 And EinAus.LON_ART <= 183) OR " & _
                  " (EinAus.LON_ART >= 186 And EinAus.LON_ART <= 187) Or " & _
                  " (EinAus.LON_ART >= 199 And EinAus.LON_ART <= 199) "
            DT = New Class_DBTabelle("EinAus", oDB.Conn)
            DT.DT_aus_DB_fuellen(SQL, False)

            For Each dtRow In DT.Get_DT.Rows
                ' An error on one row is swallowed so the remaining rows are still processed. The
                ' failed row simply keeps its old DAT_BIS.
                Try
                    If IsDBNull(dtRow("dat_bis")) Then GoTo naechsterDatensatz
                    ' Payments that already end on the contract end are left alone, so running
                    ' this step again does not move them.
                    If Not IsDBNull(dtRow("dat_Vertragsende")) AndAlso dtRow("dat_Bis") = dtRow("dat_Vertragsende") Then GoTo naechsterDatensatz
                    ' A payment whose start equals its end is a single payment and has no interval
                    ' to shorten.
                    If dtRow("dat_ab") = dtRow("dat_bis") Then GoTo naechsterDatensatz
                    ' Only series whose start and end fall on the same day of the month are
                    ' shortened. For example, 15.01 to 15.12 is processed, while 15.01 to 31.12 is
                    ' skipped.
                    If Not IsDBNull(dtRow("dat_ab")) AndAlso Not IsDBNull(dtRow("dat_bis")) Then If CDate(dtRow("dat_ab")).Day <> CDate(dtRow("dat_bis")).Day Then GoTo naechsterDatensatz

                    'vom Datum das Datum erzeugen, was bei Kopie/Verlänerung eine Zahlung auslösen würde
                    If Not IsDBNull(dtRow("dat_bis")) Then
                        ' Step one day back from DAT_BIS, then one payment interval forward.
                        ' Example: DAT_BIS 15.03.2012 with BYT_INTERVALLALLMON 3 gives 14.03.2012
                        ' and then 14.06.2012. AddMonths keeps the day inside the target month, so
                        ' 30.01 plus one month gives the end of February.
                        dt_Vertragsende = CDate(dtRow("dat_bis")).AddDays(-1)
                        If dt_Vertragsende <= Date.MaxValue.AddMonths(-CInt(dtRow("BYT_INTERVALLALLMON"))) Then
                            dt_Vertragsende = dt_Vertragsende.AddMonths(CInt(dtRow("BYT_INTERVALLALLMON")))
                        Else
                            dt_Vertragsende = Date.MaxValue.Date
                        End If

                        'Frist bei Vertragsende
                        If Not IsDBNull(dtRow("dat_Vertragsende")) AndAlso dt_Vertragsende > CDate(dtRow("dat_Vertragsende")) Then dt_Vertragsende = CDate(dtRow("dat_Vertragsende"))

                        'letzte Zahlung mit Vertragsende abgleichen
                        SQL = "UPDATE EinAus SET DAT_BIS=" & DatumInSQL(dt_Vertragsende) & " WHERE ID={Guid {" & dtRow("ID").ToString & "}}"
                        ' No transaction is used, so each row is saved on its own. If the loop
                        ' stops part way, the rows changed before that point stay changed.
                        ret = db_ExecuteNonQuery(SQL, oDB.Conn)

                    End If

                Catch exi
                    'nix, um eine Fehlermeldung zu übergehen
                End Try
naechsterDatensatz:
            Next

            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        Catch exi
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Class_Fehler.Fehler(exi, "Fehler bei der Aktualisierung der Datenbank aufgetreten - Class_DB_aktualisieren > DBakt_8_9 SQL")
            Fehler = True
            Exit Sub
        End Try

        ' Datenbankversion um 1 erhöhen (wird auch hochgeboten, wenn in dieser Method zwichendurch abgebrochen wurde
        db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=9 WHERE int_LfdNr=17", oDB.Conn)
        ' Protokoll führen
        Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 8 auf Vers. 9 erfolgreich durchgeführt." & vbNewLine & _
                                           oDB.Get_DBPfadDatei)
        ' Hilfe zur neuen Version anzeigen
        Help.ShowHelp(M_Prog.MainForm, M_Prog.HilfePfad, HelpNavigator.Topic, "neueversion.htm")

    End Sub

End Class
End Namespace
