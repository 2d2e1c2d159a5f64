' Stand-in for ADODB (Microsoft ActiveX Data Objects 2.8, COM) as 004 and 002 use it: the Connection
' (also made by CreateObject("ADODB.Connection")), its Version, Properties and the Jet user roster
' through OpenSchema into a Recordset. The connection opens the same database file through
' System.Data.OleDb (in 004 the Jet stand-in over SQLite; 002 only reads Version).
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Namespace Global.ADODB

    Public Enum SchemaEnum
        adSchemaProviderSpecific = -1
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    <System.Runtime.InteropServices.ProgId("ADODB.Connection")>
    Public Class Connection

        ' Die Verbindung, über die ADOX und der Recordset die Datei erreichen (erst mit Open)
        Friend Verbindung As OleDbConnection
        Private mConnectionString As String = ""
        Private mProperties As New Properties

        Public Property ConnectionString() As String
            Get
                Return mConnectionString
            End Get
            Set(ByVal value As String)
                mConnectionString = value
            End Set
        End Property

        Public ReadOnly Property Version() As String
            Get
                Return "2.8"
            End Get
        End Property

        ''' <summary>Provider of the connection string; ADO's default is MSDASQL.</summary>
        Public ReadOnly Property Provider() As String
            Get
                Dim Teil As String
                For Each Teil In mConnectionString.Split(";"c)
                    If Teil.Trim.ToLower.StartsWith("provider=") Then Return Teil.Substring(Teil.IndexOf("="c) + 1).Trim
                Next
                Return "MSDASQL"
            End Get
        End Property

        Public ReadOnly Property State() As ObjectStateEnum
            Get
                If Verbindung IsNot Nothing AndAlso Verbindung.State = ConnectionState.Open Then Return ObjectStateEnum.adStateOpen
                Return ObjectStateEnum.adStateClosed
            End Get
        End Property

        Public ReadOnly Property Properties() As Properties
            Get
                Return mProperties
            End Get
        End Property

        Public Sub Open()
            If Verbindung Is Nothing Then Verbindung = New OleDbConnection
            Verbindung.ConnectionString = mConnectionString
            Verbindung.Open()
            mProperties.Setzen("Data Source", Verbindung.DataSource)
            mProperties.Setzen("Jet OLEDB:Engine Type", 5)
        End Sub

        Public Sub Close()
            If Verbindung IsNot Nothing Then Verbindung.Close()
        End Sub

        ''' <summary>
        ''' The provider-specific schema asked for is Jet's user roster: the one user of this
        ''' stand-in is this machine with the Jet default login.
        ''' </summary>
        Public Function OpenSchema(ByVal Schema As SchemaEnum, Optional ByVal Restrictions As Object = Nothing, Optional ByVal SchemaID As String = "") As Recordset
            Dim rs As New Recordset
            With rs.Daten
                .Columns.Add("COMPUTER_NAME", GetType(String))
                .Columns.Add("LOGIN_NAME", GetType(String))
                .Columns.Add("CONNECTED", GetType(Boolean))
                .Columns.Add("SUSPECT_STATE", GetType(Object))
                If State = ObjectStateEnum.adStateOpen Then .Rows.Add(Environment.MachineName, "Admin", True, DBNull.Value)
            End With
            Return rs
        End Function

    End Class

    Public Class ConnectionClass
        Inherits Connection
    End Class

    ''' <summary>Rows of an ADO recordset; OleDbDataAdapter.Fill(DataSet, Recordset, Name) copies them.</summary>
    Public Class Recordset
        Friend Daten As New DataTable
    End Class

    Public Class [Property]
        Public Name As String
        Public Value As Object
    End Class

    Public Class Properties
        Private mListe As New Dictionary(Of String, [Property])(StringComparer.OrdinalIgnoreCase)

        ''' <summary>A property not yet known is made on first use, as the provider's dynamic properties are.</summary>
        Default Public ReadOnly Property Item(ByVal Name As String) As [Property]
            Get
                If Not mListe.ContainsKey(Name) Then mListe(Name) = New [Property] With {.Name = Name}
                Return mListe(Name)
            End Get
        End Property

        Friend Sub Setzen(ByVal Name As String, ByVal Wert As Object)
            Item(Name).Value = Wert
        End Sub
    End Class

End Namespace
