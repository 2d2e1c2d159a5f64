' Stand-in for the native sevZip 4.0 library (sevZip40.dll) and M_sevZip40, the program's VB
' declaration module for it; neither is to be had. It holds the members that 001 (Class_Zip) and
' 004 (Class_ZipSev, Form_DS, Form_DB_ohne_Betraege, Class_Dokumente) call and hands the ZIP work to
' SharpZipLib. sevZipReg, the library's own registration check, answers "not registered".
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip

Public Module M_sevZip40

    Public Enum EncryptMode
        emStandard = 1
        emAES256 = 4
    End Enum

    Private RootDir As String = ""
    Private Kompressionsrate As Integer = 6
    Private Systemdateien As Boolean = False
    Private VersteckteDateien As Boolean = True
    Private NurArchivdateien As Boolean = False
    Private ArchivBitZuruecksetzen As Integer = 0
    Private Verschluesselung As EncryptMode = EncryptMode.emStandard
    Private OffeneZip As ZipFile

    ''' <summary>
    ''' Registrierungsprüfung der Bibliothek: dieser Ersatz ist nicht registriert.
    ''' </summary>
    Public Function sevZipReg() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Sprache der Meldungen der Bibliothek; dieser Ersatz zeigt keine eigenen Meldungen.
    ''' </summary>
    Public Sub sevZIP_SetLanguage(ByVal Sprache As Integer)
    End Sub

    ''' <summary>
    ''' Ordner für Zwischendateien; SharpZipLib legt seine Zwischendatei neben dem Archiv an.
    ''' </summary>
    Public Sub sevZIP_SetTempPath(ByVal Pfad As String)
    End Sub

    Public Sub sevZIP_SetCompressionRate(ByVal Rate As Integer)
        Kompressionsrate = Rate
    End Sub

    Public Sub sevZIP_IncludeSystemFiles(ByVal Ja As Boolean)
        Systemdateien = Ja
    End Sub

    Public Sub sevZIP_IncludeHiddenFiles(ByVal Ja As Boolean)
        VersteckteDateien = Ja
    End Sub

    Public Sub sevZIP_IncludeOnlyArchivFiles(ByVal Ja As Boolean)
        NurArchivdateien = Ja
    End Sub

    Public Sub sevZip_ResetArchivBit(ByVal Zuruecksetzen As Integer)
        ArchivBitZuruecksetzen = Zuruecksetzen
    End Sub

    ''' <summary>
    ''' Gilt für Archive mit Kennwort: emStandard = klassische ZIP-Verschlüsselung, emAES256 = AES-256.
    ''' </summary>
    Public Sub sevZip_SetEncryption(ByVal Modus As EncryptMode)
        Verschluesselung = Modus
    End Sub

    ''' <summary>
    ''' Die Namen im Archiv werden relativ zu diesem Ordner gespeichert.
    ''' </summary>
    Public Sub sevZIP_SetRootDir(ByVal Pfad As String)
        RootDir = Pfad
    End Sub

    ''' <summary>
    ''' Packt die Dateien des Ordners, die zur Maske passen (mit Unterordnern, wenn Unterordner &lt;&gt; 0),
    ''' in ein neues Archiv. MitPfad &lt;&gt; 0 speichert den Pfad ab RootDir, sonst nur den Dateinamen.
    ''' Der Fortschritt in Prozent geht an das Steuerelement mit dem Handle hWnd (0 = keines).
    ''' Rückgabe: Anzahl der gepackten Dateien; -1 Ordner fehlt, -2 Archiv nicht schreibbar.
    ''' </summary>
    Public Function sevZIP_ZipFolderEx(ByVal ZipDatei As String, ByVal Ordner As String, ByVal Maske As String, _
                                       ByVal Unterordner As Integer, ByVal Passwort As String, ByVal MitPfad As Integer, _
                                       ByVal hWnd As Integer) As Integer
        Dim Quelle As New DirectoryInfo(Pfad(Ordner))
        If Not Quelle.Exists Then Return -1
        Dim Ziel As String = Pfad(ZipDatei)
        Dim Dateien As New List(Of FileInfo)
        DateienSammeln(Quelle, Maske, Unterordner <> 0, Ziel, Dateien)
        Try
            Using zos As New ZipOutputStream(File.Create(Ziel))
                zos.SetLevel(Kompressionsrate)
                If Passwort <> "" Then zos.Password = Passwort
                For i As Integer = 0 To Dateien.Count - 1
                    Dim Eintrag As New ZipEntry(EintragsName(Dateien(i).FullName, MitPfad))
                    Eintrag.DateTime = Dateien(i).LastWriteTime
                    Eintrag.IsUnicodeText = True
                    If Passwort <> "" AndAlso Verschluesselung = EncryptMode.emAES256 Then Eintrag.AESKeySize = 256
                    zos.PutNextEntry(Eintrag)
                    Using fs As FileStream = Dateien(i).OpenRead()
                        fs.CopyTo(zos)
                    End Using
                    If ArchivBitZuruecksetzen <> 0 Then Dateien(i).Attributes = Dateien(i).Attributes And Not FileAttributes.Archive
                    Fortschritt(hWnd, (i + 1) * 100 \ Dateien.Count)
                Next
            End Using
        Catch ex As IOException
            Return -2
        Catch ex As UnauthorizedAccessException
            Return -2
        End Try
        Return Dateien.Count
    End Function

    ''' <summary>
    ''' Entpackt die Einträge, die zur Maske passen, in den Zielordner: mit ihrem Pfad, wenn
    ''' MitPfad &lt;&gt; 0, sonst flach. Vorhandene Dateien werden nur bei Ueberschreiben = 2 ersetzt.
    ''' Rückgabe: Anzahl der entpackten Dateien, -1 bei Fehler (auch falsches Kennwort).
    ''' </summary>
    Public Function sevZIP_UnzipEx(ByVal ZipDatei As String, ByVal Zielordner As String, ByVal Maske As String, _
                                   ByVal MitPfad As Integer, ByVal Passwort As String, ByVal Ueberschreiben As Integer, _
                                   ByVal hWnd As Integer) As Integer
        Dim Anzahl As Integer = 0
        Try
            Using zf As New ZipFile(Pfad(ZipDatei))
                If Passwort <> "" Then zf.Password = Passwort
                Dim i As Integer = 0
                For Each Eintrag As ZipEntry In zf
                    i += 1
                    If Eintrag.IsFile AndAlso PasstZuMaske(Path.GetFileName(Eintrag.Name), Maske) Then
                        Dim Ziel As String = Path.Combine(Pfad(Zielordner), _
                            If(MitPfad <> 0, Eintrag.Name.Replace("/"c, Path.DirectorySeparatorChar), Path.GetFileName(Eintrag.Name)))
                        If Not File.Exists(Ziel) OrElse Ueberschreiben = 2 Then
                            Directory.CreateDirectory(Path.GetDirectoryName(Ziel))
                            Using s As Stream = zf.GetInputStream(Eintrag), fs As FileStream = File.Create(Ziel)
                                s.CopyTo(fs)
                            End Using
                            File.SetLastWriteTime(Ziel, Eintrag.DateTime)
                            Anzahl += 1
                        End If
                    End If
                    Fortschritt(hWnd, i * 100 \ CInt(zf.Count))
                Next
            End Using
        Catch ex As Exception
            Return -1
        End Try
        Return Anzahl
    End Function

    ''' <summary>
    ''' Prüft den Aufbau des Archivs: 0 = in Ordnung, 2 = Datei nicht vorhanden,
    ''' 3 = kein gültiges ZIP-Archiv, 4 = keine Dateien im Archiv. Das Kennwort zeigt sich erst beim Entpacken.
    ''' </summary>
    Public Function sevZIP_CheckZipFile(ByVal ZipDatei As String, ByVal Passwort As String) As Integer
        If Not File.Exists(Pfad(ZipDatei)) Then Return 2
        Try
            Using zf As New ZipFile(Pfad(ZipDatei))
                If zf.Count = 0 Then Return 4
                If Not zf.TestArchive(False) Then Return 3
            End Using
        Catch ex As Exception
            Return 3
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Legt ein neues Archiv mit der einen Datei an (Name ab RootDir). Rückgabe: 1, oder 0 bei Fehler.
    ''' </summary>
    Public Function sevZIP_ZipFile(ByVal ZipDatei As String, ByVal Datei As String, ByVal Passwort As String, _
                                   ByVal Ueberschreiben As Integer, ByVal hWnd As Integer) As Integer
        Dim Quelle As New FileInfo(Pfad(Datei))
        If Not Quelle.Exists Then Return 0
        Try
            Using zos As New ZipOutputStream(File.Create(Pfad(ZipDatei)))
                zos.SetLevel(Kompressionsrate)
                If Passwort <> "" Then zos.Password = Passwort
                Dim Eintrag As New ZipEntry(EintragsName(Quelle.FullName, 1))
                Eintrag.DateTime = Quelle.LastWriteTime
                Eintrag.IsUnicodeText = True
                If Passwort <> "" AndAlso Verschluesselung = EncryptMode.emAES256 Then Eintrag.AESKeySize = 256
                zos.PutNextEntry(Eintrag)
                Using fs As FileStream = Quelle.OpenRead()
                    fs.CopyTo(zos)
                End Using
            End Using
        Catch ex As Exception
            Return 0
        End Try
        Fortschritt(hWnd, 100)
        Return 1
    End Function

    ''' <summary>
    ''' Fügt die Datei (Name ab RootDir) einem vorhandenen Archiv hinzu. Ein Eintrag gleichen Namens
    ''' wird nicht ersetzt (Modus 3, den der Code übergibt): dann 0. Rückgabe: 1, oder 0 bei Fehler.
    ''' </summary>
    Public Function sevZIP_ZipAddFileEx(ByVal ZipDatei As String, ByVal Datei As String, ByVal Passwort As String, _
                                        ByVal Modus As Integer, ByVal hWnd As Integer) As Integer
        Dim Quelle As New FileInfo(Pfad(Datei))
        If Not Quelle.Exists Then Return 0
        Dim Name As String = EintragsName(Quelle.FullName, 1)
        Try
            Using zf As New ZipFile(Pfad(ZipDatei))
                If zf.FindEntry(Name, True) >= 0 Then Return 0
                If Passwort <> "" Then zf.Password = Passwort
                zf.BeginUpdate()
                zf.Add(Quelle.FullName, Name)
                zf.CommitUpdate()
            End Using
        Catch ex As Exception
            Return 0
        End Try
        Fortschritt(hWnd, 100)
        Return 1
    End Function

    Public Function sevZip_IsZipFile(ByVal ZipDatei As String) As Boolean
        Try
            Using zf As New ZipFile(Pfad(ZipDatei))
                Return True
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Öffnet das Archiv zum Lesen mit sevZip_ReadZip. Rückgabe: Anzahl der Einträge, 0 bei Fehler.
    ''' </summary>
    Public Function sevZip_OpenZip(ByVal ZipDatei As String) As Integer
        sevZip_CloseZip()
        Try
            OffeneZip = New ZipFile(Pfad(ZipDatei))
            Return CInt(OffeneZip.Count)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Beschreibt Eintrag Nr. Index des geöffneten Archivs als Liste mit Semikolon:
    ''' Name;Größe;gepackt;Rate %;Datum;Uhrzeit;CRC;Methode;verschlüsselt (1/0).
    ''' Rückgabe: Länge der Beschreibung, 0 wenn es den Eintrag nicht gibt.
    ''' </summary>
    Public Function sevZip_ReadZip(ByVal Index As Integer, ByRef Beschreibung As String) As Integer
        If OffeneZip Is Nothing OrElse Index < 0 OrElse Index >= OffeneZip.Count Then Return 0
        Dim e As ZipEntry = OffeneZip(Index)
        Dim Rate As Long = If(e.Size > 0, 100 - e.CompressedSize * 100 \ e.Size, 0)
        Beschreibung = String.Join(";", New String() {e.Name, e.Size.ToString, e.CompressedSize.ToString, Rate.ToString, _
            e.DateTime.ToString("dd.MM.yyyy"), e.DateTime.ToString("HH:mm:ss"), e.Crc.ToString("X8"), _
            e.CompressionMethod.ToString, If(e.IsCrypted, "1", "0")})
        Return Beschreibung.Length
    End Function

    Public Sub sevZip_CloseZip()
        If OffeneZip IsNot Nothing Then OffeneZip.Close()
        OffeneZip = Nothing
    End Sub

    ' Die Pfade des Programms sind Windows-Pfade; außerhalb von Windows wird "\" zum Trennzeichen.
    Private Function Pfad(ByVal p As String) As String
        Return p.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    Private Function EintragsName(ByVal Datei As String, ByVal MitPfad As Integer) As String
        If MitPfad = 0 Then Return Path.GetFileName(Datei)
        If RootDir <> "" Then
            Dim Wurzel As String = Path.GetFullPath(Pfad(RootDir)).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
            If Datei.StartsWith(Wurzel, StringComparison.OrdinalIgnoreCase) Then Return ZipEntry.CleanName(Datei.Substring(Wurzel.Length))
        End If
        Return ZipEntry.CleanName(Datei)
    End Function

    Private Function PasstZuMaske(ByVal Name As String, ByVal Maske As String) As Boolean
        If Maske = "" OrElse Maske = "*" OrElse Maske = "*.*" Then Return True
        Return Name.ToLower Like Maske.ToLower
    End Function

    Private Sub DateienSammeln(ByVal Ordner As DirectoryInfo, ByVal Maske As String, ByVal Unterordner As Boolean, _
                               ByVal Ziel As String, ByVal Dateien As List(Of FileInfo))
        For Each f As FileInfo In Ordner.GetFiles()
            If Not PasstZuMaske(f.Name, Maske) Then Continue For
            If String.Equals(f.FullName, Path.GetFullPath(Ziel), StringComparison.OrdinalIgnoreCase) Then Continue For
            If Not VersteckteDateien AndAlso (f.Attributes And FileAttributes.Hidden) <> 0 Then Continue For
            If Not Systemdateien AndAlso (f.Attributes And FileAttributes.System) <> 0 Then Continue For
            ' Nur unter Windows führt das Dateisystem ein Archiv-Bit; sonst gilt jede Datei als zu sichern.
            If NurArchivdateien AndAlso Environment.OSVersion.Platform = PlatformID.Win32NT _
                AndAlso (f.Attributes And FileAttributes.Archive) = 0 Then Continue For
            Dateien.Add(f)
        Next
        If Unterordner Then
            For Each d As DirectoryInfo In Ordner.GetDirectories()
                DateienSammeln(d, Maske, True, Ziel, Dateien)
            Next
        End If
    End Sub

    ' Der Fortschritt in Prozent geht an das Steuerelement hinter dem Handle: eine ProgressBar
    ' bekommt ihn als Wert, jedes andere (die TextBox der Fortschrittsdialoge) als Text.
    Private Sub Fortschritt(ByVal hWnd As Integer, ByVal Prozent As Integer)
        If hWnd = 0 Then Exit Sub
        Dim Ziel As Control = Control.FromHandle(New IntPtr(hWnd))
        If Ziel Is Nothing Then Exit Sub
        If TypeOf Ziel Is ProgressBar Then
            CType(Ziel, ProgressBar).Value = Prozent
        Else
            Ziel.Text = Prozent.ToString
        End If
        If Ziel.FindForm() IsNot Nothing Then Ziel.FindForm().Refresh()
    End Sub

End Module
