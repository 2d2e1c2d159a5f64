''' <summary>
''' Creates and unpacks ZIP archives through the M_sevZip40 wrapper for three tasks: a backup of the
''' active database folder, the export of a single database together with its documents folder, and
''' the import of such an export into the standard database folder. DatensicherungInZipDatei picks
''' the source folder and target file, asks for a password if needed, and opens the progress dialog.
''' It then hands off to Zip_Folder, which reads the fields F, MitProgressbar and TxtProgress, so
''' those fields must be set before that call. The export goes through VerzeichnisZippen and the
''' import through AusZipExtrahieren. Both use the same fixed password and the layout
''' "&lt;name&gt;.mdb" plus "dokumente\&lt;name&gt;", so an export made here can be imported here.
''' </summary>
Public Class Class_ZipSev

    ''' <summary>
    ''' Progress dialog shown during a backup. DatensicherungInZipDatei creates it before Zip_Folder
    ''' runs, and Zip_Folder passes the handle of its TextBox1 to the ZIP routine.
    ''' </summary>
    Private F As Form_FortschrittsdialogSev
    ''' <summary>
    ''' Copied from the caller's MitProgressbar1. Zip_Folder reads it to decide whether F exists and
    ''' whose handle it passes on.
    ''' </summary>
    Private MitProgressbar As Boolean
    ''' <summary>
    ''' Optional TextBox for progress output. Zip_Folder uses it only when no progress dialog is
    ''' shown.
    ''' </summary>
    Private TxtProgress As TextBox

