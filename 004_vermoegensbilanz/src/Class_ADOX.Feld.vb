' Adds a column to an existing table of a Jet database through an ADOX catalog bound to the
' caller's ADODB connection, and returns that column. FieldType is cast directly to
' ADOX.DataTypeEnum, so the enum's numbers have to equal ADOX's type numbers. Autoincrement
' applies only to ftInteger, and Increment is set only when the connection's engine type is 5
' (JET4X in JetEngineVersion). FieldSize, AllowZeroLength and UnicodeCompression apply only to the
' four text types. Default, description and validation are set only when supplied, meaning a
' non-Nothing default or a non-empty string. On failure, the data source, table, field and type
' are appended to the exception's Source before it is rethrown.
Partial Public Class Class_ADOX
    Public Function JetCreateField(ByVal Cnn As ADODB.Connection, ByVal TableName As String, ByVal FieldName As String, _
                                   ByVal FieldType As Jet_FieldTypeEnum, Optional ByVal FieldSize As Integer = 255, _
                                   Optional ByVal Autoincrement As Boolean = False, Optional ByVal Increment As Integer = 1, _
                                   Optional ByVal AllowZeroLength As Boolean = False, Optional ByVal Nullable As Boolean = False, _
                                   Optional ByVal DefaultValue As Object = Nothing, Optional ByVal Description As String = "", _
                                   Optional ByVal ValidationText As String = "", Optional ByVal ValidationRule As String = "", _
                                   Optional ByVal UnicodeCompression As Boolean = True) As ADOX.Column

        Dim cat As ADOX.Catalog
        Dim col As ADOX.Column
        Dim DataSource As String = ""

        Try
            cat = New ADOX.Catalog
            cat.ActiveConnection = Cnn
            col = New ADOX.Column
            With col
                .ParentCatalog = cat
                .Name = FieldName
                .Type = CType(FieldType, ADOX.DataTypeEnum)
                Select Case FieldType
                    Case Jet_FieldTypeEnum.ftInteger
                        If Autoincrement Then
                            .Properties("AutoIncrement").Value = True
                            If CInt(Cnn.Properties("Jet OLEDB:Engine Type").Value) = 5 Then .Properties("Increment").Value = Increment
                        End If
                    Case Jet_FieldTypeEnum.ftWChar, Jet_FieldTypeEnum.ftVarWChar, Jet_FieldTypeEnum.ftChar, Jet_FieldTypeEnum.ftVarChar
                        .DefinedSize = FieldSize
                        .Properties("Jet OLEDB:Allow Zero Length").Value = AllowZeroLength
                        .Properties("Jet OLEDB:Compressed UNICODE Strings").Value = UnicodeCompression
                End Select
                .Properties("Nullable").Value = Nullable
                If Not DefaultValue Is Nothing Then .Properties("Default").Value = DefaultValue
                If Description.Length > 0 Then .Properties("Description").Value = Description
                If ValidationText.Length > 0 Then .Properties("Jet OLEDB:Column Validation Text").Value = ValidationText
                If ValidationRule.Length > 0 Then .Properties("Jet OLEDB:Column Validation Rule").Value = ValidationRule
            End With
            cat.Tables(TableName).Columns.Append(col)
            Return col

        Catch exp As Exception
            If Not Cnn Is Nothing Then DataSource = CStr(Cnn.Properties("Data Source").Value)
            With exp
                .Source = .Source & vbCrLf & "DataSource: " & DataSource & vbCrLf & "TableName: " & TableName & _
                          vbCrLf & "FieldName: " & FieldName & vbCrLf & "FieldType: " & FieldType.ToString
            End With
            Throw exp
        End Try

    End Function
End Class
