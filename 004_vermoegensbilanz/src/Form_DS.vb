' A three-tab wizard that restores the program's databases from a ZIP archive, with an optional
' backup of the current databases first. Aufruf must run first: it fixes the target folder,
' registers the zip functions and shows the form modally, then returns result once a handler hides
' the form. The user picks an archive, may back up the active folder, and then starts the restore.
' btnUnzip_Click tests the password through KennwortCheck and, on success, runs Zip_Unzip_Sev,
' which empties the target folder and extracts the archive into it. ZielDBPfad, result and
' gesichert are shared by the handlers.
Imports System.IO

Public Class Form_DS

    ' Pfad zur aktiven Datenbank
    Dim ZielDBPfad As String = ""

    Dim nProz As Integer

    ' Ergebnis: Wurde das Import durchgeführt
    Dim result As Boolean = False

    ' Wurden die Daten gesichert?
    Dim gesichert As Boolean = False

    ''' <summary>
    ''' Uses oDBank.DBPfad as the restore target, or oDBank.StdDBpfad when that is empty, and
    ''' returns result after the modal dialog ends.
    ''' </summary>
    Public Function Aufruf() As Boolean

        ZielDBPfad = oDBank.DBPfad
        If ZielDBPfad = "" Then ZielDBPfad = oDBank.StdDBpfad
        Lbl_Zielpfad.Text = ZielDBPfad

        Me.TabControl1.Alignment = TabAlignment.Top
        'Zip-Funktionen registrieren
        Call M_sevZip40.sevZipReg()

        ' Blocks until a handler calls Me.Hide, which ends the modal loop; only after that is
        ' result read.
        Me.ShowDialog()

        Aufruf = result

    End Function

    Private Sub TabPageArchiv_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageArchiv.Enter
        Me.LabelUe2.Text = "Archiv auswählen"
    End Sub

    ''' <summary>
    ''' Shared by the button and the path label. Clearing lbl_ZIPArchiv.Text at any check disables
    ''' Unzip and Next through txtZIPArchiv_TextChanged.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpen.Click, lbl_ZIPArchiv.Click
        Dim open As New System.Windows.Forms.OpenFileDialog()
        open.Title = "Datenbank-Archiv wählen"

        Dim Ant As DialogResult
        Dim ArchivVerz As String
        Dim DBVerz As String

        open.FileName = lbl_ZIPArchiv.Text
        open.Filter = "ZIP-Datei (*.zip)|*.zip"
        If open.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lbl_ZIPArchiv.Text = open.FileName

            ' The name check is case-insensitive, so "Vermoegensbilanz-Backup.zip" passes without
            ' the question.
            If InStr(lbl_ZIPArchiv.Text.ToLower, "vermoegensbilanz") = 0 Then
                Ant = MessageBox.Show("In der Dateibezeichnung wurde das " & _
                           "Wort 'vermoegensbilanz' nicht gefunden." & _
                           vbCrLf & "Sind Sie sicher, " & _
                           "dass es sich um ein Archiv für dieses Programm handelt?", _
                               "", MessageBoxButtons.YesNo)
                If Ant = System.Windows.Forms.DialogResult.No Then
                    lbl_ZIPArchiv.Text = ""
                End If
            End If

            ' Archivverzeichnis
            ArchivVerz = IO.Path.GetDirectoryName(open.FileName)
            DBVerz = oDB.Get_DBPfad

            ' Drops one trailing backslash and lowercases both sides, so "C:\Daten\" and
            ' "c:\daten" count as the same folder.
            If ArchivVerz.EndsWith("\") Then
                ArchivVerz = Mid(ArchivVerz, 1, ArchivVerz.Length - 1)
            End If

            If DBVerz.EndsWith("\") Then
                DBVerz = Mid(DBVerz, 1, DBVerz.Length - 1)
            End If

            ArchivVerz = ArchivVerz.ToLower
            DBVerz = DBVerz.ToLower

            If ArchivVerz = DBVerz Then
                MessageBox.Show("Die Sicherungsdatei darf sich nicht im Datenbankverzeichnis befinden." & _
                                vbCrLf & "Bitte verschieben Sie die Sicherungsdatei " & _
                                "in einen anderen Ordner.", "Bitte berichtigen..", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                lbl_ZIPArchiv.Text = ""
            End If

        End If
        open = Nothing

    End Sub

    Private Sub txtZIPArchiv_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_ZIPArchiv.TextChanged
        ' Any non-empty text, even whitespace, enables both buttons.
        btnUnzip.Enabled = (lbl_ZIPArchiv.Text.Length > 0)
        but_S1weiter.Enabled = (lbl_ZIPArchiv.Text.Length > 0)
    End Sub

    Private Sub but_S1weiter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_S1weiter.Click
        TabControl1.SelectedIndex += 1
    End Sub

    Private Sub TabPageDS_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDS.Enter
        Me.LabelUe2.Text = "Aktive Datenbanken sichern"
    End Sub

    ''' <summary>
    ''' Repeats the save dialog until the chosen folder differs from ZielDBPfad. Cancelling exits
    ''' and leaves Lbl_SichPfad unchanged.
    ''' </summary>
    Private Sub But_SichPfad_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles But_SichPfad.Click, Lbl_SichPfad.Click
        Dim saveFD As SaveFileDialog = New SaveFileDialog()
        Do
            saveFD.Title = "Sicherungsdatei festlegen"
            ' The suggested name is "vermoegensbilanz" followed by dash-separated year, month and
            ' day, a dash and HHmm, then ".zip".
            saveFD.FileName = "vermoegensbilanz" & String.Format("{0:-yyy-MM-dd-HHmm}", Now()) & ".zip"
            saveFD.Filter = "ZIP-Datei (*.zip)|*.zip"
            saveFD.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            If saveFD.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                saveFD = Nothing
                Exit Sub
            End If
            ' Comparison with ZielDBPfad ignores letter case and a trailing backslash.
            If Not String.Equals(Path.GetDirectoryName(saveFD.FileName).TrimEnd("\"c), ZielDBPfad.TrimEnd("\"c), StringComparison.OrdinalIgnoreCase) Then
                Exit Do
            End If

            MessageBox.Show("Der gewählte Speicherort ist der Pfad für die aktiven Datenbanken." & vbCrLf & _
                            "Wählen Sie einen anderen Ordner für die Datensicherung!", _
                            "Datensicherung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Loop

        Lbl_SichPfad.Text = saveFD.FileName
        saveFD = Nothing

    End Sub

    Private Sub Lbl_SichPfad_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_SichPfad.TextChanged
        ' Trim makes a whitespace-only path count as empty, which disables both the backup button
        ' and the label.
        If Trim(Lbl_SichPfad.Text).Length > 0 Then
            But_DBSichern.Enabled = True
            Lbl_SichPfad.Enabled = True
        Else
            But_DBSichern.Enabled = False
            Lbl_SichPfad.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the backup to the chosen file. Progress arrives as text in txt_Progress1, whose
    ''' TextChanged handler moves ProgressBar2.
    ''' </summary>
    Private Sub But_DBSichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_DBSichern.Click

        ProgressBar2.Visible = True
        ProgressBar2.Value = 0

        Dim ZIP As New Class_ZipSev

        ZIP.DatensicherungInZipDatei(3, Lbl_SichPfad.Text, False, False, txt_Progress1, False, False)

        ZIP = Nothing

        ProgressBar2.Visible = False
        Label2.Visible = False
        Label4.Visible = True
        ' gesichert suppresses the warning when the restore tab is entered. Disabling both buttons
        ' allows one backup per dialog session.
        gesichert = True
        But_DBSichern.Enabled = False
        But_SichPfad.Enabled = False

    End Sub

    Private Sub but_SichPfadLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_SichPfadLoeschen.Click
        Lbl_SichPfad.Text = ""
    End Sub

    Private Sub but_s2Zurueck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_s2zurueck.Click
        TabControl1.SelectedIndex -= 1
    End Sub

    Private Sub but_S2weiter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_s2Weiter.Click
        TabControl1.SelectedIndex += 1
    End Sub

    ''' <summary>
    ''' DoEvents lets the new heading paint before the message box. The warning repeats on every
    ''' entry as long as no backup was made.
    ''' </summary>
    Private Sub TabPageAction_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageAction.Enter
        Me.LabelUe2.Text = "Wiederherstellung starten"
        Application.DoEvents()
        If Not gesichert Then
            MessageBox.Show("Die bestehenden Datenbanken wurden nicht gesichert." & vbCrLf & _
                            "Mit der Wiederherstellung von gesicherten Datenbanken werden diese gelöscht!", _
                            "Achtung", MessageBoxButtons.OK)
        End If
    End Sub

#Region "Zip-Funktionen"

    ''' <summary>
    ''' Close and Unzip stay disabled while the archive is checked. On status 1 the user types a new
    ''' password and execution jumps back to ReTry, so the check repeats until it passes or the user
    ''' cancels.
    ''' </summary>
    Private Sub btnUnzip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnzip.Click
        Dim wokal As String = "<ZIP_PASSWORD>"
        Dim statusKenn As Byte

        But_Schliessen.Enabled = False
        btnUnzip.Enabled = False
        Label_Ergebnis.Visible = True
        ProgressBar3.Value = 0
        ProgressBar3.Visible = True

