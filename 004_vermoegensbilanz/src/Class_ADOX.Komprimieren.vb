' Compacts a Jet database file in place. JetCompactDatabase writes a compacted copy whose name is
' the source name prefixed with "~", next to the source. It then keeps the previous file under
' "old_" plus its name and moves the copy to the original name. SplitPath supplies the drive,
' directory and file title used to build both names. A Nothing connection, a non-Jet provider or
' an empty data source leaves everything untouched.
Option Explicit On 

Imports ADODB
Imports JRO
Partial Public Class Class_ADOX
    Friend Sub JetCompactDatabase(ByVal CnnSrc As System.Data.OleDb.OleDbConnection, _
          Optional ByVal JetEngVersion As JetEngineVersion = JetEngineVersion.None)
        Dim CnnDest As Connection
        Dim j As JetEngine
        Dim DestCnnStr As String
        Dim SrcCnnStr As String
        Dim Drive As String
        Dim DirPath As String
        Dim FileTitle As String
        Dim FilenameDest As String
        Dim FilenameSrc As String

        Try


            If Not CnnSrc Is Nothing Then
                If InStr(CnnSrc.Provider, "Microsoft.Jet.OLEDB") > 0 Then
                    FilenameSrc = CnnSrc.DataSource
                    If Len(FilenameSrc) > 0 Then
                        SrcCnnStr = CnnSrc.ConnectionString
                        SrcCnnStr = Replace(SrcCnnStr, "OLE DB Services=-4", "")
                        SplitPath(FilenameSrc, Drive, DirPath, FileTitle)
                        If Len(Drive) > 0 Then Drive = Drive & "\"
                        ' Example: C:\Daten\bilanz.mdb splits into "C:", "Daten\" and
                        ' "bilanz.mdb", so the destination becomes C:\Daten\~bilanz.mdb.
                        FilenameDest = Drive & DirPath & "~" & FileTitle
                        CnnDest = New Connection
                        ' The destination string is the source string with the file path swapped
                        ' in, so the path must appear there exactly as DataSource reports it.
                        CnnDest.ConnectionString = Replace(SrcCnnStr, FilenameSrc, FilenameDest)
                        ' With None (0) nothing is appended; otherwise the enum's number is added
                        ' as the engine type, e.g. JET3X adds 4.
                        If JetEngVersion > 0 Then CnnDest.ConnectionString = CnnDest.ConnectionString & ";Jet OLEDB:Engine Type=" & CInt(JetEngVersion).ToString
                        DestCnnStr = CnnDest.ConnectionString
                        CnnDest = Nothing
                        If (CnnSrc.State And ConnectionState.Open) = ConnectionState.Open Then CnnSrc.Close()
                        j = New JetEngine
                        Call j.CompactDatabase(SrcCnnStr, DestCnnStr)
                        j = Nothing

                        ' SplitPath runs again because Drive already carries the backslash added
                        ' above; resetting it keeps the old_ name from getting a doubled
                        ' separator.
                        SplitPath(FilenameSrc, Drive, DirPath, FileTitle)
                        If Len(Drive) > 0 Then Drive = Drive & "\"
                        Dim oldFilename As String = Drive & DirPath & "old_" & FileTitle
                        ' A leftover old_ file from an earlier run is deleted first, since Rename
                        ' does not overwrite an existing file.
                        If Len(Dir(oldFilename)) > 0 Then Kill(oldFilename)
                        ' The original has to move aside before the compacted copy can take its
                        ' name.
                        Rename(FilenameSrc, oldFilename)
                        Rename(FilenameDest, FilenameSrc)
                    End If
                End If
            End If
        Catch exp As Exception
            With exp
                .Source = "clsADOX.JetCompactDataBase(), " & .Source
            End With
            Throw exp
        End Try

    End Sub

    ''' <summary>
    ''' Returns the drive with its colon, the directory without a leading root separator but with
    ''' its trailing backslash, and the file title, all through ByRef parameters. For example,
    ''' "\\server\share\x.mdb" gives no drive, "\\server\share\" and "x.mdb". A name without any
    ''' backslash is all file title. A path starting with a single backslash and no drive leaves all
    ''' three empty.
    ''' </summary>
    Private Sub SplitPath(ByVal Fullpath As String, ByRef Drive As String, ByRef Path As String, ByRef FileTitle As String)

        Dim pos As Integer
        Try

            Drive = ""
            Path = ""
            FileTitle = ""
            pos = InStr(Fullpath, ":") ' drive specified?
            If pos > 0 Then
                Drive = Left$(Fullpath, pos)
                Fullpath = Mid(Fullpath, pos + 1)
                If Left$(Fullpath, 1) = "\" Then Fullpath = Mid(Fullpath, 2) ' strip root dir. terminator
            Else
                ' check for network path
                If Left$(Fullpath, 1) = "\" Then
                    If Mid$(Fullpath, 2, 1) <> "\" Then Exit Sub ' not a valid pathname
                End If
            End If
            pos = InStrRev(Fullpath, "\")
            If pos > 0 Then
                FileTitle = Mid(Fullpath, pos + 1)
                Path = Left$(Fullpath, Len(Fullpath) - Len(FileTitle))
            Else
                FileTitle = Fullpath
            End If

        Catch exp As Exception
            With exp
                .Source = "clsADOX.SplitPath(" & Fullpath & "); " & .Source
            End With
            Throw exp
        End Try

    End Sub

End Class
