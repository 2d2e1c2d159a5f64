''' <summary>
''' Maps single rows of the tables DetailVersicherung and Versicherung to objects and back, one
''' class per table, both using the shared connection oDB.Conn. Every property starts at a sentinel
''' value: Byte.MaxValue, Long.MinValue, Double.MinValue, Date.MinValue, an empty string or False.
''' The read methods write the same sentinels for NULL columns, so an unread object and a NULL
''' column look alike. A caller first sets the key, which is the ID or, for cVersicherung, the
''' contract key, and then calls a DatenLesenAusDB overload to fill the fields from the row. Saving
''' goes through DatenSpeichernInDB with an eAenderArt, which builds an INSERT, UPDATE or DELETE and
''' either opens and closes the connection itself or runs inside a transaction the caller already
''' holds open.
''' </summary>
Public Class cDetailVersicherung

#Region "Eigenschaften"

#Region "Aktueller Satz"

    ''' <summary>
    ''' Primary key of the row. It is the only key DatenLesenAusDB1 reads by, and update and delete
    ''' write it into their WHERE clause; Guid.Empty means no row is selected.
    ''' </summary>
    Private _ID As Guid
    Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Byte.MaxValue (255) marks "no value", and the read writes it back whenever
    ''' byt_bBeguenstigter is NULL, so a stored 255 and a NULL read the same.
    ''' </summary>
    Private _bBeguenstigter As Byte = Byte.MaxValue
    Property bBeguenstigter() As Byte
        Get
            Return _bBeguenstigter
        End Get
        Set(ByVal Value As Byte)
            _bBeguenstigter = Value
        End Set
    End Property

    ''' <summary>
    ''' The empty string is both the start value and what a NULL txt_Beguenstigter reads as.
    ''' </summary>
    Private _Beguenstigter As String = ""
    Property Beguenstigter() As String
        Get
            Return _Beguenstigter
        End Get
        Set(ByVal Value As String)
            _Beguenstigter = Value
        End Set
    End Property

    ''' <summary>
    ''' Follows the same sentinel rule as _bBeguenstigter, here for byt_bVersichertePersonen.
    ''' </summary>
    Private _bVersichertePersonen As Byte = Byte.MaxValue
    Property bVersichertePersonen() As Byte
        Get
            Return _bVersichertePersonen
        End Get
        Set(ByVal Value As Byte)
            _bVersichertePersonen = Value
        End Set
    End Property

    ''' <summary>
    ''' Double.MinValue marks a missing amount. All three Rente fields use it, and the read resets
    ''' each of them to it for a NULL wae_ column.
    ''' </summary>
    Private _RenteErwMindg As Double = Double.MinValue
    Property RenteErwMindg() As Double
        Get
            Return _RenteErwMindg
        End Get
        Set(ByVal Value As Double)
            _RenteErwMindg = Value
        End Set
    End Property

    Private _RenteOhneWE As Double = Double.MinValue
    Property RenteOhneWE() As Double
        Get
            Return _RenteOhneWE
        End Get
        Set(ByVal Value As Double)
            _RenteOhneWE = Value
        End Set
    End Property

    Private _RenteMitWE As Double = Double.MinValue
    Property RenteMitWE() As Double
        Get
            Return _RenteMitWE
        End Get
        Set(ByVal Value As Double)
            _RenteMitWE = Value
        End Set
    End Property

    ''' <summary>
    ''' Date.MinValue stands for no date, and a NULL dat_RegelAltersGrenze reads back as it.
    ''' </summary>
    Private _RegelAltersGrenze As Date = Date.MinValue
    Property RegelAltersGrenze() As Date
        Get
            Return _RegelAltersGrenze
        End Get
        Set(ByVal Value As Date)
            _RegelAltersGrenze = Value
        End Set
    End Property

#End Region


#End Region

