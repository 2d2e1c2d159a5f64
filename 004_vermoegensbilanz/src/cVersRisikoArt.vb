''' <summary>
''' Represents one row of the VersRisikoArt table: a category, a label and two pairs of a Boolean
''' flag with a label text. It copies that row into properties or writes the properties back over
''' oDB.Conn. Reads fetch by ID with a parameterised SELECT and map nulls to the property defaults.
''' Writes choose INSERT, UPDATE or DELETE from eAenderArt, generate the key on insert, and run
''' either alone or inside a transaction supplied by the caller.
''' </summary>
Public Class cVersRisikoArt

    Public Property ID As Guid

    Public Property Kategorie As String = ""
    Public Property Bezeichnung As String = ""
    Public Property jnEingabe1 As Boolean = False
    Public Property BezeichnungE1 As String = ""
    Public Property jnEingabe2 As Boolean = False
    Public Property BezeichnungE2 As String = ""

    Public Sub DatenLesenAusDB()
        Call Me.DatenLesenAusDB1()
    End Sub
    Public Sub DatenLesenAusDB(ID As Guid)
        _ID = ID
        Call Me.DatenLesenAusDB1()
    End Sub
    Private Sub DatenLesenAusDB1()
        ' Without a key there is nothing to look up, so the object stays as it is.
        If _ID = Guid.Empty Then Exit Sub
        Dim SQL As String = "SELECT * FROM VersRisikoArt WHERE ID = @ID"
        Dim cmd As New OleDb.OleDbCommand(SQL, oDB.Conn)
        Dim PA01 As New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim DR1 As OleDb.OleDbDataReader = Nothing

        PA01.Direction = ParameterDirection.Input
        PA01.Value = _ID
        cmd.Parameters.Add(PA01)

        Try
            oDB.Conn.Open()
            ' SingleRow asks the provider for at most one row, and only that first row is read
            ' even if the key were duplicated.
            DR1 = cmd.ExecuteReader(CommandBehavior.SingleRow)
            If DR1.HasRows Then
                DR1.Read()
                If DR1.IsDBNull(DR1.GetOrdinal("txt_Kategorie")) = False Then _Kategorie = DR1("txt_Kategorie") Else _Kategorie = ""
                If DR1.IsDBNull(DR1.GetOrdinal("txt_Bezeichnung")) = False Then _Bezeichnung = DR1("txt_Bezeichnung") Else _Bezeichnung = ""
                If DR1.IsDBNull(DR1.GetOrdinal("jn__jnEingabe1")) = False Then _jnEingabe1 = DR1("jn__jnEingabe1") Else _jnEingabe1 = False
                If DR1.IsDBNull(DR1.GetOrdinal("txt_BezeichnungE1")) = False Then _BezeichnungE1 = DR1("txt_BezeichnungE1") Else _BezeichnungE1 = ""
                If DR1.IsDBNull(DR1.GetOrdinal("jn__jnEingabe2")) = False Then _jnEingabe2 = DR1("jn__jnEingabe2") Else _jnEingabe2 = False
                If DR1.IsDBNull(DR1.GetOrdinal("txt_BezeichnungE2")) = False Then _BezeichnungE2 = DR1("txt_BezeichnungE2") Else _BezeichnungE2 = ""
            End If
        Catch ex As Exception
            Call Fehler(ex, "cVersRisikoArt > DatenLesenAusDB1")
        Finally
            oDB.Conn.Close()
            If DR1 IsNot Nothing Then DR1.Close()
        End Try
    End Sub
    Friend Sub DatenSpeichernInDB(Aenderart As eAenderArt, TR As OleDb.OleDbTransaction)
        Call Me._DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    Friend Sub DatenSpeichernInDB(Aenderart As eAenderArt)
        Call Me._DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub
    Friend Sub _DatenSpeichernInDB1(Aenderart As eAenderArt, TR As OleDb.OleDbTransaction, MitTR As Boolean)

        If Aenderart = eAenderArt.Neu OrElse _ID <> Guid.Empty Then
        Else
            ' Example: Aendern with ID still Guid.Empty lands here and throws, whereas Neu with
            ' Guid.Empty passes because a key is generated further down.
            Throw New ArgumentException("_ID ist nicht initialisiert")
        End If

        Dim SQL As String = " "

        If Aenderart = eAenderArt.Neu Then SQL = "INSERT INTO VersRisikoArt (ID, txt_Kategorie, txt_Bezeichnung, jn__jnEingabe1, txt_BezeichnungE1, jn__jnEingabe2, txt_BezeichnungE2) VALUES (@ID, @Kategorie, @Bezeichnung, @jnEingabe1, @BezeichnungE1, @jnEingabe2, @BezeichnungE2 )"
        If Aenderart = eAenderArt.Aendern Then SQL = "UPDATE VersRisikoArt SET txt_Kategorie = @Kategorie, txt_Bezeichnung = @Bezeichnung, jn__jnEingabe1 = @jnEingabe1, txt_BezeichnungE1 = @BezeichnungE1, jn__jnEingabe2 = @jnEingabe2, txt_BezeichnungE2 = @BezeichnungE2 WHERE ID = {Guid {" & ID.ToString & "}}"
        If Aenderart = eAenderArt.Loeschen Then SQL = "DELETE FROM VersRisikoArt WHERE ID = {Guid {" & ID.ToString & "}}"

        Dim cmd As New OleDb.OleDbCommand(SQL, oDB.Conn)

        If MitTR = True Then cmd.Transaction = TR

        ' Deletion sends no parameters and ignores every property but ID, since the key is already
        ' part of the DELETE text.
        If Aenderart <> eAenderArt.Loeschen Then
            Dim Para = cmd.Parameters
            If Aenderart = eAenderArt.Neu Then
                ID = Guid.NewGuid
                Para.Add("@ID", OleDb.OleDbType.Guid).Value = ID
            End If

            Para.Add("@Kategorie", OleDb.OleDbType.VarChar).Value = VorN(_Kategorie)
            Para.Add("@Bezeichnung", OleDb.OleDbType.VarChar).Value = VorN(_Bezeichnung)
            Para.Add("@jnEingabe1", OleDb.OleDbType.Boolean).Value = VorN(_jnEingabe1)
            Para.Add("@BezeichnungE1", OleDb.OleDbType.VarChar).Value = VorN(_BezeichnungE1)
            Para.Add("@jnEingabe2", OleDb.OleDbType.Boolean).Value = VorN(_jnEingabe2)
            Para.Add("@BezeichnungE2", OleDb.OleDbType.VarChar).Value = VorN(_BezeichnungE2)
        End If

        ' Without a transaction this method opens and closes the connection around the single
        ' command. There is no Catch, so a database error propagates to the caller after Finally
        ' has closed the connection.
        If MitTR = False Then oDB.Conn.Open()
        Try
            Dim lng As Integer = cmd.ExecuteNonQuery
            ' Zero or several affected rows only produce a message to the user; callers get no
            ' return value or exception telling them the write did not hit exactly one row.
            If lng <> 1 Then MsgBox(lng.ToString & " Datensätze geändert/aufgenommen/gelöscht")
        Finally
            If MitTR = False Then oDB.Conn.Close()
        End Try
    End Sub
End Class