ReTry:
        'Lesen der Datei:
        statusKenn = KennwortCheck(wokal)

        ' Status 0 means a test extraction worked. Codes 2 to 4 and any other value abort, and
        ' Me.Hide ends ShowDialog in Aufruf with result False.
        Select Case statusKenn
            Case 0

            Case 1
                'Kennwortabfrage
                MessageBox.Show("Importdatei kann nicht geöffnet werden." & vbCrLf & _
                                "Bitte erfassen Sie das richtige Passwort.", _
                                "DB-Import", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Dim kenn As New Form_PW()
                kenn.txt_Password.MaxLength = 20
                kenn.ShowDialog()
                If kenn.Result = eAenderArt.OK Then
                    wokal = kenn.txt_Password.Text
                    GoTo ReTry
                ElseIf kenn.Result = eAenderArt.Abbruch Then
                    MessageBox.Show("Import wird abgebrochen.", "DB-Import")
                    result = False
                    Me.Hide()
                    Exit Sub
                End If

            Case 2
                MessageBox.Show("Keine gültige Zip-Datei. Import wird abgebrochen.", _
                                "DB-Import", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                result = False
                Me.Hide()
                Exit Sub

            Case 3
                MessageBox.Show("Zip-Datei enthält keine kennwortgesicherte Datei " & _
                                "<> .mdb und .dat. " & " Import wird abgebrochen.", _
                                "DB-Import", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                result = False
                Me.Hide()
                Exit Sub

            Case 4
                MessageBox.Show("ZipFile enthält keine Daten oder ist beschädigt. " & _
                                " Import wird abgebrochen.", _
                                "DB-Import", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                result = False
                Me.Hide()
                Exit Sub

            Case Else
                result = False
                Me.Hide()
                Exit Sub

        End Select

        ' Zip_Unzip_Sev sets result to True itself on success, so only failure is handled here.
        If Not Zip_Unzip_Sev(wokal) Then
            result = False
        End If

        ProgressBar3.Visible = False
        But_Schliessen.Enabled = True
        ' After a successful restore the Back button is disabled, so the user can only close the
        ' dialog.
        If result Then but_s3Zurueck.Enabled = False
    End Sub

    Private Sub but_s3Zurueck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_s3Zurueck.Click
        TabControl1.SelectedIndex -= 1
    End Sub

    ''' <summary>
    ''' Returns 0 if the password works, 1 if the test extraction yielded nothing, 2 if the archive
    ''' fails the first check or is no zip file, 3 if it has no suitable entry, and 4 if the second
    ''' check fails. The password is tested by extracting one kind of file to a temporary folder and
    ''' deleting it again.
    ''' </summary>
    Private Function KennwortCheck(ByVal wokal As String) As Byte

        Dim Zip As String = lbl_ZIPArchiv.Text
        Dim File As String
        Dim istNeu As Boolean
        Dim ZipFile As String = ""
        Dim ziplngs As Long = 0
        Dim ziplng As Long
        Dim zinhalt As String = ""
        Dim zarray() As String

        ' The message box appears before returning 2.
        If M_sevZip40.sevZIP_CheckZipFile(Zip, wokal) <> 0 Then
            MsgBox("AchtunG!" & vbCrLf & _
                    "Das ZipFile ist beschädigt oder " & _
                    "enthält keine Dateien!", MsgBoxStyle.Critical)
            Return 2
        End If

        ziplngs = M_sevZip40.sevZip_OpenZip(Zip)
        zinhalt = ""

        ' Each entry's info is split on ";". Field 0 is the name. The first entry whose field 8 is
        ' "1" and whose name ends neither in ".dat" nor in ".mdb" is chosen; the case-sensitive
        ' EndsWith treats "X.MDB" as a candidate.
        For ziplng = 0 To ziplngs - 1
            If M_sevZip40.sevZip_ReadZip(CInt(ziplng), zinhalt) > 0 Then
                zarray = Split(zinhalt, ";")
                File = zarray(0)
                istNeu = (zarray(8) = "1")
                If istNeu And Not File.EndsWith(".dat") And _
                    Not File.EndsWith(".mdb") Then
                    ZipFile = File
                    Exit For
                End If
            End If
        Next ziplng

        M_sevZip40.sevZip_CloseZip()

        If ZipFile = "" Then Return 3

        Dim ZDir As String
        Dim ZFilter As String

        M_sevZip40.sevZIP_SetLanguage(1)

        ZDir = tmpPfad()
        ' The filter comes from the last three characters of the name, so "notes.txt" gives
        ' "*.txt". Every archive entry with that extension is extracted.
        ZFilter = "*." & ZipFile.Substring(ZipFile.Length - 3)

        If M_sevZip40.sevZip_IsZipFile(Zip) = False Then
            Return 2
        End If

        If M_sevZip40.sevZIP_CheckZipFile(Zip, wokal) <> 0 Then
            Return 4
        End If

        Dim i0 As Integer = M_sevZip40.sevZIP_UnzipEx(lbl_ZIPArchiv.Text, _
                                               ZDir, _
                                               ZFilter, _
                                               0, wokal, 2, _
                                               0)
        ' Removes the test files from the temporary folder. A file is reset only if its attributes
        ' are exactly ReadOnly. Any exception silently ends the cleanup and leaves the return
        ' value unchanged.
        Try
            Dim di As New IO.DirectoryInfo(ZDir)
            Dim aryFi As IO.FileInfo() = di.GetFiles(ZFilter)
            Dim fi As IO.FileInfo
            For Each fi In aryFi
                If fi.Attributes = FileAttributes.ReadOnly Then
                    fi.Attributes = FileAttributes.Normal
                End If
                IO.File.Delete(fi.FullName)
            Next fi
        Catch ex As Exception

        End Try

        ' A positive count from sevZIP_UnzipEx means the password opened the file; zero or less is
        ' reported as a wrong password.
        If i0 > 0 Then
            Return 0
        Else
            Return 1
        End If

    End Function

    Private Sub But_Schliessen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_Schliessen.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Deletes the active database files first, then checks and extracts the archive into
    ''' ZielDBPfad. Because of this order, a failed check or extraction leaves the folder without
    ''' its former files.
    ''' </summary>
    Private Function Zip_Unzip_Sev(ByVal wokal As Object) As Boolean
        Dim ok As Boolean = False
        Dim i As Integer
        Dim Zielverzeichnis As String
        Dim Kennwort As String
        Dim datei As String
        Dim res As Integer

        Dim flags As Integer

        Try
            Dim fList As New ArrayList()
            Dim f As String
            fList.AddRange(Directory.GetFiles(ZielDBPfad))

            ' Keeps db.ini and error.log in any letter case and skips files that cannot be
            ' deleted. Subfolders are left alone, except for the files in "dokumente" below.
            For Each f In fList
                Try
                    If Path.GetFileName(f).ToLower() = "db.ini" OrElse _
                        Path.GetFileName(f).ToLower() = "error.log" Then
                        'nix
                    Else
                        File.Delete(f)
                    End If
                Catch ex As Exception

                End Try
            Next
            fList.Clear()

            Dim progFilePfad As String
            progFilePfad = Path.Combine(ZielDBPfad, "dokumente")
            If Directory.Exists(progFilePfad) Then
                fList.AddRange(Directory.GetFiles(progFilePfad))
                Dim fi As String
                For Each fi In fList
                    Try
                        File.Delete(fi)
                    Catch ex As Exception

                    End Try
                Next

            End If

            Application.DoEvents()

            M_sevZip40.sevZIP_SetLanguage(1)

            datei = Me.lbl_ZIPArchiv.Text
            Kennwort = CStr(wokal)
            Zielverzeichnis = ZielDBPfad
            flags = 1
            res = 2
            'unzip_flags.USE_FOLDER
            i = M_sevZip40.sevZIP_CheckZipFile(datei, Kennwort)

            If i = 0 Then
                ' unzip_flags.USE_FOLDER
                i = M_sevZip40.sevZIP_UnzipEx(datei, Zielverzeichnis, "*.*", flags, Kennwort, res, TxtStatus.Handle.ToInt32)
                If i > 0 Then
                    Label_Ergebnis.Text = "Datenbanken wurden aus dem Archiv wiederhergestellt." & ControlChars.CrLf & _
                        ControlChars.CrLf & "Nach dem Schließen des Dialogs müssen Sie die Datenbank " & _
                        "neu öffnen" & ControlChars.CrLf & _
                        "(Menü 'Datei' > 'Öffnen')"

                    result = True
                    ok = True
                Else
                    Label_Ergebnis.Text = "Die Datenbanken konnten nicht wiederhergestellt werden!"
                    MessageBox.Show("Die Datenbanken konnten nicht wiederhergestellt werden!", "Fehler", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                    result = False
                    ok = False
                End If

                ' A save_ copy from the extraction becomes the real file only if the original is
                ' missing. Otherwise the kept file wins and the save_ copy is deleted below.
                If Not File.Exists(Path.Combine(Zielverzeichnis, "Error.log")) And _
                  File.Exists(Path.Combine(Zielverzeichnis, "save_Error.log")) Then
                    File.Move(Path.Combine(Zielverzeichnis, "save_Error.log"), _
                      Path.Combine(Zielverzeichnis, "Error.log"))
                End If

                If Not File.Exists(Path.Combine(Zielverzeichnis, "db.ini")) And _
                    File.Exists(Path.Combine(Zielverzeichnis, "save_db.ini")) Then
                    File.Move(Path.Combine(Zielverzeichnis, "save_db.ini"), _
                     Path.Combine(Zielverzeichnis, "db.ini"))
                End If

                If File.Exists(Path.Combine(Zielverzeichnis, "save_db.ini")) Then _
                    File.Delete(Path.Combine(Zielverzeichnis, "save_db.ini"))

                If File.Exists(Path.Combine(Zielverzeichnis, "save_Error.log")) Then _
                    File.Delete(Path.Combine(Zielverzeichnis, "save_Error.log"))

            Else
                Label_Ergebnis.Text = "Ungültige Archiv-Datei!"
                MessageBox.Show("Ungültige Archiv-Datei!", "Fehler", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                ok = False
            End If

            But_Schliessen.Enabled = True

            btnOpen.Enabled = False
            Return ok

        Catch ex As Exception
            Class_Fehler.Fehler("Form_Datensicherung_Wiederherstellung > Zip_Unzip_Sev " & _
              ControlChars.CrLf & ex.Message)
            Label_Ergebnis.Text = ""
            Return False
        End Try

    End Function

#End Region

    Private Sub TxtStatus_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtStatus.TextChanged
        ' The text must parse as an integer within ProgressBar3's range, or the assignment throws.
        ProgressBar3.Value = CInt(Me.TxtStatus.Text)
    End Sub

    Private Sub txt_Progress1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Progress1.TextChanged
        ProgressBar2.Value = CInt(txt_Progress1.Text)
    End Sub

    Private Sub Panel1_LinieUnten(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        ' Linie, (schwarz, 1px unter Panel1)
        Dim g As Graphics = e.Graphics
        With Me.Panel1
            ' Height - 1 is the panel's last pixel row, so the line sits along its bottom edge.
            g.DrawLine(System.Drawing.Pens.Black, 0, .Height - 1, .Width, .Height - 1)
        End With
    End Sub

End Class