#Region "SevZIP-Routinen"
    ''' <summary>
    ''' Datensicherung als ZIP-Datei speichern
    ''' </summary>
    ''' <param name="Art">1=Öffnet Dialog; 2=ohne Dialog in den Zielordner; 3=ohne Dialog in die Zieldatei</param>
    ''' <param name="ZielpfadDatei">Zielpfad zur Datensicherung - wenn nichts angegeben wird: stdDokumentenverzeichnis</param>
    ''' <param name="Abschlussdialog">Gibt an, ob nach der Sicherung ein Dialog erscheint, der über die Sicherung informiert oder von alleine abläuft</param>
    ''' <param name="MitProgressbar1">Gibt an, ob ein ProgressDialog anzeigt werden soll</param>
    ''' <param name="TextBox">Optional. Hier kann eine TextBox übergeben werden, die als Zielbox für Fortschrittsinfos dient.</param>
    ''' <param name="MitPWEingabe">Gibt an, ob eine Passworteingabe erscheint (Vorbereitung für Export)</param>
    ''' <param name="OhneUnterverz">Gibt an, ob nur der Hauptordner ohne Unterverzeichnisse gesichert werden soll</param>
    ''' <remarks>Gesichert wird der Pfad der aktuellen Datenbank, ersatzweise der Standard-Datenbankpfad</remarks>
    Public Sub DatensicherungInZipDatei(ByVal Art As Byte, _
                                        ByVal ZielpfadDatei As String, _
                                        ByVal Abschlussdialog As Boolean, _
                                        ByVal MitProgressbar1 As Boolean, _
                                        ByVal TextBox As TextBox, _
                                        ByVal MitPWEingabe As Boolean, _
                                        ByVal OhneUnterverz As Boolean)
        'Zielbox setzen
        TxtProgress = TextBox
        ' Both fields must be filled here because Zip_Folder reads them later instead of taking
        ' them as parameters.
        MitProgressbar = MitProgressbar1
        Dim target As System.IO.DirectoryInfo
        Dim SourceDir As String = ""    'Verzeichnis der Datenbanken, die gesichert werden sollen
        Dim targetPath As String = ""
        Dim PW As String = ""
        '...............................................................Sucht den Pfad auf dem aktuelle Datenbank liegt, die gesichert werden soll
        SourceDir = M_Prog.oDBank.DBPfad
        ' Falls back to the standard database folder when no database is open. If both are empty,
        ' the backup stops after reporting an error.
        If SourceDir = "" Then SourceDir = M_Prog.oDBank.StdDBpfad
        If SourceDir = "" Then
            Class_Fehler.Fehler("Class_ZipSev30 > DatensicherungInZipDatei > sourceDir nicht vorhanden")
            Exit Sub
        End If

        '...............................................................
        '...............................................................Ziel-Pfad und -Dateiname für die Sicherung suchen und
        '...............................................................ggf. per Dialog ermitteln
        If (Art = 2 Or Art = 3) And ZielpfadDatei.Length = 0 Then
            ' Modes 2 and 3 show no dialog, so an empty target leaves nowhere to write and the
            ' backup is cancelled.
            MessageBox.Show("Kein Zielpfad angegeben -ohne Dialog-", "Fehler", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' Mode 2 treats ZielpfadDatei as a folder and builds a file name from "vermoegensbilanz",
        ' then a dash, year, month, day and hour-minute from the current time, then ".zip".
        If Art = 2 Then targetPath = System.IO.Path.Combine(ZielpfadDatei, _
                                                                "vermoegensbilanz" & _
                                                                String.Format("{0:-yyy-MM-dd-HHmm}", Now) & ".zip")

        ' Mode 3 uses ZielpfadDatei unchanged as the full archive path.
        If Art = 3 Then targetPath = ZielpfadDatei


        If Art = 1 Then   'Dialog soll bedient werden
            Dim zPfadSel As New SaveFileDialog

' Jump target for repeating the save dialog when the user picks the database folder itself. The
' dialog object is reused, and its filter and proposed file name are set again on each pass.
Wiederholung:               'Sprungmarke

            zPfadSel.Filter = "ZIP-Dateien (*.zip)|*.zip"

            'StartVerzeichnis eintragen:
            zPfadSel.FileName = "vermoegensbilanz" & String.Format("{0:-yyy-MM-dd-HHmm}", Now) & IIf(MitPWEingabe, "-EXP", "") & ".zip"

            ' GetDirectoryName takes everything before the last separator, so "C:\Backup\alt.zip"
            ' gives "C:\Backup". An invalid path only leaves the initial folder unset because the
            ' exception is swallowed.
            If ZielpfadDatei.Length > 0 Then
                Try
                    zPfadSel.InitialDirectory = System.IO.Path.GetDirectoryName(ZielpfadDatei)
                Catch ex As Exception

                End Try

            Else

                Dim mydat As New Class_Datei
                ' Without a given target, the last backup folder is read from key "dspath" in
                ' section "datensicherung" of db.ini in the standard database folder. If it is
                ' empty, the user's Documents folder is used.
                Dim dspath As String = mydat.INIRead(System.IO.Path.Combine(M_Prog.oDBank.StdDBpfad, "db.ini"), _
                                                     "datensicherung", _
                                                     "dspath")
                mydat = Nothing
                If dspath <> "" Then
                    zPfadSel.InitialDirectory = dspath
                Else
                    zPfadSel.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                End If
            End If


            ' Cancel ends the method without creating an archive. OK continues with the chosen
            ' full path.
            If zPfadSel.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' A case-sensitive string comparison of folder paths. It stops the archive from
                ' being written into the folder that is being zipped.
                If System.IO.Path.GetDirectoryName(zPfadSel.FileName) = SourceDir Then
                    MessageBox.Show("Der gewählte Speicherort ist der Pfad für die aktiven Datenbanken." & vbCrLf & _
                                    "Wählen Sie einen anderen Ordner für die Datensicherung!", _
                                    "Datensicherung", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Exclamation)
                    GoTo Wiederholung
                End If

                targetPath = zPfadSel.FileName      'Datei in eine ZIP-Datei sichern

            Else    'Button Abbrechen ------------------------------------------------------------------Abbruchpfad
                Exit Sub
            End If
        End If
        '...............................................................

        If MitPWEingabe Then
            ' Mode 2 of Form_PW2 is the export variant. The password is only used when the dialog
            ' returns OK with non-blank text.
            Dim DBPW As New Form_PW2(2)             'DBPW.Mode=2: Für Export

            DBPW.ShowDialog()
            If DBPW.Result = M_Prog.eAenderArt.OK Then
                ' A blank entry or a cancelled dialog aborts the whole backup instead of falling
                ' back to an unprotected archive.
                If Trim(DBPW.txt_PW1.Text) <> "" Then
                    PW = DBPW.txt_PW1.Text 'Passwort ermitteln
                    DBPW.Dispose()
                Else
                    DBPW.Dispose()
                    Exit Sub
                End If
            Else
                DBPW.Dispose()
                Exit Sub
            End If
        End If


        '-------------------------------------------------------ReadOnly-Attribut entfernen
        target = New System.IO.DirectoryInfo(SourceDir)
        ' Clears the read-only flag on the files to be saved. Without subfolders only the top
        ' folder's files are handled; otherwise the files of the direct subfolders are handled
        ' too, but nothing deeper.
        If OhneUnterverz Then
            For Each File As System.IO.FileInfo In target.GetFiles
                Class_Datei1.RemoveWriteProtection(File.FullName)
            Next
        Else
            For Each File As System.IO.FileInfo In target.GetFiles
                Class_Datei1.RemoveWriteProtection(File.FullName)
            Next
            For Each dir As System.IO.DirectoryInfo In target.GetDirectories
                For Each file As System.IO.FileInfo In dir.GetFiles
                    Class_Datei1.RemoveWriteProtection(file.FullName)
                Next
            Next
        End If
        '-------------------------------------------------------

        '###
        '### Ausführen der eigentlichen Routine
        '###
        Dim anzZip As Integer
        Try

            If MitProgressbar Then
                F = New Form_FortschrittsdialogSev
                F.ProgressBar1.Value = 0
                F.Label2.Text = "Datensicherung wird erstellt"
                F.Show()
                ' Gives the new form a chance to paint before Zip_Folder blocks the UI thread for
                ' the length of the compression.
                Application.DoEvents()
            End If
            ' Returns the file count reported by the ZIP routine; a negative value is treated as
            ' an error below.
            anzZip = Zip_Folder(SourceDir, targetPath, PW, OhneUnterverz)
            Application.DoEvents()
            Application.DoEvents()
            If MitProgressbar Then
                F.Close()
                F.Dispose()
            End If

            If Abschlussdialog Then
                ' Zero counts as success here, so an empty archive still gets the confirmation
                ' message.
                If anzZip >= 0 Then
                    MessageBox.Show(anzZip.ToString & " Dateien gesichert in: " & vbCrLf & vbCrLf & _
                                    targetPath, _
                                    "Datensicherung", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Asterisk)
                    If MitPWEingabe Then
                        Dim msg As DialogResult = MessageBox.Show("Soll der Ordner mit der Exportdatei jetzt geöffnet werden?", _
                                                                  "Datenexport", _
                                                                  MessageBoxButtons.YesNo, _
                                                                  MessageBoxIcon.Question, _
                                                                  MessageBoxDefaultButton.Button1)
                        If msg = Windows.Forms.DialogResult.Yes Then
                            ' Opens Explorer with the archive selected. For an absolute
                            ' targetPath, as the save dialog returns, Path.Combine ignores
                            ' SourceDir and yields targetPath itself.
                            Shell("explorer /e,/select, " & System.IO.Path.Combine(SourceDir, targetPath), AppWinStyle.NormalFocus)
                        End If
                    End If
                Else
                    Class_Fehler.Fehler("Bei der Datensicherung ist ein Fehler aufgetreten! (" & anzZip.ToString & ")")
                End If
            Else
                ' Without the closing dialog, only failures are reported.
                If anzZip < 0 Then Class_Fehler.Fehler("Bei der Datensicherung ist ein Fehler aufgetreten! (" & anzZip.ToString & ")")
            End If

        Catch exp As Exception
            ' The progress form may already be closed if the exception occurred after the normal
            ' close, so it is checked before closing again.
            If MitProgressbar AndAlso F IsNot Nothing AndAlso Not F.IsDisposed Then
                F.Close()
                F.Dispose()
            End If
            Class_Fehler.Fehler(exp, "Class_ZipSev > DatensicherungInZipDatei" & vbCrLf & targetPath)
        End Try

    End Sub

    ''' <summary>
    ''' Ordnerinhalte und Unterordner langzeitsichern
    ''' </summary>
    ''' <param name="sourceDir">Quellpfad</param>
    ''' <param name="ZielPfad">Zielpfad inklusive der Datei auf die gesichert werden soll</param>
    ''' <param name="pw">Kennwort</param>
    ''' <param name="ohneUnterverz">Gibt an, ob nur der gewählte Hauptordner gesichert</param>
    ''' <returns>Anzahl der Dateien in der Ziel-ZIP-Datei</returns>
    ''' <remarks></remarks>
    Private Function Zip_Folder(ByVal sourceDir As String, _
                                ByVal ZielPfad As String, _
                                ByVal pw As String, _
                                ByVal ohneUnterverz As Boolean) As Integer
        ' Zips the whole source folder into ZielPfad and returns the count from
        ' sevZIP_ZipFolderEx. db.ini and Error.log are renamed for the duration of the call and
        ' renamed back in the Finally block.
        Dim AnzahlSichern As Integer
        Dim hdl As IntPtr
        Dim unterverzeichnisse As Integer

        ' A failed registration check only shows a message; the routine continues anyway.
        If Not M_sevZip40.sevZipReg Then
            MsgBox("RegKeySevZip falsch")
        End If

        M_sevZip40.sevZIP_SetLanguage(1)
        M_sevZip40.sevZIP_SetCompressionRate(6)
        M_sevZip40.sevZIP_IncludeSystemFiles(False)
        M_sevZip40.sevZIP_IncludeHiddenFiles(True)
        M_sevZip40.sevZIP_IncludeOnlyArchivFiles(False)

        M_sevZip40.sevZip_ResetArchivBit(0)
        Dim zTmpP As String = M_Prog.tmpPfad
        M_sevZip40.sevZIP_SetTempPath(zTmpP)

        Dim inZipPfad As String
        Dim inSourceVerz As String

        'Verzeichnisse eintragen
        inSourceVerz = sourceDir
        inZipPfad = ZielPfad

        'Verschlüsselung
        If pw <> "" Then
            ' With a password the archive is AES-256 encrypted. Otherwise standard ZIP encryption
            ' is set, used with the fixed password assigned below.
            M_sevZip40.sevZip_SetEncryption(M_sevZip40.EncryptMode.emAES256)
        Else
            M_sevZip40.sevZip_SetEncryption(M_sevZip40.EncryptMode.emStandard)
        End If


        zTmpP = ""
        ' This root setting is replaced by the source folder before zipping starts.
        M_sevZip40.sevZIP_SetRootDir(zTmpP)

        Dim inPw As String 'Passworteingabe
        If pw <> "" Then
            inPw = pw

        Else
            ' With no password given, the fixed built-in password is used, so the archive is still
            ' protected.
            inPw = "<ZIP_PASSWORD>"
        End If

        Dim vollVerz As Integer

        vollVerz = 1

        ' Converts the Boolean into the 0/1 flag that sevZIP_ZipFolderEx expects for including
        ' subfolders.
        If ohneUnterverz Then
            unterverzeichnisse = 0
        Else
            unterverzeichnisse = 1
        End If

        M_sevZip40.sevZIP_SetRootDir(inSourceVerz)

        'Lösche save_db.ini, falls vorhanden
        If System.IO.File.Exists(System.IO.Path.Combine(inSourceVerz, "save_db.ini")) Then
            ' Leftover save_ files from an interrupted earlier run are removed first, because
            ' File.Move throws when the target name already exists.
            System.IO.File.Delete(System.IO.Path.Combine(inSourceVerz, "save_db.ini"))

        End If

        'Lösche save_Error.log, falls vorhanden
        If System.IO.File.Exists(System.IO.Path.Combine(inSourceVerz, "save_Error.log")) Then
            System.IO.File.Delete(System.IO.Path.Combine(inSourceVerz, "save_Error.log"))
        End If

        'inSourceVerz: Datei db.ini  zwischen speichern
        If System.IO.File.Exists(System.IO.Path.Combine(inSourceVerz, "db.ini")) Then
            ' The archive therefore holds save_db.ini instead of db.ini. The live file is restored
            ' in the Finally block below.
            System.IO.File.Move(System.IO.Path.Combine(inSourceVerz, "db.ini"), _
                                System.IO.Path.Combine(inSourceVerz, "save_db.ini"))
        End If

        ' Everything after the db.ini rename sits in this Try, so the Finally block renames the
        ' file back even if the Error.log rename or zipping throws.
        Try
        'inSourceVerz: Datei Error.log  zwischen speichern
        If System.IO.File.Exists(System.IO.Path.Combine(inSourceVerz, "Error.log")) Then
            System.IO.File.Move(System.IO.Path.Combine(inSourceVerz, "Error.log"), _
                                System.IO.Path.Combine(inSourceVerz, "save_Error.log"))
        End If
        '--

        If MitProgressbar Then
            ' Only valid when MitProgressbar is set, because F is created only in that case.
            hdl = F.TextBox1.Handle
        ElseIf TxtProgress IsNot Nothing Then
            ' Without a progress dialog, the handle of the given TextBox is passed. Without a
            ' TextBox, hdl stays 0, so no progress output window is given.
            hdl = TxtProgress.Handle
        End If
        ' Full directory paths are stored in the archive (vollVerz = 1). The handle is narrowed to
        ' Int32 for the ZIP routine, and an unset handle is passed as 0.
        AnzahlSichern = M_sevZip40.sevZIP_ZipFolderEx(inZipPfad, _
                                             inSourceVerz, _
                                             "*.*", _
                                             unterverzeichnisse, _
                                             inPw, _
                                             vollVerz, _
                                             hdl.ToInt32)

        Finally
        'inSourceVerz: Datei db.ini zurücksetzen
        If System.IO.File.Exists(System.IO.Path.Combine(inSourceVerz, "save_db.ini")) Then
            ' The restore runs once sevZIP_ZipFolderEx has returned or failed. Until then the live
            ' folder holds save_db.ini and no db.ini.
            System.IO.File.Move(System.IO.Path.Combine(inSourceVerz, "save_db.ini"), _
                                System.IO.Path.Combine(inSourceVerz, "db.ini"))
        End If

        'inSourceVerz: Datei Error.log zurücksetzen
        If System.IO.File.Exists(System.IO.Path.Combine(inSourceVerz, "save_Error.log")) Then
            ' Restores Error.log the same way. Each restore runs only if its save_ file exists, so
            ' a file that was never renamed is left alone.
            System.IO.File.Move(System.IO.Path.Combine(inSourceVerz, "save_Error.log"), _
                                System.IO.Path.Combine(inSourceVerz, "Error.log"))
        End If

        End Try
        ' The count is returned only when no exception escaped. Otherwise the exception goes on to
        ' the caller's Catch.
        Return AnzahlSichern

    End Function

    ''' <summary>
    ''' Exports one database: it copies the .mdb and its documents folder into a fresh temporary
    ''' folder, adds a description file, zips everything with the fixed password and removes the
    ''' temporary folder again.
    ''' </summary>
    Public Sub DatenbankExportInZipDatei(ByVal DatenbankPfadDatei As String, _
                                         ByVal Zippfaddatei As String, _
                                         ByVal IndivName1 As String)

        Dim OriginalDBPfad As String = System.IO.Path.GetDirectoryName(DatenbankPfadDatei) 'Originaldatenbankpfad, in dem die Dokumente liegen
        Dim DokumentePfad As String = ""    'Originaldok-Pfad, in dem die Dokumente liegen
        ' The name without extension is the key for the documents folder; "C:\Daten\haus.mdb"
        ' gives "haus" and the folder "C:\Daten\dokumente\haus".
        Dim dbname As String = System.IO.Path.GetFileNameWithoutExtension(System.IO.Path.GetFileName(DatenbankPfadDatei))
        Dim TmpPfadOriginaldokuments As String = ""   'Temporäres Verzeichnis für die zu exportierenden Daten
        Dim IndivName As String = IndivName1

        'Exportverzeichnis anlegen und die dort anzuzeigende Datenbank kopieren:

        Dim exportdbversion As Integer
        Dim LizensiertenName As String
        Dim LizenseOrg As String

        Try

            DokumentePfad = System.IO.Path.Combine(OriginalDBPfad, "dokumente\" & dbname)

            ' A random name without its dot gives a unique subfolder of the program's temporary
            ' folder. A stale folder with the same name is deleted first.
            TmpPfadOriginaldokuments = System.IO.Path.Combine(M_Prog.tmpPfad, _
                                                          System.IO.Path.GetRandomFileName.Replace(".", ""))

            If System.IO.Directory.Exists(TmpPfadOriginaldokuments) Then
                My.Computer.FileSystem.DeleteDirectory(TmpPfadOriginaldokuments, _
                                               Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            System.IO.Directory.CreateDirectory(TmpPfadOriginaldokuments)

            'Datenbank kopieren
            System.IO.File.Copy(DatenbankPfadDatei, _
                                System.IO.Path.Combine(TmpPfadOriginaldokuments, System.IO.Path.GetFileName(DatenbankPfadDatei)), _
                                True)

            'Dokumente kopieren
            If System.IO.Directory.Exists(DokumentePfad) Then
                ' The documents folder is copied only if it has files directly inside it. A folder
                ' holding only subfolders is left out of the export.
                If My.Computer.FileSystem.GetFiles(DokumentePfad).Count > 0 Then
                    System.IO.Directory.CreateDirectory(System.IO.Path.Combine(TmpPfadOriginaldokuments, "dokumente"))
                    Dim zzz As String = System.IO.Path.Combine(System.IO.Path.Combine(TmpPfadOriginaldokuments, "dokumente"), dbname)
                    System.IO.Directory.CreateDirectory(zzz)
                    My.Computer.FileSystem.CopyDirectory(DokumentePfad, zzz, True)
                End If
            End If

            ' Licence data is filled only for a registered copy; otherwise both fields stay empty
            ' in exportinfo.txt.
            LizensiertenName = "" : LizenseOrg = ""

            If Lizenz.sevLock_IsRegistered <> 0 Then
                LizensiertenName = Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserName)
                LizenseOrg = Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserOtherInfo)
            End If

            'Infos zur Datenbank holen
            Dim versdatum As Date = Nothing
            Dim fdb As New IO.FileInfo(DatenbankPfadDatei)
            versdatum = fdb.LastWriteTime
            exportdbversion = DB.Class_DB_aktualisieren.DBVersion
            Dim exportdbexelibversion As String = My.Application.Info.Version.ToString()

            ' Pipe-separated line: database name, individual name, licensee, organisation, last
            ' write time of the .mdb, export time, program version, database version. Any value
            ' containing "|" would shift the fields.
            Dim daten As String = dbname _
                    & "|" & IndivName _
                    & "|" & LizensiertenName _
                    & "|" & LizenseOrg _
                    & "|" & versdatum _
                    & "|" & Now.ToString _
                    & "|" & exportdbexelibversion _
                    & "|" & exportdbversion.ToString

            My.Computer.FileSystem.WriteAllText(System.IO.Path.Combine(TmpPfadOriginaldokuments, "exportinfo.txt"), _
                                                daten, _
                                                False)

            ' Subfolders are included so that "dokumente\<name>" ends up in the archive next to
            ' the .mdb, the layout DatenbankImportAusZipDatei expects.
            Dim anzdateien As Long = VerzeichnisZippen(TmpPfadOriginaldokuments, Zippfaddatei, "<ZIP_PASSWORD>", True, "*.*")

            ' Zero reports a failure and a positive count reports success. The -1 from an
            ' exception in VerzeichnisZippen gets neither message, since that error was already
            ' reported there.
            If anzdateien = 0 Then
                MessageBox.Show("Erstellen der Zip-Datei ist fehlgeschlagen.", _
                                "Datenbankexport", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)

            End If

            If anzdateien > 0 Then
                MessageBox.Show("Datenbank exportiert (" & anzdateien.ToString & ")", _
                                "Datenbankexport", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Information)
            End If

            ' The temporary folder is removed on success and, through the Catch block, on failure,
            ' with all its contents.
            If System.IO.Directory.Exists(TmpPfadOriginaldokuments) Then
                My.Computer.FileSystem.DeleteDirectory(TmpPfadOriginaldokuments, _
                                               Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
        Catch exp As Exception
            Class_Fehler.Fehler(exp, "Class_ZipSev > DatenbankexportInZipDatei" & vbCrLf & Zippfaddatei)
            If System.IO.Directory.Exists(TmpPfadOriginaldokuments) Then
                My.Computer.FileSystem.DeleteDirectory(TmpPfadOriginaldokuments, _
                                               Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Importiert eine Datenbank:
    ''' 1)Extrahiert den Inhalt eines Exportes in einen Temppfad
    ''' 2)Benennt die Datenbank und ihr Dokumentenverzeichnis ggf. um
    ''' 3)Verschiebt Datenbank und Dokumentendateien in das Standard-Datenbankverzeichnis.
    ''' </summary>
    ''' <param name="ZipPfadDatei"></param>
    ''' <param name="AltDBohneExt">Bennung der zu entpackenden MDB im ZIP-Archiv</param>
    ''' <param name="ZielDBmitExt">Datenbankname mit Extension der Datenbank - ohne Pfad</param>
    ''' <param name="Hinweislabel">Formular-Label, um Informationen anzuzeigen</param>
    ''' <remarks></remarks>
    Public Sub DatenbankImportAusZipDatei(ByVal ZipPfadDatei As String, _
                                          ByVal AltDBohneExt As String, _
                                          ByVal ZielDBmitExt As String, _
                                          ByRef Hinweislabel As Label)
        ' Imports an export archive: it extracts to a temporary folder, renames the database and
        ' documents folder to the target name, replaces an existing database of that name and
        ' moves the new files into the standard database folder. Each stage has its own error
        ' handler and stops the import when it fails.
        Dim targetTmp As String = ""
        Dim dbName As String = System.IO.Path.GetFileNameWithoutExtension(ZielDBmitExt)
        Dim dbPfadname As String = ""

        ' Ermittle_StdDBPfad fills dbPfadname by reference. If it fails, the import ends without
        ' any message here.
        If Not DBank.Ermittle_StdDBPfad(dbPfadname) Then Exit Sub


        Hinweislabel.Text = "Daten temporär extrahieren ..."
        Application.DoEvents()

        'Temp-Pfad zum Extrahieren anlegen
        'Datenbank und Dokumentenverzeichnis extrahieren
        Try
            targetTmp = System.IO.Path.Combine(M_Prog.tmpPfad, _
                                                           System.IO.Path.GetRandomFileName.Replace(".", ""))
            ' Uses the same fixed password as the export and overwrite mode 2. AusZipExtrahieren
            ' returns -1 for an archive that fails its check.
            Dim rück As Long = AusZipExtrahieren(ZipPfadDatei, targetTmp, "<ZIP_PASSWORD>", 2, "*.*")

            ' Zero or a negative result is treated as a failed extraction here.
            If rück <= 0 Then
                Class_Fehler.Fehler("Datenbankimport ist fehlgeschlagen. Export in TempPfad war nicht möglich. Class_ZipSev > DatenbankimportAusZipDatei")
                Exit Sub
            End If

            'Datenbank umbenennen
            If AltDBohneExt & ".mdb" <> ZielDBmitExt Then
                ' Only the .mdb extension is considered. For example, AltDBohneExt "haus" and
                ' ZielDBmitExt "haus2.mdb" rename "haus.mdb" to "haus2.mdb" and "dokumente\haus"
                ' to "dokumente\haus2".
                System.IO.File.Move(System.IO.Path.Combine(targetTmp, AltDBohneExt & ".mdb"), System.IO.Path.Combine(targetTmp, ZielDBmitExt))

                'Dokumentenverzeichnis umbenennen
                If System.IO.Directory.Exists(System.IO.Path.Combine(System.IO.Path.Combine(targetTmp, "dokumente"), AltDBohneExt)) Then
                    System.IO.Directory.Move(System.IO.Path.Combine(System.IO.Path.Combine(targetTmp, "dokumente"), AltDBohneExt), _
                                             System.IO.Path.Combine(System.IO.Path.Combine(targetTmp, "dokumente"), dbName))
                End If
            End If

            Hinweislabel.Text = "Datenbanken und Dokumente löschen ..."
            Application.DoEvents()


            Dim target As System.IO.DirectoryInfo
            Dim file As System.IO.FileInfo

            'ggf. vorhandene gleiche Datenbank im Pfad löschen:
            If System.IO.File.Exists(System.IO.Path.Combine(dbPfadname, ZielDBmitExt)) Then
                ' The old documents folder is deleted only when a database of the same name
                ' existed. A documents folder without a database is kept, and moved files are
                ' merged into it later.
                System.IO.File.Delete(System.IO.Path.Combine(dbPfadname, ZielDBmitExt))
                target = New System.IO.DirectoryInfo(System.IO.Path.Combine(System.IO.Path.Combine(dbPfadname, "dokumente"), dbName))
                If target.Exists Then
                    For Each file In target.GetFiles
                        file.Delete()
                    Next
                    ' The folder is deleted together with any subfolders.
                    target.Delete(True)
                End If
            End If

            Application.DoEvents()

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "class_ZipSev.vb > datenbankimportauszipdatei > Importdatei extrahieren ggf. Umbenennen")
            Exit Sub
        End Try

        'Neue Datenbank und Dokumente ins std.datenbankverzeichnis verschieben
        Hinweislabel.Text = "Datenbanken und Dokumente kopieren ..."
        Application.DoEvents()

        Try
            ' File.Move throws if the target file exists; that is ruled out by the deletion above
            ' unless deleting failed.
            System.IO.File.Move(System.IO.Path.Combine(targetTmp, ZielDBmitExt), System.IO.Path.Combine(dbPfadname, ZielDBmitExt))
            'Dokumente verschieben
            If System.IO.Directory.Exists(System.IO.Path.Combine(System.IO.Path.Combine(targetTmp, "dokumente"), dbName)) Then
                'DB-Pfad Dokumente anlegen:
                If System.IO.Directory.Exists(System.IO.Path.Combine(System.IO.Path.Combine(dbPfadname, "dokumente"), dbName)) Then
                Else
                    System.IO.Directory.CreateDirectory(System.IO.Path.Combine(System.IO.Path.Combine(dbPfadname, "dokumente"), dbName))
                End If

                Dim ziel As String = System.IO.Path.Combine(System.IO.Path.Combine(dbPfadname, "dokumente"), dbName)
                Dim quellOrdner As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(System.IO.Path.Combine(System.IO.Path.Combine(targetTmp, "dokumente"), dbName))

                ' The top-level files and the subfolders of the documents folder are moved.
                For Each fil As System.IO.FileInfo In quellOrdner.GetFiles
                    ' Moving file by file and folder by folder lets the contents merge into an
                    ' existing target folder. A name that already exists there makes the move
                    ' throw.
                    fil.MoveTo(System.IO.Path.Combine(ziel, fil.Name))
                Next
                For Each unterOrdner As System.IO.DirectoryInfo In quellOrdner.GetDirectories
                    unterOrdner.MoveTo(System.IO.Path.Combine(ziel, unterOrdner.Name))
                Next

            End If
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "class_ZipSev.vb > datenbankimportauszipdatei > DBPfad kopieren")
            Exit Sub
        End Try

        Hinweislabel.Text = "Temporäre Daten löschen..."
        Application.DoEvents()
        'Temp-Dateien löschen
        Dim TargetTmp2 As System.IO.DirectoryInfo
        Try

            If System.IO.Directory.Exists(System.IO.Path.Combine(System.IO.Path.Combine(targetTmp, "dokumente"), dbName)) Then
                ' Both Directory.Delete calls are non-recursive. They succeed only when the
                ' folders are empty, which holds after every entry was moved and "dokumente" held
                ' nothing but this database's folder.
                System.IO.Directory.Delete(System.IO.Path.Combine(System.IO.Path.Combine(targetTmp, "dokumente"), dbName))
                System.IO.Directory.Delete(System.IO.Path.Combine(targetTmp, "dokumente"))
            End If

            ' Deletes the files remaining in the temporary root, then the root itself. Any
            ' subfolder left behind makes this throw, which is only reported.
            TargetTmp2 = New System.IO.DirectoryInfo(targetTmp)
            If TargetTmp2.Exists Then
                For Each file As System.IO.FileInfo In TargetTmp2.GetFiles
                    file.Delete()
                Next

                TargetTmp2.Delete()
            End If
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "class_ZipSev.vb > datenbankimportauszipdatei > Temporäre Daten löschen...")
        End Try

        Hinweislabel.Text = ""
        Application.DoEvents()
        ' The success message also appears when cleaning up the temporary data failed, because
        ' that failure is only logged.
        MessageBox.Show("Datenbank >> " & dbName & " << wurde importiert.", _
                        "Datenbankimport", _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Zip-Datei einer Datei
    ''' </summary>
    ''' <param name="DateiPfadDatei">Vollständige Quelldatei (MDB-Datei)</param>
    ''' <param name="ZipPfadDatei">Generierte ZIP-Datei inklusive ""z.zip""</param>
    ''' <param name="Passwort">Optionales Passwort</param>
    ''' <param name="nOverwrite1">Überschreibmodus</param>
    ''' <returns>Gibt die Anzahl der Dateien zurück, die ins Zipfile gelangt sind.</returns>
    ''' <remarks></remarks>
    Private Function EineDateiZippen(ByVal DateiPfadDatei As String, _
                                   ByVal ZipPfadDatei As String, _
                                   ByVal Passwort As String, _
                                   ByVal nOverwrite1 As Long) As Long
        ' Zips a single file into ZipPfadDatei with the given password and overwrite mode. It
        ' returns the count from sevZIP_ZipFile, or -1 after an exception is reported.
        Dim sourceFileList As String
        Dim nOverwrite As Long
        Dim anzahl As Long
        Dim ZipDatei As String
        Dim pw As String

        Try
            If Not M_sevZip40.sevZipReg Then
                MsgBox("RegKeySevZip falsch")
            End If

            M_sevZip40.sevZIP_SetLanguage(1)
            M_sevZip40.sevZIP_SetCompressionRate(6)

            'Temp-Pfad eintragen
            Dim zDumpFolder As String = M_Prog.tmpPfad
            M_sevZip40.sevZIP_SetTempPath(zDumpFolder)

            'Verzeichnisse eintragen
            sourceFileList = DateiPfadDatei
            ZipDatei = ZipPfadDatei

            'VerzeichnisPfad eintragen
            zDumpFolder = System.IO.Path.GetDirectoryName(DateiPfadDatei)
            ' The root is the file's own folder, so the archive entry is stored relative to it.
            M_sevZip40.sevZIP_SetRootDir(zDumpFolder)

            'Passwort eintragen
            pw = Passwort

            'Funktioneintragungen
            nOverwrite = nOverwrite1
            ' The final argument 0 means no progress window handle is passed.
            anzahl = M_sevZip40.sevZIP_ZipFile(ZipDatei, sourceFileList, pw, nOverwrite, 0)
            EineDateiZippen = anzahl
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Fehler aufgetreten: Class_ZipSev.vb > EineDateiZippen")
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Ordnerinhalt und Unterordner zippen
    ''' </summary>
    ''' <param name="OrdnerPfad">Pfad in dem die Dateien liegen, die gesichert werden sollen; z.B. inSourceVerz</param>
    ''' <param name="ZIPPfadDatei">Ziel-Zip-Pfad-datei in die gesichert wird</param>
    ''' <param name="Passwort">Passwort</param>
    ''' <param name="MitUnterordner">Gibt an, ob Unterordner berücksichtigt werden</param>
    ''' <param name="DateiFilter">Filter, der eingehalten werden soll, z.B. *.*</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function VerzeichnisZippen(ByVal OrdnerPfad As String, _
                                       ByVal ZIPPfadDatei As String, _
                                       ByVal Passwort As String, _
                                       ByVal MitUnterordner As Boolean, _
                                       ByVal DateiFilter As String) As Long
        ' Zips the contents of OrdnerPfad into ZIPPfadDatei. It returns the count from
        ' sevZIP_ZipFolderEx, or -1 after an exception is reported.
        Dim inSourceVerz As String
        Dim inZipPfad As String
        Dim vollVerz As Long
        Dim inPw As String
        Dim unterverzeichnisse As Long
        Dim FileMasks As String
        Dim result As Long

        Try
            If Not M_sevZip40.sevZipReg Then
                MsgBox("RegKeySevZip falsch")
            End If

            M_sevZip40.sevZIP_SetLanguage(1)
            M_sevZip40.sevZIP_SetCompressionRate(6)

            'Verzeichnisse eintragen
            inSourceVerz = OrdnerPfad
            inZipPfad = ZIPPfadDatei

            'VerzeichnisPfad eintragen
            M_sevZip40.sevZIP_SetRootDir(OrdnerPfad)
            ' Unlike Zip_Folder, this sets the archive-only and system-file options to True.
            ' Because the wrapper keeps its settings between calls, each method sets the options
            ' it depends on.
            M_sevZip40.sevZIP_IncludeOnlyArchivFiles(True)
            M_sevZip40.sevZIP_IncludeSystemFiles(True)                     'systemdateien
            M_sevZip40.sevZIP_IncludeHiddenFiles(True)                     'hiddendateien
            M_sevZip40.sevZip_ResetArchivBit(0)

            'Passworteingabe
            inPw = Passwort
            'unterVerzeichnisse sichern nein(0), ja(1)
            If MitUnterordner Then unterverzeichnisse = 1 Else unterverzeichnisse = 0
            'Filter
            If Trim(DateiFilter) = "" Then DateiFilter = "*.*"
            FileMasks = DateiFilter
            'vollständiger Verzeichnispfad
            vollVerz = 1
            ' A blank filter was replaced by "*.*" above. No progress handle is passed, so nothing
            ' is shown during zipping.
            result = M_sevZip40.sevZIP_ZipFolderEx(inZipPfad, _
                                                inSourceVerz, _
                                                FileMasks, _
                                                unterverzeichnisse, _
                                                inPw, _
                                                vollVerz, _
                                                0)
            VerzeichnisZippen = result
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Fehler aufgetreten: Class_ZipSev.vb > VerzeichnisZippen")
            ' Callers must therefore check for negative results as well as zero.
            Return -1
        End Try

    End Function


    ''' <summary>
    ''' Extrahiert eine ZipDatei in den gewünschten Zielordner (zB TempVerzeichnis)
    ''' </summary>
    ''' <param name="ZipPfadDatei">Quell-ZIP-Datei</param>
    ''' <param name="Zielpfad">Extraktionspfad</param>
    ''' <param name="Passwort"></param>
    ''' <param name="nOverwriteState1">Überschreibmodus</param>
    ''' <param name="Filter">z.B. "*.*"</param>
    ''' <returns>Anzahl der exportierten Dateien oder Fehlermeldung</returns>
    ''' <remarks></remarks>
    Public Function AusZipExtrahieren(ByVal ZipPfadDatei As String, _
                                      ByVal Zielpfad As String, _
                                      ByVal Passwort As String, _
                                      ByVal nOverwriteState1 As Long, _
                                      ByVal Filter As String) As Long
        ' Extracts the files matching Filter into Zielpfad and returns the count from
        ' sevZIP_UnzipEx. It returns -1 when the archive check fails.
        Dim zPfad As String
        Dim zipFile As String
        Dim Pw As String
        Dim nOverwriteState As Long
        Dim nPath As Long
        Dim FileMasks As String

        If Not M_sevZip40.sevZipReg Then
            MsgBox("RegKeySevZip falsch")
        End If

        M_sevZip40.sevZIP_SetLanguage(1)
        zipFile = ZipPfadDatei
        zPfad = Zielpfad     'ZielPfad
        Pw = Passwort
        nOverwriteState = nOverwriteState1
        nPath = 1
        FileMasks = Filter

        ' The archive is checked with the password before extracting. A nonzero check result shows
        ' a warning and prevents any partial extraction.
        If M_sevZip40.sevZIP_CheckZipFile(zipFile, Pw) <> 0 Then
            MessageBox.Show("Achtung!" & vbCrLf & "Die Zip-Datei ist entweder beschädigt oder enthält keine Dateien!", _
                               "Daten extrahieren aus ZIP-Datei", _
                               MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End If

        ' nPath = 1 is passed so the paths stored in the archive are used, which recreates
        ' "dokumente\<name>" under Zielpfad for the import.
        Dim Ergebn As Long = M_sevZip40.sevZIP_UnzipEx(zipFile, _
                                                    zPfad, _
                                                    FileMasks, _
                                                    nPath, _
                                                    Pw, _
                                                    nOverwriteState, _
                                                    0)
        Return Ergebn

    End Function

#End Region

    '###################################################################### 
    Private Function DateiNameOK(ByVal Dateiname As String) As Boolean
        'Funktion, die prüft, ob nur tolerierte Zeichen, Zahlen, Bindestriche vorkommen
        DateiNameOK = True
        Dim unzulZeichen As Char() = System.IO.Path.GetInvalidFileNameChars
        Dim zeichen As String
        Dim erlaubt = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz_-"
        ' The name passes only if every character is an ASCII letter, digit, "_" or "-". So
        ' "Haus_2024-a" passes and "Haus 1" fails on the space; an empty name passes because the
        ' loop never runs.
        For i As Integer = 0 To Dateiname.Length - 1
            zeichen = Dateiname.Substring(i, 1)
            If erlaubt.IndexOf(zeichen) < 0 Then Return False
        Next
    End Function

End Class
