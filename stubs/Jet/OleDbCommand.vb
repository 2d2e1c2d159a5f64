' Stand-in for System.Data.OleDb.OleDbCommand, OleDbParameter, OleDbParameterCollection and OleDbType
' (Jet provider). The command hands its Jet SQL to JetSql for SQLite and binds the parameters by
' position, whether the SQL writes them as ? or @name, as the OLE DB provider does.
Option Strict On
Option Explicit On

Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Fifteen members only; the real OleDbType has more, such as Char, WChar, Single and Binary.
    ''' </summary>
    Public Enum OleDbType
        BigInt = 20
        [Boolean] = 11
        Currency = 6
        [Date] = 7
        DBDate = 133
        [Decimal] = 14
        [Double] = 5
        Guid = 72
        [Integer] = 3
        LongVarChar = 201
        SmallInt = 2
        TinyInt = 16
        UnsignedTinyInt = 17
        VarChar = 200
        VarWChar = 202
    End Enum

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private mCommandText As String = ""
        Private mConnection As OleDbConnection
        Private mTransaction As OleDbTransaction
        Private mParameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            mCommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            mCommandText = cmdText
            mConnection = connection
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection, ByVal transaction As OleDbTransaction)
            Me.New(cmdText, connection)
            mTransaction = transaction
        End Sub

        Public Overrides Property CommandText() As String
            Get
                Return mCommandText
            End Get
            Set(ByVal value As String)
                mCommandText = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout() As Integer = 30
        Public Overrides Property CommandType() As CommandType = CommandType.Text
        ''' <summary>
        ''' Starts as False in this stub; the real OleDbCommand reports True until it is set.
        ''' </summary>
        Public Overrides Property DesignTimeVisible() As Boolean
        ''' <summary>
        ''' Starts as None here, while a new real OleDbCommand starts with UpdateRowSource.Both.
        ''' </summary>
        Public Overrides Property UpdatedRowSource() As UpdateRowSource = UpdateRowSource.None

        Public Shadows Property Connection() As OleDbConnection
            Get
                Return mConnection
            End Get
            Set(ByVal value As OleDbConnection)
                mConnection = value
            End Set
        End Property

        Protected Overrides Property DbConnection() As DbConnection
            Get
                Return mConnection
            End Get
            Set(ByVal value As DbConnection)
                mConnection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows Property Transaction() As OleDbTransaction
            Get
                Return mTransaction
            End Get
            Set(ByVal value As OleDbTransaction)
                mTransaction = value
            End Set
        End Property

        Protected Overrides Property DbTransaction() As DbTransaction
            Get
                Return mTransaction
            End Get
            Set(ByVal value As DbTransaction)
                mTransaction = CType(value, OleDbTransaction)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return mParameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
            Get
                Return mParameters
            End Get
        End Property

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return CreateParameter()
        End Function

        ''' <summary>
        ''' The SQLite command for this Jet statement: SQL translated, parameters bound by position.
        ''' Statements SQLite cannot run as one (ALTER COLUMN …) JetSql has already carried out.
        ''' </summary>
        Private Function Vorbereiten(ByRef Erledigt As Boolean) As SqliteCommand
            If mConnection Is Nothing OrElse mConnection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("Der Befehl erfordert eine geöffnete und verfügbare Verbindung. Der aktuelle Status der Verbindung ist Geschlossen.")
            End If
            Dim Anzahl As Integer
            Dim SQL As String = JetSql.Uebersetzen(mCommandText, Anzahl)
            If Anzahl > mParameters.Count Then
                Throw New OleDbException("Für mindestens einen erforderlichen Parameter wurden keine Werte angegeben.", -2147217904)
            End If
            Dim cmd As New SqliteCommand(SQL, mConnection.Sqlite)
            ' With no transaction set, the statement runs on the connection anyway; the real
            ' OleDbCommand throws InvalidOperationException when its connection has a pending
            ' local transaction.
            If mTransaction IsNot Nothing Then cmd.Transaction = mTransaction.Sqlite
            For i As Integer = 0 To Anzahl - 1
                cmd.Parameters.Add(New SqliteParameter("@p" & (i + 1).ToString, JetTypen.SqlWert(mParameters(i))))
            Next
            Erledigt = JetSql.Umbau(SQL, cmd)
            Return cmd
        End Function

        Friend Shared Function Fehler(ByVal ex As SqliteException) As OleDbException
            Return New OleDbException(ex.Message, OleDbConnection.E_FAIL, ex)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Dim Erledigt As Boolean
            Try
                Using cmd As SqliteCommand = Vorbereiten(Erledigt)
                    If Erledigt Then Return 0
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                Throw Fehler(ex)
            End Try
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using rd As OleDbDataReader = ExecuteReader()
                If rd.Read() AndAlso rd.FieldCount > 0 Then Return rd.GetValue(0)
                Return Nothing
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Dim Erledigt As Boolean
            Try
                Dim cmd As SqliteCommand = Vorbereiten(Erledigt)
                ' KeyInfo would append SQLite's hidden key columns; the schema table has the keys anyway.
                Dim b As CommandBehavior = behavior And (CommandBehavior.SingleRow Or CommandBehavior.SchemaOnly Or CommandBehavior.SingleResult)
                Return New OleDbDataReader(cmd.ExecuteReader(b), mConnection, behavior, cmd.CommandText, cmd)
            Catch ex As SqliteException
                Throw Fehler(ex)
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        ''' <summary>
        ''' Does nothing and checks nothing; the real Prepare throws InvalidOperationException on a
        ''' closed connection.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        ''' <summary>
        ''' Empty, so a running statement is never stopped; the real Cancel asks the provider to
        ''' cancel it.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

    End Class

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Private mOleDbType As OleDbType = OleDbType.VarWChar
        Private mTypGesetzt As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType)
            ParameterName = name
            OleDbType = dataType
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer)
            Me.New(name, dataType)
            Me.Size = size
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal srcColumn As String)
            Me.New(name, dataType, size)
            SourceColumn = srcColumn
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection,
                       ByVal isNullable As Boolean, ByVal precision As Byte, ByVal scale As Byte, ByVal srcColumn As String,
                       ByVal srcVersion As DataRowVersion, ByVal value As Object)
            Me.New(parameterName, dbType, size, srcColumn)
            Me.Direction = direction
            Me.IsNullable = isNullable
            Me.Precision = precision
            Me.Scale = scale
            SourceVersion = srcVersion
            Me.Value = value
        End Sub

        ''' <summary>
        ''' Until set, this gives VarWChar whatever Value holds; the real OleDbParameter infers the
        ''' type from Value when none was set.
        ''' </summary>
        Public Property OleDbType() As OleDbType
            Get
                Return mOleDbType
            End Get
            Set(ByVal value As OleDbType)
                mOleDbType = value
                mTypGesetzt = True
            End Set
        End Property

        ''' <summary>The type the code gave, or Nothing when it gave none (then the value decides).</summary>
        Friend ReadOnly Property GesetzterTyp() As OleDbType?
            Get
                If mTypGesetzt Then Return mOleDbType
                Return Nothing
            End Get
        End Property

        ''' <summary>
        ''' Kept apart from OleDbType: setting either leaves the other unchanged, while the real
        ''' OleDbParameter maps each onto the other.
        ''' </summary>
        Public Overrides Property DbType() As DbType = DbType.String

        Public Overrides Sub ResetDbType()
            mTypGesetzt = False
        End Sub

        Public Overrides Property Direction() As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable() As Boolean
        Public Overrides Property ParameterName() As String = ""
        Public Overrides Property Size() As Integer
        Public Overrides Property SourceColumn() As String = ""
        Public Overrides Property SourceColumnNullMapping() As Boolean
        Public Overrides Property SourceVersion() As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value() As Object
        Public Shadows Property Precision() As Byte
        Public Shadows Property Scale() As Byte

    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private mListe As New List(Of OleDbParameter)

        ''' <summary>
        ''' Accepts Nothing and parameters already held by a collection; the real collection throws
        ''' ArgumentNullException and ArgumentException for these.
        ''' </summary>
        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            mListe.Add(value)
            Return value
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType))
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType, ByVal size As Integer) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType, size))
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType, ByVal size As Integer, ByVal sourceColumn As String) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType, size, sourceColumn))
        End Function

        Public Overrides Function Add(ByVal value As Object) As Integer
            Add(CType(value, OleDbParameter))
            Return mListe.Count - 1
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overloads Sub AddRange(ByVal values As OleDbParameter())
            mListe.AddRange(values)
        End Sub

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each p As OleDbParameter In values
                mListe.Add(p)
            Next
        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return mListe(index)
            End Get
            Set(ByVal value As OleDbParameter)
                mListe(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(ByVal parameterName As String) As OleDbParameter
            Get
                ' An unknown name gives index -1, so List throws ArgumentOutOfRangeException, here
                ' and in the other by-name members; the real collection throws
                ' IndexOutOfRangeException.
                Return mListe(IndexOf(parameterName))
            End Get
            Set(ByVal value As OleDbParameter)
                mListe(IndexOf(parameterName)) = value
            End Set
        End Property

        Public Overrides ReadOnly Property Count() As Integer
            Get
                Return mListe.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot() As Object
            Get
                Return mListe
            End Get
        End Property

        Public Overrides Sub Clear()
            mListe.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return mListe.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(mListe, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return mListe.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return mListe(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return Item(parameterName)
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return mListe.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return mListe.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            mListe.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            ' A parameter that is not in the list is ignored; the real Remove throws
            ' ArgumentException for it.
            mListe.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            mListe.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            mListe.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            mListe(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            mListe(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub

    End Class

End Namespace
