' Adds an index to an existing table through an ADOX catalog bound to the given connection, and
' returns that index. FieldNames is split on semicolons, and each trimmed entry becomes a key
' column in list order, so "Name; Datum" gives Name first and Datum second. A primary key always
' becomes unique with nulls disallowed, which overrides the Unique and IndexNulls arguments;
' otherwise those two apply as passed. On failure, the data source, table, index name and field
' list are appended to the exception's Source before it is rethrown.
Partial Public Class Class_ADOX
    Public Function JetCreateIndex(ByVal Cnn As ADODB.Connection, ByVal TableName As String, ByVal IdxName As String, _
                                   ByVal FieldNames As String, Optional ByVal PrimaryKey As Boolean = False, _
                                   Optional ByVal Unique As Boolean = False, _
                                   Optional ByVal IndexNulls As ADOX.AllowNullsEnum = ADOX.AllowNullsEnum.adIndexNullsDisallow) As ADOX.Index

        Dim cat As New ADOX.Catalog
        Dim Fields() As String
        Dim i As Integer
        Dim idx As ADOX.Index
        Dim DataSource As String

        Try
            cat = New ADOX.Catalog
            cat.ActiveConnection = Cnn
            idx = New ADOX.Index
            Fields = Split(FieldNames, ";")
            With idx
                .Name = IdxName
                .PrimaryKey = PrimaryKey
                For i = 0 To UBound(Fields)
                    idx.Columns.Append(Trim(Fields(i)))
                Next
                If PrimaryKey Then
                    .Unique = True
                    .IndexNulls = ADOX.AllowNullsEnum.adIndexNullsDisallow
                Else
                    .Unique = Unique
                    .IndexNulls = IndexNulls
                End If
            End With
            cat.Tables(TableName).Indexes.Append(idx)
            Return idx

        Catch exp As Exception
            DataSource = CStr(Cnn.Properties("Data Source").Value)
            With exp
                .Source = .Source & vbCrLf & "DataSource: " & DataSource & vbCrLf & "TableName: " & TableName & _
                          vbCrLf & "IdxName: " & IdxName & vbCrLf & "FieldNames: " & FieldNames
            End With
            Throw exp
        End Try

    End Function
End Class
