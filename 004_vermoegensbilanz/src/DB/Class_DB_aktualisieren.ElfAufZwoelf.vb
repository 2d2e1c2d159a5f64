' Upgrades an Access/Jet database from version 11 to version 12. It changes the schema and fixes
' data in a fixed order. DBAkt_11_12 first runs SQL inside one OleDb transaction: it creates the
' Benutzereinstellungen table if it is missing, resets VermVerb field values, adds Daten row 71
' and adds a WP column. It then uses ADOX to allow empty strings in the new table and sets Daten
' row 17 to 12. Only after both steps succeed does it call four helpers. Each helper reads rows
' into memory first, then writes them in its own transaction on the shared oDB.Conn, which every
' step opens and closes itself.
Option Strict Off
Option Explicit On 
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb
Imports System.Drawing
Imports ADOX
Namespace DB
Partial Public Class Class_DB_aktualisieren

#Region "DB Aktualisieren von Version 11 auf Version 12"
    ''' <summary>
    ''' A failure in either schema step sets Fehler and returns before the version row is written
    ''' and before any helper runs. The helpers depend on the WP column added here, so they must
    ''' stay after this step.
    ''' </summary>
    Private Sub DBAkt_11_12()

        ''### 1 ########################################################################################################################
        oDB.Conn.Open()
        Dim SQL As String
        ' Every SQL statement in step one runs in this transaction, so a single failure rolls back
        ' the whole step.
        Dim trans As OleDbTransaction = oDB.Conn.BeginTransaction
        Try
            ''Tabellen vorhanden?   ****************************************************************
            Dim dtTable As DataTable = Nothing
            Dim rowTable As DataRow
            Dim Existiert As Boolean = False
            ' Checks for the table through the schema listing and compares names in lowercase, so
            ' a table named with different case still counts as present.
            dtTable = oDB.Conn.GetSchema("Tables")
            For Each rowTable In dtTable.Rows
                If rowTable.Item("TABLE_NAME").ToString.ToLower = "benutzereinstellungen" Then
                    Existiert = True
                    Exit For
                End If
            Next
            ' Creating the table only when it is missing lets the upgrade run again without
            ' failing on an existing table.
            If Not Existiert Then
                ''  Erzeugen der Tabellen    ****************************************************************
                SQL = " CREATE TABLE Benutzereinstellungen ( ID GUID PRIMARY KEY, " & _
                        " ID__idBenutzer GUID, " & _
                        " txt_Art VARCHAR (50), " & _
                        " txt_Bezeichnung VARCHAR (50), " & _
                        " txt_Einstellung VARCHAR (50) " & _
                        " )"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, trans)
            End If     ''''Benutzereinstellungen 
            ''Groesse der Felder für AA ändern   ****************************************************************
            SQL = "UPDATE VermVerb SET byt_bA1=58, byt_bA2=12, byt_bA3=2, byt_bA4=28, " & _
                   "int_iA1=1102, int_iA2=1109, int_iA3=2202, int_iA4=2209 WHERE lon_Art>=104000000 AND lon_Art<=104999999"
            ' Only VermVerb rows with lon_Art from 104000000 to 104999999 inclusive are affected;
            ' for example 104000123 matches and 105000000 does not.
            Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, trans)
            ''Daten Einträge   ****************************************************************
            If Class_DBCmd.DB_Scalar("SELECT Count(*) FROM Daten WHERE int_lfdNr=71", oDB.Conn, trans) = 0 Then
                SQL = "INSERT INTO Daten (int_lfdNr, lon_Zahl, txt_Text, Bemerkung) VALUES (71,-1,'','Prof Fa Einstg Logo autosize')"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, trans)

            End If
            ''--- WP  ----------------------------------------------------------------------------------------------------------------
            ''WP.jn__jnThesaurierend  ****************************************************************
            Dim existiert1 As Boolean = False
            ' In the OleDb Columns schema, restriction index 2 is TABLE_NAME. The other entries
            ' stay Nothing, so only the table name is filtered.
            Dim Restriction1(3) As String
            Restriction1(2) = "WP"
            dtTable.Clear()
            dtTable = oDB.Conn.GetSchema("Columns", Restriction1)
            Dim rowTable1 As DataRow
            For Each rowTable1 In dtTable.Rows
                If rowTable1.Item("COLUMN_NAME").ToString.ToLower = "jn__jnthesaurierend" Then
                    existiert1 = True
                    Exit For
                End If
            Next
            If Not existiert1 Then
                ' Adds the BIT column only when the schema listing lacks it, which keeps the step
                ' repeatable.
                Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE WP ADD jn__jnThesaurierend BIT ", oDB.Conn, trans)
            End If


            ' Commits before closing, because the ADOX step below opens its own ADO connection to
            ' the same file.
            trans.Commit()
            If oDB.Conn.State <> System.Data.ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

        Catch ex As Exception
            trans.Rollback()
            If oDB.Conn.State <> System.Data.ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
            Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten - Class_DB_aktualisieren > DBakt_11_12 SQL (1)")
            ' Setting Fehler and leaving here skips the ADOX step, the row 17 update and all
            ' helpers.
            Fehler = True
            Exit Sub
        End Try
        ''### 2 #### Hier die Datenbankaktion über ADO (kein SQL) ###############################################################################################
        Dim CN As Object = Nothing
        Try
            Dim Catalog As New ADOX.Catalog
            ' ADOX needs an ADO connection rather than an OleDbConnection, so one is created
            ' late-bound from the same connection string.
            CN = CreateObject("ADODB.Connection")
            CN.ConnectionString = oDB.Conn.ConnectionString
            CN.Open()
            Catalog.ActiveConnection = CN

            Dim Tabelle As New ADOX.Table
            Tabelle = Catalog.Tables("Benutzereinstellungen")

            With Tabelle
                ' The Jet property "Allow Zero Length" lets these three text columns store empty
                ' strings rather than rejecting them.
                .Columns("txt_Art").Properties("Jet OLEDB:Allow Zero Length").Value = True
                .Columns("txt_Bezeichnung").Properties("Jet OLEDB:Allow Zero Length").Value = True
                .Columns("txt_Einstellung").Properties("Jet OLEDB:Allow Zero Length").Value = True
            End With

            CN.Close()
            CN = Nothing

            ' Runs only after the ADOX changes succeed, so row 17 shows 12 only when both schema
            ' steps have completed; this update is outside any transaction.
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=12 WHERE int_LfdNr=17", oDB.Conn)
            Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 11 auf Vers. 12 erfolgreich durchgeführt." & vbNewLine & oDB.Get_DBPfadDatei)
        Catch ex As Exception
            ' An ADO State of 0 means closed, so only an open connection is closed here.
            If CN IsNot Nothing AndAlso CN.State <> 0 Then
                CN.Close()
            End If
            Class_Fehler.Fehler(ex, "Class_DB_aktualisieren > DBakt_11_12(2)")
            Fehler = True
            Exit Sub
        End Try

        ' Each helper catches its own errors and sets Fehler. A failing helper does not stop the
        ' ones after it.
        Uebernahme_InfoThesaurierend()
        Uebernahme_Quellensteuer_Anleihen_inWP()

        LoeschenVerlorenerDetailWertpapierDS()
        LoeschenVerlorenerEinAusEinzeln()

    End Sub

    ''' <summary>
    ''' Copies EinAus.jn__thesaurierend into the new WP.jn__jnThesaurierend for every WP with
    ''' lon_WPArt1 = 2, found through VermVerb and Vertrag. If one WP has several EinAus rows, each
    ''' row updates it in turn and the last row read wins.
    ''' </summary>
    Private Sub Uebernahme_InfoThesaurierend()

        Dim DB_Tabelle1 As New Class_DBTabelle("EinAus", oDB.Conn)
        Dim SQL As String = "SELECT EinAus.jn__thesaurierend, WP.ID " & _
                            " FROM  (((VermVerb INNER JOIN  Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " & _
                            " EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) INNER JOIN " & _
                            " WP ON VermVerb.ID__idWP = WP.ID) " & _
                            " WHERE WP.lon_WPArt1 = 2"
        ' The rows are loaded into memory first, so the update loop below works from this snapshot
        ' rather than an open reader.
        DB_Tabelle1.DT_aus_DB_fuellen(SQL, False)

        oDB.Conn.Open()
        Dim trans As OleDbTransaction = oDB.Conn.BeginTransaction
        Try
            ' OleDb ignores parameter names and binds parameters by position. The Add calls below
            ' must follow the order of the placeholders in the SQL.
            SQL = " UPDATE WP SET jn__jnThesaurierend = @jn__jnThesaurierend WHERE ID=@ID "
            For Each R As DataRow In DB_Tabelle1.Get_DT.Rows
                ' A new command is built per row. It must have the transaction assigned, because
                ' OleDb rejects commands on a connection with a pending transaction otherwise.
                Dim Cmd As New OleDb.OleDbCommand(SQL, oDB.Conn)
                Cmd.Transaction = trans

                With Cmd.Parameters
                    .Add("@jn__jnThesaurierend", OleDbType.Boolean).Value = R.Item("jn__thesaurierend")
                    .Add("@ID", OleDbType.Guid).Value = R.Item("ID")
                End With

                Dim int As Integer = Cmd.ExecuteNonQuery()
            Next
            ' A single commit after the loop means that if any update fails, none of the updates
            ' are applied.
            trans.Commit()
            If oDB.Conn.State <> System.Data.ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

        Catch ex As Exception
            trans.Rollback()
            If oDB.Conn.State <> System.Data.ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
            Class_Fehler.Fehler(ex, "Fehler bei der Datenübernahme aufgetreten - jn__thesaurierend ")
            Fehler = True
        End Try
    End Sub

    ''' <summary>
    ''' Copies dbl_Quellensteuersatz from DetailWertpapier to WP for every WP with lon_WPArt1 = 3,
    ''' linked through Vertrag.ID__Vertragsdetails and VermVerb. As above, when several rows point
    ''' to the same WP, the last one read wins.
    ''' </summary>
    Private Sub Uebernahme_Quellensteuer_Anleihen_inWP()

        Dim DB_Tabelle1 As New Class_DBTabelle("WP", oDB.Conn)
        Dim SQL As String = "SELECT  WP.dbl_Quellensteuersatz AS QStPZiel, DetailWertpapier.dbl_Quellensteuersatz AS QStPQuelle, WP.ID AS IDWP" & _
                            "  FROM (((DetailWertpapier INNER JOIN  Vertrag ON DetailWertpapier.ID = Vertrag.ID__Vertragsdetails) INNER JOIN" & _
                            "  VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) INNER JOIN " & _
                            " WP ON VermVerb.ID__idWP = WP.ID) " & _
                            " WHERE WP.lon_WPArt1 = 3"
        DB_Tabelle1.DT_aus_DB_fuellen(SQL, False)

        oDB.Conn.Open()
        Dim trans As OleDbTransaction = oDB.Conn.BeginTransaction
        Try
            SQL = " UPDATE WP SET dbl_Quellensteuersatz = @Quellensteuersatz WHERE ID=@ID "
            For Each R As DataRow In DB_Tabelle1.Get_DT.Rows
                Dim Cmd As New OleDb.OleDbCommand(SQL, oDB.Conn)
                Cmd.Transaction = trans

                With Cmd.Parameters
                    ' A NULL source rate arrives as DBNull and is written to WP as NULL.
                    .Add("@Quellensteuersatz", OleDbType.Double).Value = R.Item("QStPQuelle")
                    .Add("@ID", OleDbType.Guid).Value = R.Item("IDWP")
                End With

                Dim int As Integer = Cmd.ExecuteNonQuery()
            Next
            trans.Commit()
            If oDB.Conn.State <> System.Data.ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

        Catch ex As Exception
            trans.Rollback()
            If oDB.Conn.State <> System.Data.ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
            Class_Fehler.Fehler(ex, "Fehler bei der Datenübernahme aufgetreten - Uebernahme_Quellensteuer_Anleihen_inWP ")
            Fehler = True
        End Try
    End Sub

    ''' <summary>
    ''' Deletes DetailWertpapier rows that no Vertrag references through ID__Vertragsdetails. The
    ''' left join with IS NULL selects exactly those rows: a detail referenced by a contract is
    ''' kept, and one with no matching contract is deleted.
    ''' </summary>
    Private Sub LoeschenVerlorenerDetailWertpapierDS()  'DetailWertpapier.ID , Vertrag.ID__Vertragsdetails

        Dim DB_Tabelle1 As New Class_DBTabelle("WP", oDB.Conn)
        Dim SQL As String = " SELECT Vertrag.ID__Vertragsdetails, DetailWertpapier.ID " & _
                            " FROM (DetailWertpapier LEFT OUTER JOIN  Vertrag ON DetailWertpapier.ID = Vertrag.ID__Vertragsdetails) " & _
                            " WHERE  (Vertrag.ID__Vertragsdetails IS NULL) "
        DB_Tabelle1.DT_aus_DB_fuellen(SQL, False)

        oDB.Conn.Open()
        Dim trans As OleDbTransaction = oDB.Conn.BeginTransaction
        Try
            ' Deletes by primary key, one row per selected ID, all in one transaction.
            SQL = " DELETE FROM DetailWertpapier WHERE ID=@ID "
            For Each R As DataRow In DB_Tabelle1.Get_DT.Rows
                Dim Cmd As New OleDb.OleDbCommand(SQL, oDB.Conn)
                Cmd.Transaction = trans

                With Cmd.Parameters
                    .Add("@ID", OleDbType.Guid).Value = R.Item("ID")
                End With

                Dim int As Integer = Cmd.ExecuteNonQuery()
            Next
            trans.Commit()
            If oDB.Conn.State <> System.Data.ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

        Catch ex As Exception
            trans.Rollback()
            If oDB.Conn.State <> System.Data.ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
            Class_Fehler.Fehler(ex, "Fehler beim Löschen von Datensätzen aufgetreten - LoeschenVerlorenerDetailWertpapierDS ")
            Fehler = True
        End Try
    End Sub
    ''' <summary>
    ''' Deletes EinAusEinzeln rows whose ID__idFremd matches no Vertrag.ID, found through a left
    ''' join and an IS NULL test.
    ''' </summary>
    Private Sub LoeschenVerlorenerEinAusEinzeln()  'EinAusEinzeln.ID__idFremd , Vertrag.ID

        Dim DB_Tabelle1 As New Class_DBTabelle("Vertrag", oDB.Conn)
        Dim SQL As String = " SELECT EinAusEinzeln.ID__idFremd, Vertrag.ID " & _
                            " FROM  (EinAusEinzeln LEFT OUTER JOIN  Vertrag ON EinAusEinzeln.ID__idFremd = Vertrag.ID) " & _
                            " WHERE  (Vertrag.ID IS NULL) "
        DB_Tabelle1.DT_aus_DB_fuellen(SQL, False)

        oDB.Conn.Open()
        Dim trans As OleDbTransaction = oDB.Conn.BeginTransaction
        Try
            ' Deletes by the foreign key, so every row sharing that ID__idFremd goes at once. A
            ' repeated key in the list therefore deletes zero rows on its later passes.
            SQL = " DELETE FROM EinAusEinzeln WHERE ID__idFremd=@ID "
            For Each R As DataRow In DB_Tabelle1.Get_DT.Rows
                Dim Cmd As New OleDb.OleDbCommand(SQL, oDB.Conn)
                Cmd.Transaction = trans

                With Cmd.Parameters
                    .Add("@ID", OleDbType.Guid).Value = R.Item("ID__idFremd")
                End With

                Dim int As Integer = Cmd.ExecuteNonQuery()
            Next
            ' Commits all deletions together. Any failure rolls them all back and sets Fehler.
            trans.Commit()
            If oDB.Conn.State <> System.Data.ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

        Catch ex As Exception
            trans.Rollback()
            If oDB.Conn.State <> System.Data.ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
            Class_Fehler.Fehler(ex, "Fehler beim Löschen von Datensätzen aufgetreten - LoeschenVerlorenerEinAusEinzeln ")
            Fehler = True
        End Try
    End Sub


#End Region

End Class
End Namespace
