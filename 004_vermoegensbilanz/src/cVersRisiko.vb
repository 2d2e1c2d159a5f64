''' <summary>
''' Mirrors one row of the VersRisiko table in properties: two GUID columns, a byte column and five
''' text columns. These are loaded or written through the shared connection oDB.Conn. Loading goes
''' through a private reader keyed on ID. Saving builds INSERT, UPDATE or DELETE text from an
''' eAenderArt value and runs it either on its own or inside a caller's OleDb transaction. The
''' object's ID is the only link between a load and a later save, and an insert replaces it with a
''' fresh GUID.
''' </summary>
Public Class cVersRisiko

    Public Property ID As Guid

    Public Property idVersicherung As Guid = Guid.Empty
    Public Property idVersRisikoArt As Guid = Guid.Empty
    Public Property Bezeichnung As String = ""
    ''' <summary>
    ''' Starts at 255, the same value a null byt_bJN column is read back as.
    ''' </summary>
    Public Property bJN As Byte = 255
    Public Property BezeichnungE1 As String = ""
    Public Property EText1 As String = ""
    Public Property BezeichnungE2 As String = ""
    Public Property EText2 As String = ""

    Public Sub DatenLesenAusDB()
        Call Me.DatenLesenAusDB1()
    End Sub
    Public Sub DatenLesenAusDB(ID As Guid)
        _ID = ID
        Call Me.DatenLesenAusDB1()
    End Sub
    Private Sub DatenLesenAusDB1()
        If _ID = Guid.Empty Then Exit Sub
        Dim SQL As String = "SELECT * FROM VersRisiko WHERE ID = @ID"
        Dim cmd As New OleDb.OleDbCommand(SQL, oDB.Conn)
        Dim PA01 As New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim DR1 As OleDb.OleDbDataReader = Nothing

        PA01.Direction = ParameterDirection.Input
        PA01.Value = _ID
        cmd.Parameters.Add(PA01)

        Try
            oDB.Conn.Open()
            DR1 = cmd.ExecuteReader(CommandBehavior.SingleRow)
            If DR1.HasRows Then
                DR1.Read()
                If DR1.IsDBNull(DR1.GetOrdinal("ID__idVersicherung")) = False Then _idVersicherung = DR1("ID__idVersicherung") Else _idVersicherung = Guid.Empty
                If DR1.IsDBNull(DR1.GetOrdinal("ID__idVersRisikoArt")) = False Then _idVersRisikoArt = DR1("ID__idVersRisikoArt") Else _idVersRisikoArt = Guid.Empty
                If DR1.IsDBNull(DR1.GetOrdinal("txt_Bezeichnung")) = False Then _Bezeichnung = DR1("txt_Bezeichnung") Else _Bezeichnung = ""
                ' Because a null column also becomes 255, a loaded row with a null here looks the
                ' same as a never-loaded object on this field.
                If DR1.IsDBNull(DR1.GetOrdinal("byt_bJN")) = False Then _bJN = DR1("byt_bJN") Else _bJN = 255
                If DR1.IsDBNull(DR1.GetOrdinal("txt_BezeichnungE1")) = False Then _BezeichnungE1 = DR1("txt_BezeichnungE1") Else _BezeichnungE1 = ""
                If DR1.IsDBNull(DR1.GetOrdinal("txt_EText1")) = False Then _EText1 = DR1("txt_EText1") Else _EText1 = ""
                If DR1.IsDBNull(DR1.GetOrdinal("txt_BezeichnungE2")) = False Then _BezeichnungE2 = DR1("txt_BezeichnungE2") Else _BezeichnungE2 = ""
                If DR1.IsDBNull(DR1.GetOrdinal("txt_EText2")) = False Then _EText2 = DR1("txt_EText2") Else _EText2 = ""
            End If
        Catch ex As Exception
            Call Fehler(ex, "cVersRisiko > DatenLesenAusDB1")
        Finally
            oDB.Conn.Close()
            If DR1 IsNot Nothing Then DR1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' With a transaction the caller owns opening the connection, committing and rolling back; this
    ''' path only attaches TR to the command and never opens or closes the connection.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(Aenderart As eAenderArt, TR As OleDb.OleDbTransaction)
        Call Me._DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    Friend Sub DatenSpeichernInDB(Aenderart As eAenderArt)
        Call Me._DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub
    Friend Sub _DatenSpeichernInDB1(Aenderart As eAenderArt, TR As OleDb.OleDbTransaction, MitTR As Boolean)

        If Aenderart = eAenderArt.Neu OrElse _ID <> Guid.Empty Then
        Else
            Throw New ArgumentException("_ID ist nicht initialisiert")
        End If

        Dim SQL As String = " "

        If Aenderart = eAenderArt.Neu Then SQL = "INSERT INTO VersRisiko (ID, ID__idVersicherung, ID__idVersRisikoArt, txt_Bezeichnung, byt_bJN, txt_BezeichnungE1, txt_EText1, txt_BezeichnungE2, txt_EText2) VALUES (@ID, @idVersicherung, @idVersRisikoArt, @Bezeichnung, @bJN, @BezeichnungE1, @EText1, @BezeichnungE2, @EText2)"
        ' UPDATE and DELETE embed the key as a GUID literal in the text instead of a parameter, so
        ' the parameters added below fill only the SET placeholders, eight of them for an update.
        If Aenderart = eAenderArt.Aendern Then SQL = "UPDATE VersRisiko SET ID__idVersicherung = @idVersicherung, ID__idVersRisikoArt = @idVersRisikoArt, txt_Bezeichnung = @Bezeichnung, byt_bJN = @bJN, txt_BezeichnungE1 = @BezeichnungE1, txt_EText1 = @EText1, txt_BezeichnungE2 = @BezeichnungE2, txt_EText2 = @EText2 WHERE ID = {Guid {" & ID.ToString & "}}"
        If Aenderart = eAenderArt.Loeschen Then SQL = "DELETE FROM VersRisiko WHERE ID = {Guid {" & ID.ToString & "}}"

        Dim cmd As New OleDb.OleDbCommand(SQL, oDB.Conn)

        If MitTR = True Then cmd.Transaction = TR

        ' OleDb binds parameters by position, not by name, so the Add calls must follow the
        ' placeholder order in the SQL. For Neu, @ID is added first to match ID leading the INSERT
        ' column list, and reordering either side would shift every value into the wrong column.
        If Aenderart <> eAenderArt.Loeschen Then
            Dim Para = cmd.Parameters
            If Aenderart = eAenderArt.Neu Then
                ID = Guid.NewGuid
                Para.Add("@ID", OleDb.OleDbType.Guid).Value = ID
            End If

            Para.Add("@idVersicherung", OleDb.OleDbType.Guid).Value = VorN(_idVersicherung)
            Para.Add("@idVersRisikoArt", OleDb.OleDbType.Guid).Value = VorN(_idVersRisikoArt)
            Para.Add("@Bezeichnung", OleDb.OleDbType.VarChar).Value = VorN(_Bezeichnung)
            ' The Byte goes out as an unsigned tiny integer, so its full 0 to 255 range, including
            ' the default 255, fits the parameter type.
            Para.Add("@bJN", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_bJN)
            Para.Add("@BezeichnungE1", OleDb.OleDbType.VarChar).Value = VorN(_BezeichnungE1)
            Para.Add("@EText1", OleDb.OleDbType.VarChar).Value = VorN(_EText1)
            Para.Add("@BezeichnungE2", OleDb.OleDbType.VarChar).Value = VorN(_BezeichnungE2)
            Para.Add("@EText2", OleDb.OleDbType.VarChar).Value = VorN(_EText2)
        End If

        If MitTR = False Then oDB.Conn.Open()
        Try
            Dim lng As Integer = cmd.ExecuteNonQuery
            ' A row count other than one is only shown in a message box, for example 0 when an
            ' UPDATE or DELETE found no row with this ID. The method still returns normally.
            If lng <> 1 Then MsgBox(lng.ToString & " Datensätze geändert/aufgenommen/gelöscht")
        Finally
            If MitTR = False Then oDB.Conn.Close()
        End Try
    End Sub
End Class
