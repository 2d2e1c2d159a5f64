' Compresses a file into GZip data and restores such data into a text file; both methods hold the
' whole content in memory and share no state.
Imports System.IO
Imports System.IO.Compression

Public Class Class_ZIP

  Public Sub Datei_komprimieren(ByVal pfaddatei As String)

    Dim Comprimiertes_Datei As GZipStream

    Dim bytearray() As Byte

    Dim akt_Datei_FS As New FileStream(pfaddatei, FileMode.Open)

    ' The upper bound is length minus one, so the array holds exactly the file's bytes.
    ReDim bytearray(akt_Datei_FS.Length - 1)

    akt_Datei_FS.Read(bytearray, 0, bytearray.Length)

    akt_Datei_FS.Close()

    ' Only the base name is kept, so C:\a\b.txt becomes b.zip in the current working directory.
    Dim neue_Datei_FS As New FileStream(Path.GetFileNameWithoutExtension(pfaddatei) & ".zip", FileMode.Create)

    Comprimiertes_Datei = New GZipStream(neue_Datei_FS, CompressionMode.Compress)


    Comprimiertes_Datei.Write(bytearray, 0, bytearray.Length)

    Comprimiertes_Datei.Flush()

    ' Closing the GZip stream writes its final block and trailer.
    Comprimiertes_Datei.Close()

    neue_Datei_FS.Close()

  End Sub

  Public Sub Datei_dekomprimieren(ByVal zippfaddatei As String, ByVal Zielpfaddatei As String)

    Dim zipStream As GZipStream

    Dim alte_Datei_FS As New FileStream(zippfaddatei, FileMode.Open)
    Try

    zipStream = New GZipStream(alte_Datei_FS, CompressionMode.Decompress)

    Dim zipStreamReader As New StreamReader(zipStream)

    ' The data is decoded as text and overwrites the target file, since append is False.
    My.Computer.FileSystem.WriteAllText(Zielpfaddatei, _
      zipStreamReader.ReadToEnd(), False)

    zipStreamReader.Close()

    Finally
    alte_Datei_FS.Close()
    End Try

  End Sub

End Class
