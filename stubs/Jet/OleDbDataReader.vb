' Stand-in for System.Data.OleDb.OleDbDataReader (Jet provider) over Mono.Data.Sqlite's reader. Values
' come back typed as Jet gives them, from the type each column was declared with (SQLite keeps the
' declared name): GUID -> Guid, DATETIME -> Date, YESNO/BIT -> Boolean, CURRENCY/MONEY -> Decimal,
' LONG/INTEGER/COUNTER -> Integer, SHORT/SMALLINT -> Short, BYTE/TINYINT -> Byte, DOUBLE -> Double,
' SINGLE/REAL -> Single, TEXT/VARCHAR/MEMO -> String, LONGBINARY/IMAGE -> Byte().
Option Strict On
Option Explicit On

Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module JetTypen

        ''' <summary>The .NET type of a declared Jet column type, Nothing for none or an unknown one.</summary>
        Friend Function NetTyp(ByVal Deklariert As String) As Type
            If Deklariert Is Nothing Then Return Nothing
            Dim t As String = Deklariert.ToUpperInvariant
            If t.IndexOf("("c) >= 0 Then t = t.Substring(0, t.IndexOf("("c))
            Select Case t.Trim
                Case "GUID", "UNIQUEIDENTIFIER" : Return GetType(Guid)
                Case "DATETIME", "DATE", "TIME", "TIMESTAMP" : Return GetType(Date)
                Case "BIT", "YESNO", "LOGICAL", "LOGICAL1", "BOOLEAN" : Return GetType(Boolean)
                Case "MONEY", "CURRENCY", "DECIMAL", "NUMERIC" : Return GetType(Decimal)
                Case "LONG", "INT", "INTEGER", "INTEGER4", "COUNTER", "AUTOINCREMENT" : Return GetType(Integer)
                Case "SHORT", "SMALLINT", "INTEGER2" : Return GetType(Short)
                Case "BYTE", "TINYINT", "INTEGER1" : Return GetType(Byte)
                Case "DOUBLE", "FLOAT", "FLOAT8", "NUMBER", "IEEEDOUBLE" : Return GetType(Double)
                Case "SINGLE", "REAL", "FLOAT4", "IEEESINGLE" : Return GetType(Single)
                Case "TEXT", "VARCHAR", "CHAR", "CHARACTER", "MEMO", "LONGTEXT", "LONGCHAR", "NOTE", "NTEXT", "NVARCHAR", "NCHAR", "STRING", "ALPHANUMERIC"
                    Return GetType(String)
                Case "IMAGE", "LONGBINARY", "OLEOBJECT", "GENERAL", "BINARY", "VARBINARY", "BLOB" : Return GetType(Byte())
            End Select
            Return Nothing
        End Function

        ''' <summary>The OLE DB type number of a declared column type (GetSchema "Columns" DATA_TYPE).</summary>
        Friend Function OleDbTyp(ByVal Deklariert As String) As Integer
            Dim t As Type = NetTyp(Deklariert)
            If t Is GetType(Guid) Then Return OleDbType.Guid
            If t Is GetType(Date) Then Return OleDbType.Date
            If t Is GetType(Boolean) Then Return OleDbType.Boolean
            If t Is GetType(Decimal) Then Return OleDbType.Currency
            If t Is GetType(Integer) Then Return OleDbType.Integer
            If t Is GetType(Short) Then Return OleDbType.SmallInt
            If t Is GetType(Byte) Then Return OleDbType.UnsignedTinyInt
            If t Is GetType(Double) Then Return OleDbType.Double
            If t Is GetType(Single) Then Return 4
            If t Is GetType(Byte()) Then Return 128
            Return 130
        End Function

        Friend Const DatumsFormat As String = "yyyy-MM-dd HH:mm:ss"

        ''' <summary>A date as stored: ISO text, or a number (OLE automation date).</summary>
        Friend Function Datum(ByVal Wert As Object) As Date
            If TypeOf Wert Is String Then
                Dim d As Date
                If Date.TryParseExact(CStr(Wert), {DatumsFormat, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
                Return Date.Parse(CStr(Wert), CultureInfo.CurrentCulture)
            End If
            Return Date.FromOADate(Convert.ToDouble(Wert, CultureInfo.InvariantCulture))
        End Function

        ''' <summary>The value of a parameter as SQLite stores it: GUID as text, Date as ISO text, Boolean -1/0.</summary>
        Friend Function SqlWert(ByVal p As OleDbParameter) As Object
            Dim v As Object = p.Value
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            Dim Typ As OleDbType? = p.GesetzterTyp
            If Typ.HasValue AndAlso TypeOf v Is String Then
                Select Case Typ.Value
                    Case OleDbType.Guid : v = New Guid(CStr(v))
                    Case OleDbType.Date, OleDbType.DBDate : v = Date.Parse(CStr(v), CultureInfo.CurrentCulture)
                    Case OleDbType.Boolean : v = Boolean.Parse(CStr(v))
                    Case OleDbType.Currency, OleDbType.Decimal, OleDbType.Double, OleDbType.Integer, OleDbType.SmallInt,
                         OleDbType.TinyInt, OleDbType.UnsignedTinyInt, OleDbType.BigInt
                        v = Double.Parse(CStr(v), CultureInfo.CurrentCulture)
                End Select
            ElseIf Typ.HasValue AndAlso Typ.Value = OleDbType.Boolean AndAlso Not TypeOf v Is Boolean Then
                v = Convert.ToBoolean(v, CultureInfo.InvariantCulture)
            End If
            If TypeOf v Is Guid Then Return DirectCast(v, Guid).ToString("D")
            If TypeOf v Is Date Then Return DirectCast(v, Date).ToString(DatumsFormat, CultureInfo.InvariantCulture)
            If TypeOf v Is Boolean Then Return If(DirectCast(v, Boolean), -1L, 0L)
            If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
            If TypeOf v Is [Enum] OrElse TypeOf v Is Byte OrElse TypeOf v Is SByte OrElse TypeOf v Is Short OrElse TypeOf v Is Integer OrElse
               TypeOf v Is UShort OrElse TypeOf v Is UInteger OrElse TypeOf v Is ULong Then Return Convert.ToInt64(v, CultureInfo.InvariantCulture)
            If TypeOf v Is Char Then Return v.ToString
            Return v
        End Function

        ''' <summary>
        ''' Column i of the current row as type t. The reader of Mono.Data.Sqlite refuses a getter
        ''' that does not fit the value's storage class; the next one is tried then.
        ''' </summary>
        Friend Function Wert(ByVal rd As SqliteDataReader, ByVal i As Integer, ByVal t As Type) As Object
            If t Is GetType(String) Then Return Convert.ToString(rd.GetValue(i), CultureInfo.InvariantCulture)
            If t Is GetType(Guid) Then Return rd.GetGuid(i)
            If t Is GetType(Byte()) Then
                Dim b(CInt(rd.GetBytes(i, 0, Nothing, 0, 0)) - 1) As Byte
                rd.GetBytes(i, 0, b, 0, b.Length)
                Return b
            End If
            Dim Roh As Object
            If t Is GetType(Date) Then
                Try
                    Roh = rd.GetString(i)
                Catch ex As InvalidCastException
                    Roh = rd.GetDouble(i)
                End Try
                Return Datum(Roh)
            End If
            Try
                If t Is GetType(Double) OrElse t Is GetType(Single) OrElse t Is GetType(Decimal) Then
                    Roh = rd.GetDouble(i)
                Else
                    Roh = rd.GetInt64(i)
                End If
            Catch ex As InvalidCastException
                Try
                    Roh = rd.GetDouble(i)
                Catch ex2 As InvalidCastException
                    Roh = rd.GetString(i)
                End Try
            End Try
            If t Is GetType(Boolean) Then
                If TypeOf Roh Is String Then Return CStr(Roh) = "-1" OrElse CStr(Roh).Equals("True", StringComparison.OrdinalIgnoreCase)
                Return Convert.ToDouble(Roh, CultureInfo.InvariantCulture) <> 0
            End If
            If TypeOf Roh Is Double AndAlso (t Is GetType(Integer) OrElse t Is GetType(Short) OrElse t Is GetType(Byte)) Then Roh = Math.Round(CDbl(Roh))
            Return Convert.ChangeType(Roh, t, CultureInfo.InvariantCulture)
        End Function

    End Module

    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private mSqlite As SqliteDataReader
        Private mConnection As OleDbConnection
        Private mVerhalten As CommandBehavior
        Private mTypen As Type()
        Private mAusdruecke As String()
        Private mAussenverbund As Boolean
        ' the SQLite command behind the reader: freed when the reader closes, not later by the garbage collector's thread
        Private mBefehl As SqliteCommand

        Friend Sub New(ByVal rd As SqliteDataReader, ByVal Verbindung As OleDbConnection, ByVal Verhalten As CommandBehavior, Optional ByVal SQL As String = Nothing, Optional ByVal Befehl As SqliteCommand = Nothing)
            mSqlite = rd
            mBefehl = Befehl
            mConnection = Verbindung
            mVerhalten = Verhalten
            mAusdruecke = Auswahlliste(SQL)
            mAussenverbund = SQL IsNot Nothing AndAlso Text.RegularExpressions.Regex.IsMatch(SQL, "\b(LEFT|RIGHT|FULL|OUTER)\s+JOIN\b", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Typen_lesen()
        End Sub

        ''' <summary>The expressions of a SELECT's column list in order; Nothing for another statement or a list with *.</summary>
        Private Shared Function Auswahlliste(ByVal SQL As String) As String()
            If SQL Is Nothing Then Return Nothing
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(SQL, "^\s*SELECT\s+(DISTINCT\s+)?", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If Not m.Success Then Return Nothing
            Dim Liste As New List(Of String)
            Dim Anfang As Integer = m.Length, Tiefe As Integer = 0, ImText As Boolean = False
            For i As Integer = m.Length To SQL.Length
                If i = SQL.Length Then
                    Liste.Add(SQL.Substring(Anfang))
                    Exit For
                End If
                Dim c As Char = SQL(i)
                If c = "'"c Then ImText = Not ImText
                If ImText Then Continue For
                If c = "("c Then Tiefe += 1
                If c = ")"c Then Tiefe -= 1
                If Tiefe <> 0 Then Continue For
                If c = ","c Then
                    Liste.Add(SQL.Substring(Anfang, i - Anfang))
                    Anfang = i + 1
                ElseIf Char.IsWhiteSpace(c) AndAlso i + 5 < SQL.Length AndAlso String.Compare(SQL, i + 1, "FROM", 0, 4, StringComparison.OrdinalIgnoreCase) = 0 AndAlso Char.IsWhiteSpace(SQL(i + 5)) Then
                    Liste.Add(SQL.Substring(Anfang, i - Anfang))
                    Exit For
                End If
            Next
            If Liste.Exists(Function(a) a.Trim.EndsWith("*")) Then Return Nothing
            Return Liste.ToArray
        End Function

        ''' <summary>A column computed from text (a text constant, texts joined, a part of a text): Jet types it as text also without a value.</summary>
        Private Function Textausdruck(ByVal ordinal As Integer) As Boolean
            If mAusdruecke Is Nothing OrElse ordinal >= mAusdruecke.Length Then Return False
            Dim a As String = mAusdruecke(ordinal)
            Return a.Contains("'") OrElse a.Contains("||") OrElse Text.RegularExpressions.Regex.IsMatch(a, "^\s*(substr|trim|ltrim|rtrim|upper|lower)\s*\(", Text.RegularExpressions.RegexOptions.IgnoreCase)
        End Function

        ''' <summary>A column computed by a division: Jet types it as a number also without a value.</summary>
        Private Function Teilung(ByVal ordinal As Integer) As Boolean
            Return mAusdruecke IsNot Nothing AndAlso ordinal < mAusdruecke.Length AndAlso mAusdruecke(ordinal).Contains("/")
        End Function

        Private Sub Typen_lesen()
            ReDim mTypen(mSqlite.FieldCount - 1)
            For i As Integer = 0 To mTypen.Length - 1
                mTypen(i) = NetTyp(mSqlite.GetDataTypeName(i))
            Next
        End Sub

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            If mSqlite.IsDBNull(ordinal) Then Return DBNull.Value
            If mTypen(ordinal) IsNot Nothing Then Return Wert(mSqlite, ordinal, mTypen(ordinal))
            ' Ausdrücke ohne deklarierten Typ (Count, Max …): ganze Zahlen und Datumswerte wie Jet
            Dim v As Object = mSqlite.GetValue(ordinal)
            If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
            If TypeOf v Is String AndAlso Datumstext.IsMatch(CStr(v)) Then Return Datum(v)
            Return v
        End Function

        Private Shared ReadOnly Datumstext As New Text.RegularExpressions.Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$")

        ''' <summary>
        ''' The real reader takes each column's type from the provider's column metadata. Here, an
        ''' undeclared text column is reported as Date only when the current row's value matches the
        ''' date pattern, so the answer can differ from row to row.
        ''' </summary>
        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            If mTypen(ordinal) IsNot Nothing Then Return mTypen(ordinal)
            Dim t As Type = mSqlite.GetFieldType(ordinal)
            If (t Is GetType(Object) OrElse t Is GetType(DBNull)) AndAlso Textausdruck(ordinal) Then Return GetType(String)
            If (t Is GetType(Object) OrElse t Is GetType(DBNull)) AndAlso Teilung(ordinal) Then Return GetType(Double)
            If t Is GetType(Long) Then Return GetType(Integer)
            If t Is GetType(String) AndAlso Datumstext.IsMatch(Convert.ToString(mSqlite.GetValue(ordinal))) Then Return GetType(Date)
            Return t
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Dim dt As DataTable = mSqlite.GetSchemaTable()
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim r As DataRow = dt.Rows(i)
                r(SchemaTableColumn.ColumnName) = GetName(i)
                r(SchemaTableColumn.DataType) = GetFieldType(i)
                ' a Yes/No column stores No for Null (JetSql): rows in memory may leave it empty
                If GetFieldType(i) Is GetType(Boolean) Then r(SchemaTableColumn.AllowDBNull) = True
                r(SchemaTableOptionalColumn.ProviderSpecificDataType) = GetFieldType(i)
                ' Jet kennt keine Kataloge: Namen bleiben einteilig (CommandBuilder)
                r(SchemaTableOptionalColumn.BaseCatalogName) = DBNull.Value
                r(SchemaTableOptionalColumn.BaseServerName) = DBNull.Value
                ' an outer join's result has no key (a row per match): the adapter sets no primary key for it
                If mAussenverbund Then r(SchemaTableColumn.IsKey) = False : r(SchemaTableColumn.IsUnique) = False
            Next
            dt.AcceptChanges()
            Return dt
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            For i As Integer = 0 To FieldCount - 1
                If GetName(i) = name Then Return i
            Next
            For i As Integer = 0 To FieldCount - 1
                If String.Equals(GetName(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New IndexOutOfRangeException(name)
        End Function

        ''' <summary>The column's name as Jet gives it: without the ":1" SQLite appends to a name the result holds already.</summary>
        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return Text.RegularExpressions.Regex.Replace(mSqlite.GetName(ordinal), ":\d+$", "")
        End Function

        ''' <summary>
        ''' Gives the type name as declared in SQLite, such as "TEXT" or "LONG". The real
        ''' OleDbDataReader gives OLE DB type names of the form "DBTYPE_…".
        ''' </summary>
        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return mSqlite.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return mSqlite.IsDBNull(ordinal)
        End Function

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function GetValues(ByVal values As Object()) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        ''' <summary>
        ''' This getter and the typed getters after it, down to GetString, convert the value from
        ''' GetValue with Visual Basic's conversion operators, so a Double or String value may be
        ''' accepted by GetInt32 or GetBoolean. The real OleDbDataReader throws InvalidCastException
        ''' when the column's type does not match the getter.
        ''' </summary>
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return CBool(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return CByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return CChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return CDate(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return CDec(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return CDbl(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return CSng(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return DirectCast(GetValue(ordinal), Guid)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return CShort(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return CLng(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return CStr(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Byte(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return mSqlite.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Char(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return mSqlite.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides ReadOnly Property FieldCount() As Integer
            Get
                Return mSqlite.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows() As Boolean
            Get
                Return mSqlite.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed() As Boolean
            Get
                Return mSqlite.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected() As Integer
            Get
                Return mSqlite.RecordsAffected
            End Get
        End Property

        Public Overrides ReadOnly Property Depth() As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Return mSqlite.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            If Not mSqlite.NextResult() Then Return False
            Typen_lesen()
            Return True
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me, (mVerhalten And CommandBehavior.CloseConnection) <> 0)
        End Function

        Public Overrides Sub Close()
            If Not mSqlite.IsClosed Then mSqlite.Close()
            If mBefehl IsNot Nothing Then mBefehl.Dispose()
            mBefehl = Nothing
            If (mVerhalten And CommandBehavior.CloseConnection) <> 0 Then mConnection.Close()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
