' Holds the state shared by the Class_ADOX partial files. mOwnerForm is exposed through Ownerform
' and passed as the owner of the password dialog in CreateJetDB, which also reads mDBPassword
' after that dialog returns OK. For the Jet 4.0 provider, GetUserList fills a DataTable named
' Users from the provider-specific schema recordset identified by the GUID. JetEngineVersion
' numbers are written as the Jet engine type, and JetCreateField casts Jet_FieldTypeEnum values
' directly to ADOX data types.
Partial Public Class Class_ADOX

    Private Const mClassName As String = "clsADOX"
    Private mOwnerForm As System.Windows.Forms.Form
    Private mDBPassword As String

    Public Property Ownerform() As System.Windows.Forms.Form
        Get
            Return mOwnerForm
        End Get
        Set(ByVal value As System.Windows.Forms.Form)
            mOwnerForm = value
        End Set
    End Property

    Public Function GetUserList(ByVal cnn As ADODB.Connection) As System.Data.DataTable
        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim ds As System.Data.DataSet
        Dim rs As ADODB.Recordset = New ADODB.Recordset

        If cnn.Provider = "Microsoft.Jet.OLEDB.4.0" Then rs = cnn.OpenSchema(ADODB.SchemaEnum.adSchemaProviderSpecific, , "{947bb102-5d43-11d1-bdbf-00c04fb92675}")
        ds = New System.Data.DataSet
        da = New System.Data.OleDb.OleDbDataAdapter
        da.Fill(ds, rs, "Users")
        Return ds.Tables("Users")
    End Function

    Public Enum JetEngineVersion
        None = 0
        JET10 = 1
        JET11 = 2
        JET20 = 3
        JET3X = 4
        JET4X = 5
    End Enum

    Public Enum Jet_FieldTypeEnum
        ftEmpty = 0
        ftSmallInt = 2
        ftInteger = 3
        ftSingle = 4
        ftDouble = 5
        ftCurrency = 6
        ftDateTime = 7
        ftBoolean = 11
        ftByte = 17
        ftChar = 129
        ftWChar = 130
        ftVarChar = 200
        ftVarWChar = 202
        ftMemo = 203
        ftOleObject = 205
        ftGuid = 72
    End Enum

End Class
