''' <summary>
''' Holds one row of the Texte table in private fields exposed as plain properties, loads it by ID
''' or by customer and kind, and writes it back as an insert, update or delete. Every read path ends
''' in DatenLesenAusDB1, which runs only when _ID is set, and every write path ends in
''' _DatenSpeichernInDB1, chosen by an eAenderArt value. On read, database NULLs become the values
''' the fields start with: an empty string, Long.MinValue, Guid.Empty or Date.MinValue. Both paths
''' share the connection oDB.Conn and open and close it around each command, unless a caller's
''' transaction is passed in.
''' </summary>
Public Class cTexte
    'Diese Klasse kapselt den Zugriff auf die Texte
    Private _ID As Guid
    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property

    Private _Art As String = ""
    Public Property Art() As String
        Get
            Return _Art
        End Get
        Set(ByVal Value As String)
            _Art = Value
        End Set
    End Property

    ''' <summary>
    ''' Long.MinValue marks an unset number and is also what a NULL lon_lfdNr column is read as.
    ''' </summary>
    Private _lfdNr As Long = Long.MinValue
    Public Property lfdNr() As Long
        Get
            Return _lfdNr
        End Get
        Set(ByVal Value As Long)
            _lfdNr = Value
        End Set
    End Property

    Private _idKunde As Guid = Guid.Empty
    Public Property idKunde() As Guid
        Get
            Return _idKunde
        End Get
        Set(ByVal Value As Guid)
            _idKunde = Value
        End Set
    End Property

    Private _Uebs As String = ""
    Public Property Uebs() As String
        Get
            Return _Uebs
        End Get
        Set(ByVal Value As String)
            _Uebs = Value
        End Set
    End Property

    Private _Memo As String = ""
    Public Property Memo() As String
        Get
            Return _Memo
        End Get
        Set(ByVal Value As String)
            _Memo = Value
        End Set
    End Property

    ''' <summary>
    ''' Date.MinValue stands for no date, both initially and for a NULL dat_Datum column.
    ''' </summary>
    Private _Datum As Date = Date.MinValue
    Public Property Datum() As Date
        Get
            Return _Datum
        End Get
        Set(ByVal Value As Date)
            _Datum = Value
        End Set
    End Property

    Private _User As String = ""
    Public Property User() As String
        Get
            Return _User
        End Get
        Set(ByVal Value As String)
            _User = Value
        End Set
    End Property

    Private _InterneBeschreibung As String = ""
    Public Property InterneBeschreibung() As String
        Get
            Return _InterneBeschreibung
        End Get
        Set(ByVal Value As String)
            _InterneBeschreibung = Value
        End Set
    End Property

#Region "Daten Lesen"

    ''' <summary>
    ''' Reloads using the ID already set through the ID property; with Guid.Empty nothing is read
    ''' and all fields keep their values.
    ''' </summary>
    Overloads Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' Sets the key first so that the shared loader reads that row; an ID with no row leaves every
    ''' other field as it was, because HasRows is then false.
    ''' </summary>
    Overloads Sub DatenLesenAusDB(ByVal ID As Guid)
        Me._ID = ID
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' Looks up the key by customer and kind, then loads through the common loader. If several rows
    ''' match, ExecuteScalar returns only the first row's ID, so just one text is loaded.
    ''' </summary>
    Overloads Sub DatenLesenAusDB(ByVal IDKunde As Guid, ByVal Art As String)
        ' The ID of the customer's text of this kind; none found gives Guid.Empty, so nothing is read.
        Dim Cmd As New OleDb.OleDbCommand("SELECT ID FROM Texte WHERE ID__idKunde = @idKunde AND txt_Art = @Art", oDB.Conn)
        Cmd.Parameters.Add("@idKunde", OleDb.OleDbType.Guid).Value = IDKunde
        Cmd.Parameters.Add("@Art", OleDb.OleDbType.VarChar).Value = Art
        ' Cleared before the query, so an exception during the lookup also leaves no stale key and
        ' the later load exits early.
        Me._ID = Guid.Empty
        Try
            oDB.Conn.Open()
            Dim Erg As Object = Cmd.ExecuteScalar()
            ' Tests both Nothing (no row) and DBNull (a row whose ID is NULL) before the cast to
            ' Guid.
            If Erg IsNot Nothing AndAlso Not IsDBNull(Erg) Then Me._ID = CType(Erg, Guid)
        Catch ex As System.Exception
            ' The error is reported and not rethrown, so execution still reaches DatenLesenAusDB1
            ' below.
            Class_Fehler.Fehler(ex, "cTexte > DatenLesenAusDB, IDKunde: " & IDKunde.ToString)
        Finally
            oDB.Conn.Close()
        End Try
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' Fills every field from one Texte row. Each column is tested for DBNull and falls back to the
    ''' default the field is declared with, so a NULL column reloads as if the field were never set.
    ''' </summary>
    Private Sub DatenLesenAusDB1()
        If _ID = Guid.Empty Then Exit Sub
        Dim Sql As String = "SELECT * FROM Texte WHERE ID = @ID"
        Dim Cmd As New OleDb.OleDbCommand(Sql, oDB.Conn)
        Dim P_ID As New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim DR As OleDb.OleDbDataReader = Nothing
        P_ID.Direction = ParameterDirection.Input
        P_ID.Value = _ID
        Cmd.Parameters.Add(P_ID)

        Try
            oDB.Conn.Open()
            ' SingleRow is enough because the filter is on the key, which matches at most one row.
            DR = Cmd.ExecuteReader(CommandBehavior.SingleRow)
            ' When no row matches, nothing is assigned, and values from an earlier load or from
            ' the setters remain.
            If DR.HasRows Then
                DR.Read()
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Art")) Then
                    _Art = CType(DR.Item("txt_Art"), String)
                Else
                    _Art = ""
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("lon_lfdNr")) Then
                    _lfdNr = CType(DR.Item("lon_lfdNr"), Long)
                Else
                    _lfdNr = Long.MinValue
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("ID__idKunde")) Then
                    _idKunde = CType(DR.Item("ID__idKunde"), Guid)
                Else
                    _idKunde = Guid.Empty
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Uebs")) Then
                    _Uebs = CType(DR.Item("txt_Uebs"), String)
                Else
                    _Uebs = ""
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Memo")) Then
                    _Memo = CType(DR.Item("txt_Memo"), String)
                Else
                    _Memo = ""
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("dat_Datum")) Then
                    _Datum = CType(DR.Item("dat_Datum"), Date)
                Else
                    _Datum = Date.MinValue
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("txt_User")) Then
                    _User = CType(DR.Item("txt_User"), String)
                Else
                    _User = ""
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("txt_InterneBeschreibung")) Then
                    _InterneBeschreibung = CType(DR.Item("txt_InterneBeschreibung"), String)
                Else
                    _InterneBeschreibung = ""
                End If
            End If
        Catch ex As System.Exception
            ' Errors are reported instead of thrown; fields assigned before the failure keep their
            ' new values and the rest keep their old ones.
            Class_Fehler.Fehler(ex, "cTexte > DatenLesenAusDB1, ID: " & _ID.ToString)
        Finally
            ' Closed in Finally, so the shared connection is closed after an error as well.
            oDB.Conn.Close()
            If DR IsNot Nothing Then DR.Close()
        End Try


    End Sub
#End Region

#Region "Daten Speichern"
    ''' <summary>
    ''' Saves inside the caller's transaction; this path neither opens nor closes the connection, so
    ''' the caller must hold it open.
    ''' </summary>
    Friend Overloads Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub

    ''' <summary>
    ''' Saves on its own and opens oDB.Conn itself, so the connection must be closed when this is
    ''' called.
    ''' </summary>
    Friend Overloads Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    ''' <summary>
    ''' Only Neu may run with an empty ID because it creates one; Aendern or Loeschen with
    ''' Guid.Empty throws ArgumentException before any SQL is built.
    ''' </summary>
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        Dim FU As Integer
        If Aenderart = eAenderArt.Neu Then
            FU = 0 'alles ok
        ElseIf Me._ID = Guid.Empty Then
            FU = 1 'F:ID ist leer
        Else
            FU = 0 'ok
        End If
        If FU <> 0 Then Throw New ArgumentException("cTexte > _DatenSpeichernInDB1 > ID=empty")
        Dim Sql As String = " "
        If Aenderart = eAenderArt.Neu Then
            Sql = "INSERT INTO Texte (ID, txt_Art, lon_lfdNr, ID__idKunde, txt_Uebs, txt_Memo, dat_Datum, txt_User, txt_InterneBeschreibung) " & _
                 "VALUES (@ID, @Art, @lfdNr, @idKunde, @Uebs, @Memo, @Datum, @User, @InterneBeschreibung)"
        End If
        If Aenderart = eAenderArt.Aendern Then
            Sql = "UPDATE Texte SET " & _
              "txt_Art = @Art, " & _
              "lon_lfdNr = @lfdNr, " & _
              "ID__idKunde = @idKunde, " & _
              "txt_Uebs = @Uebs, " & _
              "txt_Memo = @Memo, " & _
              "dat_Datum = @Datum, " & _
              "txt_User = @User, " & _
              "txt_InterneBeschreibung = @InterneBeschreibung " & _
          "WHERE ID = {Guid {" & ID.ToString & "}}"
        End If
        ' Aendern and Loeschen put the ID into the SQL text as a Guid literal, so neither uses an
        ' @ID parameter.
        If Aenderart = eAenderArt.Loeschen Then Sql = "DELETE FROM Texte WHERE ID = {Guid {" & ID.ToString & "}}"
        Dim Cmd As New OleDb.OleDbCommand(Sql, oDB.Conn)
        If MitTR Then Cmd.Transaction = TR

        'Parameter Setzen
        If Aenderart <> eAenderArt.Loeschen Then

            ' OleDb binds parameters by position, so they are added in placeholder order: for Neu
            ' @ID comes first, for Aendern the list starts with @Art to match the UPDATE.
            With Cmd.Parameters
                If Aenderart = eAenderArt.Neu Then
                    ' A fresh key replaces any ID set before, so after the insert the object holds
                    ' the new row's ID.
                    ID = Guid.NewGuid
                    .Add("@ID", OleDb.OleDbType.Guid).Value = Me.ID
                End If
                .Add("@Art", OleDb.OleDbType.VarChar).Value = Service.VorN(Art)
                .Add("@lfdNr", OleDb.OleDbType.Integer).Value = Service.VorN(lfdNr)
                .Add("@idKunde", OleDb.OleDbType.Guid).Value = Service.VorN(idKunde)
                .Add("@Uebs", OleDb.OleDbType.VarChar).Value = Service.VorN(Uebs)
                .Add("@Memo", OleDb.OleDbType.VarChar).Value = Service.VorN(Memo)
                .Add("@Datum", OleDb.OleDbType.Date).Value = Service.VorN(Datum)
                .Add("@User", OleDb.OleDbType.VarChar).Value = Service.VorN(User)
                .Add("@InterneBeschreibung", OleDb.OleDbType.VarChar).Value = Service.VorN(InterneBeschreibung)
            End With
        End If

        'Ausführen
        If Not MitTR Then oDB.Conn.Open()
        Try
            ' ExecuteNonQuery returns the affected row count; anything but 1, for example 0 for an
            ' update whose ID no longer exists, is shown to the user and written to the error file
            ' but not thrown.
            Dim ErgInt As Integer = Cmd.ExecuteNonQuery
            If ErgInt <> 1 Then
                System.Windows.Forms.MessageBox.Show(ErgInt.ToString & " Datensätze geändert/aufgenommen/gelöscht in cTexte." & vbNewLine & "Bitte informieren Sie den Softwaresupport.", "Es ist ein Fehler aufgetreten.")
                Class_Fehler.SchreibeInFehlerdatei(ErgInt.ToString & " Datensätze geändert/aufgenommen/gelöscht" & vbNewLine & "cTexte" & vbNewLine & "ID: " & _ID.ToString)
            End If
        Finally
            ' SQL errors are not caught here; they reach the caller after the connection has been
            ' closed.
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub

#End Region

End Class
