' Packs a folder into a zip archive, or unpacks an archive into a folder, using SharpZipLib's
' FastZip, and can show a progress dialog while doing so. Both public functions first reset the
' shared counters and set the file total. They then hook a per-file callback that raises
' _uptoFileCount and shows it as a percentage of _totalFileCount on the shared dialog f. Each
' function returns True on success. On an exception it passes the error to Class_Fehler.Fehler
' with a label, closes the dialog and returns False.
Imports System.IO
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Runtime.InteropServices
Imports System.Threading

Imports VB = Microsoft.VisualBasic

Public Class Class_ZipSharp

    ''' <summary>
    ''' Number of files handled so far in the running operation, reset to 0 at the start of each zip
    ''' or unzip.
    ''' </summary>
    Private _uptoFileCount As Integer
    ''' <summary>
    ''' Denominator for the progress percentage: the files on disk when zipping, or the archive
    ''' entries when unzipping.
    ''' </summary>
    Private _totalFileCount As Integer
    Private _withSubFolders As Boolean
    Private _mitFortschrittsdialog As Boolean
    ''' <summary>
    ''' One dialog instance shared by both operations and both callbacks.
    ''' </summary>
    Private f As New Form_Fortschrittsdialog


    Public Function ZIP_Verzeichnis_SharpFastZip_Elrador(ByVal backupFolderPath As String, ByVal ZipFile As String, ByVal mitUnterordner As Boolean, ByVal pw As String, ByVal mitFortschrittsdialog As Boolean) As Boolean

        Try
            ' This has to be set before FolderContentsCount runs, because that count reads the
            ' field to decide whether to go into subfolders, so the total matches what CreateZip
            ' will walk.
            _withSubFolders = mitUnterordner ' We wish to backup subfolders
            _uptoFileCount = 0

            _totalFileCount = FolderContentsCount(backupFolderPath)

            _mitFortschrittsdialog = mitFortschrittsdialog
            If mitFortschrittsdialog Then
                f.Aufruf("Daten werden gezippt")
                f.ProgressBar1.Maximum = 100
            End If

            ' FastZip raises ProcessFile for each file it handles, which drives the counter and
            ' the progress bar.
            Dim events As New ICSharpCode.SharpZipLib.Zip.FastZipEvents()
            events.ProcessFile = AddressOf ProcessFileMethod2
            Dim fz As New ICSharpCode.SharpZipLib.Zip.FastZip(events) 'fz mit events

            fz.CreateEmptyDirectories = False

            If Not String.IsNullOrEmpty(pw) Then
                fz.Password = pw
            End If
            ' Backup the folder

            fz.CreateZip(ZipFile, backupFolderPath, _withSubFolders, vbNullString, vbNullString)

            If mitFortschrittsdialog Then f.Close()
            Return True
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Testfastzipcreate")
            If mitFortschrittsdialog Then f.Close()
            Return False
        End Try

    End Function

    Private Sub ProcessFileMethod2(ByVal sender As Object, ByVal args As ScanEventArgs)
        ' Keep track of how many files have been processed
        _uptoFileCount += 1

        If _mitFortschrittsdialog = True Then
            Dim percentComplete As Integer
            Dim s As String

            ' Integer multiplication followed by floating division, then CInt rounds to nearest
            ' with ties to even. For example, 3 of 8 files gives 300 / 8 = 37.5, which becomes 38.
            percentComplete = CInt((_uptoFileCount * 100) / _totalFileCount)
            s = args.Name
            ' Only the last segment of the entry path is appended to the dialog text.
            s = My.Computer.FileSystem.GetName(s)
            f.ProgressBar1.Value = percentComplete
            f.TextErgaenzen(s)
        End If

    End Sub


    Private Function FolderContentsCount(ByVal path As String) As Integer
        Dim RetVal As Integer

        ' Counts only the files directly in path; files in subfolders are added through recursion
        ' when _withSubFolders is True.
        RetVal = System.IO.Directory.GetFiles(path).Length

        If _withSubFolders Then
            Dim Folder As String
            For Each Folder In System.IO.Directory.GetDirectories(path)
                RetVal += FolderContentsCount(Folder)
            Next
        End If

        Return RetVal
    End Function 'FolderContentsCount

    Public Function UNZIP_SharpFastZip_Elrador(ByVal zipFileName As String, ByVal zielDir As String, ByVal pw As String, ByVal mitFortschrittsdialog As Boolean) As Boolean
        Try
            Dim targetDir As String = Nothing

            Dim fileFilter As String = Nothing
            Dim recurse As Boolean = True
            Dim overwrite As Boolean = True
            Dim confirmDelegate As ICSharpCode.SharpZipLib.Zip.FastZip.ConfirmOverwriteDelegate = Nothing


            _uptoFileCount = 0
            _mitFortschrittsdialog = mitFortschrittsdialog
            If mitFortschrittsdialog Then
                f.Aufruf("Daten werden entzippt")
                f.ProgressBar1.Maximum = 100
            End If

            Dim events As New ICSharpCode.SharpZipLib.Zip.FastZipEvents()
            events.ProcessFile = AddressOf ProcessFileMethod3
            Dim fz As New ICSharpCode.SharpZipLib.Zip.FastZip(events) 'fz mit events

            '' Keep track of how many files will be unpacked
            _totalFileCount = 0
            ' Opens the archive once just to count its entries before extraction, so the callback
            ' has a total to divide by.
            Using zip As New ICSharpCode.SharpZipLib.Zip.ZipFile(zipFileName)
                ' Iterate through the files in the zip file
                For Each zipEntry As ICSharpCode.SharpZipLib.Zip.ZipEntry In zip
                    Console.WriteLine(zipEntry.Name)
                    _totalFileCount += 1
                Next
            End Using

            If Not String.IsNullOrEmpty(pw) Then
                fz.Password = pw
            End If
            ' Actual unpacking. Note: the events are only triggered when 
            '  the file is _actually_ un-packed, so the event count only
            '  gets increased when required.
            fz.ExtractZip(zipFileName, zielDir, If(overwrite, ICSharpCode.SharpZipLib.Zip.FastZip.Overwrite.Always, ICSharpCode.SharpZipLib.Zip.FastZip.Overwrite.Never), confirmDelegate, fileFilter, targetDir, recurse)

            fz = Nothing

            If mitFortschrittsdialog Then
                ' DoEvents lets the dialog repaint its final state, and the half-second pause
                ' keeps it visible before it closes.
                System.Windows.Forms.Application.DoEvents()
                Thread.Sleep(500)
                f.Close()

            End If

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "UNZIP_Sharp_Elrador3")
            f.Close()
            Return False
        End Try
        Return True
    End Function

    Private Sub ProcessFileMethod3(ByVal sender As Object, ByVal args As ICSharpCode.SharpZipLib.Core.ScanEventArgs)
        ' Keep track of how many files have been processed
        _uptoFileCount += 1

        If _mitFortschrittsdialog = True Then
            Dim percentComplete As Integer
            Dim s As String

            percentComplete = CInt((_uptoFileCount * 100) / _totalFileCount)
            s = args.Name
            s = My.Computer.FileSystem.GetName(s)
            f.ProgressBar1.Value = percentComplete
            f.TextErgaenzen(s)
        End If
    End Sub


End Class
