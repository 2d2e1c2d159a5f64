' Stand-in for System.Data.OleDb.OleDbConnection with Provider=Microsoft.Jet.OLEDB.4.0 (the Jet
' database engine). The connection string's Data Source file is opened as an SQLite database through
' Mono.Data.Sqlite; the database password (Jet OLEDB:Database Password) is kept in the file's own
' table MSysKennwort. Also the transaction, the exception and the schema GUIDs of the provider.
Option Strict On
Option Explicit On

Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Friend Const KennwortTabelle As String = "MSysKennwort"
        ' Jet-Fehlernummern (HRESULT), wie OleDbException.ErrorCode sie liefert
        Friend Const E_FAIL As Integer = -2147467259
        Friend Const DB_SEC_E_AUTH_FAILED As Integer = -2147217843

        Private mConnectionString As String = ""
        Private mSqlite As SqliteConnection
        ' Catalog.Create legt die Datei an; ein gewöhnliches Open verlangt eine vorhandene Datei.
        Friend Anlegen As Boolean

        Shared Sub New()
            JetFunktionen.Registrieren()
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            mConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString() As String
            Get
                Return mConnectionString
            End Get
            Set(ByVal value As String)
                ' Stored as given, even while open; the real OleDbConnection parses the string on
                ' setting, throws ArgumentException for a malformed one and
                ' InvalidOperationException while open.
                mConnectionString = If(value, "")
            End Set
        End Property

        ''' <summary>One setting of the connection string (keys compared without case), or "".</summary>
        Friend Shared Function Eigenschaft(ByVal Verbindung As String, ByVal Name As String) As String
            ' Splits at every semicolon and keeps quotes in the value, so a quoted value
            ' containing ';' is cut, unlike the real connection-string parser.
            For Each Teil As String In Verbindung.Split(";"c)
                Dim p As Integer = Teil.IndexOf("="c)
                If p > 0 AndAlso String.Equals(Teil.Substring(0, p).Trim, Name, StringComparison.OrdinalIgnoreCase) Then
                    Return Teil.Substring(p + 1).Trim
                End If
            Next
            Return ""
        End Function

        Public Overrides ReadOnly Property DataSource() As String
            Get
                Return Eigenschaft(mConnectionString, "Data Source")
            End Get
        End Property

        Public ReadOnly Property Provider() As String
            Get
                Return Eigenschaft(mConnectionString, "Provider")
            End Get
        End Property

        Public Overrides ReadOnly Property Database() As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                ' A fixed string, even while closed; the real ServerVersion asks the provider and
                ' throws InvalidOperationException on a closed connection.
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                If mSqlite Is Nothing Then Return ConnectionState.Closed
                Return mSqlite.State
            End Get
        End Property

        Friend ReadOnly Property Sqlite() As SqliteConnection
            Get
                Return mSqlite
            End Get
        End Property

        ''' <summary>The file of a Data Source; Windows separators are taken as well.</summary>
        Friend Shared Function Datei(ByVal DataSource As String) As String
            If IO.Path.DirectorySeparatorChar <> "\"c AndAlso Not IO.File.Exists(DataSource) Then Return DataSource.Replace("\"c, IO.Path.DirectorySeparatorChar)
            Return DataSource
        End Function

        Public Overrides Sub Open()
            If State = ConnectionState.Open Then
                Throw New InvalidOperationException("Die Verbindung wurde nicht geschlossen. Der aktuelle Status der Verbindung ist Geöffnet.")
            End If
            ' The Provider setting is never read here, so any provider name, or none, opens the
            ' file; the real OleDbConnection rejects a connection string without a provider.
            Dim Pfad As String = Datei(DataSource)
            If Not Anlegen AndAlso Not IO.File.Exists(Pfad) Then
                Throw New OleDbException("Die Datei '" & DataSource & "' konnte nicht gefunden werden.", E_FAIL)
            End If
            Dim b As New SqliteConnectionStringBuilder
            b.DataSource = Pfad
            mSqlite = New SqliteConnection(b.ConnectionString)
            Dim Kennwort As String
            Try
                mSqlite.Open()
                Kennwort = Gespeichertes_Kennwort()
            Catch ex As SqliteException
                Close()
                Throw OleDbCommand.Fehler(ex)
            End Try
            If Not Anlegen AndAlso Kennwort <> "" AndAlso Kennwort <> Eigenschaft(mConnectionString, "Jet OLEDB:Database Password") Then
                mSqlite.Close()
                mSqlite = Nothing
                Throw New OleDbException("Kein gültiges Kennwort.", DB_SEC_E_AUTH_FAILED)
            End If
            If Anlegen Then Kennwort_setzen(Eigenschaft(mConnectionString, "Jet OLEDB:Database Password"))
        End Sub

        Private Function Gespeichertes_Kennwort() As String
            Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type='table' AND name='" & KennwortTabelle & "'", mSqlite)
                If cmd.ExecuteScalar() Is Nothing Then Return ""
            End Using
            Using cmd As New SqliteCommand("SELECT Kennwort FROM " & KennwortTabelle, mSqlite)
                Return Convert.ToString(cmd.ExecuteScalar())
            End Using
        End Function

        ''' <summary>An empty password removes it.</summary>
        Private Sub Kennwort_setzen(ByVal Kennwort As String)
            Using cmd As New SqliteCommand("DROP TABLE IF EXISTS " & KennwortTabelle, mSqlite)
                cmd.ExecuteNonQuery()
            End Using
            If Kennwort = "" Then Exit Sub
            Using cmd As New SqliteCommand("CREATE TABLE " & KennwortTabelle & " (Kennwort TEXT); INSERT INTO " & KennwortTabelle & " VALUES (@k)", mSqlite)
                cmd.Parameters.Add(New SqliteParameter("@k", Kennwort))
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>
        ''' JRO's CompactDatabase: writes a compacted copy of the source database (which must open
        ''' with its password) into the destination file, which must not exist yet, and gives the copy
        ''' the password of the destination connection string.
        ''' </summary>
        Friend Shared Sub Komprimieren(ByVal Quelle As String, ByVal Ziel As String)
            Dim ZielDatei As String = Datei(Eigenschaft(Ziel, "Data Source"))
            If IO.File.Exists(ZielDatei) Then
                Throw New OleDbException("Die Datenbank '" & ZielDatei & "' ist bereits vorhanden.", E_FAIL)
            End If
            Using q As New OleDbConnection(Quelle)
                q.Open()
                Using cmd As New SqliteCommand("VACUUM INTO @ziel", q.mSqlite)
                    cmd.Parameters.Add(New SqliteParameter("@ziel", ZielDatei))
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As SqliteException
                        Throw OleDbCommand.Fehler(ex)
                    End Try
                End Using
            End Using
            Using z As New OleDbConnection(Ziel)
                z.Anlegen = True
                z.Open()
            End Using
        End Sub

        Public Overrides Sub Close()
            If mSqlite IsNot Nothing Then
                mSqlite.Close()
                mSqlite.Dispose()
                mSqlite = Nothing
            End If
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException
        End Sub

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return BeginTransaction(IsolationLevel.ReadCommitted)
        End Function

        Public Shadows Function BeginTransaction(ByVal isolationLevel As IsolationLevel) As OleDbTransaction
            Return CType(BeginDbTransaction(isolationLevel), OleDbTransaction)
        End Function

        ''' <summary>
        ''' The requested isolation level is ignored and OleDbTransaction always reports
        ''' ReadCommitted; the real OleDbConnection passes the level to the provider.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            If State <> ConnectionState.Open Then Throw New InvalidOperationException("BeginTransaction erfordert eine geöffnete Verbindung.")
            ' Verzögert beginnen (BEGIN): andere Verbindungen lesen weiter, bis geschrieben wird.
            Return New OleDbTransaction(Me, mSqlite.BeginTransaction(IsolationLevel.ReadCommitted))
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        ''' <summary>Tables: TABLE_NAME and TABLE_TYPE (TABLE, VIEW, SYSTEM TABLE); restriction 2 = name, 3 = type.</summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            ' Only Tables and Columns are served, with fewer columns than the real rowsets; the
            ' real method also serves Indexes, Primary_Keys, Views and other schemas.
            If schema = OleDbSchemaGuid.Tables Then Return Schema_Tabellen(restrictions)
            If schema = OleDbSchemaGuid.Columns Then Return Schema_Spalten(restrictions)
            Throw New ArgumentException("Schema " & schema.ToString & " wird nicht unterstützt.")
        End Function

        Public Overrides Function GetSchema(ByVal collectionName As String) As DataTable
            Return GetSchema(collectionName, Nothing)
        End Function

        Public Overrides Function GetSchema(ByVal collectionName As String, ByVal restrictionValues As String()) As DataTable
            ' Knows only Tables and Columns; the real GetSchema also answers MetaDataCollections,
            ' DataTypes, Restrictions, Indexes and others.
            Select Case collectionName.ToLowerInvariant
                Case "tables" : Return Schema_Tabellen(restrictionValues)
                Case "columns" : Return Schema_Spalten(restrictionValues)
            End Select
            Throw New ArgumentException("Die angeforderte Auflistung (" & collectionName & ") ist nicht definiert.")
        End Function

        Private Shared Function Einschraenkung(ByVal r As Object(), ByVal i As Integer) As String
            If r Is Nothing OrElse r.Length <= i OrElse r(i) Is Nothing OrElse TypeOf r(i) Is DBNull Then Return Nothing
            Return r(i).ToString
        End Function

        Private Function Schema_Tabellen(ByVal r As Object()) As DataTable
            Dim dt As New DataTable("Tables")
            For Each s As String In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE", "DESCRIPTION"}
                dt.Columns.Add(s, GetType(String))
            Next
            Dim Name As String = Einschraenkung(r, 2), Typ As String = Einschraenkung(r, 3)
            Using cmd As New SqliteCommand("SELECT name, type FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite\_%' ESCAPE '\' ORDER BY name", mSqlite)
                Using rd As SqliteDataReader = cmd.ExecuteReader()
                    While rd.Read()
                        Dim t As String = rd.GetString(0)
                        Dim tt As String = If(rd.GetString(1) = "view", "VIEW", If(t.StartsWith("MSys", StringComparison.OrdinalIgnoreCase), "SYSTEM TABLE", "TABLE"))
                        If (Name Is Nothing OrElse String.Equals(Name, t, StringComparison.OrdinalIgnoreCase)) AndAlso (Typ Is Nothing OrElse Typ = tt) Then
                            dt.Rows.Add(Nothing, Nothing, t, tt, Nothing)
                        End If
                    End While
                End Using
            End Using
            Return dt
        End Function

        Private Function Schema_Spalten(ByVal r As Object()) As DataTable
            Dim dt As New DataTable("Columns")
            dt.Columns.Add("TABLE_CATALOG", GetType(String))
            dt.Columns.Add("TABLE_SCHEMA", GetType(String))
            dt.Columns.Add("TABLE_NAME", GetType(String))
            dt.Columns.Add("COLUMN_NAME", GetType(String))
            dt.Columns.Add("ORDINAL_POSITION", GetType(Long))
            dt.Columns.Add("IS_NULLABLE", GetType(Boolean))
            dt.Columns.Add("DATA_TYPE", GetType(Integer))
            Dim Name As String = Einschraenkung(r, 2), Spalte As String = Einschraenkung(r, 3)
            For Each t As DataRow In Schema_Tabellen(New Object() {Nothing, Nothing, Name, Nothing}).Rows
                Using cmd As New SqliteCommand("PRAGMA table_info([" & t("TABLE_NAME").ToString & "])", mSqlite)
                    Using rd As SqliteDataReader = cmd.ExecuteReader()
                        While rd.Read()
                            Dim c As String = rd.GetString(1)
                            If Spalte Is Nothing OrElse String.Equals(Spalte, c, StringComparison.OrdinalIgnoreCase) Then
                                dt.Rows.Add(Nothing, Nothing, t("TABLE_NAME"), c, rd.GetInt64(0) + 1, rd.GetInt64(3) = 0, JetTypen.OleDbTyp(Convert.ToString(rd.GetValue(2))))
                            End If
                        End While
                    End Using
                End Using
            Next
            Return dt
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

    End Class

    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private mConnection As OleDbConnection
        Friend Sqlite As SqliteTransaction

        Friend Sub New(ByVal Verbindung As OleDbConnection, ByVal t As SqliteTransaction)
            mConnection = Verbindung
            Sqlite = t
        End Sub

        Public Shadows ReadOnly Property Connection() As OleDbConnection
            Get
                Return mConnection
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection() As DbConnection
            Get
                Return mConnection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel() As IsolationLevel
            Get
                Return IsolationLevel.ReadCommitted
            End Get
        End Property

        Public Overrides Sub Commit()
            Sqlite.Commit()
            mConnection = Nothing
        End Sub

        Public Overrides Sub Rollback()
            Sqlite.Rollback()
            mConnection = Nothing
        End Sub

    End Class

    ''' <summary>ErrorCode is the Jet HRESULT, e.g. -2147217843 for a wrong database password.</summary>
    <Serializable>
    Public NotInheritable Class OleDbException
        Inherits Runtime.InteropServices.ExternalException

        ''' <summary>
        ''' No Errors collection is filled; the real OleDbException carries the provider's error
        ''' records, while here only Message, ErrorCode and InnerException describe the failure.
        ''' </summary>
        Friend Sub New(ByVal Meldung As String, ByVal Fehlernummer As Integer, Optional ByVal Ursache As Exception = Nothing)
            MyBase.New(Meldung, Ursache)
            HResult = Fehlernummer
        End Sub

    End Class

    ''' <summary>
    ''' Two fields only; the real OleDbSchemaGuid has many more, such as Indexes, Primary_Keys and
    ''' Views.
    ''' </summary>
    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
        Public Shared ReadOnly Columns As New Guid("c8b52214-5cf3-11ce-ade5-00aa0044773d")
    End Class

End Namespace
