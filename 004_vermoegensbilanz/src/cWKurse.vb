' Maps one WKurse row onto fields, keyed by a numeric ID, and reads or writes it through the
' shared connection oDB.Conn. The reader fills the fields from the row for _ID. The save method
' issues an INSERT, UPDATE or DELETE chosen by eAenderArt, either inside a caller's
' OleDbTransaction or on its own opened and closed connection.
Option Strict On
Option Explicit On 

Imports System.Data.OleDb

Public Class cWKurse

    Private _ID As Int64
    ''' <summary>
    ''' Integer.MinValue and Double.MinValue, like the Date default, mark unset fields. Reading a
    ''' NULL column writes the same sentinel back.
    ''' </summary>
    Private _waehrung As Integer = Integer.MinValue
    Private _Datum As Date = Nothing
    Private _Kurs As Double = Double.MinValue

#Region "Property"
    Public Property ID() As Int64
        Get
            Return _ID
        End Get
        Set(ByVal Value As Int64)
            _ID = Value
        End Set
    End Property
    Public Property waehrung() As Integer
        Get
            Return _waehrung
        End Get
        Set(ByVal Value As Integer)
            _waehrung = Value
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
    Public Property Kurs() As Double
        Get
            Return _Kurs
        End Get
        Set(ByVal Value As Double)
            _Kurs = Value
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
        ' An ID of 0 is treated as unset: no query runs and every field stays as it was.
        If _ID = 0 Then Exit Sub

        Dim SQL As String = "SELECT * FROM WKurse WHERE ID = @ID"

        Dim Command As OleDbCommand = New OleDbCommand(SQL, oDB.Conn)
        Dim ParamID As OleDbParameter = New OleDbParameter("@ID", OleDbType.Integer)
        Dim RD As OleDbDataReader = Nothing

        ParamID.Direction = ParameterDirection.Input
        ParamID.Value = _ID
        Command.Parameters.Add(ParamID)

        'Datzensatz lesen
        Try
            oDB.Conn.Open()
            RD = Command.ExecuteReader(CommandBehavior.SingleRow)
            ' With no matching row, HasRows is False and the fields keep their earlier values.
            If RD.HasRows Then
                RD.Read()
                ' A NULL int_waehrung becomes Integer.MinValue, not 0.
                If Not RD.IsDBNull(RD.GetOrdinal("int_waehrung")) Then _waehrung = CType(RD("int_waehrung"), Integer) Else _waehrung = Integer.MinValue
                If Not RD.IsDBNull(RD.GetOrdinal("dat_Datum")) Then _Datum = CDate(RD("dat_Datum")) Else _Datum = Date.MinValue
                If Not RD.IsDBNull(RD.GetOrdinal("dbl_Kurs")) Then _Kurs = CDbl(RD("dbl_Kurs")) Else _Kurs = Double.MinValue
            End If
        Catch ex As Exception
            ' Failures are passed to Fehler with a class and method tag and are not rethrown.
            Call Fehler(ex, "cWKurse > DatenLesenAusDB1")
        Finally
            oDB.Conn.Close()
            If RD IsNot Nothing Then RD.Close()
        End Try

    End Sub
#End Region

#Region "DatenSpeichernInDB"
    ''' <summary>
    ''' Joins TR and leaves the connection state to the caller, who must have opened it.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDbTransaction)
        Call _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub

    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        Call _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)
        ' An ID of 0 is allowed only for an insert, because updates and deletes find the row by
        ' ID.
        If Not (Aenderart = eAenderArt.Neu OrElse _ID <> 0) Then
            Throw New ArgumentException("_ID ist nicht initialisiert")
        End If

        Dim SQL As String = " "

        If Aenderart = eAenderArt.Neu Then
            ' No ID column is written, so the database assigns the key and this object's _ID stays
            ' as it was.
            SQL = "INSERT INTO WKurse (int_waehrung, dat_Datum, dbl_Kurs) VALUES (@waehrung, @Datum, @Kurs)"

        ElseIf Aenderart = eAenderArt.Aendern Then
            ' The key is appended as text: ID 7 yields "... WHERE ID=7".
            SQL = "UPDATE WKurse SET int_waehrung = @waehrung, dat_Datum = @Datum, dbl_Kurs = @Kurs WHERE ID=" & Me.ID.ToString

        ElseIf Aenderart = eAenderArt.Loeschen Then
            SQL = "DELETE FROM WKurse WHERE ID=" & Me.ID.ToString

        End If

        Dim objCommand As OleDbCommand = New OleDbCommand(SQL, oDB.Conn)

        If MitTR Then
            objCommand.Transaction = TR
        End If

        If Not (Aenderart = eAenderArt.Loeschen) Then
            With objCommand.Parameters
                If Aenderart = eAenderArt.Neu Then

                End If
                ' OLE DB matches parameters by position, so the order here must follow @waehrung,
                ' @Datum, @Kurs in the SQL.
                .Add("@waehrung", OleDbType.SmallInt).Value = VorN(_waehrung)
                .Add("@Datum", OleDbType.Date).Value = VorN(_Datum)
                .Add("@Kurs", OleDbType.Double).Value = VorN(_Kurs)
            End With
        End If

        If Not MitTR Then
            oDB.Conn.Open()
        End If

        Try
        Dim AnzDS As Integer = objCommand.ExecuteNonQuery

        ' If the row count is not exactly one, such as 0 for an unknown ID, the user is told and
        ' the count and ID are logged. Execution then continues normally.
        If Not AnzDS = 1 Then
            System.Windows.Forms.MessageBox.Show(AnzDS.ToString & " Datensätze geändert/aufgenommen/gelöscht in cWKurse." & vbNewLine _
                                 & "Bitte informieren Sie den Softwaresupport.", _
                                 "Es ist ein Fehler aufgetreten.")
            Call SchreibeInFehlerdatei(AnzDS.ToString & " Datensätze geändert/aufgenommen/gelöscht" & vbNewLine & _
                                        "cWKurse" & vbNewLine & _
                                        "ID: " & _ID.ToString)
        End If

        Finally
        ' The connection is closed only when this method opened it, so a caller's transaction
        ' connection stays open.
        If Not MitTR Then
            oDB.Conn.Close()
        End If
        End Try

    End Sub
#End Region

End Class
