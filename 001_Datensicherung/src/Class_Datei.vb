' Reads, writes and deletes INI file entries through the Win32 private-profile functions. Every
' INIRead overload funnels into the four-argument version, and the shorter ones pass Nothing for
' the key or section to get lists of names instead of one value. Errors are shown in a message box
' and swallowed, so a failed read looks like an empty value.
Imports System.Runtime.InteropServices

Public Class Class_Datei
    'INI-Datei
    ' LPWStr: the API fills the buffer in place as on Windows; Mono would pass VB's ByVal String as
    ' UTF-8 and copy it back, failing on Nothing and on non-ASCII text.
    Private Declare Unicode Function WritePrivateProfileString Lib _
        "kernel32" Alias "WritePrivateProfileStringW" (<MarshalAs(UnmanagedType.LPWStr)> ByVal lpApplicationName _
            As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpKeyName As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpString As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpFileName As String) As Integer

    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (<MarshalAs(UnmanagedType.LPWStr)> ByVal lpApplicationName As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpKeyName As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpDefault As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpReturnedString As String, ByVal nSize As Integer, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpFileName As String) As Integer


    ''' <summary>
    ''' Reads one value into a 1024-character buffer; the W API counts nSize in characters and
    ''' returns the number copied without the terminating null. A missing key still yields
    ''' DefaultValue, and a longer value comes back cut to 1023 characters.
    ''' </summary>
    Function INIRead(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal DefaultValue As String) As String
        'Returns a string from your INI file
        Try
            Dim Result As Integer
            Dim Buf As String = Space(1024)
            Result = GetPrivateProfileString(SectionName, KeyName, DefaultValue, Buf, Buf.Length, INIPath)
            If Result > 0 Then
                ' Substring drops the unused space padding; for name lists the embedded null
                ' separators stay in the result.
                Return Buf.Substring(0, Result)
            Else
                ' Reached when the value is empty and DefaultValue is empty too, so the caller
                ' cannot tell a blank entry from a missing one.
                Return ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return ""
        End Try
    End Function
    Function INIRead(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String) As String
        Try
            INIRead = INIRead(INIPath, SectionName, KeyName, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return ""
        End Try
    End Function
    Function INIRead(ByVal INIPath As String, ByVal SectionName As String) As String
        Try
            ' A Nothing key makes the API return every key name in the section, separated by null
            ' characters.
            INIRead = INIRead(INIPath, SectionName, Nothing, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return ""
        End Try
    End Function
    Function INIRead(ByVal INIPath As String) As String
        Try
            ' A Nothing section makes the API return every section name in the file, separated by
            ' null characters.
            INIRead = INIRead(INIPath, Nothing, Nothing, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return ""
        End Try
    End Function
    Sub INIWrite(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal TheValue As String)
        'Writes a string to your INI file
        Try
            Dim Result As Integer
            Result = WritePrivateProfileString(SectionName, KeyName, TheValue, INIPath)
            ' A zero result means the write failed; VB Declare functions keep the last Win32
            ' error, so GetLastWin32Error reports why.
            If Result = 0 Then MessageBox.Show(New System.ComponentModel.Win32Exception(Marshal.GetLastWin32Error()).Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
    End Sub
    Sub INIDelete(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String)
        Try
            Dim Result As Integer
            ' Passing Nothing as the value removes the key from the section.
            Result = WritePrivateProfileString(SectionName, KeyName, Nothing, INIPath)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
    End Sub
    Sub INIDelete(ByVal INIPath As String, ByVal SectionName As String)
        Try
            Dim Result As Integer
            ' Passing Nothing as the key removes the whole section with all its keys.
            Result = WritePrivateProfileString(SectionName, Nothing, Nothing, INIPath)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
    End Sub

End Class
