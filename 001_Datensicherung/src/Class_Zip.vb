' Backs up a database folder into a ZIP archive through the M_sevZip40 routines.
' DatensicherungInZipDatei picks the archive path, optionally asks for a password, shows a
' progress form and then calls Zip_Folder. The public method sets the fields F, MitProgressbar and
' TxtProgress, and Zip_Folder reads them, so Zip_Folder only works after they are set. Zip_Folder
' renames db.ini and Error.log for the duration of the zip call and restores them in a Finally
' block.
Imports System.IO

Public Class Class_Zip
    ''' <summary>
    ''' Progress form, created only when a progress bar is requested; its TextBox1 handle is given
    ''' to the zip routine.
    ''' </summary>
    Private F As Form_FortschrittsdialogSev
    Private MitProgressbar As Boolean
    ''' <summary>
    ''' Caller's text box, used as the progress target when no progress form is shown.
    ''' </summary>
    Private TxtProgress As TextBox

    ''' <summary>
    ''' Art selects the target: 1 asks with a save dialog, 2 builds a timestamped name inside the
    ''' folder ZielpfadDatei, 3 uses ZielpfadDatei as the full file path.
    ''' </summary>
    Public Sub DatensicherungInZipDatei(ByVal Art As Byte, ByVal DBPfad As String, ByVal ZielpfadDatei As String, _
                                ByVal Abschlussdialog As Boolean, ByVal MitProgressbar1 As Boolean, ByVal TextBox As TextBox, _
                                ByVal MitPWEingabe As Boolean)

        TxtProgress = TextBox
        MitProgressbar = MitProgressbar1

        Dim sZipFile As String
        Dim VonDBPfad As String = ""
        Dim NachZipdatei As String = ""
        Dim NurDateiname As String = ""
        Dim UeberPW As String = ""
        Dim Ergebnis As Integer

        sZipFile = ""

        VonDBPfad = DBPfad


        If (Art = 2 Or Art = 3) And ZielpfadDatei.Length = 0 Then
            MessageBox.Show("Kein Zielpfad angegeben -ohne Dialog-", "Fehler", MessageBoxButtons.OK)
            Exit Sub
        End If


        If Art = 2 Then
            ' The format gives names like vermoegensbilanz-YYYY-MM-DD-HHmm.zip; the hyphen comes
            ' from the format, and two backups in the same minute get the same name.
            NachZipdatei = IO.Path.Combine(ZielpfadDatei, "vermoegensbilanz" & String.Format("{0:-yyy-MM-dd-HHmm}", Now) & ".zip")
        End If

        If Art = 3 Then
            NachZipdatei = ZielpfadDatei
        End If

        If Art = 1 Then
            Dim SaveFileStat As New SaveFileDialog
            Do
                SaveFileStat.Filter = "ZIP-Dateien (*.zip)|*.zip"
                ' The -EXP suffix marks archives that are protected with a user password.
                SaveFileStat.FileName = "vermoegensbilanz" & String.Format("{0:-yyy-MM-dd-HHmm}", Now) & IIf(MitPWEingabe, "-EXP", "") & ".zip"
                If ZielpfadDatei.Length > 0 Then
                    Try
                        ' ZielpfadDatei is treated as a file path, so only its folder is used; an
                        ' invalid path is ignored and the dialog keeps its default folder.
                        SaveFileStat.InitialDirectory = IO.Path.GetDirectoryName(ZielpfadDatei)
                    Catch ex As Exception
                    End Try
                Else
                    SaveFileStat.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                End If
                If SaveFileStat.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The trailing backslash is trimmed so that the chosen folder can match the
                    ' database path exactly; on a match the dialog opens again until the user
                    ' picks another folder or cancels.
                    If IO.Path.GetDirectoryName(SaveFileStat.FileName) = VonDBPfad.TrimEnd("\"c) Then
                        MessageBox.Show("Der gewählte Speicherort ist der Pfad für die aktiven Datenbanken." & vbNewLine & "Wählen Sie einen anderen Ordner für die Datensicherung!", "Datensicherung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        Exit Do
                    End If
                Else : Exit Sub
                End If
            Loop
            NachZipdatei = SaveFileStat.FileName
        End If


        If MitPWEingabe Then
            Dim F2 As New Form_PW2(2)
            F2.ShowDialog()
            ' Blank passwords are rejected, but the password is kept untrimmed.
            If F2.Result = M_Prog.eAenderArt.OK AndAlso Trim(F2.txt_PW1.Text) <> "" Then
                UeberPW = F2.txt_PW1.Text
                F2.Dispose()
            Else
                F2.Dispose()
                Exit Sub
            End If
        End If

        Try
            If MitProgressbar = True Then
                ' The form is shown modeless so that the zip call can run while it is visible.
                F = New Form_FortschrittsdialogSev
                F.ProgressBar1.Value = 0
                F.Label2.Text = "Datensicherung wird erstellt"
                F.Show()
            End If


            Ergebnis = Zip_Folder(VonDBPfad, NachZipdatei, UeberPW)

            If MitProgressbar = True Then
                F.Close()
                F.Dispose()
            End If

            If Abschlussdialog = True Then
                ' A negative result is an error code from the zip routine; zero or more is the
                ' number of files stored.
                If Ergebnis >= 0 Then
                    MessageBox.Show(Ergebnis.ToString & " Dateien gesichert in: " & vbNewLine & vbNewLine & NachZipdatei, "Datensicherung", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Bei der Datensicherung ist ein Fehler aufgetreten! (" & Ergebnis.ToString & ")")
                End If
            Else
                If Ergebnis < 0 Then
                    MessageBox.Show("Bei der Datensicherung ist ein Fehler aufgetreten! (" & Ergebnis.ToString & ")")
                End If
            End If
        Catch ex As Exception
            ' F may already be closed if the exception came after the normal Close, so it is only
            ' disposed while still alive.
            If MitProgressbar = True AndAlso F IsNot Nothing AndAlso Not F.IsDisposed Then
                F.Close()
                F.Dispose()
            End If
            MessageBox.Show(ex.Message + "| Class_ZipSev > DatensicherungInZipDatei" & vbNewLine & NachZipdatei)
        End Try


    End Sub


    Private Function Zip_Folder(ByVal sourceDir As String, ByVal ZielPfad As String, ByVal pw As String) As Integer
        Dim Ergebnis As Integer
        Dim pString, PWString, rString As String

        ' A failed registration check only warns, and zipping goes on.
        If M_sevZip40.sevZipReg = False Then
            MsgBox("RegKeySevZip falsch")
        End If

        Call M_sevZip40.sevZIP_SetLanguage(1)
        Call M_sevZip40.sevZIP_SetCompressionRate(6)
        Call M_sevZip40.sevZIP_IncludeSystemFiles(False)
        Call M_sevZip40.sevZIP_IncludeHiddenFiles(True)
        Call M_sevZip40.sevZIP_IncludeOnlyArchivFiles(False)
        Call M_sevZip40.sevZip_ResetArchivBit(0)


        pString = sourceDir
        rString = ZielPfad

        ' A user password gets AES-256 encryption; without one, standard encryption with the fixed
        ' password below is used.
        If pw <> "" Then
            M_sevZip40.sevZip_SetEncryption(M_sevZip40.EncryptMode.emAES256)
        Else
            M_sevZip40.sevZip_SetEncryption(M_sevZip40.EncryptMode.emStandard)
        End If

        Call M_sevZip40.sevZIP_SetRootDir("")

        If pw <> "" Then
            PWString = pw
        Else
            PWString = "<ZIP_PASSWORD>"
        End If
        Dim MitPfad As Integer = 1
        Dim Unterordner As Integer = 1

        M_sevZip40.sevZIP_SetRootDir(pString)
        ' Leftover save_ files are deleted first, because File.Move throws when the target file
        ' already exists.
        If System.IO.File.Exists(IO.Path.Combine(pString, "save_db.ini")) Then
            System.IO.File.Delete(IO.Path.Combine(pString, "save_db.ini"))

        End If
        If System.IO.File.Exists(IO.Path.Combine(pString, "save_Error.log")) Then
            System.IO.File.Delete(IO.Path.Combine(pString, "save_Error.log"))

        End If

        ' Try/Finally makes sure the renamed files get their names back even when the zip call
        ' throws.
        Try
        If System.IO.File.Exists(IO.Path.Combine(pString, "db.ini")) Then
            System.IO.File.Move(IO.Path.Combine(pString, "db.ini"), IO.Path.Combine(pString, "save_db.ini"))
        End If
        If System.IO.File.Exists(IO.Path.Combine(pString, "Error.log")) Then
            System.IO.File.Move(IO.Path.Combine(pString, "Error.log"), IO.Path.Combine(pString, "save_Error.log"))
        End If

        If MitProgressbar = True Then
            ' The handle of the progress text box is passed as a 32-bit integer for progress
            ' output.
            Ergebnis = M_sevZip40.sevZIP_ZipFolderEx(rString, pString, "*.*", Unterordner, PWString, MitPfad, F.TextBox1.Handle.ToInt32)
        Else
            ' With neither a progress form nor a text box, no zip call runs and Ergebnis stays 0.
            If TxtProgress Is Nothing = False Then
                Ergebnis = M_sevZip40.sevZIP_ZipFolderEx(rString, pString, "*.*", Unterordner, PWString, MitPfad, TxtProgress.Handle.ToInt32)
            End If
        End If

        Finally


        ' Restores db.ini and Error.log to their original names after zipping.
        If System.IO.File.Exists(IO.Path.Combine(pString, "save_db.ini")) Then
            System.IO.File.Move(IO.Path.Combine(pString, "save_db.ini"), IO.Path.Combine(pString, "db.ini"))
        End If
        If System.IO.File.Exists(IO.Path.Combine(pString, "save_Error.log")) Then
            System.IO.File.Move(IO.Path.Combine(pString, "save_Error.log"), IO.Path.Combine(pString, "Error.log"))
        End If
        End Try

        Return Ergebnis
    End Function

End Class
