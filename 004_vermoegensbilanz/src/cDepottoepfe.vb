''' <summary>
''' Holds one row of the Depottoepfe table in private fields behind plain properties, and moves it
''' between object and database over the shared connection oDB.Conn. Reading goes through
''' DatenLesenAusDB, which can set the ID first and then fills every field from a single-row SELECT.
''' NULL columns become the same marker values the fields start with: Guid.Empty, Date.MinValue,
''' Double.MinValue, 255 or an empty string. Writing goes through DatenSpeichernInDB, whose two
''' overloads differ only in whether a caller-owned transaction is used. The shared worker builds an
''' INSERT, UPDATE or DELETE from eAenderArt and generates the ID itself for a new row.
''' </summary>
Public Class cDepottoepfe

    ''' <summary>
    ''' _ID has no initializer, so it starts as Guid.Empty. Until it is set, or a Neu save assigns
    ''' it, reading does nothing and updating or deleting throws.
    ''' </summary>
    Private _ID As Guid
    Private _idDepot As Guid = Guid.Empty
    Private _idWPSatzV As Guid = Guid.Empty
    Private _Kaufdatum As Date = Date.MinValue
    Private _Verkaufsdatum As Date = Date.MinValue
    Private _Steuerdatum As Date = Date.MinValue
    Private _Wertpapier As String = ""
    ''' <summary>
    ''' Double.MinValue marks an absent amount. A NULL column reads back as this same value, so a
    ''' loaded object cannot tell NULL apart from this default.
    ''' </summary>
    Private _GVAktienSpeku As Double = Double.MinValue
    Private _Stueckzins As Double = Double.MinValue
    ''' <summary>
    ''' 255 marks an absent owner byte, and a NULL byt_Inhaber column also loads as 255.
    ''' </summary>
    Private _Inhaber As Byte = 255
    Private _KontoNr As String = ""
    Private _sKI As String = ""
    Private _idKI As Guid = Guid.Empty
    Private _idKunde As Guid = Guid.Empty


    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property
    Public Property idDepot() As Guid
        Get
            Return _idDepot
        End Get
        Set(ByVal Value As Guid)
            _idDepot = Value
        End Set
    End Property
    Public Property idWPSatzV() As Guid
        Get
            Return _idWPSatzV
        End Get
        Set(ByVal Value As Guid)
            _idWPSatzV = Value
        End Set
    End Property
    Public Property Kaufdatum() As Date
        Get
            Return _Kaufdatum
        End Get
        Set(ByVal Value As Date)
            _Kaufdatum = Value
        End Set
    End Property
    Public Property Verkaufsdatum() As Date
        Get
            Return _Verkaufsdatum
        End Get
        Set(ByVal Value As Date)
            _Verkaufsdatum = Value
        End Set
    End Property
    Public Property Steuerdatum() As Date
        Get
            Return _Steuerdatum
        End Get
        Set(ByVal Value As Date)
            _Steuerdatum = Value
        End Set
    End Property
    Public Property Wertpapier() As String
        Get
            Return _Wertpapier
        End Get
        Set(ByVal Value As String)
            _Wertpapier = Value
        End Set
    End Property
    Public Property GVAktienSpeku() As Double
        Get
            Return _GVAktienSpeku
        End Get
        Set(ByVal Value As Double)
            _GVAktienSpeku = Value
        End Set
    End Property
    Public Property Stueckzins() As Double
        Get
            Return _Stueckzins
        End Get
        Set(ByVal Value As Double)
            _Stueckzins = Value
        End Set
    End Property
    Public Property Inhaber() As Byte
        Get
            Return _Inhaber
        End Get
        Set(ByVal Value As Byte)
            _Inhaber = Value
        End Set
    End Property
    Public Property KontoNr() As String
        Get
            Return _KontoNr
        End Get
        Set(ByVal Value As String)
            _KontoNr = Value
        End Set
    End Property
    Public Property sKI() As String
        Get
            Return _sKI
        End Get
        Set(ByVal Value As String)
            _sKI = Value
        End Set
    End Property
    Public Property idKI() As Guid
        Get
            Return _idKI
        End Get
        Set(ByVal Value As Guid)
            _idKI = Value
        End Set
    End Property
    Public Property idKunde() As Guid
        Get
            Return _idKunde
        End Get
        Set(ByVal Value As Guid)
            _idKunde = Value
        End Set
    End Property
    ''' <summary>
    ''' Reloads the row for the ID the object already holds; with Guid.Empty nothing happens.
    ''' </summary>
    Public Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' The ID is stored before loading, so the object keeps it even when no matching row exists.
    ''' </summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub
    Private Sub DatenLesenAusDB1()
        ' Without an ID there is nothing to select, so the method returns before touching the
        ' connection.
        If _ID = Guid.Empty Then Exit Sub
        Dim sSQL As String = "SELECT * FROM Depottoepfe WHERE ID = @ID"
        Dim Cmd As New OleDb.OleDbCommand(sSQL, oDB.Conn)
        Dim P As OleDb.OleDbParameter
        P = New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim Reader As OleDb.OleDbDataReader = Nothing
        P.Direction = ParameterDirection.Input
        P.Value = _ID
        Cmd.Parameters.Add(P)

        Try
            oDB.Conn.Open()
            ' SingleRow limits the reader to the first matching row.
            Reader = Cmd.ExecuteReader(CommandBehavior.SingleRow)
            ' When no row matches, every field keeps its current value instead of being reset to
            ' its default.
            If Reader.HasRows Then
                Reader.Read()
                ' Each column is tested for NULL by ordinal and falls back to the field's initial
                ' marker. The Item value is converted implicitly to the field type, so a column of
                ' an incompatible type raises an exception that lands in the Catch below.
                If Not Reader.IsDBNull(Reader.GetOrdinal("ID__idDepot")) Then
                    _idDepot = Reader.Item("ID__idDepot")
                Else
                    _idDepot = Guid.Empty
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("ID__idWPSatzV")) Then
                    _idWPSatzV = Reader.Item("ID__idWPSatzV")
                Else
                    _idWPSatzV = Guid.Empty
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("dat_Kaufdatum")) Then
                    _Kaufdatum = Reader.Item("dat_Kaufdatum")
                Else
                    _Kaufdatum = Date.MinValue
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("dat_Verkaufsdatum")) Then
                    _Verkaufsdatum = Reader.Item("dat_Verkaufsdatum")
                Else
                    _Verkaufsdatum = Date.MinValue
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("dat_Steuerdatum")) Then
                    _Steuerdatum = Reader.Item("dat_Steuerdatum")
                Else
                    _Steuerdatum = Date.MinValue
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("txt_Wertpapier")) Then
                    _Wertpapier = Reader.Item("txt_Wertpapier")
                Else
                    _Wertpapier = ""
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_GVAktienSpeku")) Then
                    _GVAktienSpeku = Reader.Item("wae_GVAktienSpeku")
                Else
                    _GVAktienSpeku = Double.MinValue
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_Stueckzins")) Then
                    _Stueckzins = Reader.Item("wae_Stueckzins")
                Else
                    _Stueckzins = Double.MinValue
                End If
                ' A NULL owner becomes 255, the same value the field starts with, so 255 always
                ' means "not given" after a load.
                If Not Reader.IsDBNull(Reader.GetOrdinal("byt_Inhaber")) Then
                    _Inhaber = Reader.Item("byt_Inhaber")
                Else
                    _Inhaber = 255
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("txt_KontoNr")) Then
                    _KontoNr = Reader.Item("txt_KontoNr")
                Else
                    _KontoNr = ""
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("txt_sKI")) Then
                    _sKI = Reader.Item("txt_sKI")
                Else
                    _sKI = ""
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("ID__idKI")) Then
                    _idKI = Reader.Item("ID__idKI")
                Else
                    _idKI = Guid.Empty
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("ID__idKunde")) Then
                    _idKunde = Reader.Item("ID__idKunde")
                Else
                    _idKunde = Guid.Empty
                End If
            End If
        Catch ex As Exception
            ' Errors are reported through Class_Fehler.Fehler and not rethrown. Callers therefore
            ' see no exception, and if a later column fails, the fields read before it keep their
            ' new values.
            Class_Fehler.Fehler(ex, "cDepottoepfe > DatenLesenAusDB1")
        Finally
            ' Runs in every case, so the shared connection opened at the start of the Try is
            ' always closed again.
            oDB.Conn.Close()
            If Reader IsNot Nothing Then Reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Transactional overload: the caller must have opened oDB.Conn and begun TR on it, and remains
    ''' responsible for commit, rollback and closing.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Stand-alone overload: the worker opens and closes oDB.Conn itself around the single
    ''' statement.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    ''' <summary>
    ''' Builds and runs one statement chosen by Aenderart. MitTR decides both whether TR is attached
    ''' and whether the connection is opened and closed here. Execution errors are not caught, so a
    ''' transactional caller can roll back.
    ''' </summary>
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        ' Update and delete need an existing ID. A Neu record may still hold Guid.Empty because
        ' its ID is generated further down.
        If _ID = Guid.Empty AndAlso Aenderart <> eAenderArt.Neu Then _
            Throw New ArgumentException("_ID ist nicht initialisiert")

        '//Hier werden die SQL-Statements für Einfügen, Ändern und Entfernen definiert
        Dim sSQL As String = " "
        If Aenderart = eAenderArt.Neu Then
            sSQL = "INSERT INTO Depottoepfe (ID, ID__idDepot, ID__idWPSatzV, dat_Kaufdatum, dat_Verkaufsdatum, dat_Steuerdatum, " & _
                "txt_Wertpapier, wae_GVAktienSpeku, wae_Stueckzins, byt_Inhaber, txt_KontoNr, txt_sKI, ID__idKI, ID__idKunde) " & _
                "VALUES (@ID, @idDepot, @idWPSatzV, @Kaufdatum, @Verkaufsdatum, @Steuerdatum, @Wertpapier, @GVAktienSpeku, @Stueckzins, " & _
                "@Inhaber, @KontoNr, @sKI, @idKI, @idKunde)"
        End If
        If Aenderart = eAenderArt.Aendern Then
            ' Writes every column except ID. The row is selected by embedding _ID in the SQL text
            ' as a GUID literal, so this case gets no @ID parameter.
            sSQL = "UPDATE Depottoepfe SET " & _
            "ID__idDepot = @idDepot, " & _
            "ID__idWPSatzV = @idWPSatzV, " & _
            "dat_Kaufdatum = @Kaufdatum, " & _
            "dat_Verkaufsdatum = @Verkaufsdatum, " & _
            "dat_Steuerdatum = @Steuerdatum, " & _
            "txt_Wertpapier = @Wertpapier, " & _
            "wae_GVAktienSpeku = @GVAktienSpeku, " & _
            "wae_Stueckzins = @Stueckzins, " & _
            "byt_Inhaber = @Inhaber, " & _
            "txt_KontoNr = @KontoNr, " & _
            "txt_sKI = @sKI, " & _
            "ID__idKI = @idKI, " & _
            "ID__idKunde = @idKunde " & _
            "WHERE ID = {Guid {" & _ID.ToString & "}}"
        End If
        ' Delete uses the same literal ID in its WHERE clause and binds no parameters at all.
        If Aenderart = eAenderArt.Loeschen Then _
            sSQL = "DELETE FROM Depottoepfe WHERE ID = {Guid {" & _ID.ToString & "}}"
        Dim cmd As New OleDb.OleDbCommand(sSQL, oDB.Conn)
        ' A command on a connection with an open transaction must carry that transaction. In the
        ' stand-alone path TR is Nothing and is not attached.
        If MitTR Then _
            cmd.Transaction = TR

        'Der OleDbCommand wird mit Werten gefüllt
        If Aenderart <> eAenderArt.Loeschen Then
            ' OleDb binds parameters by position, not by name, so the Add order must match the
            ' placeholder order in the INSERT and UPDATE texts. Adding @ID only for Neu keeps both
            ' lists aligned.
            With cmd.Parameters
                If Aenderart = eAenderArt.Neu Then
                    ' Every Neu save generates a fresh ID and replaces any ID already set. The
                    ' object keeps this ID even if the INSERT then fails.
                    _ID = Guid.NewGuid()
                    .Add("@ID", OleDb.OleDbType.Guid).Value = _ID
                End If
                .Add("@idDepot", OleDb.OleDbType.Guid).Value = VorN(_idDepot)
                .Add("@idWPSatzV", OleDb.OleDbType.Guid).Value = VorN(_idWPSatzV)
                .Add("@Kaufdatum", OleDb.OleDbType.Date).Value = VorN(_Kaufdatum)
                .Add("@Verkaufsdatum", OleDb.OleDbType.Date).Value = VorN(_Verkaufsdatum)
                .Add("@Steuerdatum", OleDb.OleDbType.Date).Value = VorN(_Steuerdatum)
                .Add("@Wertpapier", OleDb.OleDbType.VarChar).Value = VorN(_Wertpapier)
                ' Both amounts are bound as Currency, in line with their wae_ columns.
                .Add("@GVAktienSpeku", OleDb.OleDbType.Currency).Value = VorN(_GVAktienSpeku)
                .Add("@Stueckzins", OleDb.OleDbType.Currency).Value = VorN(_Stueckzins)
                ' UnsignedTinyInt covers 0 to 255, the full Byte range, so the 255 marker fits the
                ' parameter.
                .Add("@Inhaber", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_Inhaber)
                .Add("@KontoNr", OleDb.OleDbType.VarChar).Value = VorN(_KontoNr)
                .Add("@sKI", OleDb.OleDbType.VarChar).Value = VorN(_sKI)
                .Add("@idKI", OleDb.OleDbType.Guid).Value = VorN(_idKI)
                .Add("@idKunde", OleDb.OleDbType.Guid).Value = VorN(_idKunde)
            End With
        End If

        'SQL-Statement ausführen und auswerten
        If Not MitTR Then oDB.Conn.Open()
        ' The connection is opened before the Try, so a failed Open needs no close here. Once it
        ' is open, Finally closes it even when the statement throws.
        Try
            Dim nrows As Integer
            nrows = cmd.ExecuteNonQuery()
            ' A count other than one only shows a message box and does not throw. For example,
            ' deleting a row that is already gone gives 0 and the message starts with "0", and the
            ' caller cannot detect this.
            If nrows <> 1 Then _
                MsgBox(nrows.ToString & " Datensätze geändert/aufgenommen/gelöscht")
        Finally
            ' Closes only a connection this method opened itself; in the transactional path the
            ' connection stays open for the caller.
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub

End Class
