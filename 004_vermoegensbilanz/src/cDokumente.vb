''' <summary>
''' Keeps one row of the Dokumente table in memory and moves it between the object and the database
''' over the shared connection oDB.Conn. A caller sets ID and calls DatenLesenAusDB to fill the
''' other properties. Or the caller fills the properties and calls DatenSpeichernInDB with an
''' eAenderArt to insert, update or delete that row. Each pair of public overloads funnels into one
''' private worker, and the two save overloads differ only in whether the command joins a caller's
''' transaction. Reading hands errors to Fehler and returns, while saving lets them reach the
''' caller.
''' </summary>
Public Class cDokumente

    Public Property ID As Guid

    Public Property Vertrag As Guid = Guid.Empty
    Public Property Datum As Date = Nothing
    Public Property Bezeichnung As String = ""
    Public Property Art As String = ""
    Public Property Verknuepfung As Boolean = False
    Public Property PfadDatei As String = ""
    Public Property anKunde As Boolean = False

    Public Sub DatenLesenAusDB()
        Call Me.DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Writes the key into the auto-property's backing field before reading, so the object keeps
    ''' this ID for a later update or delete.
    ''' </summary>
    Public Sub DatenLesenAusDB(ID As Guid)
        _ID = ID
        Call Me.DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' An empty ID returns without touching the database, and when no row matches, every field
    ''' keeps the value it had before the call.
    ''' </summary>
    Private Sub DatenLesenAusDB1()
        If _ID = Guid.Empty Then Exit Sub
        Dim SQL As String = "SELECT * FROM Dokumente WHERE ID = @ID"
        Dim cmd As New OleDb.OleDbCommand(SQL, oDB.Conn)
        Dim PA01 As New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim DR1 As OleDb.OleDbDataReader = Nothing

        PA01.Direction = ParameterDirection.Input
        PA01.Value = _ID
        cmd.Parameters.Add(PA01)

        ' The shared connection is opened and closed here, so it is expected to be closed on
        ' entry. Any exception goes to Fehler and is not rethrown, which can leave only the fields
        ' before the failing column refreshed.
        Try
            oDB.Conn.Open()
            DR1 = cmd.ExecuteReader(CommandBehavior.SingleRow)
            If DR1.HasRows Then
                DR1.Read()
                ' Each column is tested for DBNull and falls back to the same default its property
                ' starts with; for example, a null dat_Datum gives Nothing, the default Date.
                If DR1.IsDBNull(DR1.GetOrdinal("ID__Vertrag")) = False Then _Vertrag = DR1("ID__Vertrag") Else _Vertrag = Guid.Empty
                If DR1.IsDBNull(DR1.GetOrdinal("dat_Datum")) = False Then _Datum = DR1("dat_Datum") Else _Datum = Nothing
                If DR1.IsDBNull(DR1.GetOrdinal("txt_Bezeichnung")) = False Then _Bezeichnung = DR1("txt_Bezeichnung") Else _Bezeichnung = ""
                If DR1.IsDBNull(DR1.GetOrdinal("txt_Art")) = False Then _Art = DR1("txt_Art") Else _Art = ""
                If DR1.IsDBNull(DR1.GetOrdinal("jn__Verknuepfung")) = False Then _Verknuepfung = DR1("jn__Verknuepfung") Else _Verknuepfung = False
                If DR1.IsDBNull(DR1.GetOrdinal("txt_PfadDatei")) = False Then _PfadDatei = DR1("txt_PfadDatei") Else _PfadDatei = ""
                If DR1.IsDBNull(DR1.GetOrdinal("jn__anKunde")) = False Then _anKunde = DR1("jn__anKunde") Else _anKunde = False
            End If
        Catch ex As Exception
            Call Fehler(ex, "cDokumente > DatenLesenAusDB1")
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
    ''' <summary>
    ''' Only Neu may start with an empty ID, because it generates its own key. Aendern or Loeschen
    ''' with Guid.Empty throw ArgumentException before any SQL is built.
    ''' </summary>
    Friend Sub _DatenSpeichernInDB1(Aenderart As eAenderArt, TR As OleDb.OleDbTransaction, MitTR As Boolean)

        If Aenderart = eAenderArt.Neu OrElse _ID <> Guid.Empty Then
        Else
            Throw New ArgumentException("_ID ist nicht initialisiert")
        End If

        Dim SQL As String = " "

        If Aenderart = eAenderArt.Neu Then SQL = "INSERT INTO Dokumente (ID, ID__Vertrag, dat_Datum, txt_Bezeichnung, txt_Art, jn__Verknuepfung, txt_PfadDatei, jn__anKunde) VALUES (@ID, @Vertrag, @Datum, @Bezeichnung, @Art, @Verknuepfung, @PfadDatei, @anKunde)"
        If Aenderart = eAenderArt.Aendern Then SQL = "UPDATE Dokumente SET ID__Vertrag = @Vertrag, dat_Datum = @Datum, txt_Bezeichnung = @Bezeichnung, txt_Art = @Art, jn__Verknuepfung = @Verknuepfung, txt_PfadDatei = @PfadDatei, jn__anKunde = @anKunde WHERE ID = {Guid {" & ID.ToString & "}}"
        If Aenderart = eAenderArt.Loeschen Then SQL = "DELETE FROM Dokumente WHERE ID = {Guid {" & ID.ToString & "}}"

        Dim cmd As New OleDb.OleDbCommand(SQL, oDB.Conn)

        If MitTR = True Then cmd.Transaction = TR

        If Aenderart <> eAenderArt.Loeschen Then
            Dim Para = cmd.Parameters
            If Aenderart = eAenderArt.Neu Then
                ' The new key is stored in ID before the INSERT runs, so afterwards the object
                ' carries it even if execution throws.
                ID = Guid.NewGuid
                Para.Add("@ID", OleDb.OleDbType.Guid).Value = ID
            End If

            Para.Add("@Vertrag", OleDb.OleDbType.Guid).Value = VorN(_Vertrag)
            Para.Add("@Datum", OleDb.OleDbType.Date).Value = VorN(_Datum)
            Para.Add("@Bezeichnung", OleDb.OleDbType.VarChar).Value = VorN(_Bezeichnung)
            Para.Add("@Art", OleDb.OleDbType.VarChar).Value = VorN(_Art)
            Para.Add("@Verknuepfung", OleDb.OleDbType.Boolean).Value = VorN(_Verknuepfung)
            Para.Add("@PfadDatei", OleDb.OleDbType.VarChar).Value = VorN(_PfadDatei)
            Para.Add("@anKunde", OleDb.OleDbType.Boolean).Value = VorN(_anKunde)
        End If

        If MitTR = False Then oDB.Conn.Open()
        Try
            Dim lng As Integer = cmd.ExecuteNonQuery
            If lng <> 1 Then MsgBox(lng.ToString & " Datensätze geändert/aufgenommen/gelöscht")
        Finally
            If MitTR = False Then oDB.Conn.Close()
        End Try
    End Sub
End Class
