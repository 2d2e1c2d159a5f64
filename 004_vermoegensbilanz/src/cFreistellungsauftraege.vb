''' <summary>
''' Holds one row of the Freistellungsauftraege table as typed fields and moves it to and from the
''' database through oDB.Conn. Reading loads the row for the current or passed ID and maps each
''' database null onto a fixed sentinel: Guid.Empty, 255, Double.MinValue or Nothing. Saving chooses
''' insert, update or delete from eAenderArt. It either opens and closes the connection itself or
''' joins a caller's transaction on a connection the caller keeps open.
''' </summary>
Public Class cFreistellungsauftraege


    Private _ID As Guid
    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property
    Private _VP As Guid
    Public Property VP() As Guid
        Get
            Return _VP
        End Get
        Set(ByVal Value As Guid)
            _VP = Value
        End Set
    End Property
    Private _Pers As Guid
    Public Property Pers() As Guid
        Get
            Return _Pers
        End Get
        Set(ByVal Value As Guid)
            _Pers = Value
        End Set
    End Property
    ''' <summary>
    ''' 255 is also what the reader assigns when byt_Person is null, so a fresh object and a null
    ''' column look alike; Freistellungsbetrag uses Double.MinValue and the dates Nothing the same
    ''' way.
    ''' </summary>
    Private _Person As Byte = 255
    Public Property Person() As Byte
        Get
            Return _Person
        End Get
        Set(ByVal Value As Byte)
            _Person = Value
        End Set
    End Property
    Private _Freistellungsbetrag As Double = Double.MinValue
    Public Property Freistellungsbetrag() As Double
        Get
            Return _Freistellungsbetrag
        End Get
        Set(ByVal Value As Double)
            _Freistellungsbetrag = Value
        End Set
    End Property
    Private _gueltigAb As Date = Nothing
    Public Property gueltigAb() As Date
        Get
            Return _gueltigAb
        End Get
        Set(ByVal Value As Date)
            _gueltigAb = Value
        End Set
    End Property
    Private _gueltigBis As Date = Nothing
    Public Property gueltigBis() As Date
        Get
            Return _gueltigBis
        End Get
        Set(ByVal Value As Date)
            _gueltigBis = Value
        End Set
    End Property
    Private _erteiltAm As Date = Nothing
    Public Property erteiltAm() As Date
        Get
            Return _erteiltAm
        End Get
        Set(ByVal Value As Date)
            _erteiltAm = Value
        End Set
    End Property


    Public Sub DatenLesenAusDB()
        Me.DatenLesenAusDB1()
    End Sub
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        Me._ID = ID
        Me.DatenLesenAusDB1()
    End Sub
    Private Sub DatenLesenAusDB1()
        ' Without an ID there is nothing to look up, so the fields keep whatever values they
        ' already hold.
        If Me._ID = Guid.Empty Then Exit Sub
        Dim SQL As String = "SELECT * FROM Freistellungsauftraege WHERE ID = {Guid {" & Me._ID.ToString & "}}"
        Dim CMD As New OleDb.OleDbCommand(SQL, oDB.Conn)
        Dim DR As OleDb.OleDbDataReader = Nothing
        Try
            oDB.Conn.Open()
            DR = CMD.ExecuteReader(CommandBehavior.SingleRow)
            ' When no row matches, the fields are left unchanged rather than reset to their
            ' sentinels.
            If DR.HasRows Then
                DR.Read()
                If Not DR.IsDBNull(DR.GetOrdinal("id__VP")) Then Me._VP = DR.Item("id__VP") Else Me._VP = Guid.Empty
                If Not DR.IsDBNull(DR.GetOrdinal("id__Pers")) Then Me._Pers = DR.Item("id__Pers") Else Me._Pers = Guid.Empty
                If Not DR.IsDBNull(DR.GetOrdinal("byt_Person")) Then Me._Person = DR.Item("byt_Person") Else Me._Person = 255
                If Not DR.IsDBNull(DR.GetOrdinal("wae_Freistellungsbetrag")) Then Me._Freistellungsbetrag = DR.Item("wae_Freistellungsbetrag") Else Me._Freistellungsbetrag = Double.MinValue
                If Not DR.IsDBNull(DR.GetOrdinal("dat_gueltigAb")) Then Me._gueltigAb = DR.Item("dat_gueltigAb") Else Me._gueltigAb = Nothing
                If Not DR.IsDBNull(DR.GetOrdinal("dat_gueltigBis")) Then Me._gueltigBis = DR.Item("dat_gueltigBis") Else Me._gueltigBis = Nothing
                If Not DR.IsDBNull(DR.GetOrdinal("dat_erteiltAm")) Then Me._erteiltAm = DR.Item("dat_erteiltAm") Else Me._erteiltAm = Nothing
            End If
        Catch ex As Exception
            ' Errors go to Fehler and are not rethrown, so fields set before the failing column
            ' stay filled while later ones keep their old values.
            Fehler(ex, "cFreistellungsauftraege > DatenLesenAusDB")
        Finally
            ' Closing is wrapped so its own failures, including when the reader was never created,
            ' cannot escape the Finally block.
            Try
                oDB.Conn.Close()
                DR.Close()
            Catch ex As Exception
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' With this overload the caller owns the connection and transaction: the connection is neither
    ''' opened nor closed here, so it must already be open, and committing is left to the caller.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        Me._DatenSpeichernInDB1(AenderArt, TR, True)
    End Sub
    Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt)
        Me._DatenSpeichernInDB1(AenderArt, Nothing, False)
    End Sub
    Private Sub _DatenSpeichernInDB1(ByVal AenderArt As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)

        If Not AenderArt = eAenderArt.Neu AndAlso Me._ID = Guid.Empty Then Throw New ArgumentException("_ID ist nicht initialisiert")

        ' If AenderArt matches none of the three cases below, the command text stays a single
        ' space.
        Dim SQL As String = " "
        If AenderArt = eAenderArt.Neu Then SQL = "INSERT INTO Freistellungsauftraege (ID, id__VP, id__Pers, byt_Person, wae_Freistellungsbetrag, dat_gueltigAb, dat_gueltigBis, dat_erteiltAm) VALUES (@ID, @VP, @Pers, @Person, @Freistellungsbetrag, @gueltigAb, @gueltigBis, @erteiltAm)"
        If AenderArt = eAenderArt.Aendern Then SQL = "UPDATE Freistellungsauftraege SET id__VP = @VP, id__Pers = @Pers, byt_Person = @Person, wae_Freistellungsbetrag = @Freistellungsbetrag, dat_gueltigAb = @gueltigAb, dat_gueltigBis = @gueltigBis, dat_erteiltAm = @erteiltAm WHERE ID = {Guid {" & Me.ID.ToString & "}}"
        If AenderArt = eAenderArt.Loeschen Then SQL = "DELETE FROM Freistellungsauftraege WHERE ID = {Guid {" & Me.ID.ToString & "}}"

        Dim CMD As New OleDb.OleDbCommand(SQL, oDB.Conn)
        If MitTR Then CMD.Transaction = TR
        If Not AenderArt = eAenderArt.Loeschen Then
            With CMD.Parameters
                If AenderArt = eAenderArt.Neu Then
                    ' Each insert generates a new key and overwrites any ID set before, so
                    ' afterwards the object points at the inserted row.
                    Me.ID = Guid.NewGuid()
                    .Add("@ID", OleDb.OleDbType.Guid).Value = Me.ID
                End If
                ' OleDb binds parameters by position, not by name, so the Add order must follow
                ' the placeholder order in the INSERT and UPDATE texts; the UPDATE has no @ID
                ' placeholder, which is why @ID is added only for inserts.
                .Add("@VP", OleDb.OleDbType.Guid).Value = VorN(_VP)
                .Add("@Pers", OleDb.OleDbType.Guid).Value = VorN(_Pers)
                .Add("@Person", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_Person)
                .Add("@Freistellungsbetrag", OleDb.OleDbType.Currency).Value = VorN(_Freistellungsbetrag)
                .Add("@gueltigAb", OleDb.OleDbType.Date).Value = VorN(_gueltigAb)
                .Add("@gueltigBis", OleDb.OleDbType.Date).Value = VorN(_gueltigBis)
                .Add("@erteiltAm", OleDb.OleDbType.Date).Value = VorN(_erteiltAm)
            End With
        End If
        If Not MitTR Then oDB.Conn.Open()
        Try
            Dim i As Integer = CMD.ExecuteNonQuery
            ' A count other than one only produces a message box: an UPDATE whose ID no longer
            ' exists reports 0, and the method returns normally.
            If Not i = 1 Then MsgBox(i.ToString & " Datensätze geändert/aufgenommen/gelöscht")
        Finally
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub

End Class
