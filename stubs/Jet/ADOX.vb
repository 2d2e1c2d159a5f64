' Stand-in for ADOX (Microsoft ADO Ext. 2.8 for DDL and Security, COM) as 004's Class_ADOX and
' DB/Class_DB_aktualisieren* call it: Catalog (Create, ActiveConnection, Tables), Table (Columns,
' Indexes), Column (Type, DefinedSize, Attributes, Properties) and Index. Each change is sent as Jet
' DDL through the catalog's ADODB connection, i.e. through the Jet stand-in onto the SQLite file.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Namespace Global.ADOX

    Public Enum DataTypeEnum
        adEmpty = 0
        adSmallInt = 2
        adInteger = 3
        adSingle = 4
        adDouble = 5
        adCurrency = 6
        adDate = 7
        adBoolean = 11
        adUnsignedTinyInt = 17
        adGUID = 72
        adChar = 129
        adWChar = 130
        adVarChar = 200
        adVarWChar = 202
        adLongVarWChar = 203
        adLongVarBinary = 205
    End Enum

    Public Enum ColumnAttributesEnum
        adColFixed = 1
        adColNullable = 2
    End Enum

    Public Enum AllowNullsEnum
        adIndexNullsAllow = 0
        adIndexNullsDisallow = 1
    End Enum

    Public Class Catalog

        Private mConnection As ADODB.Connection

        ''' <summary>An open ADODB.Connection (also one made by CreateObject).</summary>
        Public Property ActiveConnection() As Object
            Get
                Return mConnection
            End Get
            Set(ByVal value As Object)
                mConnection = CType(value, ADODB.Connection)
            End Set
        End Property

        Public ReadOnly Property Tables() As Tables
            Get
                Return New Tables(Me)
            End Get
        End Property

        ''' <summary>Makes a new, empty database file and opens the catalog's connection to it.</summary>
        Public Sub Create(ByVal ConnectionString As String)
            Dim cnn As New ADODB.Connection
            cnn.ConnectionString = ConnectionString
            If IO.File.Exists(New OleDbConnection(ConnectionString).DataSource) Then
                Throw New OleDbException("Die Datenbank ist bereits vorhanden.", -2147217897)
            End If
            cnn.Verbindung = New OleDbConnection
            cnn.Verbindung.Anlegen = True
            cnn.Open()
            mConnection = cnn
        End Sub

        Friend Sub Ausfuehren(ByVal SQL As String)
            Dim Cmd As New OleDbCommand(SQL, mConnection.Verbindung)
            Cmd.ExecuteNonQuery()
        End Sub

        Friend Function Abfrage(ByVal SQL As String) As DataTable
            Dim dt As New DataTable
            Dim da As New OleDbDataAdapter(New OleDbCommand(SQL, mConnection.Verbindung))
            da.Fill(dt)
            Return dt
        End Function

        Friend Function Spalten(ByVal Tabelle As String) As DataTable
            Return Abfrage("PRAGMA table_info([" & Tabelle & "])")
        End Function

    End Class

    Public Class CatalogClass
        Inherits Catalog
    End Class

    Public Class Tables
        Private mCatalog As Catalog

        Friend Sub New(ByVal Cat As Catalog)
            mCatalog = Cat
        End Sub

        Default Public ReadOnly Property Item(ByVal Name As String) As TableClass
            Get
                ' A missing table raises an ArgumentException here, where ADOX raises a COM error
                ' saying that the item is not in the collection.
                If mCatalog.Spalten(Name).Rows.Count = 0 Then
                    Throw New ArgumentException("Das Objekt '" & Name & "' wurde in der Auflistung nicht gefunden.")
                End If
                Dim tbl As New TableClass
                tbl.Name = Name
                tbl.ParentCatalog = mCatalog
                Return tbl
            End Get
        End Property

        ''' <summary>
        ''' Jet allows a table without columns, SQLite does not: the new table holds a placeholder
        ''' column until its first column is appended.
        ''' </summary>
        Public Sub Append(ByVal Tbl As Table)
            Tbl.ParentCatalog = mCatalog
            mCatalog.Ausfuehren("CREATE TABLE [" & Tbl.Name & "] ([" & Table.Platzhalter & "] INTEGER)")
            For Each col As Column In Tbl.Columns.Neue
                Tbl.Columns.Append(col)
            Next
        End Sub
    End Class

    Public Class Table
        Friend Const Platzhalter As String = "ADOX_ohne_Spalten"

        Public Name As String
        Public ParentCatalog As Catalog
        Private mColumns As Columns

        Public ReadOnly Property Columns() As Columns
            Get
                If mColumns Is Nothing Then mColumns = New Columns(Me)
                Return mColumns
            End Get
        End Property

        Public ReadOnly Property Indexes() As Indexes
            Get
                Return New Indexes(Me)
            End Get
        End Property
    End Class

    Public Class TableClass
        Inherits Table
    End Class

    Public Class Columns
        Private mTabelle As Table
        Friend Neue As New List(Of Column)

        Friend Sub New(ByVal Tbl As Table)
            mTabelle = Tbl
        End Sub

        Default Public ReadOnly Property Item(ByVal Name As String) As Column
            Get
                For Each r As DataRow In mTabelle.ParentCatalog.Spalten(mTabelle.Name).Rows
                    If String.Equals(CStr(r("name")), Name, StringComparison.OrdinalIgnoreCase) Then
                        ' The column returned carries only its name. Type, DefinedSize, Attributes
                        ' and Properties keep their defaults whatever the file holds, unlike ADOX,
                        ' which reports the stored definition.
                        Dim col As New ColumnClass
                        col.Name = CStr(r("name"))
                        col.ParentCatalog = mTabelle.ParentCatalog
                        Return col
                    End If
                Next
                Throw New ArgumentException("Das Objekt '" & Name & "' wurde in der Auflistung nicht gefunden.")
            End Get
        End Property

        ''' <summary>
        ''' Adds the column to the table (ALTER TABLE … ADD). For a Column object its own Type is
        ''' used, as in ADOX; Type and DefinedSize count only when a name is given.
        ''' </summary>
        Public Sub Append(ByVal Item As Object, Optional ByVal Type As DataTypeEnum = DataTypeEnum.adVarWChar, Optional ByVal DefinedSize As Integer = 0)
            Dim col As Column
            If TypeOf Item Is Column Then
                col = CType(Item, Column)
            Else
                col = New Column
                col.Name = CStr(Item)
                col.Type = Type
                col.DefinedSize = DefinedSize
            End If
            If mTabelle.ParentCatalog Is Nothing Then
                Neue.Add(col)
                Exit Sub
            End If
            Dim Cat As Catalog = mTabelle.ParentCatalog
            Dim SQL As String = "ALTER TABLE [" & mTabelle.Name & "] ADD COLUMN [" & col.Name & "] " & col.JetTyp
            Dim Vorgabe As Object = col.Properties("Default").Value
            If Vorgabe IsNot Nothing Then
                If TypeOf Vorgabe Is String Then
                    SQL &= " DEFAULT '" & CStr(Vorgabe).Replace("'", "''") & "'"
                Else
                    SQL &= " DEFAULT " & Convert.ToString(Vorgabe, Globalization.CultureInfo.InvariantCulture)
                End If
            End If
            Cat.Ausfuehren(SQL)
            For Each r As DataRow In Cat.Spalten(mTabelle.Name).Rows
                If CStr(r("name")) = Table.Platzhalter Then Cat.Ausfuehren("ALTER TABLE [" & mTabelle.Name & "] DROP COLUMN [" & Table.Platzhalter & "]")
            Next
        End Sub

        Public Sub Delete(ByVal Name As String)
            mTabelle.ParentCatalog.Ausfuehren("ALTER TABLE [" & mTabelle.Name & "] DROP COLUMN [" & Name & "]")
        End Sub
    End Class

    Public Class Column
        Public Name As String
        Public Type As DataTypeEnum = DataTypeEnum.adVarWChar
        Public DefinedSize As Integer
        Public Attributes As ColumnAttributesEnum
        Public ParentCatalog As Catalog
        Private mProperties As New ADODB.Properties

        ''' <summary>
        ''' The provider properties (Default, Nullable, Description, Jet OLEDB:Allow Zero Length …).
        ''' Only Default reaches the file; SQLite always takes '' and has no descriptions.
        ''' </summary>
        Public ReadOnly Property Properties() As ADODB.Properties
            Get
                Return mProperties
            End Get
        End Property

        ''' <summary>The Jet DDL type of the column.</summary>
        Friend ReadOnly Property JetTyp() As String
            Get
                Select Case Type
                    Case DataTypeEnum.adSmallInt : Return "SHORT"
                    Case DataTypeEnum.adInteger : Return "LONG"
                    Case DataTypeEnum.adSingle : Return "SINGLE"
                    Case DataTypeEnum.adDouble : Return "DOUBLE"
                    Case DataTypeEnum.adCurrency : Return "CURRENCY"
                    Case DataTypeEnum.adDate : Return "DATETIME"
                    Case DataTypeEnum.adBoolean : Return "YESNO"
                    Case DataTypeEnum.adUnsignedTinyInt : Return "BYTE"
                    Case DataTypeEnum.adGUID : Return "GUID"
                    Case DataTypeEnum.adLongVarWChar : Return "MEMO"
                    Case DataTypeEnum.adLongVarBinary : Return "LONGBINARY"
                    Case Else
                        If DefinedSize > 0 Then Return "TEXT(" & DefinedSize & ")"
                        Return "TEXT(255)"
                End Select
            End Get
        End Property
    End Class

    Public Class ColumnClass
        Inherits Column
    End Class

    Public Class Index
        Public Name As String
        Public PrimaryKey As Boolean
        Public Unique As Boolean
        Public IndexNulls As AllowNullsEnum
        Private mColumns As New List(Of String)

        Public ReadOnly Property Columns() As IndexColumns
            Get
                Return New IndexColumns(mColumns)
            End Get
        End Property

        Friend ReadOnly Property Spaltenliste() As String
            Get
                Dim l As New List(Of String)
                For Each s As String In mColumns
                    l.Add("[" & s & "]")
                Next
                Return String.Join(", ", l)
            End Get
        End Property
    End Class

    Public Class IndexColumns
        Private mListe As List(Of String)

        Friend Sub New(ByVal Liste As List(Of String))
            mListe = Liste
        End Sub

        Public Sub Append(ByVal Name As String)
            mListe.Add(Name)
        End Sub
    End Class

    Public Class Indexes
        Private mTabelle As Table

        Friend Sub New(ByVal Tbl As Table)
            mTabelle = Tbl
        End Sub

        ''' <summary>Jet DDL: CREATE [UNIQUE] INDEX … [WITH PRIMARY | DISALLOW NULL].</summary>
        Public Sub Append(ByVal Idx As Index)
            Dim SQL As String = "CREATE "
            If Idx.Unique Or Idx.PrimaryKey Then SQL &= "UNIQUE "
            SQL &= "INDEX [" & Idx.Name & "] ON [" & mTabelle.Name & "] (" & Idx.Spaltenliste & ")"
            If Idx.PrimaryKey Then
                SQL &= " WITH PRIMARY"
            ElseIf Idx.IndexNulls = AllowNullsEnum.adIndexNullsDisallow Then
                SQL &= " WITH DISALLOW NULL"
            End If
            mTabelle.ParentCatalog.Ausfuehren(SQL)
        End Sub
    End Class

End Namespace