#Region "DatenBank"
    ''' <summary>
    ''' liest aus der Datenbank den Datensatz in die Klasseneigenschaften ein
    ''' , dessen Primärschlüssel an die Klasse übergeben wird.
    ''' </summary>
    ''' <remarks>übergebener Primärschlüssel muss vollständig belegt sein</remarks>
    Public Sub DatenLesenAusDB()
        ' Reads with whatever ID is already set. If that is Guid.Empty, DatenLesenAusDB1 returns
        ' at once and nothing changes.
        DatenLesenAusDB1()
    End Sub
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        ' Stores the key through the property before reading, so the object keeps this ID
        ' afterwards even if no row matches.
        Me.ID = ID
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' Shared worker for both read overloads. It selects by _ID, copies each column straight into
    ''' its backing field (bypassing the property setters), and maps NULL to that field's sentinel.
    ''' If no row matches, the fields keep their earlier values rather than being reset, so a reused
    ''' object can still hold data from a previous read.
    ''' </summary>
    Private Sub DatenLesenAusDB1()
        ' With no key there is nothing to look up, so the method returns without touching the
        ' connection.
        If _ID = System.Guid.Empty Then Exit Sub

        Dim CMD As New OleDb.OleDbCommand("SELECT * FROM DetailVersicherung WHERE ID = @ID", oDB.Conn)
        Dim dr As OleDb.OleDbDataReader = Nothing
        Dim param As OleDb.OleDbParameter

        ' The key is passed as a typed Guid parameter rather than being spliced into the SQL text.
        param = New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        param.Direction = ParameterDirection.Input
        param.Value = _ID
        CMD.Parameters.Add(param)

        '****** Daten lesen aus der Datenbank
        Try
            ' The shared connection is opened here and closed in Finally, so it must be closed on
            ' entry. Opening an already open connection throws, and the Catch below reports that.
            oDB.Conn.Open()
            ' SingleRow lets the provider stop after one row, since the lookup is by primary key.
            dr = CMD.ExecuteReader(CommandBehavior.SingleRow)
            If dr.HasRows Then
                dr.Read()

                ' Each column is found by name and checked for DBNull before conversion, because
                ' CByte, CDbl or CDate on DBNull would throw. The Else branch writes the same
                ' sentinel the field starts with.
                If Not dr.IsDBNull(dr.GetOrdinal("byt_bBeguenstigter")) Then _bBeguenstigter = CByte(dr("byt_bBeguenstigter")) Else _bBeguenstigter = Byte.MaxValue
                If Not dr.IsDBNull(dr.GetOrdinal("txt_Beguenstigter")) Then _Beguenstigter = CStr(dr("txt_Beguenstigter")) Else _Beguenstigter = ""
                If Not dr.IsDBNull(dr.GetOrdinal("byt_bVersichertePersonen")) Then _bVersichertePersonen = CByte(dr("byt_bVersichertePersonen")) Else _bVersichertePersonen = Byte.MaxValue
                If Not dr.IsDBNull(dr.GetOrdinal("wae_RenteErwMindg")) Then _RenteErwMindg = CDbl(dr("wae_RenteErwMindg")) Else _RenteErwMindg = Double.MinValue
                If Not dr.IsDBNull(dr.GetOrdinal("wae_RenteOhneWE")) Then _RenteOhneWE = CDbl(dr("wae_RenteOhneWE")) Else _RenteOhneWE = Double.MinValue
                If Not dr.IsDBNull(dr.GetOrdinal("wae_RenteMitWE")) Then _RenteMitWE = CDbl(dr("wae_RenteMitWE")) Else _RenteMitWE = Double.MinValue
                If Not dr.IsDBNull(dr.GetOrdinal("dat_RegelAltersGrenze")) Then _RegelAltersGrenze = CDate(dr("dat_RegelAltersGrenze")) Else _RegelAltersGrenze = Date.MinValue

            End If


        Catch ex As Exception
            ' Errors go to Class_Fehler.Fehler and are not rethrown, so the caller cannot tell a
            ' failed read from a missing row. Fields assigned before the failure keep their new
            ' values.
            Class_Fehler.Fehler(ex, "cDetailVersicherung > DatenLesenAusDB1")
        Finally
            ' Runs on success and failure alike, so the shared connection is closed again after
            ' every read that got past the guard.
            oDB.Conn.Close()
            If dr IsNot Nothing Then dr.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Overload for use inside a caller's transaction. The connection must already be open and TR
    ''' must belong to it; opening, closing, commit and rollback are left to the caller.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Stand-alone overload: the worker opens oDB.Conn itself, so the connection must be closed
    ''' when this is called.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        ' Fehler1 is 0 when inserting or when an ID is set, otherwise 1. "If Fehler1" treats any
        ' nonzero Integer as True, so only an update or delete with an empty ID throws. For
        ' example, Aendern with Guid.Empty gives 1 and throws, while Neu with Guid.Empty gives 0
        ' and goes on.
        Dim Fehler1 As Integer = If(Aenderart = eAenderArt.Neu OrElse (Not _ID = System.Guid.Empty), 0, 1)
        If Fehler1 Then Throw New ArgumentException("_ID ist nicht initialisiert")

        Dim CMD As OleDb.OleDbCommand
        Dim sSQL As String = " "
        ' OleDb binds parameters by position, not by name, so the Add calls below follow the
        ' placeholder order of each statement. That puts @ID first for the INSERT and leaves it
        ' out for the UPDATE, whose key is written into the text.
        If Aenderart = eAenderArt.Neu Then sSQL = "INSERT INTO DetailVersicherung (ID, byt_bBeguenstigter, txt_Beguenstigter, byt_bVersichertePersonen, wae_RenteErwMindg, wae_RenteOhneWE, wae_RenteMitWE, dat_RegelAltersGrenze) VALUES (@ID, @bBeguenstigter, @Beguenstigter, @bVersichertePersonen, @RenteErwMindg, @RenteOhneWE, @RenteMitWE, @RegelAltersGrenze)"
        ' The key is embedded as a Jet GUID literal built from ID.ToString, the 36-character
        ' hyphenated form wrapped as {Guid {...}}.
        If Aenderart = eAenderArt.Aendern Then sSQL = "UPDATE DetailVersicherung SET byt_bBeguenstigter = @bBeguenstigter, txt_Beguenstigter = @Beguenstigter, byt_bVersichertePersonen = @bVersichertePersonen, wae_RenteErwMindg = @RenteErwMindg, wae_RenteOhneWE = @RenteOhneWE, wae_RenteMitWE = @RenteMitWE, dat_RegelAltersGrenze = @RegelAltersGrenze WHERE ID = {Guid {" & ID.ToString & "}}"
        ' A delete needs only the key, so no parameters are added for it below.
        If Aenderart = eAenderArt.Loeschen Then sSQL = "DELETE FROM DetailVersicherung WHERE ID = {Guid {" & ID.ToString & "}}"

        CMD = New OleDb.OleDbCommand(sSQL, oDB.Conn)
        ' Enlisting is required when the connection has a pending transaction; without it
        ' ExecuteNonQuery throws.
        If MitTR Then CMD.Transaction = TR

        If Not Aenderart = eAenderArt.Loeschen Then
            With CMD.Parameters
                ' An insert always gets a fresh GUID through the ID property, replacing any ID set
                ' before. After saving, the object points to the new row, so later Aendern or
                ' Loeschen calls act on it.
                If Aenderart = eAenderArt.Neu Then ID = System.Guid.NewGuid() : .Add("@ID", OleDb.OleDbType.Guid).Value = ID
                ' Each field value passes through VorN before binding. The UnsignedTinyInt,
                ' VarChar, Currency and Date types follow the byt_, txt_, wae_ and dat_ column
                ' prefixes.
                .Add("@bBeguenstigter", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_bBeguenstigter)
                .Add("@Beguenstigter", OleDb.OleDbType.VarChar).Value = VorN(_Beguenstigter)
                .Add("@bVersichertePersonen", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_bVersichertePersonen)
                .Add("@RenteErwMindg", OleDb.OleDbType.Currency).Value = VorN(_RenteErwMindg)
                .Add("@RenteOhneWE", OleDb.OleDbType.Currency).Value = VorN(_RenteOhneWE)
                .Add("@RenteMitWE", OleDb.OleDbType.Currency).Value = VorN(_RenteMitWE)
                .Add("@RegelAltersGrenze", OleDb.OleDbType.Date).Value = VorN(_RegelAltersGrenze)
            End With
        End If


        ' Opened only when no transaction was passed; with one, the caller owns the connection's
        ' state.
        If Not MitTR Then oDB.Conn.Open()
        Try
            ' ExecuteNonQuery returns the number of affected rows, so an update or delete whose ID
            ' matches nothing gives 0.
            Dim iret As Integer = CMD.ExecuteNonQuery
            ' A count other than 1 is only shown in a message box, and the method still returns
            ' normally. For example, Loeschen on an ID already deleted shows "0 Datensätze
            ' geändert/aufgenommen/gelöscht".
            If Not iret = 1 Then
                MsgBox(iret.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            End If
        Finally
            ' Mirrors the conditional open above, so the connection ends closed even when
            ' ExecuteNonQuery throws. Unlike in the read, the exception itself still reaches the
            ' caller.
            If Not MitTR Then oDB.Conn.Close()
        End Try

    End Sub


#End Region

End Class 'cDetailVersicherung


''' <summary>
''' Maps one row of the Versicherung table. Besides its own ID it carries the contract key idVertrag
''' and the number lfdNr, and together these let DatenLesenAusDB_Hauptversicherung find the
''' contract's row with lfdNr 1.
''' </summary>
Public Class cVersicherung

