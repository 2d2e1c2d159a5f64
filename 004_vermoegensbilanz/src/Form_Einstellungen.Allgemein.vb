' Loads the general settings into this form's controls and writes each change back to the store it
' came from. Daten_Laden reads from three stores: My.Settings, rows of the Daten table picked by
' int_lfdNr, and db.ini in the standard database folder. Handlers that check BoStart do nothing
' while it is True, so filling controls then does not write back. Handlers without that check
' write even when Daten_Laden changes a control. Changing the database path writes
' vermoegensbilanz.ini in a fixed folder and restarts the application.
#Region " Imports "

Imports System.IO.File
Imports System.IO.Path
Imports System.IO.Directory
Imports System.Data.Odbc
Imports System.Data.OleDb

Imports ADODB
Imports ADOX

Imports System.Data
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

#End Region

Partial Public Class Form_Einstellungen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every control on this page in a fixed order. Failures in the My.Settings and db.ini
    ''' reads are swallowed, so the affected control keeps its designer value. Failures in the Daten
    ''' queries are not caught here and propagate to the caller.
    ''' </summary>
    Public Sub Daten_Laden()

        ' Funktion is treated as a bit set. The embedded company form is created only when the
        ' prof bit is set, because the And result is then nonzero.
        If M_Prog.Funktion And M_Prog.PrFunc.prof Then
            FFirma = New Form_EinstellungenProf
            ' TopLevel must be False before the form is added to TP_ProfFirma.Controls. WinForms
            ' rejects adding a top-level form as a child control.
            With FFirma

                'Form in Tabaufnehmen
                .TopLevel = False
                .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                .Dock = DockStyle.Fill
                TP_ProfFirma.Controls.Add(FFirma)
                .BringToFront()
                .Show()

            End With

            Me.Activate()

            ' For non-admins only the direct children of FFirma are disabled. Nested controls are
            ' still unusable, because they follow their container's Enabled state.
            If M_Prog.ActiveAdmin = False Then
                For Each Control1 As Control In FFirma.Controls
                    Control1.Enabled = False
                Next
            End If
        End If

        ' The three checks are independent. If the stored position matches none of the enum
        ' values, no radio button is checked.
        If M_Prog.HauptfensterStartPosition = M_Prog.HauptfensterStartPosition1.LetztePos Then rad_HFePos_Letztes.Checked = True
        If M_Prog.HauptfensterStartPosition = M_Prog.HauptfensterStartPosition1.Normal Then rad_HFePos_normal.Checked = True
        If M_Prog.HauptfensterStartPosition = M_Prog.HauptfensterStartPosition1.Maximiert Then rad_HFePos_Maximiert.Checked = True

        chk_VVnachStart.Checked = My.Settings.VVnachStart

        'Depot-Fenstereigenschaften
        Dim strWertarr(5) As String
        Try
            ' DepotWinPosSave holds pipe-separated fields, and field 0 is the remember flag. -1
            ' (VB's CInt(True)) checks the box and any other number unchecks it. An empty string
            ' leaves the box untouched, and a parse error is swallowed.
            Dim xstr = My.Settings.DepotWinPosSave
            If xstr.ToString <> "" Then
                strWertarr = xstr.ToString.Split("|"c)
                If CInt(strWertarr(0)) = -1 Then
                    chk_DepotWinMerken.Checked = True
                Else
                    chk_DepotWinMerken.Checked = False
                End If
            End If
        Catch ex As Exception

        End Try

        Druckvorschaueinstellungen()

        'DB-Pfad
        If M_Prog.oDBank.DBName <> "" Then
            Lbl_DBPfadAktuell.Text = M_Prog.oDB.Get_DBPfadDatei
        End If

        ' Row 31 selects one of two radio buttons: 0 checks rad_WPVerm_Kurswert and 1 checks
        ' rad_WPVerm_KWVerkGeb. Any other number leaves both as they are.
        obj = Class_DBCmd.DB_Scalar("Select lon_Zahl from Daten WHERE int_lfdNr=31", M_Prog.oDB.Conn)
        If IsNumeric(obj) Then
            If obj = 0 Then rad_WPVerm_Kurswert.Checked = True
            If obj = 1 Then rad_WPVerm_KWVerkGeb.Checked = True
        End If

        'StopP, StopM
        Dim oDT As New Class_DBTabelle("Daten", M_Prog.oDB.Conn)
        ' Rows 7 to 12 are loaded once and then filtered in memory by txt_text. Each Select below
        ' takes xD(0) directly. If a key row is absent, the empty array makes that index throw.
        oDT.DT_aus_DB_fuellen("Select * from Daten Where int_lfdNr > 6 AND int_lfdNr < 13", False)
        Dim xD() = oDT.Get_DT.Select("txt_text = 'StopPKurs'")
        ' lon_Zahl stores hundredths. For example, 1250 becomes 12.5, shown by FormatNumber with
        ' two decimals as 12.50. A DBNull value leaves the text box unchanged.
        If xD(0).Item("lon_Zahl") IsNot System.DBNull.Value Then txtwStopPKurs.Text = FormatNumber(xD(0).Item("lon_Zahl") / 100)

        xD = oDT.Get_DT.Select("txt_text = 'StopPProzent'")
        If xD(0).Item("lon_Zahl") IsNot System.DBNull.Value Then txtpStopPProzent.Text = FormatNumber(xD(0).Item("lon_Zahl") / 100)

        xD = oDT.Get_DT.Select("txt_text = 'StopPGewinn'")
        If xD(0).Item("lon_Zahl") IsNot System.DBNull.Value Then txtwStopPGewinn.Text = FormatNumber(xD(0).Item("lon_Zahl") / 100)

        xD = oDT.Get_DT.Select("txt_text = 'StopMKurs'")
        If xD(0).Item("lon_Zahl") IsNot System.DBNull.Value Then txtwStopMKurs.Text = FormatNumber(xD(0).Item("lon_Zahl") / 100)

        xD = oDT.Get_DT.Select("txt_text = 'StopMProzent'")
        If xD(0).Item("lon_Zahl") IsNot System.DBNull.Value Then txtpStopMProzent.Text = FormatNumber(xD(0).Item("lon_Zahl") / 100)

        xD = oDT.Get_DT.Select("txt_text = 'StopMGewinn'")
        If xD(0).Item("lon_Zahl") IsNot System.DBNull.Value Then txtwStopMGewinn.Text = FormatNumber(xD(0).Item("lon_Zahl") / 100)

        ' The table is disposed only after all six values are copied into text boxes, since each
        ' Select reads from it.
        oDT.Get_DT.Dispose()
        oDT = Nothing

        RisikoGespeichertAnzeigen()

        'Termine
        obj = Class_DBCmd.DB_Scalar("Select lon_Zahl from Daten WHERE int_lfdNr=19", M_Prog.oDB.Conn)
        ' CInt of the stored value goes straight into the NumericUpDown. A value outside its
        ' Minimum..Maximum raises ArgumentOutOfRangeException.
        If IsNumeric(obj) Then num_Termine.Value = CInt(obj)

        'DB-Pfad anzeigen, bearbeiten
        Try
            ' A path lookup failure is reported through Class_Fehler instead of being swallowed
            ' like the db.ini reads below.
            lbl_PfadDatenbank.Text = M_Prog.oDB.Get_DBPfad
        Catch ex As Exception
            Call Class_Fehler.Fehler(ex)
        End Try


        'Datensicherung
        Dim oDat As New Class_Datei
        Try
            Dim str As String = ""
            ' db.ini is read from StdDBpfad, the same file the backup handlers write to. Text that
            ' is empty or not numeric resets the counter to 0.
            str = oDat.INIRead(System.IO.Path.Combine(M_Prog.oDBank.StdDBpfad, "db.ini"), "datensicherung", "saveallstarts")
            If IsNumeric(str) Then
                num_xProgStartsDS.Value = CInt(str)
            Else
                num_xProgStartsDS.Value = 0
            End If
        Catch ex As Exception
        End Try

        Try
            Dim str As String = ""
            str = oDat.INIRead(System.IO.Path.Combine(M_Prog.oDBank.StdDBpfad, "db.ini"), "datensicherung", "savedaily")
            ' Only the exact text "1" checks the box. An empty, missing or other value unchecks
            ' it, matching the "1"/"0" written by chk_taeglDS_CheckedChanged.
            chk_taeglDS.Checked = (str = "1")
        Catch ex As Exception
        End Try

        Try
            Dim str As String = ""
            str = oDat.INIRead(System.IO.Path.Combine(M_Prog.oDBank.StdDBpfad, "db.ini"), "datensicherung", "saveohnedok")
            chk_ohneDokumenteSichern.Checked = (str = "1")
        Catch ex As Exception
        End Try

        Try
            ' Shows the stored backup folder as raw text. An empty value shows an empty label, the
            ' same state but_PfadLoeschenDS_Click produces.
            lbl_ProgDSPfad.Text = oDat.INIRead(System.IO.Path.Combine(M_Prog.oDBank.StdDBpfad, "db.ini"), "datensicherung", "dspath")
        Catch ex As Exception
        End Try


        ' Row 34: 0 unchecks and any other number checks. Nothing or a non-numeric value leaves
        ' the box as it was. This mirrors the 1/0 written by Chk_ProfHH_CheckedChanged.
        obj = Class_DBCmd.DB_Scalar("SELECT lon_zahl FROM Daten WHERE int_lfdNr=34", M_Prog.oDB.Conn)
        If Not obj Is Nothing Then
            If IsNumeric(obj) Then
                If CLng(obj) = 0 Then
                    Chk_ProfHH.Checked = False
                Else
                    Chk_ProfHH.Checked = True
                End If
            End If
        End If

        obj = Class_DBCmd.DB_Scalar("Select lon_Zahl from Daten WHERE int_lfdNr=30", M_Prog.oDB.Conn)
        ' Only the value 1 checks the box. 0 or any other number unchecks it.
        If IsNumeric(obj) Then chk_Internetverbindung_nicht_pruefen.Checked = (obj = 1)

        'Zip-Format
        numi_zipVers.Value = CInt(M_Prog.ZipArt)

        'Registrierung
        Dim oL As New Class_Lizenz : lbl_Lizenz1.Text = oL.Registrierungstext : oL = Nothing

        ' The local Class_Datei reference is dropped only here, because all four db.ini reads
        ' above share it.
        oDat = Nothing

        'fertig :-)

    End Sub

    ''' <summary>
    ''' A radio switch raises CheckedChanged on both the old and the new button, so
    ''' HauptFensterPosition runs twice per click. Both calls store the same result.
    ''' </summary>
    Private Sub rad_HFePos_Letztes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_HFePos_Letztes.CheckedChanged

        If Me.BoStart = True Then Exit Sub

        HauptFensterPosition()

    End Sub

    Private Sub rad_HFePos_normal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_HFePos_normal.CheckedChanged

        If Me.BoStart = True Then Exit Sub

        HauptFensterPosition()

    End Sub

    Private Sub rad_HFePos_Maximiert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_HFePos_Maximiert.CheckedChanged

        If Me.BoStart = True Then Exit Sub

        HauptFensterPosition()

    End Sub

    ''' <summary>
    ''' The position is taken from whichever radio button is currently checked, not from the sender.
    ''' That is why all three handlers can call this without arguments. The value goes to M_Prog for
    ''' the running session and to My.Settings for later starts.
    ''' </summary>
    Private Sub HauptFensterPosition()

        If Me.BoStart = True Then Exit Sub

        If rad_HFePos_Letztes.Checked = True Then
            M_Prog.HauptfensterStartPosition = M_Prog.HauptfensterStartPosition1.LetztePos
            My.Settings.HauptfensterStartPos = M_Prog.HauptfensterStartPosition
        End If
        If rad_HFePos_normal.Checked = True Then
            M_Prog.HauptfensterStartPosition = M_Prog.HauptfensterStartPosition1.Normal
            My.Settings.HauptfensterStartPos = M_Prog.HauptfensterStartPosition
        End If
        If rad_HFePos_Maximiert.Checked = True Then
            M_Prog.HauptfensterStartPosition = M_Prog.HauptfensterStartPosition1.Maximiert
            My.Settings.HauptfensterStartPos = M_Prog.HauptfensterStartPosition
        End If

    End Sub

    ''' <summary>
    ''' Queues an F2 keystroke to the active window. The menu position change happens in whatever
    ''' form handles F2.
    ''' </summary>
    Private Sub but_MenuePosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_MenuePosition.Click

        'und F2 drücken
        SendKeys.Send("{F2}")

    End Sub

    ''' <summary>
    ''' Writing 0 into row 28 takes effect the next time the program reads that row.
    ''' </summary>
    Private Sub but_Startassistent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Startassistent.Click

        'setzt den Startassistenten auf
        Call Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten Set lon_Zahl=0 Where int_lfdNr=28", M_Prog.oDB.Conn)

    End Sub

    ''' <summary>
    ''' This handler has no BoStart check, so Daten_Laden's assignment also runs it when the value
    ''' actually changes. Only field 0 is replaced, and the other five stored fields are written
    ''' back unchanged. CInt(True) gives -1 and CInt(False) gives 0, matching the -1 test in
    ''' Daten_Laden.
    ''' </summary>
    Private Sub chk_DepotWinMerken_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_DepotWinMerken.CheckedChanged

        Dim strWertarr(5) As String
        Try
            Dim xstr = My.Settings.DepotWinPosSave

            If xstr.ToString <> "" Then
                ' Aufrufen der Split Funktion mit dem Trennzeichen "|"
                strWertarr = xstr.ToString.Split("|"c)
                strWertarr(0) = CInt(chk_DepotWinMerken.Checked)
                ' Split returns as many fields as the stored text has. With fewer than six,
                ' strWertarr(5) throws, the Catch swallows it, and nothing is saved.
                Dim strWert As String = strWertarr(0) & "|" & strWertarr(1) & "|" & strWertarr(2) & "|" & strWertarr(3) & "|" & strWertarr(4) & "|" & strWertarr(5)
                My.Settings.DepotWinPosSave = strWert
            Else
                strWertarr(0) = CInt(chk_DepotWinMerken.Checked)
                ' With no stored value, a full six-field default string is built so that later
                ' reads find every field.
                strWertarr(1) = "-1" 'minimiert
                strWertarr(2) = "1"
                strWertarr(3) = "1"
                strWertarr(4) = "1020"
                strWertarr(5) = "740"
                Dim strWert As String = strWertarr(0) & "|" & strWertarr(1) & "|" & strWertarr(2) & "|" & strWertarr(3) & "|" & strWertarr(4) & "|" & strWertarr(5)
                My.Settings.DepotWinPosSave = strWert
            End If
        Catch ex As Exception
        End Try

    End Sub
#Region "    VVnachStart"

    ''' <summary>
    ''' Copies the checkbox into My.Settings.VVnachStart. The BoStart check keeps Daten_Laden's own
    ''' assignment from writing.
    ''' </summary>
    Private Sub chk_VVnachStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_VVnachStart.CheckedChanged

        If Me.BoStart = True Then Exit Sub

        If chk_VVnachStart.Checked = True Then
            My.Settings.VVnachStart = True
        Else
            My.Settings.VVnachStart = False
        End If

    End Sub

#End Region

#Region "    Testversion"

    Private Sub but_Testversion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Testversion.Click
        ' InputBox returns an empty string on Cancel, so the method exits before any comparison.
        Dim strbegriff As String = InputBox("Erfassen Sie den Begriff:", "Testversion", "")
        If String.IsNullOrEmpty(strbegriff) Then Exit Sub

        ' This comparison ignores case via ToLower. The next three entries must match exactly,
        ' including case. Each If is independent, but a given entry matches at most one of them.
        If strbegriff.ToLower = "proftest" Then
            ' Stores a fixed marker in My.Settings.Testversion. As the message says, it takes
            ' effect only after a restart.
            My.Settings.Testversion = "tsetforp"
            MessageBox.Show("Professional-Version zum Testen freigeschaltet." & vbCrLf & vbCrLf & "Bitte schließen Sie jezt das Programm und starten Sie es neu. ", "Testversion", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        If strbegriff = "loeschen" Then
            My.Settings.Testversion = ""
            MessageBox.Show("gelöscht", "elrador", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        If strbegriff = "mytest" Then M_Prog.Entwicklung = True : MessageBox.Show("OK")
        If strbegriff = "notest" Then M_Prog.Entwicklung = False : MessageBox.Show("OK")
        ' LCase makes this entry case-insensitive. The confirmation defaults to No (Button2), so
        ' pressing Enter cancels the reset.
        If LCase(strbegriff) = "keinelizenz" Then
            If MessageBox.Show("Achtung, es wird die Registrierung für dieses Programm auf diesem PC gelöscht." & vbCrLf & _
                               "Möchten Sie die Registrierung wirklich zurücksetzen?", "ACHTUNG", MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
            ' Any error from removing the registration data is shown to the user rather than
            ' logged.
            Try
                Lizenz.sevLock_RemoveData(1)
                MessageBox.Show("Registrierung wurde zurückgesetzt")
            Catch ex As Exception
                MessageBox.Show(ex.Message, "FEHLER")
            End Try
        End If

        If strbegriff = "85963" Then
            AktivKundenID2StdIDderPersEd()
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Writes 1 or 0 into row 34, the pair that Daten_Laden interprets as checked or unchecked. The
    ''' BoStart check sits inside the Try, so it also stops the restart notice during loading.
    ''' </summary>
    Private Sub Chk_ProfHH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_ProfHH.CheckedChanged
        Try

            If Me.BoStart = True Then Exit Sub

            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_zahl=" & _
                                           IIf(Me.Chk_ProfHH.Checked, "1", "0").ToString & _
                                           " WHERE int_lfdNr=34", M_Prog.oDB.Conn)

            MessageBox.Show("Die neue Einstellung wird erst nach einem Programmneustart wirksam.", "Hinweis", MessageBoxButtons.OK)

        Catch ex As Exception
            ' On failure the checkbox keeps its new state even though the database holds the old
            ' value.
            Call Class_Fehler.Fehler("Einstellungen > HH in ProfVersion konnte nicht gespeichert werden")
            Exit Sub
        End Try

    End Sub


#Region "    DB-Pfad"

    Private Sub But_PfadDatenbank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_PfadDatenbank.Click
        Call Datenbankpfad_aendern()
    End Sub

    ''' <summary>
    ''' jnLoeschen True resets the path to pfad_old1, the parent folder of the user application data
    ''' directory, after a confirmation. False lets the user pick a folder. Either way the result is
    ''' written to vermoegensbilanz.ini in pfad_old1, and the program restarts.
    ''' </summary>
    Private Sub Datenbankpfad_aendern(Optional ByVal jnLoeschen As Boolean = False)
        Dim str As String = "", old_PfadDB As String = "", V_PfadDB As String = ""
        old_PfadDB = lbl_PfadDatenbank.Text
        Dim DirInfo As New System.IO.DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
        Dim pfad_old1 As String = DirInfo.Parent.FullName

        If jnLoeschen = True Then
            Dim x As DialogResult = MessageBox.Show("Standard-Datenbankpfad setzen?", "Pfad zur Datenbank ändern", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If x = DialogResult.No Then Exit Sub
            str = pfad_old1
        End If

        If jnLoeschen = False Then

            Dim FBrowserDlg As New FolderBrowserDialog
            FBrowserDlg.RootFolder = Environment.SpecialFolder.Desktop
            FBrowserDlg.SelectedPath = lbl_PfadDatenbank.Text
            ' The dialog repeats until the user picks a folder other than the program directory or
            ' cancels. Cancel leaves everything unchanged. The comparison is an exact string
            ' match.
            While True
                If FBrowserDlg.ShowDialog = DialogResult.OK Then
                    str = FBrowserDlg.SelectedPath
                    If str = My.Application.Info.DirectoryPath Then
                        MessageBox.Show("Datenbankpfad darf nicht das Programmverzeichnis sein!", "Datenbankpfad festlegen", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        Exit While
                    End If
                Else
                    Exit Sub
                End If
            End While
        End If

        ' An empty current label or an empty choice both fall back to pfad_old1. The comparison
        ' below therefore always has two real paths.
        If old_PfadDB = "" Then old_PfadDB = pfad_old1
        If str = "" Then str = pfad_old1

        ' Trailing backslashes are ignored. For example, "D:\Daten\" and "D:\Daten" count as the
        ' same path and are rejected. Case differences still count as a change.
        If str.TrimEnd("\"c) = old_PfadDB.TrimEnd("\"c) Then
            MessageBox.Show("alter Pfad = neuer Pfad" & vbCrLf & "Bitte anderen Pfad wählen!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Both in-memory paths change before the INI write. If the write fails, they keep the new
        ' value, while the label keeps the old one and no restart happens.
        M_Prog.oDBank.DBPfad = str
        M_Prog.oDBank.StdDBpfad = str

        Dim oDat As New Class_Datei

        Try
            ' vermoegensbilanz.ini is always written under pfad_old1, whichever database folder is
            ' chosen. Its location is therefore independent of the database path.
            oDat.INIWrite(System.IO.Path.Combine(pfad_old1, "vermoegensbilanz.ini"), "Pfade", "DBPfad", str)
            lbl_PfadDatenbank.Text = str
        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "Fehler beim Speichern.")
        End Try

        ' The label changes only after a successful INI write, so this block runs only when the
        ' new path was actually stored.
        If lbl_PfadDatenbank.Text <> old_PfadDB Then

            Class_Fehler.SchreibeInFehlerdatei("Datenbankpfad geändert: alt: " & old_PfadDB & " | neu: " & str)

            MessageBox.Show("Der Pfad zur Datenbank wurde geändert von " & vbCrLf & _
                            old_PfadDB.ToString & _
                            vbCrLf & "zu:" & vbCrLf & _
                            str.ToString, "Datenbankpfad ändern", MessageBoxButtons.OK, MessageBoxIcon.Information)

            'Neustart
            Dim resultchk As DialogResult
            resultchk = MessageBox.Show("Das Programm wird jetzt neu gestartet.", "Ändern des Datenbank-Pfades")
            ' The restart makes the program open the database from the new path, because StdDBpfad
            ' and DBPfad are already updated.
            Application.Restart()
        End If
    End Sub

    Private Sub but_PfadLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_PfadLoeschen.Click
        Call Datenbankpfad_aendern(True)
    End Sub


#End Region


#Region "    Datensicherung"

    ''' <summary>
    ''' This handler has no BoStart check. Daten_Laden's assignment therefore rewrites savedaily
    ''' whenever the box's state changes. The file is db.ini in StdDBpfad, the same file Daten_Laden
    ''' reads.
    ''' </summary>
    Private Sub chk_taeglDS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_taeglDS.CheckedChanged
        'täglich sichern

        Dim oDat As New Class_Datei

        Try
            If chk_taeglDS.Checked = True Then
                oDat.INIWrite(System.IO.Path.Combine(M_Prog.oDBank.StdDBpfad, "db.ini"), "datensicherung", "savedaily", "1")
            Else
                oDat.INIWrite(System.IO.Path.Combine(M_Prog.oDBank.StdDBpfad, "db.ini"), "datensicherung", "savedaily", "0")
            End If
        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "Form_Einstellungen > chk_taeglDS_CheckedChanged")
        End Try
        oDat = Nothing

    End Sub

    ''' <summary>
    ''' Stores "1" or "0" under saveohnedok. Daten_Laden checks the box only for "1".
    ''' </summary>
    Private Sub chk_ohneDokumenteSichern_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ohneDokumenteSichern.CheckedChanged

        Dim oDat As New Class_Datei
        Try
            If chk_ohneDokumenteSichern.Checked = True Then
                oDat.INIWrite(System.IO.Path.Combine(M_Prog.oDBank.StdDBpfad, "db.ini"), "datensicherung", "saveohnedok", "1")
            Else
                oDat.INIWrite(System.IO.Path.Combine(M_Prog.oDBank.StdDBpfad, "db.ini"), "datensicherung", "saveohnedok", "0")
            End If
        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "Form_Einstellungen > chk_ohneDokumenteSichern_CheckedChanged")
        End Try
        oDat = Nothing

    End Sub

    ''' <summary>
    ''' The decimal value is written as text. Daten_Laden parses it back with IsNumeric and CInt, so
    ''' a value such as 3 round-trips unchanged.
    ''' </summary>
    Private Sub num_xProgStartsDS_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num_xProgStartsDS.ValueChanged

        Dim oDat As New Class_Datei
        Try
            oDat.INIWrite(System.IO.Path.Combine(M_Prog.oDBank.StdDBpfad, "db.ini"), "datensicherung", "saveallstarts", num_xProgStartsDS.Value.ToString)
        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "num_xProgStartsDS_ValueChanged")
        End Try
        oDat = Nothing

    End Sub

    ''' <summary>
    ''' Cancel leaves the label and db.ini untouched. On OK the label is updated before the write,
    ''' so after a write error it shows a folder that was not stored.
    ''' </summary>
    Private Sub but_ProgDSPfad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ProgDSPfad.Click

        Dim FBrowserDlg As New FolderBrowserDialog
        FBrowserDlg.RootFolder = Environment.SpecialFolder.Desktop
        FBrowserDlg.SelectedPath = lbl_ProgDSPfad.Text

        If FBrowserDlg.ShowDialog = DialogResult.OK Then
            Dim str As String = FBrowserDlg.SelectedPath
            lbl_ProgDSPfad.Text = str
            Dim oDat As New Class_Datei
            Try
                oDat.INIWrite(System.IO.Path.Combine(M_Prog.oDBank.StdDBpfad, "db.ini"), "datensicherung", "dspath", str)
            Catch ex As Exception
                Call Class_Fehler.Fehler(ex, "Form_Einstellungen > but_ProgDSPfad_Click")
            End Try
            oDat = Nothing
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The question defaults to No. Confirming stores an empty dspath, which Daten_Laden later
    ''' shows as an empty label.
    ''' </summary>
    Private Sub but_PfadLoeschenDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_PfadLoeschenDS.Click
        Dim x As DialogResult = MessageBox.Show("Möchten Sie wirklich den Pfad löschen?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If x = DialogResult.No Then Exit Sub
        lbl_ProgDSPfad.Text = ""
        Dim oDat As New Class_Datei
        Try
            oDat.INIWrite(System.IO.Path.Combine(M_Prog.oDBank.StdDBpfad, "db.ini"), "datensicherung", "dspath", "")
        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "Form_Einstellungen > but_PfadLoeschenDS_Click")
        End Try
        oDat = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' Unlike the row 34 setting, this one also updates M_Prog.Internetverbindung_nicht_pruefen. It
    ''' therefore applies in the running session without a restart.
    ''' </summary>
    Private Sub chk_Internetverbindung_nicht_pruefen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Internetverbindung_nicht_pruefen.CheckedChanged
        Try

            If Me.BoStart = True Then Exit Sub

            Dim sqlExecute As Integer = _
                            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_zahl=" & _
                                                           IIf(Me.chk_Internetverbindung_nicht_pruefen.Checked, "1", "0").ToString & _
                                                           " WHERE int_lfdNr=30", M_Prog.oDB.Conn)
            M_Prog.Internetverbindung_nicht_pruefen = Me.chk_Internetverbindung_nicht_pruefen.Checked
        Catch ex As Exception
            Call Class_Fehler.Fehler("Einstellungen > Internetverbindung_nicht_pruefen konnte nicht gespeichert werden")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' CByte throws for values outside 0..255. That error is caught and reported, and ZipArt then
    ''' keeps its previous value.
    ''' </summary>
    Private Sub numi_zipVers_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numi_zipVers.ValueChanged

        Try
            If Me.BoStart = True Then Exit Sub
            My.Settings.ZipVersion = CByte(numi_zipVers.Value)
            ' ZipArt is read back from My.Settings rather than from the control, so the session
            ' and the stored setting hold the same byte.
            M_Prog.ZipArt = My.Settings.ZipVersion
        Catch ex As Exception
            Call Class_Fehler.Fehler("Einstellungen > ZipVersionj konnte nicht gespeichert werden")
            Exit Sub
        End Try

    End Sub

End Class
