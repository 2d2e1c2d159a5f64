''' <summary>
''' Holds one row of the CSVEinstellungen table as a settings object for reading CSV data:
''' delimiter, quote character, encoding, decimal-comma flag, first line to read, whether field
''' names sit in the first line, import folder and file, field mapping, Url and UserKW.
''' DatenLesenAusDB fills the fields from the row whose key is _ID. DatenSpeichernInDB inserts,
''' updates or deletes that row, either on its own or inside a caller's transaction. Both share
''' oDB.Conn and open and close it themselves unless a transaction is passed. The key must be set
''' before reading, updating or deleting, while an insert creates its own key.
''' </summary>
Public Class cCSVEinstellungen

    Private _ID As Guid
    Private _Art As String = ""
    Private _Bezeichnung As String = ""
    Private _TextEncoding As String = ""
    Private _DecimalKomma As Boolean = False
    Private _Spaltentrennzeichen As String = ""
    Private _Texterkennungszeichen As String = ""
    ''' <summary>
    ''' Starts at Int32.MinValue, the same value DatenLesenAusDB1 puts back when int_EinlesenAbZeile
    ''' is null, so a loaded null and a never-set value look alike.
    ''' </summary>
    Private _EinlesenAbZeile As Int32 = Int32.MinValue
    Private _FeldbezIn1Zeile As Boolean = False
    Private _Importverzeichnis As String = ""
    Private _Importdatei As String = ""
    Private _Feldzuordnung As String = ""
    Private _Url As String = ""
    Private _UserKW As String = ""


    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property

    Public Property Art As String
        Get
            Return _Art
        End Get
        Set(ByVal Value As String)
            _Art = Value
        End Set
    End Property

    Public Property Bezeichnung As String
        Get
            Return _Bezeichnung
        End Get
        Set(ByVal Value As String)
            _Bezeichnung = Value
        End Set
    End Property

    Public Property Textencoding As String
        Get
            Return _TextEncoding
        End Get
        Set(ByVal Value As String)
            _TextEncoding = Value
        End Set
    End Property

    Public Property DecimalKomma As Boolean
        Get
            Return _DecimalKomma
        End Get
        Set(ByVal Value As Boolean)
            _DecimalKomma = Value
        End Set
    End Property

    Public Property Spaltentrennzeichen As String
        Get
            Return _Spaltentrennzeichen
        End Get
        Set(ByVal Value As String)
            _Spaltentrennzeichen = Value
        End Set
    End Property

    Public Property Texterkennungszeichen() As String
        Get
            Return _Texterkennungszeichen
        End Get
        Set(ByVal Value As String)
            _Texterkennungszeichen = Value
        End Set
    End Property

    Public Property EinlesenAbZeile() As Int32
        Get
            Return _EinlesenAbZeile
        End Get
        Set(ByVal Value As Int32)
            _EinlesenAbZeile = Value
        End Set
    End Property

    Public Property FeldbezIn1Zeile() As Boolean
        Get
            Return _FeldbezIn1Zeile
        End Get
        Set(ByVal Value As Boolean)
            _FeldbezIn1Zeile = Value
        End Set
    End Property

    Public Property Importverzeichnis As String
        Get
            Return _Importverzeichnis
        End Get
        Set(ByVal Value As String)
            _Importverzeichnis = Value
        End Set
    End Property

    Public Property Importdatei As String
        Get
            Return _Importdatei
        End Get
        Set(ByVal Value As String)
            _Importdatei = Value
        End Set
    End Property

    Public Property Feldzuordnung As String
        Get
            Return _Feldzuordnung
        End Get
        Set(ByVal Value As String)
            _Feldzuordnung = Value
        End Set
    End Property

    Public Property Url As String
        Get
            Return _Url
        End Get
        Set(ByVal Value As String)
            _Url = Value
        End Set
    End Property

    Public Property UserKW As String
        Get
            Return _UserKW
        End Get
        Set(ByVal Value As String)
            _UserKW = Value
        End Set
    End Property

    ''' <summary>
    ''' Reloads using whatever _ID already holds; with an empty ID nothing is read and all fields
    ''' keep their current values.
    ''' </summary>
    Public Sub DatenLesenAusDB()
        ' immer über ID lesen
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Sets the key before reading, so the object carries this ID afterwards even if no row matches
    ''' or the read fails.
    ''' </summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub
    Private Sub DatenLesenAusDB1()
        ' An empty key ends the read before any command is built or connection opened.
        If _ID = Guid.Empty Then Exit Sub
        Dim cmd As OleDb.OleDbCommand
        Dim drLO As OleDb.OleDbDataReader
        Dim param As OleDb.OleDbParameter
        Dim sSqlLO As String

        sSqlLO = "SELECT * FROM CSVEinstellungen WHERE ID = @ID"
        cmd = New OleDb.OleDbCommand(sSqlLO, oDB.Conn)
        param = New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        drLO = Nothing

        ' Parameter übergeben
        param.Direction = ParameterDirection.Input
        param.Value = _ID
        cmd.Parameters.Add(param)

        Try
            oDB.Conn.Open()
            ' SingleRow fetches at most the first matching row; when none matches, HasRows is
            ' false and every field keeps its previous value.
            drLO = cmd.ExecuteReader(CommandBehavior.SingleRow)
            If drLO.HasRows Then
                drLO.Read()
                ' Each column is checked for DBNull first, and a null resets the field to the same
                ' default as its initializer (empty string, False or Int32.MinValue), so values
                ' from an earlier load never survive a null column. Columns are looked up by name,
                ' so a missing column throws into the Catch below.
                If Not drLO.IsDBNull(drLO.GetOrdinal("txt_Art")) Then _Art = drLO("txt_Art") Else _Art = ""
                If Not drLO.IsDBNull(drLO.GetOrdinal("txt_Bezeichnung")) Then _Bezeichnung = drLO("txt_Bezeichnung") Else _Bezeichnung = ""
                If Not drLO.IsDBNull(drLO.GetOrdinal("txt_Textencoding")) Then _TextEncoding = drLO("txt_Textencoding") Else _TextEncoding = ""
                If Not drLO.IsDBNull(drLO.GetOrdinal("jn__DecimalKomma")) Then _DecimalKomma = drLO("jn__DecimalKomma") Else _DecimalKomma = False
                If Not drLO.IsDBNull(drLO.GetOrdinal("txt_Spaltentrennzeichen")) Then _Spaltentrennzeichen = drLO("txt_Spaltentrennzeichen") Else _Spaltentrennzeichen = ""
                If Not drLO.IsDBNull(drLO.GetOrdinal("txt_Texterkennungszeichen")) Then _Texterkennungszeichen = drLO("txt_Texterkennungszeichen") Else _Texterkennungszeichen = ""
                If Not drLO.IsDBNull(drLO.GetOrdinal("int_EinlesenAbZeile")) Then _EinlesenAbZeile = drLO("int_EinlesenAbZeile") Else _EinlesenAbZeile = Int32.MinValue
                If Not drLO.IsDBNull(drLO.GetOrdinal("jn__FeldbezIn1Zeile")) Then _FeldbezIn1Zeile = drLO("jn__FeldbezIn1Zeile") Else _FeldbezIn1Zeile = False
                If Not drLO.IsDBNull(drLO.GetOrdinal("txt_Importverzeichnis")) Then _Importverzeichnis = drLO("txt_Importverzeichnis") Else _Importverzeichnis = ""
                If Not drLO.IsDBNull(drLO.GetOrdinal("txt_Importdatei")) Then _Importdatei = drLO("txt_Importdatei") Else _Importdatei = ""
                If Not drLO.IsDBNull(drLO.GetOrdinal("txt_Feldzuordnung")) Then _Feldzuordnung = drLO("txt_Feldzuordnung") Else _Feldzuordnung = ""
                If Not drLO.IsDBNull(drLO.GetOrdinal("txt_Url")) Then _Url = drLO("txt_Url") Else _Url = ""
                If Not drLO.IsDBNull(drLO.GetOrdinal("txt_UserKW")) Then _UserKW = drLO("txt_UserKW") Else _UserKW = ""

            End If

        Catch ex As Exception
            ' Errors are passed to Fehler and not rethrown, so callers see no exception and the
            ' object may be partly filled if a later column failed.
            Fehler(ex, "cCSVEinstellungen > DatenLesenAusDB")
        Finally
            ' Closing in Finally leaves oDB.Conn closed for the next caller whether or not the
            ' read succeeded.
            oDB.Conn.Close()
            If drLO IsNot Nothing Then drLO.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Joins the caller's transaction; the caller must already have opened oDB.Conn and started TR,
    ''' and must commit or roll back itself, since this path neither opens nor closes the
    ''' connection.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Runs without a transaction, opening and closing oDB.Conn around the single command.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    Private Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        ' Fehler1 is 0 for an insert or for any action with a set key, else 1; for example Aendern
        ' or Loeschen on a fresh object with an empty ID throws before any SQL is built.
        Dim Fehler1 As Int32 = If(Aenderart = eAenderArt.Neu OrElse _ID <> Guid.Empty, 0, 1)
        If Fehler1 = 1 Then Throw New ArgumentException("_ID ist nicht initialisiert")

        ' SQL-String generieren
        Dim sSql As String = " "
        ' Aenderart picks one of the three statements; the placeholder order in the chosen
        ' statement fixes the order in which parameters must be added below.
        If Aenderart = eAenderArt.Neu Then sSql = "INSERT INTO CSVEinstellungen (ID, txt_Art, txt_Bezeichnung, txt_Textencoding, jn__DecimalKomma, txt_Spaltentrennzeichen, txt_Texterkennungszeichen, int_EinlesenAbZeile, jn__FeldbezIn1Zeile, txt_Importverzeichnis, txt_Importdatei, txt_Feldzuordnung, txt_Url, txt_UserKW) VALUES (@ID, @Art, @Bezeichnung, @Textencoding, @DecimalKomma, @Spaltentrennzeichen, @Texterkennungszeichen, @EinlesenAbZeile, @FeldbezIn1Zeile, @Importverzeichnis, @Importdatei, @Feldzuordnung, @Url, @UserKW)"
        If Aenderart = eAenderArt.Aendern Then sSql = "UPDATE CSVEinstellungen SET txt_Art = @Art, txt_Bezeichnung = @Bezeichnung, txt_Textencoding=@Textencoding, jn__DecimalKomma = @DecimalKomma, txt_Spaltentrennzeichen = @Spaltentrennzeichen, txt_Texterkennungszeichen = @Texterkennungszeichen, int_EinlesenAbZeile = @EinlesenAbZeile, jn__FeldbezIn1Zeile = @FeldbezIn1Zeile, txt_Importverzeichnis = @Importverzeichnis, txt_Importdatei = @Importdatei, txt_Feldzuordnung = @Feldzuordnung, txt_Url = @Url, txt_UserKW = @UserKW WHERE ID = @ID"
        If Aenderart = eAenderArt.Loeschen Then sSql = "DELETE FROM CSVEinstellungen WHERE ID = @ID"

        Dim cmd As New OleDb.OleDbCommand(sSql, oDB.Conn)
        ' zu Transaktion hinzufügen
        If MitTR Then cmd.Transaction = TR

        ' Parameter hinzufügen
        If Not Aenderart = eAenderArt.Loeschen Then
            ' OleDb binds parameters by position, not by name, so the Add calls follow the
            ' placeholders of the chosen statement: for INSERT the ID comes first, for UPDATE the
            ' thirteen values come first and the ID last to match WHERE ID = @ID.
            With cmd.Parameters
                If Aenderart = eAenderArt.Neu Then
                    ' nur für Insert notwendig
                    ID = Guid.NewGuid
                    ' A new GUID is generated on every insert and written back through the ID
                    ' property, replacing any earlier key, so afterwards the same object can be
                    ' updated or deleted by this key.
                    .Add("@ID", OleDb.OleDbType.Guid).Value = ID
                End If

                .Add("@Art", OleDb.OleDbType.VarChar).Value = VorN(_Art)
                .Add("@Bezeichnung", OleDb.OleDbType.VarChar).Value = VorN(_Bezeichnung)
                .Add("@Textencoding", OleDb.OleDbType.VarChar).Value = VorN(_TextEncoding)
                .Add("@DecimalKomma", OleDb.OleDbType.Boolean).Value = VorN(_DecimalKomma)
                .Add("@Spaltentrennzeichen", OleDb.OleDbType.VarChar).Value = VorN(_Spaltentrennzeichen)
                .Add("@Texterkennungszeichen", OleDb.OleDbType.VarChar).Value = VorN(_Texterkennungszeichen)
                .Add("@EinlesenAbZeile", OleDb.OleDbType.SmallInt).Value = VorN(_EinlesenAbZeile)
                .Add("@FeldbezIn1Zeile", OleDb.OleDbType.Boolean).Value = VorN(_FeldbezIn1Zeile)
                .Add("@Importverzeichnis", OleDb.OleDbType.VarChar).Value = VorN(_Importverzeichnis)
                .Add("@Importdatei", OleDb.OleDbType.VarChar).Value = VorN(_Importdatei)
                .Add("@Feldzuordnung", OleDb.OleDbType.VarChar).Value = VorN(_Feldzuordnung)
                .Add("@Url", OleDb.OleDbType.VarChar).Value = VorN(_Url)
                .Add("@UserKW", OleDb.OleDbType.VarChar).Value = VorN(_UserKW)
                If Aenderart = eAenderArt.Aendern Then
                    ' ID als letzter Parameter der WHERE-Bedingung
                    .Add("@ID", OleDb.OleDbType.Guid).Value = ID
                End If
            End With
        Else
            ' DELETE needs only the key, so no other field is sent.
            cmd.Parameters.Add("@ID", OleDb.OleDbType.Guid).Value = ID
        End If

        ' Command ausführen
        If Not MitTR Then oDB.Conn.Open()
        ' Errors from the command are not caught here and reach the caller, which with a
        ' transaction can then roll back; Finally only closes a connection this method opened
        ' itself.
        Try
            Dim RowsChanged As Int32 = cmd.ExecuteNonQuery
            ' Any count other than one, such as 0 when an update or delete finds no row with this
            ' ID, only shows a message box with the count; no exception is raised and nothing is
            ' undone by this code.
            If Not RowsChanged = 1 Then MsgBox(String.Concat(RowsChanged.ToString, " Datensätze geändert/aufgenommen/gelöscht"))
        Finally
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub

End Class
