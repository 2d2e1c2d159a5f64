' Handles several tabs of the settings form. These cover chart print preview with a stored
' header/footer and logo images, and moving the active customer's data to a fixed GUID across all
' customer tables. They also cover stop thresholds for securities, five risk class labels,
' appointment settings and list editors, the securities value mode with a full recalculation, and
' setting or removing the database password. Most settings are written to the Daten or Listen
' tables through Class_DBCmd on the shared oDB.Conn connection. The header/footer XML file in the
' database folder is written by one button and read by the preview button.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraCharts

Partial Public Class Form_Einstellungen
    Inherits System.Windows.Forms.Form

#Region "Variablen Druckvorschau"
#End Region

#Region "Tab-Reports"

    ''' <summary>
    ''' Prepares printableComponentLink1 for the chart preview. It registers the link with
    ''' printingSystem1, binds it to ChartControl1 in portrait and adds up to two logo images from
    ''' the database folder. The preview button later uses this link.
    ''' </summary>
    Private Sub Druckvorschaueinstellungen()
        Dim oError As Exception

        With Me.printingSystem1.Links
            .AddRange(New Object() {Me.printableComponentLink1})
        End With

        Me.printableComponentLink1.Component = Me.ChartControl1
        Me.printableComponentLink1.Landscape = False

        Try
            ' Each logo is optional and is checked on its own, so logo2.png is still added when
            ' logo1.png is absent. Any exception while loading an image is caught and ends the
            ' image loading without a message.
            If System.IO.File.Exists(Path.Combine(oDBank.DBPfad, "logo1.png")) Then
                Dim bmp As New System.Drawing.Bitmap(Path.Combine(oDBank.DBPfad, "logo1.png"))
                Me.printableComponentLink1.Images.Add(bmp)
            End If
            If System.IO.File.Exists(Path.Combine(oDBank.DBPfad, "logo2.png")) Then
                Dim bmp As New System.Drawing.Bitmap(Path.Combine(oDBank.DBPfad, "logo2.png"))
                Me.printableComponentLink1.Images.Add(bmp)
            End If
        Catch oError

        End Try
    End Sub

    ''' <summary>
    ''' Opens the ribbon print preview of the chart on A4 portrait, using the header/footer layout
    ''' that But_HeaderFooter_Click saved.
    ''' </summary>
    Private Sub but_Printdialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Printdialog.Click
        Dim look As New UserLookAndFeel(Me)
        Dim oError As Exception

        With Me.printableComponentLink1
            .PaperKind = PaperKind.A4
            .Landscape = False
            ' If HeaderFooter.xml is missing or unreadable, the error is ignored and the preview
            ' keeps whatever header/footer the link already has.
            Try
                .RestorePageHeaderFooterFromXml(oDBank.DBPfad + "\HeaderFooter.xml")
            Catch oError

            End Try

            ' The chart is moved to the top-left, sized 600 x 600 and made visible so the link
            ' prints it at that size. After the preview call returns, it is hidden again.
            With Me.ChartControl1
                .Top = 1
                .Left = 1
                .Width = 600
                .Height = 600
                .Visible = True
            End With
            .ShowRibbonPreview(look)

            Me.ChartControl1.Visible = False

        End With
    End Sub

    ''' <summary>
    ''' Saves the link's current page header/footer to HeaderFooter.xml in the database folder, the
    ''' same file the preview button restores from. Success and failure are both reported in a short
    ''' hint form.
    ''' </summary>
    Private Sub But_HeaderFooter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_HeaderFooter.Click
        Dim oError As Exception

        Try
            With Me.printableComponentLink1
                .SavePageHeaderFooterToXml(oDBank.DBPfad + "\HeaderFooter.xml")
                Dim oKurz As New Form_KurzhinweisNEU(1, "Report Header-Footer", "Einstellungen gespeichert", 2, 1)
                oKurz.ShowDialog()
                oKurz.Dispose()

            End With
        Catch oError
            Dim oKurz As New Form_KurzhinweisNEU(1, "Report Header-Footer", "Einstellungen wurden NICHT gespeichert", 2, 2)
            oKurz.ShowDialog()
            oKurz.Dispose()
        End Try
    End Sub

