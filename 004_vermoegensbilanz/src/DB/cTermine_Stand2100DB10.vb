' Maps one row of the Termine table onto private fields and writes it back. A row is loaded either
' by its own key through DatenLesenAusDB_ID or by contract key plus running number through
' DatenLesenAusDB. Both copy each column into the matching field and turn a database NULL into the
' same marker value the field starts with. Saving takes a change kind and builds an INSERT, UPDATE
' or DELETE from the current fields, either on its own or inside a transaction the caller passes
' in. All calls share oDB.Conn, and each read opens and closes it itself, so the connection must
' be closed when a read starts.
Namespace DB
Public Class cTermine_Stand2100DB10

    ' -----------------------------------------------------------------------
    ' -------------------- Enthält die DB-Spalten als Objektvariable --------

    Private _ID As Guid          'InDB:: Guid NOT NULL PRIMARY KEY 
    ''' <summary>
    ''' Each field starts at a marker value: Guid.Empty, Date.MinValue, Long.MinValue,
    ''' Double.MinValue, 255 for the Byte fields, an empty string or False. The read methods write
    ''' the same markers for NULL columns, so a caller cannot tell an unloaded field from a stored
    ''' NULL. _ID has no initializer, so as a Guid structure it also starts as Guid.Empty, which the
    ''' read and save methods treat as no key yet.
    ''' </summary>
    Private _idVertrag As Guid = System.Guid.Empty                ' InDB:: Guid NOT NULL
    Private _Datum As Date = Date.MinValue                   ' InDB:: datetime NOT NULL 
    Private _Tage As Long = Long.MinValue               ' InDB:: long NOT NULL 
    Private _manuell As Boolean = False            ' InDB:: boolean NOT NULL 
    Private _erledigt As Boolean = False
    Private _Betrag As Double = Double.MinValue         ' InDB:: double NOT NULL 
    Private _sText As String = ""              ' InDB:: Text NOT NULL 
    Private _lfdNr As Byte = 255
    Private _vwzweck As String = ""
    Private _idKunde As Guid = System.Guid.Empty                ' InDB:: Guid NOT NULL
    Private _PersNr As Byte = 255
    Private _intern As Boolean = False


    ''' <summary>
    ''' Setting ID chooses the row for DatenLesenAusDB_ID() and for a save with Aendern or Loeschen;
    ''' a save with Neu replaces it with a fresh key.
    ''' </summary>
    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property

    Public Property idVertrag() As Guid
        Get
            Return _idVertrag
        End Get

        Set(ByVal Value As Guid)
            _idVertrag = Value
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

    Public Property Tage() As Long
        Get
            Return _Tage
        End Get
        Set(ByVal Value As Long)
            _Tage = Value
        End Set
    End Property

    Public Property manuell() As Boolean
        Get
            Return _manuell
        End Get
        Set(ByVal Value As Boolean)
            _manuell = Value
        End Set
    End Property

    Public Property erledigt() As Boolean
        Get
            Return _erledigt
        End Get
        Set(ByVal Value As Boolean)
            _erledigt = Value
        End Set
    End Property

    Public Property Betrag() As Double
        Get
            Return _Betrag
        End Get
        Set(ByVal Value As Double)
            _Betrag = Value
        End Set
    End Property

    Public Property sText() As String
        Get
            Return _sText
        End Get
        Set(ByVal Value As String)
            _sText = Value
        End Set
    End Property


    Public Property lfdNr() As Byte
        Get
            Return _lfdNr
        End Get
        Set(ByVal Value As Byte)
            _lfdNr = Value
        End Set
    End Property

    Public Property vwzweck() As String
        Get
            Return _vwzweck
        End Get
        Set(ByVal Value As String)
            _vwzweck = Value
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

    Public Property PersNr() As Byte
        Get
            Return _PersNr
        End Get
        Set(ByVal Value As Byte)
            _PersNr = Value
        End Set
    End Property

    Public Property intern() As Boolean
        Get
            Return _intern
        End Get
        Set(ByVal Value As Boolean)
            _intern = Value
        End Set
    End Property

    
    ''' <summary>
    ''' The ID argument is stored as the contract key _idVertrag, not as _ID; together with lfdNr it
    ''' selects the row, and _ID is then filled from the row found. Example:
    ''' DatenLesenAusDB(contractGuid, 3) reads the Termine row with ID__idVertrag = contractGuid and
    ''' byt_lfdNr = 3.
    ''' </summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid, ByVal lfdNr As Byte)
        ' Diese Sub lädt die Objektvariablen mit ihrem Defaultwert, um bei Werten, die in der DB mit <NULL> 
        ' gespeichert sind Konsistenz zu der vorherigen Zuweisung herzustellen
        _idVertrag = ID
        Call DatenLesenAusDB1(lfdNr)

    End Sub
    Private Sub DatenLesenAusDB1(ByVal lfdNr As Byte)
        ' With an empty contract key nothing is queried, and every field keeps its value.
        If _idVertrag = System.Guid.Empty Then Exit Sub


        ' Under OleDb the placeholders are bound by position, so the two parameters below must be
        ' added in the same order as they appear in this text.
        Dim sSql As String = "SELECT * FROM Termine WHERE ID__idVertrag = @ID AND byt_lfdNr = @lfdNr"
        Dim cmd As New OleDb.OleDbCommand(sSql, oDB.Conn)
        Dim DBReader As OleDb.OleDbDataReader = Nothing
        Dim param As OleDb.OleDbParameter


        param = New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        param.Direction = ParameterDirection.Input
        param.Value = _idVertrag
        cmd.Parameters.Add(param)

        param = New OleDb.OleDbParameter("@lfdNr", OleDb.OleDbType.UnsignedTinyInt)
        param.Direction = ParameterDirection.Input
        param.Value = lfdNr
        cmd.Parameters.Add(param)


        Try
            oDB.Conn.Open()
            ' SingleRow makes the reader return at most the first matching row; if several rows
            ' share contract and number, the rest are ignored.
            DBReader = cmd.ExecuteReader(CommandBehavior.SingleRow)
            ' When no row matches, no field is touched, so values from an earlier load or
            ' assignment stay in place and _idVertrag keeps the key just searched for.
            If DBReader.HasRows Then
                DBReader.Read()

                ' The column ID__idVertrag is not read here, because _idVertrag already holds the
                ' searched value.
                If Not DBReader.IsDBNull(DBReader.GetOrdinal("ID")) Then
                    _ID = DBReader("ID")
                Else
                    _ID = System.Guid.Empty
                End If


                If Not DBReader.IsDBNull(DBReader.GetOrdinal("dat_Datum")) Then
                    _Datum = DBReader("dat_Datum")
                Else
                    _Datum = Date.MinValue
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("lon_Tage")) Then
                    _Tage = DBReader("lon_Tage")
                Else
                    _Tage = Long.MinValue
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("jn__manuell")) Then
                    _manuell = DBReader("jn__manuell")
                Else
                    _manuell = False
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("jn__erledigt")) Then
                    _erledigt = DBReader("jn__erledigt")
                Else
                    _erledigt = False
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("wae_Betrag")) Then
                    _Betrag = DBReader("wae_Betrag")
                Else
                    _Betrag = Double.MinValue
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("txt_sText")) Then
                    _sText = DBReader("txt_sText")
                Else
                    _sText = ""
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("txt_vwzweck")) Then
                    _vwzweck = DBReader("txt_vwzweck")
                Else
                    _vwzweck = ""
                End If               

                ' Reading byt_lfdNr back overwrites the field with the value used in the WHERE
                ' clause, so it ends equal to the argument.
                If Not DBReader.IsDBNull(DBReader.GetOrdinal("byt_lfdNr")) Then
                    _lfdNr = DBReader("byt_lfdNr")
                Else
                    _lfdNr = 255
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("ID__idKunde")) Then
                    _idKunde = DBReader("ID__idKunde")
                Else
                    _idKunde = System.Guid.Empty
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("byt_PersNr")) Then
                    _PersNr = DBReader("byt_PersNr")
                Else
                    _PersNr = 255
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("jn__intern")) Then
                    _intern = DBReader("jn__intern")
                Else
                    _intern = False
                End If

            End If

        Catch ex As Exception
            ' Errors are passed to Fehler with a context text and are not rethrown, so the caller
            ' returns normally with whatever fields were set before the failure.
            Fehler(ex, "cTermine > DatenLesenAusDB")
        Finally
            ' The Finally block runs on success and failure alike, so the shared connection is
            ' closed again after every attempt that got past the empty-key check.
            oDB.Conn.Close()
            If DBReader IsNot Nothing Then DBReader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Uses whatever _ID already holds, for example after the ID property was set or after a save
    ''' with Neu.
    ''' </summary>
    Public Sub DatenLesenAusDB_ID()
        ' Diese Sub lädt die Objektvariablen mit ihrem Defaultwert, um bei Werten, die in der DB mit <NULL> 
        ' gespeichert sind Konsistenz zu der vorherigen Zuweisung herzustellen
        Call DatenLesenAusDB1_ID()

    End Sub
    ''' <summary>
    ''' Overwrites _ID first, so this lookup and all later saves with Aendern or Loeschen refer to
    ''' this key.
    ''' </summary>
    Public Sub DatenLesenAusDB_ID(ByVal ID As Guid)
        ' Diese Sub lädt die Objektvariablen mit ihrem Defaultwert, um bei Werten, die in der DB mit <NULL> 
        ' gespeichert sind Konsistenz zu der vorherigen Zuweisung herzustellen
        _ID = ID
        Call DatenLesenAusDB1_ID()

    End Sub
    Private Sub DatenLesenAusDB1_ID()
        ' An empty _ID means no key yet, and the method then returns without querying.
        If _ID = System.Guid.Empty Then Exit Sub
        ' Diese Sub lädt die Objektvariablen mit ihrem Defaultwert, um bei Werten, die in der DB mit <NULL> 
        ' gespeichert sind Konsistenz zu der vorherigen Zuweisung herzustellen
        Dim sSql As String = "SELECT * FROM Termine WHERE ID = @ID"
        Dim cmd As New OleDb.OleDbCommand(sSql, oDB.Conn)
        Dim param As New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        param.Direction = ParameterDirection.Input
        param.Value = _ID
        cmd.Parameters.Add(param)
        Dim DBReader As OleDb.OleDbDataReader = Nothing
        Try
            oDB.Conn.Open()
            DBReader = cmd.ExecuteReader(CommandBehavior.SingleRow)
            If DBReader.HasRows Then
                DBReader.Read()


                ' Here ID__idVertrag is read and the ID column is skipped, the reverse of
                ' DatenLesenAusDB1, because _ID is the search key.
                If Not DBReader.IsDBNull(DBReader.GetOrdinal("ID__idVertrag")) Then
                    _idVertrag = DBReader("ID__idVertrag")
                Else
                    _idVertrag = System.Guid.Empty
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("dat_Datum")) Then
                    _Datum = DBReader("dat_Datum")
                Else
                    _Datum = Date.MinValue
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("lon_Tage")) Then
                    _Tage = DBReader("lon_Tage")
                Else
                    _Tage = Long.MinValue
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("jn__manuell")) Then
                    _manuell = DBReader("jn__manuell")
                Else
                    _manuell = False
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("jn__erledigt")) Then
                    _erledigt = DBReader("jn__erledigt")
                Else
                    _erledigt = False
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("wae_Betrag")) Then
                    _Betrag = DBReader("wae_Betrag")
                Else
                    _Betrag = Double.MinValue
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("txt_sText")) Then
                    _sText = DBReader("txt_sText")
                Else
                    _sText = ""
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("byt_lfdNr")) Then
                    _lfdNr = DBReader("byt_lfdNr")
                Else
                    _lfdNr = 255
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("txt_vwzweck")) Then
                    _vwzweck = DBReader("txt_vwzweck")
                Else
                    _vwzweck = ""
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("ID__idKunde")) Then
                    _idKunde = DBReader("ID__idKunde")
                Else
                    _idKunde = System.Guid.Empty
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("byt_PersNr")) Then
                    _PersNr = DBReader("byt_PersNr")
                Else
                    _PersNr = 255
                End If

                If Not DBReader.IsDBNull(DBReader.GetOrdinal("jn__intern")) Then
                    _intern = DBReader("jn__intern")
                Else
                    _intern = False
                End If
            End If
        Catch ex As Exception
            ' As in DatenLesenAusDB1, a failure is only reported through Fehler; a missing row is
            ' not reported at all, and the fields simply stay unchanged.
            Fehler(ex, "cTermine > DatenLesenAusDB1_ID")
        Finally
            oDB.Conn.Close()
            If DBReader IsNot Nothing Then DBReader.Close()
        End Try

    End Sub
    ''' <summary>
    ''' For use inside a caller's transaction: MitTR True makes the command join TR and leaves
    ''' opening and closing oDB.Conn to the caller, who must have opened it and started TR on it.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        Call _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Without a transaction the method opens and closes oDB.Conn itself, so the connection must be
    ''' closed when it is called.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        ' Ist Aenderart "Neu", wird _ID neu vergeben. Ist ID bereits initialisiert,
        ' so wird der betroffene Datensatz aktualisiert
        Call _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    ''' <summary>
    ''' Fehler1 is 1 only for Aendern or Loeschen while _ID is still Empty. That case throws before any
    ''' SQL is built. For example, Neu with an Empty _ID gives 0 and goes on, because the key is
    ''' created further down.
    ''' </summary>
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        ' Ist die Aenderart nicht Neu, muss _ID gefüllt sein
        Dim Fehler1 As Integer = If(Aenderart = eAenderArt.Neu OrElse _ID <> System.Guid.Empty, 0, 1)
        Dim cmd As OleDb.OleDbCommand   ' wird für alle drei Befehle <INSERT> | <UPDATE>| <DELETE> gebraucht
        Dim Anzahl As Integer
        If Fehler1 Then Throw New ArgumentException("_ID ist nicht initialisiert")

        ' Kommandotext zusammenstellen
        Dim Text As String = " "
        ' ---------------------------------------------------------------- neu  ---------------
        If Aenderart = eAenderArt.Neu Then
            ' Columns and VALUES placeholders are listed in the same order as the parameters added
            ' further down; OleDb binds them by position, so any change must be made in both
            ' places.
            Text = "INSERT INTO Termine (ID, ID__idVertrag, dat_Datum, lon_Tage, jn__manuell, " & _
            "jn__erledigt, wae_Betrag, txt_sText, byt_lfdNr, txt_vwzweck, ID__idKunde, byt_PersNr, jn__intern) " & _
                   "VALUES (@ID, @idVertrag, @Datum, @Tage, @manuell, @erledigt, @Betrag, @sText, @lfdNr, @vwzweck, @idKunde, @PersNr, @intern)"
        End If
        ' ----------------------------------------------------------------  Ändern ---------------
        If Aenderart = eAenderArt.Aendern Then
            ' The key is not a parameter here but is written into the text as a GUID literal such
            ' as {Guid {xxxxxxxx-xxxx-xxxx-xxxx-xxxxxxxxxxxx}}, using the hyphenated 36-character
            ' form of Guid.ToString. The twelve SET placeholders match the parameter order below,
            ' which starts at @idVertrag because @ID is only added for Neu.
            Text = "UPDATE Termine SET ID__idVertrag = @idVertrag, dat_Datum = @Datum, lon_Tage = @Tage, " & _
                "jn__manuell = @manuell, jn__erledigt = @erledigt, wae_Betrag = @Betrag, txt_sText = @sText, byt_lfdNr = @lfdNr, " & _
                    "txt_vwzweck = @vwzweck, ID__idKunde = @idKunde, byt_PersNr = @PersNr, " & _
                "jn__intern = @intern WHERE ID = {Guid {" & _ID.ToString & "}}"
        End If
        ' ---------------------------------------------------------------- Löschen ---------------
        If Aenderart = eAenderArt.Loeschen Then
            ' DELETE needs no parameters because the key is part of the text, which is why the
            ' parameter block below is skipped for Loeschen.
            Text = "DELETE FROM Termine WHERE ID = {Guid {" & _ID.ToString & "}}"
        End If

        ' Kommando erstellen
        cmd = New OleDb.OleDbCommand(Text, oDB.Conn)
        ' Without MitTR the passed TR is ignored, so DatenSpeichernInDB(Aenderart) never joins a
        ' transaction.
        If MitTR Then cmd.Transaction = TR

        If Aenderart <> eAenderArt.Loeschen Then
            '  Parameterliste abhängig von Aenderart aufbauen
            Dim ParamCollection As OleDb.OleDbParameterCollection = cmd.Parameters

            If Aenderart = eAenderArt.Neu Then
                ' Neu always creates a fresh key, even if _ID was set before. The field is changed
                ' before execution, so it keeps the new value even if the INSERT then fails.
                _ID = System.Guid.NewGuid
                ParamCollection.Add("@ID", OleDb.OleDbType.Guid).Value = _ID
            End If
            ' ------------------------------------------------- Feldname----------------------------------    FeldArt
            ParamCollection.Add("@idVertrag", OleDb.OleDbType.Guid).Value = VorN(_idVertrag)
            ' Every value passes through VorN before binding, and the parameter types set here
            ' decide how the provider converts it, for example Betrag as Currency and lfdNr and
            ' PersNr as UnsignedTinyInt.
            ParamCollection.Add("@Datum", OleDb.OleDbType.Date).Value = VorN(_Datum)
            ParamCollection.Add("@Tage", OleDb.OleDbType.Integer).Value = VorN(_Tage)
            ParamCollection.Add("@manuell", OleDb.OleDbType.Boolean).Value = VorN(_manuell)
            ParamCollection.Add("@erledigt", OleDb.OleDbType.Boolean).Value = VorN(_erledigt)
            ParamCollection.Add("@Betrag", OleDb.OleDbType.Currency).Value = VorN(_Betrag)
            ParamCollection.Add("@sText", OleDb.OleDbType.VarChar).Value = VorN(_sText)
            ParamCollection.Add("@lfdNr", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_lfdNr)
            ParamCollection.Add("@vwzweck", OleDb.OleDbType.VarChar).Value = VorN(_vwzweck)
            ParamCollection.Add("@idKunde", OleDb.OleDbType.Guid).Value = VorN(_idKunde)
            ParamCollection.Add("@PersNr", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_PersNr)
            ParamCollection.Add("@intern", OleDb.OleDbType.Boolean).Value = VorN(_intern)

        End If

        ' Kommunikation mit DB
        If Not MitTR Then oDB.Conn.Open()
        Try
            ' ExecuteNonQuery returns the number of affected rows; exceptions from it are not
            ' caught here and reach the caller after the Finally block.
            Anzahl = cmd.ExecuteNonQuery()
            ' A count other than one only shows a message box and does not stop the call. For
            ' example, an UPDATE or DELETE whose _ID matches no row shows "0 Datensätze
            ' geändert/aufgenommen/gelöscht".
            If Anzahl <> 1 Then
                MsgBox(Anzahl.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            End If
        Finally
            ' Only a connection opened above is closed here; inside a transaction it stays open
            ' for the caller's further commands and for commit or rollback.
            If Not MitTR Then oDB.Conn.Close()
        End Try

    End Sub
End Class
End Namespace
