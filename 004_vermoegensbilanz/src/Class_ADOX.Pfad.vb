' Appends a backslash unless the path already ends in one, so C:\Daten becomes C:\Daten\ and
' C:\Daten\ comes back unchanged.
Partial Public Class Class_ADOX
    Public Function AddDirSep(ByVal Path As String) As String
        If Path.EndsWith("\") Then Return Path
        Return Path & "\"
    End Function
End Class
