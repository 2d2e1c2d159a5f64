' Maps one row of the Kurse table onto fields and moves it to and from the database over the
' shared connection oDB.Conn. The reader loads the row for _ID, and the save method inserts,
' updates or deletes it depending on an eAenderArt value. Fields without a value hold MinValue
' sentinels. Saving either joins a caller's OleDbTransaction, where the caller owns the connection
' state, or opens and closes the connection itself.
Option Strict On
Option Explicit On 

Imports System.Data.OleDb

Public Class cKurse

    Private _ID As Int64
    Private _IDWP As Guid = Guid.Empty
    ''' <summary>
    ''' The Date default (Date.MinValue), Double.MinValue and Long.MinValue mark a field as unset. A
    ''' NULL column read from the database is turned into the same sentinel, so unset never looks
    ''' like a real 0.
    ''' </summary>
    Private _Datum As Date = Nothing
    Private _Erster As Double = Double.MinValue
    Private _Hoch As Double = Double.MinValue
    Private _Tief As Double = Double.MinValue
    Private _Schluss As Double = Double.MinValue
    Private _Anzahl As Int64 = Long.MinValue

#Region "Property"
    Public Property ID() As Int64
        Get
            Return _ID
        End Get
        Set(ByVal Value As Int64)
            _ID = Value
        End Set
    End Property
    Public Property IDWP() As Guid
        Get
            Return _IDWP
        End Get
        Set(ByVal Value As Guid)
            _IDWP = Value
        End Set
    End Property
    Public Property Datum() As Date
        Get
            Return _Datum
        End Get
        Set(ByVal Value As Date)
            _Datum = Value
        End Set
    End Property
    Public Property Erster() As Double
        Get
            Return _Erster
        End Get
        Set(ByVal Value As Double)
            _Erster = Value
        End Set
    End Property
    Public Property Hoch() As Double
        Get
            Return _Hoch
        End Get
        Set(ByVal Value As Double)
            _Hoch = Value
        End Set
    End Property
    Public Property Tief() As Double
        Get
            Return _Tief
        End Get
        Set(ByVal Value As Double)
            _Tief = Value
        End Set
    End Property
    Public Property Schluss() As Double
        Get
            Return _Schluss
        End Get
        Set(ByVal Value As Double)
            _Schluss = Value
        End Set
    End Property
    Public Property Anzahl() As Int64
        Get
            Return _Anzahl
        End Get
        Set(ByVal Value As Int64)
            _Anzahl = Value
        End Set
    End Property
#End Region

#Region "DatenLesenAusDB"
    Public Sub DatenLesenAusDB()
        Call DatenLesenAusDB1()
    End Sub
    Public Sub DatenLesenAusDB(ByVal ID As Int64)
        _ID = ID
        Call DatenLesenAusDB1()
    End Sub
    Private Sub DatenLesenAusDB1()
        ' An ID of 0 counts as unset: nothing is queried and every field keeps its current value.
        If _ID = 0 Then Exit Sub

        Dim SQL As String = "SELECT * FROM Kurse WHERE ID = @ID"

        Dim Command As OleDbCommand = New OleDbCommand(SQL, oDB.Conn)
        Dim ParamID As OleDbParameter = New OleDbParameter("@ID", OleDbType.Integer)
        Dim RD As OleDbDataReader = Nothing

        ParamID.Direction = ParameterDirection.Input
        ParamID.Value = _ID
        Command.Parameters.Add(ParamID)

        'Datzensatz lesen
        Try
            oDB.Conn.Open()
            ' SingleRow yields at most one row. If no row matches, HasRows is False and the fields
            ' keep whatever they held before.
            RD = Command.ExecuteReader(CommandBehavior.SingleRow)
            If RD.HasRows Then
                RD.Read()
                ' Each column is checked for DBNull through its ordinal before conversion. For
                ' example, a NULL dbl_Hoch sets _Hoch to Double.MinValue rather than 0.
                If Not RD.IsDBNull(RD.GetOrdinal("ID__IDWP")) Then _IDWP = CType(RD("ID__IDWP"), Guid) Else _IDWP = Guid.Empty
                If Not RD.IsDBNull(RD.GetOrdinal("dat_Datum")) Then _Datum = CDate(RD("dat_Datum")) Else _Datum = Date.MinValue
                If Not RD.IsDBNull(RD.GetOrdinal("dbl_Erster")) Then _Erster = CDbl(RD("dbl_Erster")) Else _Erster = Double.MinValue
                If Not RD.IsDBNull(RD.GetOrdinal("dbl_Hoch")) Then _Hoch = CDbl(RD("dbl_Hoch")) Else _Hoch = Double.MinValue
                If Not RD.IsDBNull(RD.GetOrdinal("dbl_Tief")) Then _Tief = CDbl(RD("dbl_Tief")) Else _Tief = Double.MinValue
                If Not RD.IsDBNull(RD.GetOrdinal("dbl_Schluss")) Then _Schluss = CDbl(RD("dbl_Schluss")) Else _Schluss = Double.MinValue
                If Not RD.IsDBNull(RD.GetOrdinal("lon_Anzahl")) Then _Anzahl = CLng(RD("lon_Anzahl")) Else _Anzahl = Long.MinValue
            End If
        Catch ex As Exception
            ' The exception is not rethrown. It goes to Fehler with a class and method tag, and
            ' any fields assigned before the failure keep their new values.
            Call Fehler(ex, "cKurse > DatenLesenAusDB1")
        Finally
            oDB.Conn.Close()
            If RD IsNot Nothing Then RD.Close()
        End Try

    End Sub
#End Region

#Region "DatenSpeichernInDB"
    ''' <summary>
    ''' The command is enlisted in TR and the connection is neither opened nor closed here, so the
    ''' caller must already have it open.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDbTransaction)
        Call _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub

    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        Call _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)
        ' An insert needs no key, but Aendern and Loeschen address the row by _ID, so an ID of 0
        ' is rejected before any SQL is built.
        If Not (Aenderart = eAenderArt.Neu OrElse _ID <> 0) Then
            Throw New ArgumentException("_ID ist nicht initialisiert")
        End If

        Dim SQL As String = " "

        If Aenderart = eAenderArt.Neu Then
            ' ID is not in the column list, so the database supplies it, and this object's _ID is
            ' left unchanged by the insert.
            SQL = "INSERT INTO Kurse (ID__IDWP, dat_Datum, dbl_Erster, dbl_Hoch, dbl_Tief, dbl_Schluss, lon_Anzahl) VALUES (@IDWP, @Datum, @Erster, @Hoch, @Tief, @Schluss, @Anzahl)"

        ElseIf Aenderart = eAenderArt.Aendern Then
            ' The key is appended as text: ID 42 gives "... WHERE ID =42". Only the value fields
            ' go through parameters.
            SQL = "UPDATE Kurse SET ID__IDWP = @IDWP, dat_Datum = @Datum, dbl_Erster = @Erster, dbl_Hoch = @Hoch, dbl_Tief = @Tief, dbl_Schluss = @Schluss, lon_Anzahl = @Anzahl WHERE ID =" & Me.ID.ToString

        ElseIf Aenderart = eAenderArt.Loeschen Then
            SQL = "DELETE FROM Kurse WHERE ID=" & Me.ID.ToString

        End If

        Dim objCommand As OleDbCommand = New OleDbCommand(SQL, oDB.Conn)

        If MitTR Then
            objCommand.Transaction = TR
        End If

        If Not (Aenderart = eAenderArt.Loeschen) Then
            With objCommand.Parameters
                If Aenderart = eAenderArt.Neu Then

                End If
                ' OLE DB binds parameters by position, so these Add calls must follow the
                ' placeholder order in the INSERT and UPDATE text.
                .Add("@IDWP", OleDbType.Guid).Value = VorN(_IDWP)
                .Add("@Datum", OleDbType.Date).Value = VorN(_Datum)
                .Add("@Erster", OleDbType.Double).Value = VorN(_Erster)
                .Add("@Hoch", OleDbType.Double).Value = VorN(_Hoch)
                .Add("@Tief", OleDbType.Double).Value = VorN(_Tief)
                .Add("@Schluss", OleDbType.Double).Value = VorN(_Schluss)
                .Add("@Anzahl", OleDbType.Integer).Value = VorN(_Anzahl)
            End With
        End If

        If Not MitTR Then
            oDB.Conn.Open()
        End If

        Try

        Dim AnzDS As Integer = objCommand.ExecuteNonQuery

        ' Any count other than one, such as 0 when no row has this ID, is shown to the user and
        ' logged with the ID. No exception is raised.
        If Not AnzDS = 1 Then
            System.Windows.Forms.MessageBox.Show(AnzDS.ToString & " Datensätze geändert/aufgenommen/gelöscht in cKurse." & vbNewLine _
                                 & "Bitte informieren Sie den Softwaresupport.", _
                                 "Es ist ein Fehler aufgetreten.")
            Call SchreibeInFehlerdatei(AnzDS.ToString & " Datensätze geändert/aufgenommen/gelöscht" & vbNewLine & _
                                        "cKurse" & vbNewLine & _
                                        "ID: " & _ID.ToString)
        End If

        Finally
        ' The connection is closed only when this method opened it, so a transaction's connection
        ' is left open.
        If Not MitTR Then
            oDB.Conn.Close()
        End If
        End Try

    End Sub
#End Region

End Class
