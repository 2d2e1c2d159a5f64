' Four upgrade steps move the database from version 14 up to 18, one version per method, and each
' step stores its new number in lon_Zahl of the Daten row with int_LfdNr 17 once its work has
' succeeded. On failure a step reports through Class_Fehler.Fehler, sets the shared Fehler flag
' and exits before that version write, so the stored version stays at its old value. Steps 14→15
' and 15→16 first run their DDL in an OleDb transaction on oDB.Conn, commit and close it, and then
' open a separate late-bound ADODB connection for an ADOX Catalog. Steps 14→15 and 15→16 also set
' Headerdaten_Aller_WP_Neu_berechnen_und_Speichern_IST_Durchzufuehren so that the securities'
' header data are recalculated later.
Imports ADOX

Imports DBTabelle = vermoegensbilanz.Class_DBTabelle
Imports DBCmd = vermoegensbilanz.Class_DBCmd
Imports KursAkt = vermoegensbilanz.Class_KursAktualisierung

Imports System.Data.OleDb

Namespace DB
Partial Public Class Class_DB_aktualisieren


    
    ''' <summary>
    ''' Runs in three phases: a transaction adds two columns, two Daten rows and the table intern;
    ''' ADOX then relaxes mem_mText and the version becomes 15; after that, user rights are
    ''' rewritten and the first intern row is inserted.
    ''' </summary>
    Private Sub DBAkt_14_15()
        Dim strSQL As String
        Dim SQLTrans As System.Data.OleDb.OleDbTransaction
        Dim cat As Catalog
        Dim tab As ADOX.Table
        Dim objGuid As System.Guid
        Dim objRecordset As Object
        Dim oTab As Class_DBTabelle

        ' BeginTransaction needs an open connection, so the connection is opened here and closed
        ' again on both the commit and the rollback path.
        oDB.Conn.Open()
        SQLTrans = oDB.Conn.BeginTransaction
        Try
            'Neue Spalte Benutzer-> jn__jnChef
            strSQL = "ALTER TABLE Benutzer ADD jn__jnChef BIT"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, SQLTrans)
            'Neue Spalte Kunden--> Betreuer
            strSQL = "ALTER TABLE Kunden ADD id__idBetreuer GUID"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, SQLTrans)
            'neue Daten einfügen
            strSQL = "INSERT INTO Daten (int_lfdNr, txt_Text, lon_Zahl,  Bemerkung) " & _
                             "VALUES (30, '',0,'Internetprüfung ausschalten')"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, SQLTrans)
            'neue Daten einfügen
            strSQL = "INSERT INTO Daten (int_lfdNr, txt_Text, lon_Zahl,  Bemerkung) " & _
                            "VALUES (31, '',0,'Anzeige des Wertpapierwertes')"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, SQLTrans)
            'Neue Tabelle für Internes erstellen
            strSQL = " CREATE TABLE intern ( ID GUID PRIMARY KEY, int_lfdNr INT, mem_mText TEXT )"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, SQLTrans)

        Catch ex As Exception
            ' Rolling back leaves the version at 14, because the version update happens only in
            ' the second phase.
            SQLTrans.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten, Vers. 14 auf 15 (1)")
            Fehler = True
            Exit Sub
        End Try
        SQLTrans.Commit()
        If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 14 auf Vers. 15 (1) erfolgreich durchgeführt." & vbNewLine & oDB.Get_DBPfadDatei)

        '******************************************************
        'Mit ADOX die Indizes anpassen - Abfangen der nichteingegebenen Memofelder
        'Das kann so aber nur im Microsoft JET4.0 durchgeführt
        'werden, aber da wir mit dem Connector 4.0 auf die Datenbank
        'zugreifen, klappt das (Microsoft Jet and Replication Objects 2.7 Library)
        Try
            ' An ADOX Catalog works over a classic ADO connection, not the .NET OleDbConnection,
            ' so a COM ADODB.Connection is built from the same connection string.
            cat = New Catalog()
            objRecordset = CreateObject("ADODB.Connection")
            objRecordset.ConnectionString = oDB.Conn.ConnectionString
            objRecordset.Open()
            cat.ActiveConnection = objRecordset

            'Tabelle intern, Spalte mem_mText darf leer sein
            tab = New ADOX.Table
            tab = cat.Tables("intern")
            ' This needs the table intern created in the first phase; allowing zero length lets
            ' mem_mText store an empty string.
            tab.Columns("mem_mText").Properties("Jet OLEDB:Allow Zero Length").Value = True

            objRecordset.Close()
            objRecordset = Nothing

            'In tabelle Daten, Datenbankversion hochsetzen
            DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=15 WHERE int_LfdNr=17", oDB.Conn)
            Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 14 auf Vers. 15 (2) erfolgreich durchgeführt." & vbNewLine & oDB.Get_DBPfadDatei)

        Catch ex As Exception
            ' In ADO a State of 0 means closed, so only an opened connection is closed here.
            If objRecordset IsNot Nothing AndAlso objRecordset.State <> 0 Then objRecordset.Close()
            objRecordset = Nothing
            Class_Fehler.Fehler(ex, "Class_DB_aktualisieren > DBakt_14_15(2)")
            Fehler = True
            Exit Sub
        End Try

        'Rechte anpassen
        Try
            ' Each Benutzer row gets byt_Rechte from jn__Admin: False gives 1, True gives 2. Any
            ' exception in this block is swallowed, so if it occurs before Daten_Speichern_in_DB
            ' no row is saved, and the upgrade still counts as done.
            oTab = New Class_DBTabelle("Benutzer", oDB.Conn)
            oTab.DT_aus_DB_fuellen("", False)
            'Passwortverschlüsselung für Admin aufgehoben, deshalb die Einstellung bei den Rechten verändern.
            For Each row As DataRow In oTab.Get_DT.Rows
                If row("jn__Admin") = False Then
                    row("byt_Rechte") = 1
                Else
                    row("byt_Rechte") = 2
                End If
            Next
            oTab.Daten_Speichern_in_DB()
        Catch ex As Exception
        End Try

        'Ersten Eintrag in Tabelle intern anlegen
        objGuid = System.Guid.NewGuid
        ' Jet takes a GUID literal in curly braces, which is why the new ID is wrapped in { }.
        DBCmd.db_ExecuteNonQuery("INSERT INTO intern (ID, int_lfdNr, mem_mText) VALUES ({" & objGuid.ToString & "}, 1,' ')", oDB.Conn)

        'Wenn alles erledigt, muß die KursAktualisierung gestartet werden, die muß dann nach der Einstellung
        'der Personenstammdaten noch einmal durchgeführt werden.
        Headerdaten_Aller_WP_Neu_berechnen_und_Speichern_IST_Durchzufuehren = True

    End Sub
 

    ''' <summary>
    ''' Replaces the profit/loss related columns of DetailWertpapier: nine columns are added and
    ''' nine older ones dropped, all within one transaction, and then the version is raised to 16.
    ''' </summary>
    Private Sub DBAkt_15_16()
        Dim strSQL As String
        Dim SQLTrans As System.Data.OleDb.OleDbTransaction
        Dim cat As Catalog
        Dim objRecordset As Object

        oDB.Conn.Open()
        SQLTrans = oDB.Conn.BeginTransaction
        Try
            strSQL = "ALTER TABLE DetailWertpapier ADD wae_GV MONEY"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, SQLTrans)
            strSQL = "ALTER TABLE DetailWertpapier ADD dbl_GVp DOUBLE"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, SQLTrans)
            strSQL = "ALTER TABLE DetailWertpapier ADD wae_vsVerkSpesen MONEY"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, SQLTrans)
            strSQL = "ALTER TABLE DetailWertpapier ADD wae_maxSteuerabzug MONEY"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, SQLTrans)
            strSQL = "ALTER TABLE DetailWertpapier ADD wae_Stand_vS MONEY"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, SQLTrans)
            strSQL = "ALTER TABLE DetailWertpapier ADD wae_Stand_St MONEY"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, SQLTrans)
            strSQL = "ALTER TABLE DetailWertpapier ADD wae_Stand_vS_St MONEY"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, SQLTrans)
            strSQL = "ALTER TABLE DetailWertpapier ADD wae_std MONEY"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, SQLTrans)
            strSQL = "ALTER TABLE DetailWertpapier ADD wae_invest MONEY"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, SQLTrans)

            ' The drops run in the same transaction as the adds, so a failure in either group
            ' rolls back both.
            DBCmd.db_ExecuteNonQuery("ALTER TABLE DetailWertpapier DROP COLUMN wae_GewinnVerlust_oG", oDB.Conn, SQLTrans)
            DBCmd.db_ExecuteNonQuery("ALTER TABLE DetailWertpapier DROP COLUMN wae_GewinnVerlust_mSS", oDB.Conn, SQLTrans)
            DBCmd.db_ExecuteNonQuery("ALTER TABLE DetailWertpapier DROP COLUMN wae_Stand_oG", oDB.Conn, SQLTrans)
            DBCmd.db_ExecuteNonQuery("ALTER TABLE DetailWertpapier DROP COLUMN wae_Stand_mSS", oDB.Conn, SQLTrans)
            DBCmd.db_ExecuteNonQuery("ALTER TABLE DetailWertpapier DROP COLUMN dbl_GV_oG", oDB.Conn, SQLTrans)
            DBCmd.db_ExecuteNonQuery("ALTER TABLE DetailWertpapier DROP COLUMN dbl_GV", oDB.Conn, SQLTrans)
            DBCmd.db_ExecuteNonQuery("ALTER TABLE DetailWertpapier DROP COLUMN dbl_GV_mSS", oDB.Conn, SQLTrans)
            DBCmd.db_ExecuteNonQuery("ALTER TABLE DetailWertpapier DROP COLUMN wae_GVGesamt_oG", oDB.Conn, SQLTrans)
            DBCmd.db_ExecuteNonQuery("ALTER TABLE DetailWertpapier DROP COLUMN wae_GVGesamt_mSS", oDB.Conn, SQLTrans)

        Catch ex As Exception
            SQLTrans.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten, Vers. 15 auf 16 (1)")
            Fehler = True
            Exit Sub
        End Try
        SQLTrans.Commit()
        If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 15 auf Vers. 16 (1) erfolgreich durchgeführt." & vbNewLine & oDB.Get_DBPfadDatei)


        Try
            cat = New Catalog()
            objRecordset = CreateObject("ADODB.Connection")
            objRecordset.ConnectionString = oDB.Conn.ConnectionString
            objRecordset.Open()
            cat.ActiveConnection = objRecordset

            objRecordset.Close()
            objRecordset = Nothing

            'In tabelle Daten, Datenbankversion hochsetzen
            DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=16 WHERE int_LfdNr=17", oDB.Conn)
            Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 15 auf Vers. 16 (2) erfolgreich durchgeführt." & vbNewLine & oDB.Get_DBPfadDatei)

        Catch ex As Exception
            If objRecordset IsNot Nothing AndAlso objRecordset.State <> 0 Then objRecordset.Close()
            objRecordset = Nothing
            Class_Fehler.Fehler(ex, "Class_DB_aktualisieren > DBakt_15_16(2)")
            Fehler = True
            Exit Sub
        End Try
        '******************************************************

        'Wenn alles erledigt, muß die KursAktualisierung gestartet werden, die muß dann nach der Einstellung
        'der Personenstammdaten noch einmal durchgeführt werden.
        Dim oKurs As New KursAkt
        ' The header data of all securities are recalculated right away, and the flag below asks
        ' for another run later.
        oKurs.Headerdaten_Aller_Wertpapiere_Neu_berechnen_und_Speichern()
        oKurs = Nothing

        Headerdaten_Aller_WP_Neu_berechnen_und_Speichern_IST_Durchzufuehren = True
    End Sub

    ''' <summary>
    ''' Makes no schema change: two registry values are copied into application settings before the
    ''' version becomes 17. Each copy has its own empty Catch, so a failure in either one does not
    ''' stop the version update.
    ''' </summary>
    Private Sub DBAkt_16_17()
        Dim obj As Object
        Dim strSQL As String
        Dim strDBPfad As String

        Try
            'Datenbankpfad vorsichtshalber als Einstellung
            'für VB6 speichern
            Try
                ' The value is copied into My.Settings only when the registry read returns
                ' something.
                obj = Class_Registry.Aus_Registry_lesen(False, "DepotWinPosSave")
                If obj IsNot Nothing Then
                    My.Settings.DepotWinPosSave = obj.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                Dim oDatei As New Class_Datei
                obj = Class_Registry.Aus_Registry_lesen(True, "dbpath")
                ' The ini file goes into the parent of the current user's application data folder,
                ' not into that folder itself.
                Dim oDi As System.IO.DirectoryInfo = _
                                              New IO.DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
                ' A missing registry value writes an empty DBPfad and suppresses the message box
                ' below.
                strDBPfad = CStr(IIf(obj Is Nothing, "", CStr(obj)))
                oDatei.INIWrite(System.IO.Path.Combine(oDi.Parent.FullName, "vermoegensbilanz.ini"), _
                                                          "Pfade", "DBPfad", strDBPfad)
                oDatei = Nothing
                oDi = Nothing
                ' The warning appears only when a path was actually found and written.
                If strDBPfad <> "" Then
                    System.Windows.Forms.MessageBox.Show("Der Pfad zur Datenbank muss bei allen anderen Clients (soweit vorhanden) manuell neu gesetzt werden!", _
                                                                                "Wichtiger Hinweis", _
                                                                                System.Windows.Forms.MessageBoxButtons.OK, _
                                                                                System.Windows.Forms.MessageBoxIcon.Exclamation, _
                                                                                System.Windows.Forms.MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
            End Try

            ' This runs even if both registry copies failed, since their exceptions were already
            ' swallowed.
            strSQL = "UPDATE Daten SET lon_Zahl=17 WHERE int_LfdNr=17"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn)
            Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 16 auf Vers. 17 erfolgreich durchgeführt." & vbNewLine & oDB.Get_DBPfadDatei)

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_DB_aktualisieren > DBakt_16_17")
            Fehler = True
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Sets WK to false and the currency to EUR for the two Laender rows with ISONum 440 and 428,
    ''' then stores version 18.
    ''' </summary>
    Private Sub DBAkt_17_18()
        Dim strSQL As String

        Try
            ' No transaction is used here. If the second update or the version write fails, the
            ' earlier updates remain and the version stays 17; a repeated run writes the same
            ' values again with the same result.
            strSQL = "UPDATE [Laender] SET WK=false, WHRG='EUR' WHERE ISONum=440"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn)

            strSQL = "UPDATE [Laender] SET WK=false, WHRG='EUR' WHERE ISONum=428"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn)

            strSQL = "UPDATE Daten SET lon_Zahl=18 WHERE int_LfdNr=17"
            DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn)
            Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 17 auf Vers. 18 erfolgreich durchgeführt." & vbNewLine & oDB.Get_DBPfadDatei)

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_DB_aktualisieren > DBakt_17_18")
            Fehler = True
            Exit Sub
        End Try

    End Sub
    
End Class
End Namespace
