' Maps one Splits row, keyed by a GUID, onto fields and reads or writes it over the shared
' connection oDB.Conn. The reader fills the fields from the row for _ID. The save method builds an
' INSERT, UPDATE or DELETE from an eAenderArt value, optionally inside a caller's
' OleDbTransaction.
Option Strict On
Option Explicit On 

Imports System.Data.OleDb

Public Class cSplits

    Private _ID As Guid 'Eindeutig!
    Private _IDWP As Guid = Guid.Empty
    Private _Datum As Date = Nothing
    ''' <summary>
    ''' 255 is the byte sentinel for no value. A NULL byt_V1 or byt_V2 read from the database is
    ''' reset to 255 as well.
    ''' </summary>
    Private _V1 As Byte = 255
    Private _V2 As Byte = 255

#Region "Property"
    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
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
    Public Property V1() As Byte
        Get
            Return _V1
        End Get
        Set(ByVal Value As Byte)
            _V1 = Value
        End Set
    End Property
    Public Property V2() As Byte
        Get
            Return _V2
        End Get
        Set(ByVal Value As Byte)
            _V2 = Value
        End Set
    End Property
#End Region

#Region "DatenLesenAusDB"
    Public Sub DatenLesenAusDB()
        Call DatenLesenAusDB1()
    End Sub
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        Call DatenLesenAusDB1()
    End Sub
    Private Sub DatenLesenAusDB1()
        ' Guid.Empty counts as unset: nothing is read and the fields keep their current values.
        If _ID = Guid.Empty Then Exit Sub

        Dim SQL As String = "SELECT * FROM Splits WHERE ID = @ID"

        Dim Command As OleDbCommand = New OleDbCommand(SQL, oDB.Conn)
        Dim ParamID As OleDbParameter = New OleDbParameter("@ID", OleDbType.Guid)
        Dim RD As OleDbDataReader = Nothing

        ParamID.Direction = ParameterDirection.Input
        ParamID.Value = _ID
        Command.Parameters.Add(ParamID)

        'Datzensatz lesen
        Try
            oDB.Conn.Open()
            RD = Command.ExecuteReader(CommandBehavior.SingleRow)
            ' When no row matches, HasRows is False and the fields keep their previous values.
            If RD.HasRows Then
                RD.Read()
                If Not RD.IsDBNull(RD.GetOrdinal("ID__IDWP")) Then _IDWP = CType(RD("ID__IDWP"), Guid) Else _IDWP = Guid.Empty
                If Not RD.IsDBNull(RD.GetOrdinal("dat_Datum")) Then _Datum = CDate(RD("dat_Datum")) Else _Datum = Date.MinValue
                If Not RD.IsDBNull(RD.GetOrdinal("byt_V1")) Then _V1 = CByte(RD("byt_V1")) Else _V1 = 255
                If Not RD.IsDBNull(RD.GetOrdinal("byt_V2")) Then _V2 = CByte(RD("byt_V2")) Else _V2 = 255
            End If
        Catch ex As Exception
            ' Read errors are handed to Fehler instead of propagating to the caller.
            Call Fehler(ex, "cSplits > DatenLesenAusDB1")
        Finally
            oDB.Conn.Close()
            If RD IsNot Nothing Then RD.Close()
        End Try

    End Sub
#End Region

#Region "DatenSpeichernInDB"
    ''' <summary>
    ''' With a transaction, the caller must have the connection open; this path never opens or
    ''' closes it.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDbTransaction)
        Call _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub

    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        Call _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)
        ' Only an insert may run with an empty key, because Aendern and Loeschen select the row by
        ' _ID.
        If Not (Aenderart = eAenderArt.Neu OrElse _ID <> Guid.Empty) Then
            Throw New ArgumentException("_ID ist nicht initialisiert")
        End If

        Dim SQL As String = " "

        If Aenderart = eAenderArt.Neu Then
            SQL = "INSERT INTO Splits (ID, ID__IDWP, dat_Datum, byt_V1, byt_V2) VALUES (@ID, @IDWP, @Datum, @V1, @V2)"

        ElseIf Aenderart = eAenderArt.Aendern Then
            ' The GUID is embedded in the text as a {Guid {...}} literal, so the WHERE clause uses
            ' no parameter.
            SQL = "UPDATE Splits SET ID__IDWP = @IDWP, dat_Datum = @Datum, byt_V1 = @V1, byt_V2 = @V2 WHERE ID = {Guid {" & Me.ID.ToString & "}}"

        ElseIf Aenderart = eAenderArt.Loeschen Then
            SQL = "DELETE FROM Splits WHERE ID = {Guid {" & Me.ID.ToString & "}}"

        End If

        Dim objCommand As OleDbCommand = New OleDbCommand(SQL, oDB.Conn)

        If MitTR Then
            objCommand.Transaction = TR
        End If

        If Not (Aenderart = eAenderArt.Loeschen) Then
            With objCommand.Parameters
                If Aenderart = eAenderArt.Neu Then
                    ' Unlike the integer-keyed tables, the key is created here and stored in ID
                    ' before the insert, so the object holds its new key afterwards.
                    ID = Guid.NewGuid()
                    .Add("@ID", OleDbType.Guid).Value = ID
                End If
                ' Parameters are bound by position, so @ID, when present, must come first to match
                ' the INSERT column order.
                .Add("@IDWP", OleDbType.Guid).Value = VorN(_IDWP)
                .Add("@Datum", OleDbType.Date).Value = VorN(_Datum)
                .Add("@V1", OleDbType.UnsignedTinyInt).Value = VorN(_V1)
                .Add("@V2", OleDbType.UnsignedTinyInt).Value = VorN(_V2)
            End With
        End If

        If Not MitTR Then
            oDB.Conn.Open()
        End If

        Try
            Dim AnzDS As Integer = objCommand.ExecuteNonQuery

            ' A count other than one only produces a message box; nothing is logged and no
            ' exception is raised.
            If Not AnzDS = 1 Then MsgBox(AnzDS.ToString & " Datensätze geändert/aufgenommen/gelöscht")
        Finally
            ' The connection is closed only if this method opened it above.
            If Not MitTR Then
                oDB.Conn.Close()
            End If
        End Try

    End Sub
#End Region

End Class
