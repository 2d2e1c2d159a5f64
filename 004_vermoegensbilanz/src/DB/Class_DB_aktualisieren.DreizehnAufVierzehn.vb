' Two private update routines of Class_DB_aktualisieren. Uebernahme_VermVerbZusSpeicherung loads
' the whole VermVerb table into a DataTable. For each row it uses the numeric lon_Art code to pick
' where dbl_zinssatz, wae_rate and byt_intervall come from: contract detail tables, EinAus cash
' flows, WP securities, or a fully loaded contract object. DBAkt_13_14 changes the schema in three
' parts, each with its own open–transaction–commit–close cycle on oDB.Conn. A failing part logs
' through Class_Fehler, sets Fehler and leaves, so later parts run only after the earlier ones
' committed.
Imports System.Windows.Forms
Imports System.Data.oledb
Imports System.io
Imports vb = Microsoft.VisualBasic

Namespace DB
Partial Public Class Class_DB_aktualisieren

#Region "Private Sub Uebernahme_VermVerbZusSpeicherung()"
    ''' <summary>
    ''' Every lookup matches its row by embedding the row's ID in an Access GUID literal {Guid
    ''' {...}}. Where a lookup result is guarded by IsNumeric or IsDate, a missing or Null value
    ''' leaves the column as loaded. Rows whose lon_Art matches no Case are not touched at all.
    ''' </summary>
    Private Sub Uebernahme_VermVerbZusSpeicherung()
        ' The DataTable holds all edits in memory; nothing reaches the database until
        ' Daten_Speichern_in_DB runs once after the loop, so an exception inside the loop discards
        ' every change made so far.
        Dim oDBT_VV As New Class_DBTabelle("VermVerb", oDB.Conn)
        oDBT_VV.DT_aus_DB_fuellen("", False)
        Dim sql As String
        Dim orow As System.Data.DataRow
        Dim oWert As Object
        Dim iArt As Object
        For Each orow In oDBT_VV.Get_DT.Rows
            iArt = orow.Item("lon_Art")
            ' iArt is an Object, so each Case is compared by late binding. The first matching Case
            ' wins, and the range cases take whole code bands. For example, 104020300 falls into
            ' 104000000 To 104999999, and 105010150 into 105010100 To 105010199.
            Select Case iArt
                Case 102010100, 102010200, 102010300
                    '  Girokonto
                    sql = " Select DetailGirokonto.dbl_Habenzinssatz " & _
                            " FROM ((VermVerb INNER JOIN " & _
                            " Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " & _
                            " DetailGirokonto ON Vertrag.ID__Vertragsdetails = DetailGirokonto.ID) " & _
                            " WHERE VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    ' The rate comes from the DetailGirokonto record the contract points to
                    ' through Vertrag.ID__Vertragsdetails.
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If IsNumeric(oWert) Then
                        orow.Item("dbl_zinssatz") = CDbl(oWert)
                    End If
                Case 102020100
                    '  Termingeld ->Kenz Festgeld
                    If IsNumeric(orow.Item("txt_res1")) Then
                        ' txt_res1 is a text column, so it is only taken when it parses as a
                        ' number; CDbl converts it using the current culture's number format.
                        orow.Item("dbl_zinssatz") = CDbl(orow.Item("txt_res1"))
                    End If
                               
                ' The yield is copied into dbl_zinssatz unchanged. Rate and interval are then read
                ' by two separate queries on the same EinAus join.
                Case 102020301
                    '  Bankschuldversch
                    orow.Item("dbl_zinssatz") = orow.Item("dbl_Rendite")
          
                    ' JN__EINAUS=False restricts the lookup to EinAus rows with that flag cleared;
                    ' the same filter is used by every EinAus lookup in this method.
                    sql = " Select EinAus.WAE_BETRAG " & _
                           " FROM ((VermVerb INNER JOIN " & _
                           " Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " & _
                           " EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) " & _
                           " WHERE EINAUS.JN__EINAUS=False AND VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"

                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If IsNumeric(oWert) Then
                        orow.Item("wae_rate") = CDbl(oWert)
                    End If

                    sql = " Select EinAus.byt_IntervallAllMon " & _
                           " FROM ((VermVerb INNER JOIN " & _
                           " Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " & _
                           " EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) " & _
                           " WHERE EINAUS.JN__EINAUS=False AND VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If IsNumeric(oWert) Then
                        orow.Item("byt_intervall") = CDbl(oWert)
                    End If


                ' The Vertrag ID is resolved first because both the detail join and the contract
                ' object load below need it rather than the VermVerb ID.
                Case 103000000
                    '  Bauspardarlehen
                    '  Berechnung der Zuteilung etc, falls der Bsp noch nicht zugeteilt ist
                    sql = " SELECT Vertrag.ID FROM (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb)" & _
                          " WHERE VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If Not IsDBNull(oWert) Then
                        ' Reads dbl_PGuthabenzins of the DetailBausparvertrag linked through
                        ' Vertrag.ID__Vertragsdetails and stores it exactly as returned.
                        orow.Item("dbl_zinssatz") = Class_DBCmd.DB_Scalar("SELECT DetailBausparvertrag.dbl_PGuthabenzins FROM (DetailBausparvertrag INNER JOIN Vertrag ON DetailBausparvertrag.ID = Vertrag.ID__Vertragsdetails) WHERE Vertrag.ID={Guid {" & oWert.ToString & "}}", oDB.Conn)
                        ' Interval 1 and rate 0 are set before the load so the row still holds
                        ' defined values if Projektdaten_Laden throws, because the Catch below is
                        ' empty.
                        orow.Item("byt_intervall") = 1
                        orow.Item("wae_rate") = 0
                        Try
                            Dim oDB_Bsp As New class_Bausparvertrag
                            oDB_Bsp.Projektdaten_Laden(M_Prog.eAenderArt.ohneAenderung, oWert, Nothing)
                            ' Overwrites the default 0 only when the contract loaded without an
                            ' exception.
                            orow.Item("wae_rate") = oDB_Bsp.BeitraegeHeute
                        Catch ex As Exception

                        End Try
                    End If


                Case 104000000 To 104999999
                    '  Fondgebundene Lebensversicherung
                    sql = " SELECT Vertrag.ID FROM (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb)" & _
                                               " WHERE VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If Not IsDBNull(oWert) Then
                        Try
                            Dim oDB_LV As New class_Lebensversicherung
                            oDB_LV.Projektdaten_Laden(M_Prog.eAenderArt.ohneAenderung, oWert, Nothing)
                            ' The pension is used only when its start date is set (above
                            ' Date.MinValue, the unset value) and not later than today. Example: a
                            ' start date last year gives wae_rate = -Betrag with the pension's own
                            ' interval. An unset or future start gives today's contributions with
                            ' interval 1.
                            If oDB_LV.oEinAus_Rente.Ab <= Today() AndAlso oDB_LV.oEinAus_Rente.Ab > Date.MinValue Then
                                ' Negated so a running pension carries the opposite sign to the
                                ' contributions stored in the other branch.
                                orow.Item("wae_rate") = -oDB_LV.oEinAus_Rente.Betrag
                                orow.Item("byt_intervall") = oDB_LV.oEinAus_Rente.Intervallallmon
                            Else
                                orow.Item("wae_rate") = oDB_LV.BeitraegeHeute()
                                orow.Item("byt_intervall") = 1
                            End If
                        Catch ex As Exception
                            ' Any failure while loading or reading the contract falls back to rate
                            ' 0 and interval 1.
                            orow.Item("wae_rate") = 0
                            orow.Item("byt_intervall") = 1
                        End Try
                    End If
                ' Same pattern as the life insurance case, but through Class_Sonstiges and always
                ' with today's contributions and interval 1.
                Case 109000000, 209000000 To 209999999, 309000000
                    '  Sonstiges incl. Immobilien
                    sql = " SELECT Vertrag.ID FROM (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb)" & _
                                               " WHERE VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If Not IsDBNull(oWert) Then
                        Try
                            Dim oDB_LV As New Class_Sonstiges
                            oDB_LV.Projektdaten_Laden(M_Prog.eAenderArt.ohneAenderung, oWert, Nothing)
                            orow.Item("wae_rate") = oDB_LV.BeitraegeHeute()
                            orow.Item("byt_intervall") = 1
                        Catch ex As Exception
                            orow.Item("wae_rate") = 0
                            orow.Item("byt_intervall") = 1
                        End Try
                    End If

                ' Same EinAus lookups as elsewhere, with the extra condition lon_Art=190 added to
                ' both the amount and the interval query.
                Case 202020000 To 202029999
                    '  Lebensversicherung-OHNE Fondsanteil
                    sql = " Select EinAus.WAE_BETRAG " & _
                           " FROM ((VermVerb INNER JOIN " & _
                           " Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " & _
                           " EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) " & _
                           " WHERE EINAUS.JN__EINAUS=False AND lon_Art=190 AND VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If IsNumeric(oWert) Then
                        orow.Item("wae_rate") = CDbl(oWert)
                    End If

                    sql = " Select EinAus.byt_IntervallAllMon " & _
                           " FROM ((VermVerb INNER JOIN " & _
                           " Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " & _
                           " EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) " & _
                           " WHERE EINAUS.JN__EINAUS=False AND lon_Art=190 AND VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If IsNumeric(oWert) Then
                        orow.Item("byt_intervall") = CDbl(oWert)
                    End If
                   

                ' Takes only the first coupon column dbl_Zinssatz1 of the WP record linked through
                ' VermVerb.ID__idWP.
                Case 102020401
                    '  WP->Kenz->Optionsschein/Zerofbanleihe
                    sql = " Select WP.dbl_Zinssatz1" & _
                             " FROM (VermVerb INNER JOIN" & _
                             " WP ON VermVerb.ID__idWP = WP.ID)" & _
                             " WHERE VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If IsNumeric(oWert) Then
                        orow.Item("dbl_zinssatz") = CDbl(oWert)
                    End If

                Case 105010501, 105010502
                    '  WP->Kenz-> Bundesanleihe/-obligation ab Laufzeitstart Periode Alter: 0 bis 6
                    sql = " Select WP.dat_ZinslaufAb" & _
                           " FROM (VermVerb INNER JOIN" & _
                           " WP ON VermVerb.ID__idWP = WP.ID)" & _
                           " WHERE VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    ' The start of interest accrual fixes which yearly rate column applies today.
                    If IsDate(oWert) Then
                        Dim iAge As Integer
                        Dim oDate As Date
                        oDate = CDate(oWert)
                        ' The age in years between dat_ZinslaufAb and today, as computed by
                        ' Allg.Alter_berechnen, chooses the column.
                        iAge = Allg.Alter_berechnen(oDate, Date.Today)
                        ' The column name is built from the age: age 0 reads dbl_Zinssatz1, age 2
                        ' reads dbl_Zinssatz3, and age 6 reads dbl_Zinssatz7. At age 7 or more no
                        ' query runs and the rate stays as loaded.
                        If IsNumeric(iAge) And iAge < 7 Then
                            sql = " Select WP.dbl_Zinssatz" & (iAge + 1).ToString & _
                                   " FROM (VermVerb INNER JOIN" & _
                                   " WP ON VermVerb.ID__idWP = WP.ID)" & _
                                   " WHERE VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                            oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                            If IsNumeric(oWert) Then
                                orow.Item("dbl_zinssatz") = CDbl(oWert)
                            End If
                        End If
                    End If

                ' Before accrual starts, the first-year rate dbl_Zinssatz1 is used.
                Case 105010100 To 105010199
                    '  WP->Kenz-> Bundesanleihe/-obligation vor Laufzeitstart
                    sql = " Select WP.dbl_Zinssatz1" & _
                           " FROM (VermVerb INNER JOIN" & _
                           " WP ON VermVerb.ID__idWP = WP.ID)" & _
                           " WHERE VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If IsNumeric(oWert) Then
                        orow.Item("dbl_zinssatz") = CDbl(oWert)
                    End If
                    
                Case 203000000 To 203999999
                    '  FinanzOptionen
                    If IsNumeric(orow.Item("dbl_Rendite")) AndAlso orow.Item("dbl_Rendite") = 0 Then
                        orow.Item("dbl_Rendite") = System.DBNull.Value
                    End If
                ' Three independent lookups fill amount, interval and, from the linked
                ' DetailDarlehen record, the interest rate.
                Case 301010000, 301020000
                    '  LV ohne zert Leistung ab ZertStart
                    sql = " Select EinAus.WAE_BETRAG " & _
                           " FROM ((VermVerb INNER JOIN " & _
                           " Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " & _
                           " EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) " & _
                           " WHERE EINAUS.JN__EINAUS=False AND VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If IsNumeric(oWert) Then
                        orow.Item("wae_rate") = CDbl(oWert)
                    End If

                    sql = " Select EinAus.byt_IntervallAllMon " & _
                           " FROM ((VermVerb INNER JOIN " & _
                           " Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " & _
                           " EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) " & _
                           " WHERE EINAUS.JN__EINAUS=False AND VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If IsNumeric(oWert) Then
                        orow.Item("byt_intervall") = CDbl(oWert)
                    End If

                    sql = " Select DetailDarlehen.dbl_Zinssatz " & _
                           " FROM ((VermVerb INNER JOIN " & _
                           " Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " & _
                           " DetailDarlehen ON Vertrag.ID__Vertragsdetails = DetailDarlehen.ID) " & _
                           " WHERE VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If IsNumeric(oWert) Then
                        orow.Item("dbl_zinssatz") = CDbl(oWert)
                    End If


                ' Interest comes from DetailRatenkredit via Vertrag.ID__Vertragsdetails; amount
                ' and interval come from EinAus as in the other loan case.
                Case 302010000
                    '  Ratenkredit
                    sql = " Select DetailRatenkredit.dbl_Zinssatz " & _
                            " FROM ((VermVerb INNER JOIN " & _
                            " Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " & _
                            " DetailRatenkredit ON Vertrag.ID__Vertragsdetails = DetailRatenkredit.ID) " & _
                            " WHERE VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If IsNumeric(oWert) Then
                        orow.Item("dbl_zinssatz") = CDbl(oWert)
                    End If

                    sql = " Select EinAus.WAE_BETRAG " & _
                           " FROM ((VermVerb INNER JOIN " & _
                           " Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " & _
                           " EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) " & _
                           " WHERE EINAUS.JN__EINAUS=False AND VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If IsNumeric(oWert) Then
                        orow.Item("wae_rate") = CDbl(oWert)
                    End If

                    sql = " Select EinAus.byt_IntervallAllMon " & _
                           " FROM ((VermVerb INNER JOIN " & _
                           " Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " & _
                           " EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) " & _
                           " WHERE EINAUS.JN__EINAUS=False AND VermVerb.ID={Guid {" & orow.Item("ID").ToString & "}}"
                    oWert = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
                    If IsNumeric(oWert) Then
                        orow.Item("byt_intervall") = CDbl(oWert)
                    End If

                    Beep()
            End Select
        Next
        '
        oDBT_VV.Daten_Speichern_in_DB()
    End Sub
#End Region

#Region " Aktualisierung der Datenbank von Vers. 13 auf 14"
    ''' <summary>
    ''' Each part must finish with the connection closed, because the next part opens it again and
    ''' OleDbConnection.Open throws on an already open connection. On failure, Fehler = True tells
    ''' the caller the update did not complete.
    ''' </summary>
    Private Sub DBAkt_13_14()

        Dim sql As String
        ' oDB.Conn has to be closed on entry for this Open to succeed.
        oDB.Conn.Open()
        Dim tran As OleDb.OleDbTransaction
        tran = oDB.Conn.BeginTransaction
        Try
            ' Widens the account number column of EinAusEinzeln to VARCHAR(50) inside the first
            ' transaction.
            sql = " ALTER TABLE EinAusEinzeln ALTER COLUMN txt_sKontoNr VARCHAR(50)"

            Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn, tran)

        Catch ex As Exception
            ' The rollback comes before the close, since the transaction belongs to this
            ' connection.
            tran.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten, Vers. 13 auf 14 (1)")
            Fehler = True
            Exit Sub
        End Try

        ' The commit is reached only if the Try block above completed, because the Catch always
        ' exits the procedure.
        tran.Commit()
        If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()

        ' A success line is appended to the error log file together with the database path, so the
        ' log shows which parts ran.
        Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 13 auf Vers. 14 Teil 1 erfolgreich durchgeführt." & vbCrLf & oDB.Get_DBPfadDatei)
        oDB.Conn.Open()

        tran = oDB.Conn.BeginTransaction
        Try

        Catch ex As Exception
            tran.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten, Vers. 13 auf 14 (2)")
            Fehler = True
            Exit Sub
        End Try

        tran.Commit()
        If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        ' The version number 14 is written to Daten after part 2 has been committed and the
        ' connection closed; the call passes no transaction.
        Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=14 WHERE int_LfdNr=17", oDB.Conn)

        Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 13 auf Vers. 14 Teil 2 erfolgreich durchgeführt." & vbCrLf & oDB.Get_DBPfadDatei)
        ' The OleDb transaction opened here does not cover the ADOX change, which goes through its
        ' own ADODB connection.
        oDB.Conn.Open()
        tran = oDB.Conn.BeginTransaction
        Dim oConn_o As Object = Nothing
        Try

            Dim oCatalog As New ADOX.Catalog
            ' The connection is late-bound via CreateObject, so oConn_o is an Object. It uses the
            ' same connection string as oDB.Conn, so it opens the same database file.
            oConn_o = CreateObject("ADODB.Connection")
            oConn_o.ConnectionString = oDB.Conn.ConnectionString
            oConn_o.Open()
            oCatalog.ActiveConnection = oConn_o

            Dim tblO As New ADOX.Table
            tblO = oCatalog.Tables("EinAusEinzeln")

            Dim colO As ADOX.Column

            colO = tblO.Columns("txt_sKontoNr")
            ' The provider-specific Jet property lets txt_sKontoNr store empty strings, which the
            ' ALTER COLUMN in part 1 does not set.
            colO.Properties("Jet OLEDB:Allow Zero Length").Value = True

            oConn_o.Close()

            oConn_o = Nothing

            Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 13 auf Vers. 14 Teil 3 ADOX erfolgreich durchgeführt." & vbCrLf & oDB.Get_DBPfadDatei)

        Catch ex As Exception
            ' ADO reports a closed connection as State 0, so only an open ADODB connection is
            ' closed here before oDB.Conn.
            If oConn_o IsNot Nothing AndAlso oConn_o.State <> 0 Then oConn_o.Close()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten, Vers. 13 auf 14 (3)")
            Fehler = True
            Exit Sub
        End Try

        ' Commits the still-open OleDb transaction of part 3 and closes the connection, leaving
        ' oDB.Conn closed as the procedure found it.
        tran.Commit()
        If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        'fertig
    End Sub
#End Region

End Class
End Namespace