#Region "Eigenschaften"

#Region "Aktueller Satz"

    ''' <summary>
    ''' Primary key. A read by contract overwrites it with the found row's ID, and an insert keeps
    ''' it when it is already set.
    ''' </summary>
    Private _ID As Guid
    Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Foreign key to the contract. Guid.Empty means unset and stops
    ''' DatenLesenAusDB_Hauptversicherung from querying.
    ''' </summary>
    Private _idVertrag As Guid = Guid.Empty
    Property idVertrag() As Guid
        Get
            Return _idVertrag
        End Get
        Set(ByVal Value As Guid)
            _idVertrag = Value
        End Set
    End Property

    ''' <summary>
    ''' Long.MinValue marks no value, the same rule as for _Progression.
    ''' </summary>
    Private _Versicherungsart As Long = Long.MinValue
    Property Versicherungsart() As Long
        Get
            Return _Versicherungsart
        End Get
        Set(ByVal Value As Long)
            _Versicherungsart = Value
        End Set
    End Property

    ''' <summary>
    ''' Double.MinValue is the no-value sentinel for every money and number field here, and a NULL
    ''' column reads back as it.
    ''' </summary>
    Private _VersSumme1 As Double = Double.MinValue
    Property VersSumme1() As Double
        Get
            Return _VersSumme1
        End Get
        Set(ByVal Value As Double)
            _VersSumme1 = Value
        End Set
    End Property

    Private _VersSumme2 As Double = Double.MinValue
    Property VersSumme2() As Double
        Get
            Return _VersSumme2
        End Get
        Set(ByVal Value As Double)
            _VersSumme2 = Value
        End Set
    End Property

    Private _VersSumme3 As Double = Double.MinValue
    Property VersSumme3() As Double
        Get
            Return _VersSumme3
        End Get
        Set(ByVal Value As Double)
            _VersSumme3 = Value
        End Set
    End Property

    ''' <summary>
    ''' Boolean fields start False and a NULL column reads as False, so unset and False look the
    ''' same.
    ''' </summary>
    Private _Pauschal As Boolean = False
    Property Pauschal() As Boolean
        Get
            Return _Pauschal
        End Get
        Set(ByVal Value As Boolean)
            _Pauschal = Value
        End Set
    End Property

    Private _Deckung As String = ""
    Property Deckung() As String
        Get
            Return _Deckung
        End Get
        Set(ByVal Value As String)
            _Deckung = Value
        End Set
    End Property

    Private _Leistungsintervall As String = ""
    Property Leistungsintervall() As String
        Get
            Return _Leistungsintervall
        End Get
        Set(ByVal Value As String)
            _Leistungsintervall = Value
        End Set
    End Property

    Private _VSunbegrenzt As Boolean = False
    Property VSunbegrenzt() As Boolean
        Get
            Return _VSunbegrenzt
        End Get
        Set(ByVal Value As Boolean)
            _VSunbegrenzt = Value
        End Set
    End Property

    Private _Dynamik As Double = Double.MinValue
    Property Dynamik() As Double
        Get
            Return _Dynamik
        End Get
        Set(ByVal Value As Double)
            _Dynamik = Value
        End Set
    End Property

    ''' <summary>
    ''' Byte.MaxValue marks no number. The lookup by contract picks the row whose byt_lfdNr is 1.
    ''' </summary>
    Private _lfdNr As Byte = Byte.MaxValue
    Property lfdNr() As Byte
        Get
            Return _lfdNr
        End Get
        Set(ByVal Value As Byte)
            _lfdNr = Value
        End Set
    End Property

    Private _Selbstbeteiligung As String = ""
    Property Selbstbeteiligung() As String
        Get
            Return _Selbstbeteiligung
        End Get
        Set(ByVal Value As String)
            _Selbstbeteiligung = Value
        End Set
    End Property

    Private _Tarif As String = ""
    Property Tarif() As String
        Get
            Return _Tarif
        End Get
        Set(ByVal Value As String)
            _Tarif = Value
        End Set
    End Property

    Private _Beitrag As Double = Double.MinValue
    Property Beitrag() As Double
        Get
            Return _Beitrag
        End Get
        Set(ByVal Value As Double)
            _Beitrag = Value
        End Set
    End Property

    Private _Bemerkung As String = ""
    Property Bemerkung() As String
        Get
            Return _Bemerkung
        End Get
        Set(ByVal Value As String)
            _Bemerkung = Value
        End Set
    End Property

    Private _Leistung As Double = Double.MinValue
    Property Leistung() As Double
        Get
            Return _Leistung
        End Get
        Set(ByVal Value As Double)
            _Leistung = Value
        End Set
    End Property

    ''' <summary>
    ''' Date.MinValue marks no date, and a NULL dat_LeistungBis reads back as it.
    ''' </summary>
    Private _LeistungBis As Date = Date.MinValue
    Property LeistungBis() As Date
        Get
            Return _LeistungBis
        End Get
        Set(ByVal Value As Date)
            _LeistungBis = Value
        End Set
    End Property

    Private _Progression As Long = Long.MinValue
    Property Progression() As Long
        Get
            Return _Progression
        End Get
        Set(ByVal Value As Long)
            _Progression = Value
        End Set
    End Property

    Private _BeitragsfreiBeiLeistung As Boolean = False
    Property BeitragsfreiBeiLeistung() As Boolean
        Get
            Return _BeitragsfreiBeiLeistung
        End Get
        Set(ByVal Value As Boolean)
            _BeitragsfreiBeiLeistung = Value
        End Set
    End Property


#End Region


#End Region

#Region "DatenBank"
    ''' <summary>
    ''' liest aus der Datenbank den Datensatz in die Klasseneigenschaften ein
    ''' , dessen Primärschlüssel an die Klasse übergeben wird.
    ''' </summary>
    ''' <remarks>übergebener Primärschlüssel muss vollständig belegt sein</remarks>
    Public Sub DatenLesenAusDB()
        ' Mode 0 reads by the ID already set; Guid.Empty makes the call do nothing.
        DatenLesenAusDB1(0)
    End Sub
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        ' Sets the key first so that both the read and later saves use it.
        Me.ID = ID
        DatenLesenAusDB1(0)
    End Sub
    Public Sub DatenLesenAusDB_Hauptversicherung(ByVal ID_Vertrag As Guid)
        ' Mode 1 stores the contract key, then reads that contract's row with lfdNr 1. If no such
        ' row exists, every field, including ID, keeps its earlier value.
        Me.idVertrag = ID_Vertrag
        DatenLesenAusDB1(1)
    End Sub

    ''' <summary>
    ''' liest aus der Datenbank:
    ''' 0: den Datensatz in die Klasseneigenschaften ein, dessen Primärschlüssel an die klasse übergeben wird
    '''  >> übergebener Primärschlüssel muss vollständig belegt sein
    ''' 1: den Datensatz in die klasseneigenschaften ein, dessen Fremdschlüssel an die Klasse übergeben wird
    '''  >> und Eigenschaft lfdNr = 1 ist
    ''' </summary>
    ''' <remarks>übergebener Fremdschlüssel muss vollständig belegt sein</remarks>
    Private Sub DatenLesenAusDB1(ByVal Nr0Standard1Hauptversicherung As Object)
        ' The mode arrives as an Object and is compared with 0 at run time. Any value other than 0
        ' selects the contract lookup, e.g. the 1 passed by DatenLesenAusDB_Hauptversicherung.
        If Nr0Standard1Hauptversicherung = 0 Then
            If _ID = System.Guid.Empty Then Exit Sub
        Else
            If idVertrag = System.Guid.Empty Then Exit Sub
        End If
        Dim CMD As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader = Nothing
        Dim sSQL As String

        ' Mode 0 passes the ID as a parameter. Mode 1 writes idVertrag into the text as a Jet GUID
        ' literal and filters on byt_lfdNr=1, so it binds no parameter.
        If Nr0Standard1Hauptversicherung = 0 Then sSQL = "SELECT * FROM Versicherung WHERE ID = @ID" Else sSQL = "SELECT * FROM Versicherung WHERE ID__idVertrag={Guid {" & idVertrag.ToString & "}} AND byt_lfdNr=1"
        CMD = New OleDb.OleDbCommand(sSQL, oDB.Conn)

        Dim param As OleDb.OleDbParameter

        If Nr0Standard1Hauptversicherung = 0 Then
            param = New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
            param.Direction = ParameterDirection.Input
            param.Value = Me._ID
            CMD.Parameters.Add(param)
        End If

        '****** Daten lesen aus der Datenbank
        Try
            oDB.Conn.Open()
            ' With SingleRow only the first row is read. If a contract has several rows with lfdNr
            ' 1, the database decides which one comes first.
            dr = CMD.ExecuteReader(CommandBehavior.SingleRow)
            If dr.HasRows Then
                dr.Read()

                ' ID and ID__idVertrag are read back too, which gives the object its own ID after
                ' a lookup by contract. DirectCast requires these columns to arrive as Guid
                ' values.
                If Not dr.IsDBNull(dr.GetOrdinal("ID")) Then _ID = DirectCast(dr("ID"), Guid) Else _ID = System.Guid.Empty
                If Not dr.IsDBNull(dr.GetOrdinal("ID__idVertrag")) Then _idVertrag = DirectCast(dr("ID__idVertrag"), Guid) Else _idVertrag = System.Guid.Empty
                If Not dr.IsDBNull(dr.GetOrdinal("lon_Versicherungsart")) Then _Versicherungsart = CLng(dr("lon_Versicherungsart")) Else _Versicherungsart = Long.MinValue
                If Not dr.IsDBNull(dr.GetOrdinal("wae_VersSumme1")) Then _VersSumme1 = CDbl(dr("wae_VersSumme1")) Else _VersSumme1 = Double.MinValue
                If Not dr.IsDBNull(dr.GetOrdinal("wae_VersSumme2")) Then _VersSumme2 = CDbl(dr("wae_VersSumme2")) Else _VersSumme2 = Double.MinValue
                If Not dr.IsDBNull(dr.GetOrdinal("wae_VersSumme3")) Then _VersSumme3 = CDbl(dr("wae_VersSumme3")) Else _VersSumme3 = Double.MinValue
                ' jn__ columns are converted with CBool, and NULL maps to False.
                If Not dr.IsDBNull(dr.GetOrdinal("jn__Pauschal")) Then _Pauschal = CBool(dr("jn__Pauschal")) Else _Pauschal = False
                If Not dr.IsDBNull(dr.GetOrdinal("txt_Deckung")) Then _Deckung = CStr(dr("txt_Deckung")) Else _Deckung = ""
                If Not dr.IsDBNull(dr.GetOrdinal("txt_Leistungsintervall")) Then _Leistungsintervall = CStr(dr("txt_Leistungsintervall")) Else _Leistungsintervall = ""
                If Not dr.IsDBNull(dr.GetOrdinal("jn__VSunbegrenzt")) Then _VSunbegrenzt = CBool(dr("jn__VSunbegrenzt")) Else _VSunbegrenzt = False
                If Not dr.IsDBNull(dr.GetOrdinal("dbl_Dynamik")) Then _Dynamik = CDbl(dr("dbl_Dynamik")) Else _Dynamik = Double.MinValue
                If Not dr.IsDBNull(dr.GetOrdinal("byt_lfdNr")) Then _lfdNr = CByte(dr("byt_lfdNr")) Else _lfdNr = Byte.MaxValue
                If Not dr.IsDBNull(dr.GetOrdinal("txt_Selbstbeteiligung")) Then _Selbstbeteiligung = CStr(dr("txt_Selbstbeteiligung")) Else _Selbstbeteiligung = ""
                If Not dr.IsDBNull(dr.GetOrdinal("txt_Tarif")) Then _Tarif = CStr(dr("txt_Tarif")) Else _Tarif = ""
                If Not dr.IsDBNull(dr.GetOrdinal("wae_Beitrag")) Then _Beitrag = CDbl(dr("wae_Beitrag")) Else _Beitrag = Double.MinValue
                If Not dr.IsDBNull(dr.GetOrdinal("txt_Bemerkung")) Then _Bemerkung = CStr(dr("txt_Bemerkung")) Else _Bemerkung = ""
                If Not dr.IsDBNull(dr.GetOrdinal("wae_Leistung")) Then _Leistung = CDbl(dr("wae_Leistung")) Else _Leistung = Double.MinValue
                If Not dr.IsDBNull(dr.GetOrdinal("dat_LeistungBis")) Then _LeistungBis = CDate(dr("dat_LeistungBis")) Else _LeistungBis = Date.MinValue
                If Not dr.IsDBNull(dr.GetOrdinal("lon_Progression")) Then _Progression = CLng(dr("lon_Progression")) Else _Progression = Long.MinValue
                If Not dr.IsDBNull(dr.GetOrdinal("jn__BeitragsfreiBeiLeistung")) Then _BeitragsfreiBeiLeistung = CBool(dr("jn__BeitragsfreiBeiLeistung")) Else _BeitragsfreiBeiLeistung = False

            End If


        Catch ex As Exception
            ' As in cDetailVersicherung, errors are reported, not rethrown, and fields read before
            ' the failure keep their new values.
            Class_Fehler.Fehler(ex, "cVersicherung > DatenLesenAusDB1")
        Finally
            ' Closes the shared connection after every read that got past the guards.
            oDB.Conn.Close()
            If dr IsNot Nothing Then dr.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Transaction overload: the caller keeps the connection open and owns commit or rollback.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Opens and closes oDB.Conn itself, so the connection must be closed on entry.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        ' Fehler1 is 0 when inserting or when an ID is set, otherwise 1, and a nonzero Integer
        ' counts as True. So only an update or delete with an empty ID throws, and an insert with
        ' an empty ID is allowed because one is generated below.
        Dim Fehler1 As Integer = If(Aenderart = eAenderArt.Neu OrElse (Not _ID = System.Guid.Empty), 0, 1)
        If Fehler1 Then Throw New ArgumentException("_ID ist nicht initialisiert")

        Dim CMD As OleDb.OleDbCommand
        Dim sSQL As String = " "
        ' Because OleDb binds by position, a new column has to go into the same place in this
        ' column list, the VALUES list and the Add calls below.
        If Aenderart = eAenderArt.Neu Then sSQL = "INSERT INTO Versicherung (ID, ID__idVertrag, lon_Versicherungsart, wae_VersSumme1, wae_VersSumme2, wae_VersSumme3, jn__Pauschal, txt_Deckung, txt_Leistungsintervall, jn__VSunbegrenzt, dbl_Dynamik, byt_lfdNr, txt_Selbstbeteiligung, txt_Tarif, wae_Beitrag, txt_Bemerkung, wae_Leistung, dat_LeistungBis, lon_Progression, jn__BeitragsfreiBeiLeistung) VALUES (@ID, @idVertrag, @Versicherungsart, @VersSumme1, @VersSumme2, @VersSumme3, @Pauschal, @Deckung, @Leistungsintervall, @VSunbegrenzt, @Dynamik, @lfdNr, @Selbstbeteiligung, @Tarif, @Beitrag, @Bemerkung, @Leistung, @LeistungBis, @Progression, @BeitragsfreiBeiLeistung)"
        ' The UPDATE also rewrites ID__idVertrag and byt_lfdNr, so moving an insurance to another
        ' contract or changing its number goes through here. The key sits in the text, not in a
        ' parameter.
        If Aenderart = eAenderArt.Aendern Then sSQL = "UPDATE Versicherung SET ID__idVertrag = @idVertrag, lon_Versicherungsart = @Versicherungsart, wae_VersSumme1 = @VersSumme1, wae_VersSumme2 = @VersSumme2, wae_VersSumme3 = @VersSumme3, jn__Pauschal = @Pauschal, txt_Deckung = @Deckung, txt_Leistungsintervall = @Leistungsintervall, jn__VSunbegrenzt = @VSunbegrenzt, dbl_Dynamik = @Dynamik, byt_lfdNr = @lfdNr, txt_Selbstbeteiligung = @Selbstbeteiligung, txt_Tarif = @Tarif, wae_Beitrag = @Beitrag, txt_Bemerkung = @Bemerkung, wae_Leistung = @Leistung, dat_LeistungBis = @LeistungBis, lon_Progression = @Progression, jn__BeitragsfreiBeiLeistung = @BeitragsfreiBeiLeistung WHERE ID = {Guid {" & ID.ToString & "}}"
        ' A delete uses only the key, so no parameters are bound for it.
        If Aenderart = eAenderArt.Loeschen Then sSQL = "DELETE FROM Versicherung WHERE ID = {Guid {" & ID.ToString & "}}"

        CMD = New OleDb.OleDbCommand(sSQL, oDB.Conn)
        ' Required whenever oDB.Conn has a pending transaction, or ExecuteNonQuery throws.
        If MitTR Then CMD.Transaction = TR

        If Not Aenderart = eAenderArt.Loeschen Then
            With CMD.Parameters
                If Aenderart = eAenderArt.Neu Then
                    ' Unlike cDetailVersicherung, a preset ID is kept: an object whose _ID was
                    ' assigned before the insert is stored under that ID, and only Guid.Empty gets
                    ' a fresh one.
                    If _ID = System.Guid.Empty Then _ID = System.Guid.NewGuid()
                    .Add("@ID", OleDb.OleDbType.Guid).Value = _ID
                End If
                ' Each value passes through VorN before binding. The OleDb types follow the column
                ' prefixes: Currency for wae_, Boolean for jn__, VarChar for txt_, Double for dbl_
                ' and Date for dat_.
                .Add("@idVertrag", OleDb.OleDbType.Guid).Value = VorN(_idVertrag)
                .Add("@Versicherungsart", OleDb.OleDbType.Integer).Value = VorN(_Versicherungsart)
                .Add("@VersSumme1", OleDb.OleDbType.Currency).Value = VorN(_VersSumme1)
                .Add("@VersSumme2", OleDb.OleDbType.Currency).Value = VorN(_VersSumme2)
                .Add("@VersSumme3", OleDb.OleDbType.Currency).Value = VorN(_VersSumme3)
                .Add("@Pauschal", OleDb.OleDbType.Boolean).Value = VorN(_Pauschal)
                .Add("@Deckung", OleDb.OleDbType.VarChar).Value = VorN(_Deckung)
                .Add("@Leistungsintervall", OleDb.OleDbType.VarChar).Value = VorN(_Leistungsintervall)
                .Add("@VSunbegrenzt", OleDb.OleDbType.Boolean).Value = VorN(_VSunbegrenzt)
                .Add("@Dynamik", OleDb.OleDbType.Double).Value = VorN(_Dynamik)
                .Add("@lfdNr", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_lfdNr)
                .Add("@Selbstbeteiligung", OleDb.OleDbType.VarChar).Value = VorN(_Selbstbeteiligung)
                .Add("@Tarif", OleDb.OleDbType.VarChar).Value = VorN(_Tarif)
                .Add("@Beitrag", OleDb.OleDbType.Currency).Value = VorN(_Beitrag)
                .Add("@Bemerkung", OleDb.OleDbType.VarChar).Value = VorN(_Bemerkung)
                .Add("@Leistung", OleDb.OleDbType.Currency).Value = VorN(_Leistung)
                .Add("@LeistungBis", OleDb.OleDbType.Date).Value = VorN(_LeistungBis)
                .Add("@Progression", OleDb.OleDbType.BigInt).Value = VorN(_Progression)
                .Add("@BeitragsfreiBeiLeistung", OleDb.OleDbType.Boolean).Value = VorN(_BeitragsfreiBeiLeistung)
            End With
        End If


        ' Opened here only when no transaction was passed.
        If Not MitTR Then oDB.Conn.Open()
        Try
            ' Returns the number of affected rows; 0 means the ID in the WHERE clause matched
            ' nothing.
            Dim iret As Integer = CMD.ExecuteNonQuery
            ' A count other than 1 is shown to the user and written to the error file together
            ' with the ID. No exception follows, so the caller carries on as if the save
            ' succeeded.
            If Not iret = 1 Then
                MessageBox.Show(iret.ToString & " Datensätze geändert/aufgenommen/gelöscht in cVersicherung." & ControlChars.NewLine & "Bitte informieren Sie den Softwaresupport.", "Es ist ein Fehler aufgetreten.")
                Class_Fehler.SchreibeInFehlerdatei(iret.ToString & " Datensätze geändert/aufgenommen/gelöscht" & ControlChars.NewLine & "cVersicherung" & ControlChars.NewLine & "ID: " & _ID.ToString)
            End If
        Finally
            ' Closes only what this method opened. Exceptions from ExecuteNonQuery still propagate
            ' to the caller after this runs.
            If Not MitTR Then oDB.Conn.Close()
        End Try


    End Sub
#End Region 'DatenBank

End Class 'cVersicherung