#End Region
#Region "ID den Kunden in ID der PE ändern"

    ''' <summary>Ändert die ID eines Kunden in die ID der PE um. EInsatz: Vorbereitung für Einsatz als PE.</summary>
    ''' <remarks> Sonderfall, egal welche Option ausgewählt wird es wird die MuToEcht2-Sub eingesetzt.
    ''' <para>Dazu muss der zu wandelnde Kunde der aktive Kunde sein.</para>
    ''' </remarks>
    Private Sub AktivKundenID2StdIDderPersEd()
        Dim IDVon As Object
        Dim I As Integer
        Dim nachricht As String

        MessageBox.Show("Die ID des aktiven Kunden wird zur Standard-ID der Personal Edition geändert. " +
                "Sollte diese bereits angelegt sein, bekommt diese die ID des jetzt aktiven Kunden." + vbCrLf + vbCrLf +
                "Es wird dringend empfohlen jetzt eine Datensicherung anzulegen. " + vbCrLf +
                "Bitte sichern Sie jetzt die Daten! (Eine Reorganisation ist nicht erforderlich)", " ACHTUNG ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ' Calls the backup button's handler directly, with no sender or event args, so a backup
        ' runs before the user confirms the ID change.
        Me.But_DBsichern_Click(Nothing, Nothing)

        IDVon = IDKunde
        I = 0
        nachricht = ""
        ' The default button is No, so pressing Enter cancels the change.
        If MessageBox.Show("Es werden alle Kunden-ID's von " + vbCrLf +
                    Get_NameAlle() + vbCrLf + "ID: " + IDKunde.ToString +
                           vbCrLf + "derart geändert, dass diese Person(en) in der Personal Edition aufgerufen werden können. " +
                           vbCrLf + vbCrLf + "Jetzt ändern?",
            "KundenID ändern", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub

        Dim IDPEtemp As Guid = Guid.Empty
        Dim IDvon2 As Guid = Guid.Empty
        Dim Meldung2 As Boolean = False

        ' Guid.ToString gives lower-case hex, so ToUpper is needed for the comparison with the
        ' upper-case literal. If the active customer already has the target ID, there is nothing
        ' to move.
        If IDVon.ToString.ToUpper = "764B6536-7FFB-4A3F-B277-56EB80EAFCBB" Then
            MessageBox.Show("Der Kunde mit der Standard-ID der Personal Edition ist momentan aktiv. Das macht keinen Sinn", "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        Dim ok As Object = Class_DBCmd.DB_Scalar("SELECT count(*) From Kunden WHERE ID={Guid {764B6536-7FFB-4A3F-B277-56EB80EAFCBB}}", oDB.Conn)

        ' The IsNumeric check comes first, and OrElse skips the late-bound "> 0" comparison when
        ' the scalar is not a number, such as Nothing or DBNull.
        If Not (IsNumeric(ok)) OrElse Not (ok > 0) Then
            'Kundennummer 764B6536-7FFB-4A3F-B277-56EB80EAFCBB existiert nicht (mehr) in der DB
            Meldung2 = False
        Else
            'Kundennummer 764B6536-7FFB-4A3F-B277-56EB80EAFCBB existiert NOCH in der DB
            Meldung2 = True
        End If
        ' When a customer with the target ID already exists, its data is first moved to the
        ' placeholder GUID 000B6536-..., which frees the target ID.
        If Meldung2 = True Then
            IDPEtemp = New Guid("{764B6536-7FFB-4A3F-B277-56EB80EAFCBB}")
            IDvon2 = New Guid("{000B6536-7FFB-4A3F-B277-56EB80EAFCBB}")
            MuToEcht2(IDvon2, IDPEtemp)
        End If

        'Kunden die ID der PE geben, sollte diese bereits vergeben sein, so wird dieser einen temporären Namen erhalten.
        IDPEtemp = IDVon
        IDvon2 = New Guid("{764B6536-7FFB-4A3F-B277-56EB80EAFCBB}")
        MuToEcht2(IDvon2, IDPEtemp)
        ' Completes the three-way swap by giving the displaced customer the active customer's old
        ' ID. Trace: with active ID A, target F and placeholder T, the rows go F to T, then A to
        ' F, then T to A. Each step has its own transaction, so a failure in a later step leaves
        ' the earlier steps committed.
        If Meldung2 = True Then
            IDPEtemp = New Guid("{000B6536-7FFB-4A3F-B277-56EB80EAFCBB}")
            IDvon2 = IDVon
            MuToEcht2(IDvon2, IDPEtemp)
        End If

        MessageBox.Show("Schließen Sie jetzt das Programm und starten Sie es neu, wenn es nicht automatisch neu gestartet wird.", "ENDE", MessageBoxButtons.OK)
        ' The active customer's ID has changed under the running program, so the application is
        ' restarted.
        Application.Restart()

    End Sub


    ''' <summary>
    ''' Changes every customer reference from iDvon to IDbis in eleven tables inside one
    ''' transaction. The Kunden row itself is updated last. The number of affected rows per table is
    ''' collected in zusatz and shown after the commit.
    ''' </summary>
    Private Sub MuToEcht2(ByVal IDbis As Guid, ByVal iDvon As Guid)
        Dim ret As Integer
        Dim i As Integer = 0
        Dim sql As String
        Dim zusatz As String = ""
        Dim OleDbTraMu As OleDbTransaction
        Dim oFehler As Exception

        ' The connection is opened only when needed, because BeginTransaction requires an open
        ' connection. It is closed again at the end whatever the outcome.
        If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()

        ' All UPDATEs use this transaction, so one failing statement rolls back every table and
        ' leaves the IDs unchanged.
        OleDbTraMu = oDB.Conn.BeginTransaction()

        Try
            ' The GUIDs are formatted into the Jet literal form {Guid {...}}. Guid.ToString
            ' without braces supplies the inner part.
            sql = " UPDATE Dokumente  SET ID__Vertrag={Guid {" + IDbis.ToString + "}}  WHERE ID__Vertrag={Guid {" + iDvon.ToString + "}} "
            ret = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn, OleDbTraMu)
            zusatz += ret.ToString + " Dokumente" + vbCrLf

            sql = " UPDATE EinAus  SET ID__idKunde={Guid {" + IDbis.ToString + "}}  WHERE ID__idKunde={Guid {" + iDvon.ToString + "}} "
            ret = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn, OleDbTraMu)
            zusatz += ret.ToString + " EinAus" + vbCrLf

            sql = " UPDATE EinAusUnreg  SET ID__idKunde={Guid {" + IDbis.ToString + "}}  WHERE ID__idKunde={Guid {" + iDvon.ToString + "}} "
            ret = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn, OleDbTraMu)
            zusatz += ret.ToString + " EinAusUnreg" + vbCrLf

            sql = " UPDATE EinAusEinzeln  SET ID__idKunde={Guid {" + IDbis.ToString + "}}  WHERE ID__idKunde={Guid {" + iDvon.ToString + "}} "
            ret = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn, OleDbTraMu)
            zusatz += ret.ToString + " Einzeln" + vbCrLf

            sql = " UPDATE Freistellungsauftraege  SET ID__Pers={Guid {" + IDbis.ToString + "}}  WHERE ID__Pers={Guid {" + iDvon.ToString + "}} "
            ret = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn, OleDbTraMu)
            zusatz += ret.ToString + " Dokumente" + vbCrLf

            sql = " UPDATE Personen  SET ID__idKunden={Guid {" + IDbis.ToString + "}}  WHERE ID__idKunden={Guid {" + iDvon.ToString + "}} "
            ret = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn, OleDbTraMu)
            zusatz += ret.ToString + " Personen" + vbCrLf

            sql = " UPDATE Termine  SET ID__idKunde={Guid {" + IDbis.ToString + "}}  WHERE ID__idKunde={Guid {" + iDvon.ToString + "}} "
            ret = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn, OleDbTraMu)
            zusatz += ret.ToString + " Termine" + vbCrLf

            sql = " UPDATE VermEntwicklung  SET ID__idKunde={Guid {" + IDbis.ToString + "}}  WHERE ID__idKunde={Guid {" + iDvon.ToString + "}} "
            ret = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn, OleDbTraMu)
            zusatz += ret.ToString + " VermEntwicklung" + vbCrLf

            sql = " UPDATE VermVerb  SET ID__idKunde={Guid {" + IDbis.ToString + "}}  WHERE ID__idKunde={Guid {" + iDvon.ToString + "}} "
            ret = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn, OleDbTraMu)
            zusatz += ret.ToString + " VermVerb" + vbCrLf

            sql = " UPDATE Vertrag  SET ID__idKunde={Guid {" + IDbis.ToString + "}}  WHERE ID__idKunde={Guid {" + iDvon.ToString + "}} "
            ret = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn, OleDbTraMu)
            zusatz += ret.ToString + " Vertrag" + vbCrLf

            sql = " UPDATE Kunden  SET ID={Guid {" + IDbis.ToString + "}}  WHERE ID={Guid {" + iDvon.ToString + "}} "
            ret = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn, OleDbTraMu)
            zusatz += ret.ToString + " Kunden" + vbCrLf

            ' Commit happens only after all eleven statements succeeded, so the summary message is
            ' shown only for a complete change.
            OleDbTraMu.Commit()
            MessageBox.Show("Geändert: " + vbCrLf + vbCrLf + zusatz, " ", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch oFehler
            ' On any error the whole batch is rolled back, then reported through Class_Fehler with
            ' the exception.
            OleDbTraMu.Rollback()
            Class_Fehler.Fehler(oFehler, "Beim MuToEcht2 ist ein Fehler aufgetreten.")
        End Try

        If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
    End Sub


#End Region

#Region "Wertpapiere Verlustausweis"

    ' The "gespeichert" hint of the stop values, the risk names and the appointment days.
    Private oToolTipGespeichert As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' Saves the six stop thresholds into the Daten table, one row per key in txt_text. STEtoTag is
    ''' called before validation, and each field's Tag is read as its parsed number.
    ''' </summary>
    Private Sub but_WPStops_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WPStops.Click

        Me.oForm.STEtoTag()
        ' Validation failures stop before anything is written, so either no threshold is saved or
        ' all six are.
        If Not Me.StopsValidierung Then Exit Sub
        ' A Tag of Double.MinValue marks an empty field and is stored as NULL rather than as a
        ' number.
        If Me.txtwStopPKurs.Tag = Double.MinValue Then
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=NULL WHERE txt_text = 'StopPKurs'", oDB.Conn)
        Else
            ' The value is scaled by 100 and written into lon_Zahl. The comma is replaced because
            ' ToString uses the current culture. Example: 0.125 becomes 12.5, which prints as
            ' "12,5" under a German culture and is sent as "12.5". The Tag keeps the scaled value
            ' afterwards.
            Me.txtwStopPKurs.Tag *= 100
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=" & Me.txtwStopPKurs.Tag.ToString.Replace(",", ".") & " WHERE txt_text = 'StopPKurs'", oDB.Conn)
        End If

        If Me.txtpStopPProzent.Tag = Double.MinValue Then
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=NULL WHERE txt_text = 'StopPProzent'", oDB.Conn)
        Else
            Me.txtpStopPProzent.Tag *= 100
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=" & Me.txtpStopPProzent.Tag.ToString.Replace(",", ".") & " WHERE txt_text = 'StopPProzent'", oDB.Conn)
        End If

        If Me.txtwStopPGewinn.Tag = Double.MinValue Then
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=NULL WHERE txt_text = 'StopPGewinn'", oDB.Conn)
        Else
            Me.txtwStopPGewinn.Tag *= 100
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=" & Me.txtwStopPGewinn.Tag.ToString.Replace(",", ".") & " WHERE txt_text = 'StopPGewinn'", oDB.Conn)
        End If

        If Me.txtwStopMKurs.Tag = Double.MinValue Then
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=NULL WHERE txt_text = 'StopMKurs'", oDB.Conn)
        Else
            Me.txtwStopMKurs.Tag *= 100
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=" & Me.txtwStopMKurs.Tag.ToString.Replace(",", ".") & " WHERE txt_text = 'StopMKurs'", oDB.Conn)
        End If

        If Me.txtpStopMProzent.Tag = Double.MinValue Then
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=NULL WHERE txt_text = 'StopMProzent'", oDB.Conn)
        Else
            Me.txtpStopMProzent.Tag *= 100
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=" & Me.txtpStopMProzent.Tag.ToString.Replace(",", ".") & " WHERE txt_text = 'StopMProzent'", oDB.Conn)
        End If

        If Me.txtwStopMGewinn.Tag = Double.MinValue Then
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=NULL WHERE txt_text = 'StopMGewinn'", oDB.Conn)
        Else
            Me.txtwStopMGewinn.Tag *= 100
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=" & Me.txtwStopMGewinn.Tag.ToString.Replace(",", ".") & " WHERE txt_text = 'StopMGewinn'", oDB.Conn)
        End If

        ' The tooltip is created on the first save and then reused by all three save buttons. The
        ' text is a single space because a WinForms tooltip with empty text is not shown, and only
        ' the title should appear. It appears up and left of the button for 1.5 seconds.
        If oToolTipGespeichert Is Nothing Then oToolTipGespeichert = New System.Windows.Forms.ToolTip
        oToolTipGespeichert.ToolTipTitle = "Daten wurden gespeichert"
        oToolTipGespeichert.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        oToolTipGespeichert.Show(" ", but_WPStops, (-60), (-60), 1500)
    End Sub

    ''' <summary>
    ''' Checks the six stop fields on tab page 2 and returns True only when all pass. The first
    ''' field that returns a non-empty message ends the check, and the function returns False, its
    ''' default value.
    ''' </summary>
    Private Function StopsValidierung() As Boolean
        Dim ok As Boolean
        Dim oVali As Validierung1

        ok = False
        oVali = New Validierung1
        oVali.TabCon = Me.TabControl1
        oVali.TabPageNr = 2

        ' Amount fields use Pruefe_Betrag and the two percentage fields use Pruefe_DoubleZahl. All
        ' six are called with the same remaining arguments.
        If oVali.Pruefe_Betrag(Me.txtwStopPKurs, False, 1, 0.0, 0.0) <> "" Then Exit Function
        If oVali.Pruefe_DoubleZahl(Me.txtpStopPProzent, False, 1, 0.0, 0.0) <> "" Then Exit Function
        If oVali.Pruefe_Betrag(Me.txtwStopPGewinn, False, 1, 0.0, 0.0) <> "" Then Exit Function
        If oVali.Pruefe_Betrag(Me.txtwStopMKurs, False, 1, 0.0, 0.0) <> "" Then Exit Function
        If oVali.Pruefe_DoubleZahl(Me.txtpStopMProzent, False, 1, 0.0, 0.0) <> "" Then Exit Function
        If oVali.Pruefe_Betrag(Me.txtwStopMGewinn, False, 1, 0.0, 0.0) <> "" Then Exit Function

        ok = True
        StopsValidierung = ok
    End Function

#End Region
#Region "Wertpapiere Risiko"

    ''' <summary>
    ''' Fills the five risk text boxes with descriptive labels without saving them. Saving needs the
    ''' separate save button.
    ''' </summary>
    Private Sub but_RisikoVorschlag1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_RisikoVorschlag1.Click
        Me.txt_Risiko1.Text = "sehr sicher"
        Me.txt_Risiko2.Text = "sicher"
        Me.txt_Risiko3.Text = "etwas risikobehaftet"
        Me.txt_Risiko4.Text = "risikobehaftet, spekulativ"
        Me.txt_Risiko5.Text = "hohes Ausfallrisiko"
    End Sub

    ''' <summary>
    ''' Fills the five risk text boxes with numbered class names, again without saving.
    ''' </summary>
    Private Sub but_RisikoVorschlag2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_RisikoVorschlag2.Click
        Me.txt_Risiko1.Text = "Risikoklasse 1"
        Me.txt_Risiko2.Text = "Risikoklasse 2"
        Me.txt_Risiko3.Text = "Risikoklasse 3"
        Me.txt_Risiko4.Text = "Risikoklasse 4"
        Me.txt_Risiko5.Text = "Risikoklasse 5"
    End Sub

    Private Sub but_RisikoGesp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_RisikoGesp.Click
        Me.RisikoGespeichertAnzeigen()
    End Sub

    ''' <summary>
    ''' Reloads the saved risk labels from Listen category 'Sicherheit' in byt_Nr order. The first
    ''' five rows go to txt_Risiko1 to txt_Risiko5 and any further rows are ignored. If fewer rows
    ''' exist, the remaining boxes keep their current text.
    ''' </summary>
    Private Sub RisikoGespeichertAnzeigen()
        Dim sql As String
        Dim cmd As OleDbCommand

        sql = "SELECT txt_text FROM Listen WHERE txt_kategorie = 'Sicherheit' ORDER BY byt_Nr"
        cmd = New OleDbCommand(sql, oDB.Conn)

        Dim ldr As OleDbDataReader
        Dim ix As Integer = 0
        Try
            If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
            ldr = cmd.ExecuteReader

            Using (ldr)
                While (ldr.Read())

                    ix += 1
                    Select Case ix

                        Case 1
                            Me.txt_Risiko1.Text = ldr("txt_text")
                        Case 2
                            Me.txt_Risiko2.Text = ldr("txt_text")
                        Case 3
                            Me.txt_Risiko3.Text = ldr("txt_text")
                        Case 4
                            Me.txt_Risiko4.Text = ldr("txt_text")
                        Case 5
                            Me.txt_Risiko5.Text = ldr("txt_text")


                    End Select
                End While

            End Using

        Finally
            ' The Finally block closes the connection even when the reader fails. The reader is
            ' already released by the Using block.
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes each label to the Listen row with lon_IdentNr 1 to 5. Single quotes are doubled so a
    ''' label such as O'Neil stays inside the SQL string literal.
    ''' </summary>
    Private Sub but_SpeichernRisikoBezeichnungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_SpeichernRisikoBezeichnungen.Click
        Class_DBCmd.db_ExecuteNonQuery("UPDATE Listen SET txt_text='" + Me.txt_Risiko1.Text.Replace("'", "''") + "' WHERE txt_kategorie='Sicherheit' AND lon_IdentNr=1", oDB.Conn)
        Class_DBCmd.db_ExecuteNonQuery("UPDATE Listen SET txt_text='" + Me.txt_Risiko2.Text.Replace("'", "''") + "' WHERE txt_kategorie='Sicherheit' AND lon_IdentNr=2", oDB.Conn)
        Class_DBCmd.db_ExecuteNonQuery("UPDATE Listen SET txt_text='" + Me.txt_Risiko3.Text.Replace("'", "''") + "' WHERE txt_kategorie='Sicherheit' AND lon_IdentNr=3", oDB.Conn)
        Class_DBCmd.db_ExecuteNonQuery("UPDATE Listen SET txt_text='" + Me.txt_Risiko4.Text.Replace("'", "''") + "' WHERE txt_kategorie='Sicherheit' AND lon_IdentNr=4", oDB.Conn)
        Class_DBCmd.db_ExecuteNonQuery("UPDATE Listen SET txt_text='" + Me.txt_Risiko5.Text.Replace("'", "''") + "' WHERE txt_kategorie='Sicherheit' AND lon_IdentNr=5", oDB.Conn)

        If oToolTipGespeichert Is Nothing Then oToolTipGespeichert = New System.Windows.Forms.ToolTip
        oToolTipGespeichert.ToolTipTitle = "Daten wurden gespeichert"
        oToolTipGespeichert.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        oToolTipGespeichert.Show(" ", but_SpeichernRisikoBezeichnungen, (-60), (-60), 1500)

    End Sub
#End Region
#Region "Versicherungen"
    ''' <summary>
    ''' Opens the insurance assignment dialog and disposes it when the call returns.
    ''' </summary>
    Private Sub but_VersicherungenZuO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_VersicherungenZuO.Click
        Dim oZuo As New Form_Zurodnungen

        oZuo.Aufruf_Versicherungen()
        oZuo.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the insurance risk editor modally and disposes it after it closes.
    ''' </summary>
    Private Sub but_Risiken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_VersicherungenRisiken.Click
        Dim oForm As Form_Versicherungsrisiken
        oForm = New Form_Versicherungsrisiken()
        oForm.ShowDialog()
        oForm.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the assignment dialog for insurance risk types and disposes it when the call returns.
    ''' </summary>
    Private Sub but_VersicherungenRisikoZuO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_VersicherungenRisikoZuO.Click
        Dim oZuo As New Form_Zurodnungen

        oZuo.Aufruf_VersRisikoArt()
        oZuo.Dispose()
    End Sub

#End Region
#Region "Allgemeiner Tab"
    ''' <summary>
    ''' Stores the number of appointment days in Daten row int_lfdNr 19. It also updates
    ''' TermineAktivTage so the running program uses the new value without reloading. On any
    ''' exception neither the tooltip nor a message is shown.
    ''' </summary>
    Private Sub but_SpeichernTermine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_SpeichernTermine.Click
        Dim oError As Exception

        Try
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl='" + Me.num_Termine.Value.ToString + "' WHERE int_lfdNr=19", oDB.Conn)
            TermineAktivTage = Me.num_Termine.Value

            If oToolTipGespeichert Is Nothing Then oToolTipGespeichert = New System.Windows.Forms.ToolTip
            oToolTipGespeichert.ToolTipTitle = "Daten wurden gespeichert"
            oToolTipGespeichert.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
            oToolTipGespeichert.Show(" ", but_SpeichernTermine, (-60), (-60), 1500)

        Catch oError
        End Try
    End Sub

    ''' <summary>
    ''' Opens the text list editor for the "Termin Ereignis" list.
    ''' </summary>
    Private Sub but_AnlassEinstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AnlassEinstellungen.Click
        Dim oFo As Form_Listen
        oFo = New Form_Listen()
        oFo.Aufruf_nurText("Liste", "Termin Ereignis", " Termin Ereignis")
        oFo.Dispose()

    End Sub

    ''' <summary>
    ''' Opens the text list editor for the "Termin Aktion" list.
    ''' </summary>
    Private Sub but_AktionEinstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AktionEinstellungen.Click
        Dim oFo As Form_Listen
        oFo = New Form_Listen()
        oFo.Aufruf_nurText("Liste", "Termin Aktion", " Termin Aktion")
        oFo.Dispose()

    End Sub


#End Region

#Region "WPVerm Kurswert in Vermögensaufstellung verwenden"

    ''' <summary>Logik um den Kurswert abzubilden änderbar. Die Wertpapierkurse müssen nach Startpunkt und Geschäftsvorfällen berechnet werden.
    ''' Hier wird festgesetzt, ob der Kurswert in die Kursdatenbank geschrieben und ob dieser in den Vermögensaufstellungen verwendet wird.</summary>
    Private Sub rad_WPVerm_Kurswert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_WPVerm_Kurswert.CheckedChanged
        Dim oKursA As Class_KursAktualisierung

        ' noentry blocks re-entry while the handler itself flips the radio buttons back. BoStart
        ' skips the handler during form start-up, when the buttons are set from stored data.
        If noentry Then Exit Sub
        If BoStart Then
            Exit Sub
        End If
        ' The default button is No. This handler is attached only to rad_WPVerm_Kurswert, but it
        ' fires on both checking and unchecking, so a click on either option arrives here.
        If MessageBox.Show("Achtung, diese Umstellung ist sehr rechenintensiv. In der Professional-Edition sollte während der " +
                           "Umstellung kein anderer Anwender das Programm nutzen." + vbCrLf + vbCrLf +
                           "Soll die Umstellung jetzt durchgeführt werden?", "ACHTUNG", MessageBoxButtons.YesNo,
                           MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            ' On No the previous choice is restored. Example: when the user picks KWVerkGeb,
            ' Kurswert becomes unchecked, so the handler sets Kurswert back to checked. This in
            ' turn unchecks KWVerkGeb.
            noentry = True
            If rad_WPVerm_Kurswert.Checked Then
                rad_WPVerm_KWVerkGeb.Checked = True
            Else
                rad_WPVerm_Kurswert.Checked = True
            End If
            noentry = False
            Exit Sub
        End If

        Try
            If rad_WPVerm_Kurswert.Checked Then
                ' Daten row int_lfdNr 31 stores the mode: 0 for the plain price value and 1 for
                ' the KWVerkGeb option.
                Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_zahl=0 WHERE int_lfdNr=31", oDB.Conn)
            End If
            If rad_WPVerm_KWVerkGeb.Checked Then
                Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_zahl=1 WHERE int_lfdNr=31", oDB.Conn)
            End If

            ' After the mode changes, the header data of all securities is recalculated and saved,
            ' which is the expensive step the warning refers to.
            oKursA = New Class_KursAktualisierung
            oKursA.Headerdaten_Aller_Wertpapiere_Neu_berechnen_und_Speichern()
            oKursA = Nothing

        Catch ex As Exception
            ' The message given to Class_Fehler does not include the exception. The stored mode
            ' may already be changed when the recalculation fails.
            Class_Fehler.Fehler("Einstellungen > WP-Wertangabe in Vermögensaufstellungen konnte nicht gespeichert werden")
        End Try
    End Sub

#End Region

#Region "Passwort"
    ''' <summary>Passworteingabe, Aufruf aus Einstellungen > ?</summary>
    Private Sub but_PW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Form_PW2 is opened in mode 1. Unless its Result is OK, it is disposed and nothing
        ' changes.
        Dim oForm As Form_PW2

        oForm = New Form_PW2(1)
        oForm.ShowDialog()
        If oForm.Result <> eAenderArt.OK Then
            oForm.Dispose()
            Exit Sub
        End If
        ' The entered password goes to RepairAndCompactDatabase with mode 1. On failure,
        ' oDB.HatFehler is reported.
        If Not oDB.RepairAndCompactDatabase(True, 1, oForm.txt_PW1.Text) Then
            Class_Fehler.Fehler(oDB.HatFehler)
        End If
        ' The form is disposed only after its text box was read, because the password comes from
        ' txt_PW1.
        oForm.Dispose()
    End Sub

    Private Sub but_PW_Loe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Calls RepairAndCompactDatabase in mode 2 with a fixed argument string and reports
        ' oDB.HatFehler on failure.
        If Not oDB.RepairAndCompactDatabase(True, 2, ">18c") Then
            Class_Fehler.Fehler(oDB.HatFehler)
        End If
    End Sub

#End Region


End Class
