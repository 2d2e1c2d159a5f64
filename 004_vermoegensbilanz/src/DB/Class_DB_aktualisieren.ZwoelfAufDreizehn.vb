' Upgrades the application's Access/Jet database from schema version 12 to 13 in three stages that
' each open oDB.Conn, do their work and close it again. Stage 1 runs all DDL and data changes
' inside one OleDb transaction. Stage 2 commits its own transaction, and after it the stored
' version number is raised to 13. Stage 3 sets column properties through an ADOX catalog on a
' separate ADO connection. Any failing stage rolls back or closes, reports through Class_Fehler,
' sets Fehler and leaves the Sub, so later stages and the final Uebernahme_VermVerbZusSpeicherung
' call run only when every earlier stage succeeded.
Imports vermoegensbilanz.Class_DBCmd
Imports ADODB
Imports ADOX
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports ICSharpCode.SharpZipLib

Namespace DB
    Partial Public Class Class_DB_aktualisieren

        ''' <summary>
        ''' One-shot migration step; it assumes oDB.Conn is closed on entry, because it opens the
        ''' connection itself before each stage.
        ''' </summary>
        Private Sub DBAkt_12_13()

            oDB.Conn.Open()
            Dim strSQL As String
            ' Every Part 1 statement passes tra, so the new table, the added columns and all data
            ' changes are committed together or rolled back together.
            Dim tra As OleDbTransaction = oDB.Conn.BeginTransaction

            'Datenbank VermVera aktualisieren
            Try

                ' +++++++++++++++++ Teil 1: +++++++++++++++++++++++

                ' CREATE VermEntwicklung 
                strSQL = " CREATE TABLE VermEntwicklung ( ID GUID PRIMARY KEY, " & _
                         " ID__idKunde GUID, " & _
                         " dat_Datum DATETIME, " & _
                         " ID__idVV GUID, " & _
                         " txt_Beschreibung VARCHAR (50), " & _
                         " wae_Wert MONEY, " & _
                         " jn__VermFord BIT, " & _
                         " byt_bPers TINYINT, " & _
                         "wae_Wert1 MONEY, " & _
                         " wae_Wert2 MONEY, " & _
                         " byt_bKategorie TINYINT, " & _
                         "txt_Kategorie VARCHAR(50), " & _
                         "lon_Art INT " & _
                         " )"
                ' Jet raises an error if VermEntwicklung already exists, which sends control to
                ' the Catch and undoes all of Part 1.
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)

                ' Anpassung Zweck mit Kategorie="Anlagezweck"
                strSQL = "UPDATE Listen SET txt_text='Zwecksparen',byt_Nr=3 WHERE lon_identNr=3 AND txt_kategorie='Anlagezweck'"
                ' Anlagezweck entries are addressed by lon_identNr; for 3, 4 and 5 the display
                ' number byt_Nr is set equal to that identNr, and for identNr 1 only the text
                ' changes.
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "UPDATE Listen SET txt_text='Altersvorsorge',byt_Nr=4 WHERE lon_identNr=4 AND txt_kategorie='Anlagezweck'"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "UPDATE Listen SET txt_text='Vermögen',byt_Nr=5 WHERE lon_identNr=5 AND txt_kategorie='Anlagezweck'"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "DELETE FROM Listen WHERE lon_identNr=9 AND txt_kategorie='Anlagezweck'"
                ' Removes the Anlagezweck entry with lon_identNr 9, matching the reset of
                ' byt_Verwendung 9 in VermVerb further down.
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "UPDATE Listen SET txt_text='Zahlungsverkehr' WHERE txt_kategorie='Anlagezweck' AND lon_identNr=1"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)

                'neue Kategorie mit Beteiligung anlegen Tabelle Listenkategorie (in DB-Initialisierung)
                strSQL = "INSERT INTO Listenkategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr,lon_VNr) VALUES (11000, 'vermoegen','Beteiligungen', 8, NULL, '',8, NULL)"
                ' Adds one Listenkategorie row under lon_KatNr 11000 with byt_Nr 8 and lon_identNr
                ' 8; byt_Dialog and lon_VNr stay NULL.
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)

                'neue Listeneinträge für Termine Liste mit Kategorie ="Termin Ereignis" und "Termin Aktion" (in DB-Initialisierung)
                strSQL = "INSERT INTO Liste (txt_Kategorie, txt_Text, txt_K1, txt_K2, int_Zahl) VALUES ('Termin Ereignis','Termin autom.', NULL, NULL, 0)"
                ' These ten inserts go into table Liste, not Listen: six rows under 'Termin
                ' Ereignis' and four under 'Termin Aktion', all with int_Zahl 0. No existence
                ' check is made, so each run adds the rows again.
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "INSERT INTO Liste (txt_Kategorie, txt_Text, txt_K1, txt_K2, int_Zahl) VALUES ('Termin Ereignis','Termin manuell', NULL, NULL, 0)"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "INSERT INTO Liste (txt_Kategorie, txt_Text, txt_K1, txt_K2, int_Zahl) VALUES ('Termin Ereignis','regelm. Betreuung', NULL, NULL, 0)"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "INSERT INTO Liste (txt_Kategorie, txt_Text, txt_K1, txt_K2, int_Zahl) VALUES ('Termin Ereignis','regelm. Abrechnung', NULL, NULL, 0)"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "INSERT INTO Liste (txt_Kategorie, txt_Text, txt_K1, txt_K2, int_Zahl) VALUES ('Termin Ereignis','Geburtstag', NULL, NULL, 0)"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "INSERT INTO Liste (txt_Kategorie, txt_Text, txt_K1, txt_K2, int_Zahl) VALUES ('Termin Ereignis','Notiz', NULL, NULL, 0)"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "INSERT INTO Liste (txt_Kategorie, txt_Text, txt_K1, txt_K2, int_Zahl) VALUES ('Termin Aktion','Aufgabe intern', NULL, NULL, 0)"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "INSERT INTO Liste (txt_Kategorie, txt_Text, txt_K1, txt_K2, int_Zahl) VALUES ('Termin Aktion','Beratungsgespräch', NULL, NULL, 0)"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "INSERT INTO Liste (txt_Kategorie, txt_Text, txt_K1, txt_K2, int_Zahl) VALUES ('Termin Aktion','Honorarabrechnung', NULL, NULL, 0)"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "INSERT INTO Liste (txt_Kategorie, txt_Text, txt_K1, txt_K2, int_Zahl) VALUES ('Termin Aktion','Rücksprache mit Kunden', NULL, NULL, 0)"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)

                'neue FeldER für Verwendungszweck
                ' wegen ADonet kein drag&drop- Serverexplorer wählen !!! 12.08.08 überprüft
                strSQL = "ALTER TABLE VermVerb ADD dat_Verw_ZielDatum DATETIME"
                ' Six new VermVerb columns; Part 3 later allows zero-length strings in mem_Memo.
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "ALTER TABLE VermVerb ADD wae_Verw_ZielBetrag MONEY"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "ALTER TABLE VermVerb ADD mem_Memo TEXT"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "ALTER TABLE VermVerb ADD dbl_Zinssatz DOUBLE"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "ALTER TABLE VermVerb ADD wae_Rate Money"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "ALTER TABLE VermVerb ADD byt_Intervall TINYINT"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)

                'Neue nummern bei den Verwendungszwecken in der Tabelle Vermverb (alt 5 auf neu 3, alt 3 auf neu 4
                'vermeiden Doppelbelegung der Eindeutigkeit halber erst in temporären Satz!!
                strSQL = "UPDATE VermVerb SET byt_Verwendung=8 WHERE byt_Verwendung=3"
                ' Net effect of these four updates, traced per row: 3 becomes 8 and then 5, 4
                ' becomes 3, 5 becomes 4. Value 8 must be unused beforehand, because any existing
                ' 8 would also end up as 5.
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "UPDATE VermVerb SET byt_Verwendung=3 WHERE byt_Verwendung=4"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "UPDATE VermVerb SET byt_Verwendung=4 WHERE byt_Verwendung=5"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "UPDATE VermVerb SET byt_Verwendung=5 WHERE byt_Verwendung=8"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                'Verwendungszweck zurücksetzen auf nicht belegt, wenn bisher Zweck=Vermögenstracking + Entwicklungshistorie in separames Programm verlegt und nicht mehr als Verw.zweck erforderlich,
                strSQL = "UPDATE VermVerb SET byt_Verwendung=0,txt_VerwendungText='' WHERE byt_Verwendung=9"
                ' Runs after the remap, which only touches 3, 4, 5 and 8, so rows with 9 reach
                ' this statement unchanged; they get 0 and an empty txt_VerwendungText.
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)

                'Rendite bei Lebensversicherung auf NULL setzen!
                strSQL = "UPDATE VermVerb SET dbl_Rendite=NULL, dbl_RenditeAktuell=NULL WHERE lon_Art=201000000"
                ' Clears both yield fields only for rows whose lon_Art is exactly 201000000; other
                ' rows keep their values.
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)

                'DelteListentext "SicherheitAktien"
                strSQL = "DELETE * FROM Listen WHERE txt_kategorie='SicherheitAktien'"
                ' Jet accepts the Access-specific DELETE * form; it removes every Listen row of
                ' that category.
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)

                'Adressdaten in Tabelle Daten nur übertragen, wenn Lizenz auch schon aktiviert wurde!! sonst falsche Daten!!!
                'User-Info aus sevLock holen! und in Tabelle Daten übernehmen
                If Lizenz.sevLock_IsRegistered <> 0 Then
                    ' Builds one txt_Text value from name, postal code, other info and company,
                    ' joined by '|'. Each part has quotes doubled for the SQL literal, so O'Neil
                    ' becomes O''Neil. The name is cut to 36 characters before doubling, so the
                    ' stored name may come out longer. lon_Zahl receives the whole OLE Automation
                    ' day number of the fixed date in the code, and Bemerkung the same date in
                    ' sortable "s" format.
                    strSQL = "INSERT INTO Daten (int_lfdNr, txt_Text, lon_Zahl, " & _
                             " Bemerkung) VALUES (41,'" & Left(Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserName), 36).Replace("'", "''") & "|" & _
                             Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserPostalcode).Replace("'", "''") & "|" & _
                             Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserOtherInfo).Replace("'", "''") & "|" & _
                             Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserCompany).Replace("'", "''") & "'," & _
                             CInt(Fix(New Date(2000, 1, 1).Date.ToOADate)).ToString & ",'" & New Date(2000, 1, 1).ToString("s") & _
                             "')"
                    Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                End If

                'neue Felder in Termine Tabelle anlegen, um bei Auswertungen bessere Informationen zu erhalten:
                strSQL = "ALTER TABLE Termine ADD txt_Anlass varchar(30)"
                ' Two short text columns and one memo column; Part 3 sets Allow Zero Length on all
                ' three.
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "ALTER TABLE Termine ADD txt_Aktion varchar(30)"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)
                strSQL = "ALTER TABLE Termine ADD mem_Memo TEXT"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)

                'Bei bestehenden Daten die Personenzuordnung übernehmen
                strSQL = "UPDATE Termine, Vertrag SET Termine.byt_PersNr = Vertrag.byt_Vertragseigner WHERE Termine.ID__idVertrag = Vertrag.ID"
                ' Jet's multi-table UPDATE syntax, which works like an inner join: Termine rows
                ' whose ID__idVertrag matches no Vertrag row keep their byt_PersNr.
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)

                'nach dem jeweiligen Teil eintragen in Daten!!   
                strSQL = "INSERT INTO Daten (int_lfdNr, txt_Text, lon_Zahl,  Bemerkung) VALUES (19, '',14,'Termine')"
                ' Writes Daten row int_lfdNr 19 with lon_Zahl 14 and Bemerkung 'Termine' inside
                ' the same transaction, so it exists only if all of Part 1 commits.
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)

                'bisherige gelöschte Verträge auf erledigt=True setzen in Termine 
                strSQL = "UPDATE Termine, Vertrag SET Termine.jn__erledigt=True WHERE Termine.ID__idVertrag=Vertrag.ID AND Vertrag.jn__geloescht=True"
                ' Uses the same join; only Termine of Vertrag rows with jn__geloescht=True are
                ' marked done, and others keep their jn__erledigt value.
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)

                'Feld löschen nicht mehr erforderlich
                Class_DBCmd.db_ExecuteNonQuery("ALTER TABLE Termine DROP COLUMN txt_vwzweck", oDB.Conn, tra)

                'Fehlerkorrektur Inkonsistenz leere Dialogseite bei Sammelkontoversp+Fondsparen         
                strSQL = "UPDATE VermVerb SET byt_DialogSeite=2 WHERE lon_Art=702010001"
                ' Sets byt_DialogSeite to 2 for every VermVerb row with lon_Art 702010001,
                ' whatever value it had before.
                Class_DBCmd.db_ExecuteNonQuery(strSQL, oDB.Conn, tra)

                '+++++++++++++++++++++++++Ende Teil 1 +++++++++++++++++++++++++++++++++

            Catch exp As Exception
                ' Rollback undoes every Part 1 statement executed so far; Exit Sub then keeps Part
                ' 2, the version update and Part 3 from running.
                tra.Rollback()
                If oDB.Conn.State <> ConnectionState.Closed Then
                    oDB.Conn.Close()
                End If
                Call Class_Fehler.Fehler(exp, "Fehler bei der Aktualisierung der Datenbank aufgetreten, Vers. 12 auf 13 (1)")
                ' Fehler is a class member that the calling code can inspect after this Sub
                ' returns.
                Fehler = True
                Exit Sub
            End Try
            ' Reached only when no statement in Part 1 threw.
            tra.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
            ' Logs success along with the database file path from oDB.Get_DBPfadDatei.
            Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 12 auf Vers. 13 Teil 1 erfolgreich durchgeführt." & vbNewLine & oDB.Get_DBPfadDatei)

            oDB.Conn.Open()
            ' A fresh transaction is needed because the Part 1 transaction ended with its commit
            ' and the connection was closed.
            tra = oDB.Conn.BeginTransaction

            Try                '++++++++++++++++++++ Teil 2 +++++++++++++++++++++++

                'Übertragung der alten Wertentwicklung der Vermögensanlagen(alter 4.Tab) in das Vermögenstracking-prg!! hier nicht vorhanden

                '++++++++++++++++++++ Ende Teil 2 +++++++++++++++++++++++

            Catch exp As Exception
                tra.Rollback()
                If oDB.Conn.State <> ConnectionState.Closed Then
                    oDB.Conn.Close()
                End If
                ' Same failure handling as Part 1: roll back, close, report with the stage number
                ' (2) in the message, set Fehler and leave.
                Call Class_Fehler.Fehler(exp, "Fehler bei der Aktualisierung der Datenbank aufgetreten, Vers. 12 auf 13 (2)")
                Fehler = True
                Exit Sub
            End Try
            tra.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
            'Version eintragen Teil 2!! Diese Prozedur ist einmalig, deshalb Versionshochsetzung in der Prozedur aufnehmen.
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=13 WHERE int_LfdNr=17", oDB.Conn)
            Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 12 auf Vers. 13 Teil 2 erfolgreich durchgeführt." & vbNewLine & oDB.Get_DBPfadDatei)

            ' Part 3 still opens and commits an OleDb transaction, but the property changes below
            ' go through the separate ADO connection and are not part of tra.
            oDB.Conn.Open()
            tra = oDB.Conn.BeginTransaction
            Try                   '++++++++++++++++++++++++++++ Teil 3: ADOX +++++++++++++++++++++++++++++++++

                ' ADOX needs an ADODB connection, so one is created by late binding with the same
                ' connection string as oDB.Conn.
                Dim cat As New ADOX.Catalog
                Dim objADOConnection As Object

                ' Datenbank öffnen
                objADOConnection = CreateObject("ADODB.Connection")
                objADOConnection.ConnectionString = oDB.Conn.ConnectionString
                objADOConnection.Open()
                cat.ActiveConnection = objADOConnection

                '-------------------------------------------------------------------------------------------------------
                Dim objADOTableKneu As New ADOX.Table
                ' Table and column lookups go by name and throw if absent; this depends on Part 1
                ' having committed the table and columns.
                objADOTableKneu = cat.Tables("VermEntwicklung")
                'Eigenschaft hinzufügen Zeilenlänge=0
                objADOTableKneu.Columns("txt_Beschreibung").Properties("Jet OLEDB:Allow Zero Length").Value = True
                objADOTableKneu.Columns("txt_Kategorie").Properties("Jet OLEDB:Allow Zero Length").Value = True

                '-------------------------------------------------------------------------------------------------------
                Dim objADOTableVverb As New ADOX.Table
                objADOTableVverb = cat.Tables("VermVerb")
                'Eigenschaft hinzufügen Zeilenlänge=0
                objADOTableVverb.Columns("mem_Memo").Properties("Jet OLEDB:Allow Zero Length").Value = True

                '-------------------------------------------------------------------------------------------------------
                Dim objADOTableTermine As New ADOX.Table
                objADOTableTermine = cat.Tables("Termine")
                ' The three Termine columns added in Part 1 get the same zero-length permission.
                objADOTableTermine.Columns("mem_Memo").Properties("Jet OLEDB:Allow Zero Length").Value = True
                objADOTableTermine.Columns("txt_Anlass").Properties("Jet OLEDB:Allow Zero Length").Value = True
                objADOTableTermine.Columns("txt_Aktion").Properties("Jet OLEDB:Allow Zero Length").Value = True

                '-------------------------------------------------------------------------------------------------------
                ' Datenbank schließen
                objADOConnection.Close()
                ' Releasing the ADO connection reference before the OleDb commit below.
                objADOConnection = Nothing

                ' Logged inside the Try, so this entry is written only if every property
                ' assignment succeeded.
                Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 12 auf Vers. 13 Teil 3 ADOX erfolgreich durchgeführt." & vbNewLine & oDB.Get_DBPfadDatei)

                '+++++++++++++++++++++++++++Ende Teil 3 ADOX+++++++++++++++++++++++++++++++++++++++++

            Catch exp As Exception
                ' No Rollback call here; the connection is closed, the error reported with stage
                ' number (3), Fehler set, and the Sub left before
                ' Uebernahme_VermVerbZusSpeicherung.
                If oDB.Conn.State <> ConnectionState.Closed Then
                    oDB.Conn.Close()
                End If
                Call Class_Fehler.Fehler(exp, "Fehler bei der Aktualisierung der Datenbank aufgetreten, Vers. 12 auf 13 (3)")
                Fehler = True
                Exit Sub
            End Try
            tra.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

            ' Called only after all three parts have completed without an exception.
            Call Uebernahme_VermVerbZusSpeicherung()

        End Sub

    End Class

End Namespace
