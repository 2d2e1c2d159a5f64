' Creates an empty table with the given name through an ADOX catalog bound to the connection; on
' failure the table name is appended to the exception's Source before rethrowing.
Partial Public Class Class_ADOX
    Public Sub JetCreateTable(ByVal Cnn As ADODB.Connection, ByVal TableName As String)

        Try
            Dim cat As New ADOX.Catalog
            cat.ActiveConnection = Cnn
            Dim tbl As New ADOX.Table
            tbl.Name = TableName
            tbl.ParentCatalog = cat
            cat.Tables.Append(tbl)

        Catch exp As Exception
            exp.Source = exp.Source & vbCrLf & "TableName: " & TableName
            Throw exp
        End Try

    End Sub
End Class
