''' <summary>
''' Holds one row of the VermVerb table as private fields with plain get/set properties, and moves
''' that row between the fields and the database over the shared connection M_Prog.oDB.Conn. Loading
''' selects the row by _ID and copies every column, writing the same "unset" value each field starts
''' with (empty string, False, 255, the type's MinValue, Nothing, Guid.Empty) when a column is
''' DBNull. Saving builds an INSERT, UPDATE or DELETE from the requested change kind and binds the
''' fields as positional parameters. It runs the command either by opening and closing the
''' connection itself or inside a transaction the caller supplies. A new row gets its ID and
''' customer ID only during the insert, so an update or delete needs _ID set first, by a load, the
''' ID property or an earlier insert. JN_Kreditsicherheit runs a separate count against SICHERHEITEN
''' to tell whether any row there refers to this ID.
''' </summary>
Public Class cVermVerb
#Region "Eigenschaften"
    ''' <summary>
    ''' Primary key of the row. It is set by DatenLesenAusDB(ID) or the ID property, or replaced
    ''' with a fresh Guid when the record is saved as new; UPDATE and DELETE target whatever value
    ''' it holds at save time.
    ''' </summary>
    Private _ID As Guid
    Private _Bezeichnung As String = ""
    Private _VermFord As Boolean = False 'True = Vermögen, False = Verbindlichkeit
    ''' <summary>
    ''' Loaded from its own column jn__Vermoegen and saved independently of _VermFord; the shown
    ''' code keeps no rule tying the two together.
    ''' </summary>
    Private _Vermoegen As Boolean = False
    Private _Kategorie As String = ""
    Private _bKategorie As Byte = 255 'Liquidität, Immobilien, Versicherungen, ...
    Private _Art1 As String = "" 'Girokonto, Sparbuch, Wertpapier
    Private _Art2 As String = "" 'Sparbuchformen, Wertpapiere, Immobilien, ...
    Private _Art3 As String = "" 'Aktien, Anleihen, Fonds, ...
    Private _NichtMitzaehlen As Boolean = False 'Nur unter Höchstvorbehalt in Gesamtaufstellung berücksichtigen (Kreditrahmen)
    Private _Verwendung As Byte = 255 '1=Bausparvertrag
    Private _VerwendungText As String = ""
    ''' <summary>
    ''' Double.MinValue is this class's "no value" marker for Double fields: the loader assigns
    ''' exactly this value when the column is DBNull, so a freshly built object and one loaded from
    ''' an all-null row hold the same values.
    ''' </summary>
    Private _Nominalbetrag As Double = Double.MinValue
    ''' <summary>
    ''' Nothing for a Date field is the default DateTime (year 1, January 1). The loader uses the
    ''' same value for DBNull date columns, so it serves as the empty marker for dates.
    ''' </summary>
    Private _Startdatum As Date = Nothing
    Private _Startwert As Double = Double.MinValue
    Private _Wertdatum As Date = Nothing
    Private _WertAktuell As Double = Double.MinValue
    Private _Enddatum As Date = Nothing
    Private _Endwert As Double = Double.MinValue
    ''' <summary>
    ''' Whatever is set here is overwritten with M_Prog.IDKunde when the record is inserted, so the
    ''' value only persists as set on UPDATE.
    ''' </summary>
    Private _idKunde As Guid = Guid.Empty
    Private _Eigentuemer As Byte = 255 '1=kunde, 2=partner, 3=gemeinsam
    Private _Liquiditaet As Byte = 255 '1=sofort, 2=kurzfristig(bis 1 Jahr), 3=mittelfristig(1 bis 5 Jahre), 4=langfristig(5-10 Jahre), 5=sehr langfristig(10 und mehr Jahre), 6=eingeschränkt
    Private _Sicherheit As Byte = 255
    Private _Rendite As Double = Double.MinValue
    Private _RenditeAktuell As Double = Double.MinValue
    Private _Dialog As Byte = 255 '1=Girokonto, 2=Währungen, 3=Sparbücher, 4=Versicherungen,  5=Bausparen, 6=Wertpapier/Kapitalanlage, 7=Immobilien
    Private _DialogSeite As Byte = 255
    Private _KontoNr As String = ""
    ''' <summary>
    ''' Long.MinValue marks an unset value, matching what the loader writes for a DBNull lon_Art
    ''' column.
    ''' </summary>
    Private _Art As Long = Long.MinValue
    Private _Res1 As String = "" '#1: Adresse des Bausparers
    Private _idDepot As Guid = Guid.Empty
    Private _idWP As Guid = Guid.Empty
    Private _Kurs As Double = Double.MinValue
    Private _Wert1 As Double = Double.MinValue
    Private _Wert2 As Double = Double.MinValue
    Private _Anteil1 As Double = Double.MinValue
    Private _Anteil2 As Double = Double.MinValue
    Private _urlHomebanking As String = ""
    Private _WertAktuell_WHRG As Double = Double.MinValue
    Private _Whrg As Long = Long.MinValue
    Private _Anlagedauer As Byte = 255
    Private _bA1 As Byte = 255
    Private _bA2 As Byte = 255
    Private _bA3 As Byte = 255
    Private _bA4 As Byte = 255
    ''' <summary>
    ''' Integer.MinValue is the unset marker for the four iA fields; on save they are bound as
    ''' SmallInt parameters after passing through Service.VorN.
    ''' </summary>
    Private _iA1 As Integer = Integer.MinValue
    Private _iA2 As Integer = Integer.MinValue
    Private _iA3 As Integer = Integer.MinValue
    Private _iA4 As Integer = Integer.MinValue
    Private _Verw_ZielDatum As Date = Nothing
    Private _Verw_ZielBetrag As Double = Double.MinValue
    Private _Memo As String = ""
    Private _Zinssatz As Double = Double.MinValue
    Private _Rate As Double = Double.MinValue
    Private _Intervall As Byte = 255

    ''' <summary>
    ''' Changing ID between loading and saving redirects an UPDATE or DELETE to a different row,
    ''' because both embed the current ID in their WHERE clause.
    ''' </summary>
    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property
    Public Property Bezeichnung() As String
        Get
            Return _Bezeichnung
        End Get
        Set(ByVal Value As String)
            _Bezeichnung = Value
        End Set
    End Property
    Public Property VermFord() As Boolean
        Get
            Return _VermFord
        End Get
        Set(ByVal Value As Boolean)
            _VermFord = Value
        End Set
    End Property
    Public Property Vermoegen() As Boolean
        Get
            Return _Vermoegen
        End Get
        Set(ByVal Value As Boolean)
            _Vermoegen = Value
        End Set
    End Property
    Public Property Kategorie() As String
        Get
            Return _Kategorie
        End Get
        Set(ByVal Value As String)
            _Kategorie = Value
        End Set
    End Property
    Public Property bKategorie() As Byte
        Get
            Return _bKategorie
        End Get
        Set(ByVal Value As Byte)
            _bKategorie = Value
        End Set
    End Property
    Public Property Art1() As String
        Get
            Return _Art1
        End Get
        Set(ByVal Value As String)
            _Art1 = Value
        End Set
    End Property
    Public Property Art2() As String
        Get
            Return _Art2
        End Get
        Set(ByVal Value As String)
            _Art2 = Value
        End Set
    End Property
    Public Property Art3() As String
        Get
            Return _Art3
        End Get
        Set(ByVal Value As String)
            _Art3 = Value
        End Set
    End Property
    Public Property NichtMitzaehlen() As Boolean
        Get
            Return _NichtMitzaehlen
        End Get
        Set(ByVal Value As Boolean)
            _NichtMitzaehlen = Value
        End Set
    End Property
    Public Property Verwendung() As Byte
        Get
            Return _Verwendung
        End Get
        Set(ByVal Value As Byte)
            _Verwendung = Value
        End Set
    End Property
    Public Property VerwendungText() As String
        Get
            Return _VerwendungText
        End Get
        Set(ByVal Value As String)
            _VerwendungText = Value
        End Set
    End Property
    Public Property Nominalbetrag() As Double
        Get
            Return _Nominalbetrag
        End Get
        Set(ByVal Value As Double)
            _Nominalbetrag = Value
        End Set
    End Property
    Public Property Startdatum() As Date
        Get
            Return _Startdatum
        End Get
        Set(ByVal Value As Date)
            _Startdatum = Value
        End Set
    End Property
    Public Property Startwert() As Double
        Get
            Return _Startwert
        End Get
        Set(ByVal Value As Double)
            _Startwert = Value
        End Set
    End Property
    Public Property Wertdatum() As Date
        Get
            Return _Wertdatum
        End Get
        Set(ByVal Value As Date)
            _Wertdatum = Value
        End Set
    End Property
    Public Property WertAktuell() As Double
        Get
            Return _WertAktuell
        End Get
        Set(ByVal Value As Double)
            _WertAktuell = Value
        End Set
    End Property
    Public Property Enddatum() As Date
        Get
            Return _Enddatum
        End Get
        Set(ByVal Value As Date)
            _Enddatum = Value
        End Set
    End Property
    Public Property Endwert() As Double
        Get
            Return _Endwert
        End Get
        Set(ByVal Value As Double)
            _Endwert = Value
        End Set
    End Property
    ''' <summary>
    ''' Exposes _idKunde; an insert replaces it with M_Prog.IDKunde before binding, so setting it
    ''' has no effect on new records.
    ''' </summary>
    Public Property idKunde() As Guid
        Get
            Return _idKunde
        End Get
        Set(ByVal Value As Guid)
            _idKunde = Value
        End Set
    End Property
    Public Property Eigentuemer() As Byte
        Get
            Return _Eigentuemer
        End Get
        Set(ByVal Value As Byte)
            _Eigentuemer = Value
        End Set
    End Property
    Public Property Liquiditaet() As Byte
        Get
            Return _Liquiditaet
        End Get
        Set(ByVal Value As Byte)
            _Liquiditaet = Value
        End Set
    End Property
    Public Property Sicherheit() As Byte
        Get
            Return _Sicherheit
        End Get
        Set(ByVal Value As Byte)
            _Sicherheit = Value
        End Set
    End Property
    Public Property Rendite() As Double
        Get
            Return _Rendite
        End Get
        Set(ByVal Value As Double)
            _Rendite = Value
        End Set
    End Property
    Public Property RenditeAktuell() As Double
        Get
            Return _RenditeAktuell
        End Get
        Set(ByVal Value As Double)
            _RenditeAktuell = Value
        End Set
    End Property
    Public Property Dialog() As Byte
        Get
            Return _Dialog
        End Get
        Set(ByVal Value As Byte)
            _Dialog = Value
        End Set
    End Property
    Public Property DialogSeite() As Byte
        Get
            Return _DialogSeite
        End Get
        Set(ByVal Value As Byte)
            _DialogSeite = Value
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
    Public Property Art() As Long
        Get
            Return _Art
        End Get
        Set(ByVal Value As Long)
            _Art = Value
        End Set
    End Property
    Public Property Res1() As String
        Get
            Return _Res1
        End Get
        Set(ByVal Value As String)
            _Res1 = Value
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
    Public Property idWP() As Guid
        Get
            Return _idWP
        End Get
        Set(ByVal Value As Guid)
            _idWP = Value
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
    Public Property Wert1() As Double
        Get
            Return _Wert1
        End Get
        Set(ByVal Value As Double)
            _Wert1 = Value
        End Set
    End Property
    Public Property Wert2() As Double
        Get
            Return _Wert2
        End Get
        Set(ByVal Value As Double)
            _Wert2 = Value
        End Set
    End Property
    Public Property Anteil1() As Double
        Get
            Return _Anteil1
        End Get
        Set(ByVal Value As Double)
            _Anteil1 = Value
        End Set
    End Property
    Public Property Anteil2() As Double
        Get
            Return _Anteil2
        End Get
        Set(ByVal Value As Double)
            _Anteil2 = Value
        End Set
    End Property
    Public Property urlHomebanking() As String
        Get
            Return _urlHomebanking
        End Get
        Set(ByVal Value As String)
            _urlHomebanking = Value
        End Set
    End Property
    Public Property WertAktuell_WHRG() As Double
        Get
            Return _WertAktuell_WHRG
        End Get
        Set(ByVal Value As Double)
            _WertAktuell_WHRG = Value
        End Set
    End Property
    Public Property Whrg() As Long
        Get
            Return _Whrg
        End Get
        Set(ByVal Value As Long)
            _Whrg = Value
        End Set
    End Property
    Public Property Anlagedauer() As Byte
        Get
            Return _Anlagedauer
        End Get
        Set(ByVal Value As Byte)
            _Anlagedauer = Value
        End Set
    End Property
    Public Property bA1() As Byte
        Get
            Return _bA1
        End Get
        Set(ByVal Value As Byte)
            _bA1 = Value
        End Set
    End Property
    Public Property bA2() As Byte
        Get
            Return _bA2
        End Get
        Set(ByVal Value As Byte)
            _bA2 = Value
        End Set
    End Property
    Public Property bA3() As Byte
        Get
            Return _bA3
        End Get
        Set(ByVal Value As Byte)
            _bA3 = Value
        End Set
    End Property
    Public Property bA4() As Byte
        Get
            Return _bA4
        End Get
        Set(ByVal Value As Byte)
            _bA4 = Value
        End Set
    End Property
    Public Property iA1() As Integer
        Get
            Return _iA1
        End Get
        Set(ByVal Value As Integer)
            _iA1 = Value
        End Set
    End Property
    Public Property iA2() As Integer
        Get
            Return _iA2
        End Get
        Set(ByVal Value As Integer)
            _iA2 = Value
        End Set
    End Property
    Public Property iA3() As Integer
        Get
            Return _iA3
        End Get
        Set(ByVal Value As Integer)
            _iA3 = Value
        End Set
    End Property
    Public Property iA4() As Integer
        Get
            Return _iA4
        End Get
        Set(ByVal Value As Integer)
            _iA4 = Value
        End Set
    End Property
    Public Property Verw_ZielDatum() As Date
        Get
            Return _Verw_ZielDatum
        End Get
        Set(ByVal Value As Date)
            _Verw_ZielDatum = Value
        End Set
    End Property
    Public Property Verw_ZielBetrag() As Double
        Get
            Return _Verw_ZielBetrag
        End Get
        Set(ByVal Value As Double)
            _Verw_ZielBetrag = Value
        End Set
    End Property
    Public Property Memo() As String
        Get
            Return _Memo
        End Get
        Set(ByVal Value As String)
            _Memo = Value
        End Set
    End Property
    Public Property Zinssatz() As Double
        Get
            Return _Zinssatz
        End Get
        Set(ByVal Value As Double)
            _Zinssatz = Value
        End Set
    End Property
    Public Property Rate() As Double
        Get
            Return _Rate
        End Get
        Set(ByVal Value As Double)
            _Rate = Value
        End Set
    End Property
    Public Property Intervall() As Byte
        Get
            Return _Intervall
        End Get
        Set(ByVal Value As Byte)
            _Intervall = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Reloads using the _ID already held by the object; with an empty _ID nothing is read and all
    ''' fields stay as they are.
    ''' </summary>
    Overloads Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' _ID is assigned before the lookup and stays assigned even if no row with that ID exists,
    ''' leaving the other fields unchanged in that case.
    ''' </summary>
    Overloads Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' Reads one row into the fields through the shared connection, opening and closing that
    ''' connection itself, so it must not run inside a caller's open connection or transaction.
    ''' </summary>
    Private Sub DatenLesenAusDB1()

        ' An empty ID means the object has not been saved or loaded yet; returning here skips the
        ' query and leaves every field untouched.
        If _ID = Guid.Empty Then
            Exit Sub
        End If

        Dim Sql As String = "SELECT * FROM VermVerb WHERE ID = @ID"
        Dim Cmd As New OleDb.OleDbCommand(Sql, M_Prog.oDB.Conn)
        ' OleDb binds parameters by position, not by name; the single @ID placeholder receives
        ' this single parameter.
        Dim Para As New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim SqlReader As OleDb.OleDbDataReader = Nothing

        Para.Direction = ParameterDirection.Input
        Para.Value = _ID
        Cmd.Parameters.Add(Para)
        Try
            ' Open sits inside the Try, so a failure to open goes through the same error handler,
            ' and the Finally still closes the connection.
            M_Prog.oDB.Conn.Open()
            ' SingleRow tells the provider only one row is wanted; since ID is the key, at most
            ' one row is expected anyway.
            SqlReader = Cmd.ExecuteReader(CommandBehavior.SingleRow)
            ' With no matching row the fields keep their previous values and no error is raised,
            ' so the caller cannot tell a missing row from a loaded one by the return.
            If SqlReader.HasRows() Then
                SqlReader.Read()
                ' Each line follows the same pattern: look up the column ordinal, and if the value
                ' is not DBNull convert it to the field's type, else store the field's unset
                ' marker. Example: a NULL txt_Bezeichnung yields "". GetOrdinal throws if a column
                ' name is absent, which jumps to the Catch.
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("txt_Bezeichnung")) = False Then _Bezeichnung = CStr(SqlReader("txt_Bezeichnung")) Else _Bezeichnung = ""
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("jn__VermFord")) = False Then _VermFord = CBool(SqlReader("jn__VermFord")) Else _VermFord = False
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("jn__Vermoegen")) = False Then _Vermoegen = CBool(SqlReader("jn__Vermoegen")) Else _Vermoegen = False
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("txt_Kategorie")) = False Then _Kategorie = CStr(SqlReader("txt_Kategorie")) Else _Kategorie = ""
                ' CByte raises an OverflowException for a value outside 0 to 255; the Catch then
                ' stops the loading, and fields assigned on the lines above keep their new values
                ' while the rest keep their old ones.
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("byt_bKategorie")) = False Then _bKategorie = CByte(SqlReader("byt_bKategorie")) Else _bKategorie = 255
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("txt_Art1")) = False Then _Art1 = CStr(SqlReader("txt_Art1")) Else _Art1 = ""
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("txt_Art2")) = False Then _Art2 = CStr(SqlReader("txt_Art2")) Else _Art2 = ""
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("txt_Art3")) = False Then _Art3 = CStr(SqlReader("txt_Art3")) Else _Art3 = ""
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("JN__NichtMitzaehlen")) = False Then _NichtMitzaehlen = CBool(SqlReader("JN__NichtMitzaehlen")) Else _NichtMitzaehlen = False
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("byt_Verwendung")) = False Then _Verwendung = CByte(SqlReader("byt_Verwendung")) Else _Verwendung = 255
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("txt_VerwendungText")) = False Then _VerwendungText = CStr(SqlReader("txt_VerwendungText")) Else _VerwendungText = ""
                ' Columns with the wae_ prefix are read with CDbl and held as Double; DBNull gives
                ' Double.MinValue.
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("wae_Nominalbetrag")) = False Then _Nominalbetrag = CDbl(SqlReader("wae_Nominalbetrag")) Else _Nominalbetrag = Double.MinValue
                ' A NULL date becomes Nothing, the default DateTime, matching the field
                ' initializer.
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("dat_Startdatum")) = False Then _Startdatum = CDate(SqlReader("dat_Startdatum")) Else _Startdatum = Nothing
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("wae_Startwert")) = False Then _Startwert = CDbl(SqlReader("wae_Startwert")) Else _Startwert = Double.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("dat_Wertdatum")) = False Then _Wertdatum = CDate(SqlReader("dat_Wertdatum")) Else _Wertdatum = Nothing
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("wae_WertAktuell")) = False Then _WertAktuell = CDbl(SqlReader("wae_WertAktuell")) Else _WertAktuell = Double.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("dat_Enddatum")) = False Then _Enddatum = CDate(SqlReader("dat_Enddatum")) Else _Enddatum = Nothing
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("wae_Endwert")) = False Then _Endwert = CDbl(SqlReader("wae_Endwert")) Else _Endwert = Double.MinValue
                ' CType to Guid needs the column to hold a Guid value; any other type raises an
                ' exception that ends the loading in the Catch.
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("ID__idKunde")) = False Then _idKunde = CType(SqlReader("ID__idKunde"), Guid) Else _idKunde = Guid.Empty
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("byt_Eigentuemer")) = False Then _Eigentuemer = CByte(SqlReader("byt_Eigentuemer")) Else _Eigentuemer = 255
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("byt_Liquiditaet")) = False Then _Liquiditaet = CByte(SqlReader("byt_Liquiditaet")) Else _Liquiditaet = 255
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("byt_Sicherheit")) = False Then _Sicherheit = CByte(SqlReader("byt_Sicherheit")) Else _Sicherheit = 255
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("dbl_Rendite")) = False Then _Rendite = CDbl(SqlReader("dbl_Rendite")) Else _Rendite = Double.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("dbl_RenditeAktuell")) = False Then _RenditeAktuell = CDbl(SqlReader("dbl_RenditeAktuell")) Else _RenditeAktuell = Double.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("byt_Dialog")) = False Then _Dialog = CByte(SqlReader("byt_Dialog")) Else _Dialog = 255
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("byt_DialogSeite")) = False Then _DialogSeite = CByte(SqlReader("byt_DialogSeite")) Else _DialogSeite = 255
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("txt_KontoNr")) = False Then _KontoNr = CStr(SqlReader("txt_KontoNr")) Else _KontoNr = ""
                ' Read with CLng into a Long; NULL gives Long.MinValue, the same marker the field
                ' starts with.
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("lon_Art")) = False Then _Art = CLng(SqlReader("lon_Art")) Else _Art = Long.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("txt_Res1")) = False Then _Res1 = CStr(SqlReader("txt_Res1")) Else _Res1 = ""
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("ID__idDepot")) = False Then _idDepot = CType(SqlReader("ID__idDepot"), Guid) Else _idDepot = Guid.Empty
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("ID__idWP")) = False Then _idWP = CType(SqlReader("ID__idWP"), Guid) Else _idWP = Guid.Empty
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("dbl_Kurs")) = False Then _Kurs = CDbl(SqlReader("dbl_Kurs")) Else _Kurs = Double.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("wae_Wert1")) = False Then _Wert1 = CDbl(SqlReader("wae_Wert1")) Else _Wert1 = Double.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("wae_Wert2")) = False Then _Wert2 = CDbl(SqlReader("wae_Wert2")) Else _Wert2 = Double.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("dbl_Anteil1")) = False Then _Anteil1 = CDbl(SqlReader("dbl_Anteil1")) Else _Anteil1 = Double.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("dbl_Anteil2")) = False Then _Anteil2 = CDbl(SqlReader("dbl_Anteil2")) Else _Anteil2 = Double.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("txt_urlHomebanking")) = False Then _urlHomebanking = CStr(SqlReader("txt_urlHomebanking")) Else _urlHomebanking = ""
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("wae_WertAktuell_WHRG")) = False Then _WertAktuell_WHRG = CDbl(SqlReader("wae_WertAktuell_WHRG")) Else _WertAktuell_WHRG = Double.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("lon_Whrg")) = False Then _Whrg = CLng(SqlReader("lon_Whrg")) Else _Whrg = Long.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("byt_Anlagedauer")) = False Then _Anlagedauer = CByte(SqlReader("byt_Anlagedauer")) Else _Anlagedauer = 255
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("byt_bA1")) = False Then _bA1 = CByte(SqlReader("byt_bA1")) Else _bA1 = 255
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("byt_bA2")) = False Then _bA2 = CByte(SqlReader("byt_bA2")) Else _bA2 = 255
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("byt_bA3")) = False Then _bA3 = CByte(SqlReader("byt_bA3")) Else _bA3 = 255
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("byt_bA4")) = False Then _bA4 = CByte(SqlReader("byt_bA4")) Else _bA4 = 255
                ' CInt raises an OverflowException for values outside the Integer range, handled
                ' like the other conversion failures.
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("int_iA1")) = False Then _iA1 = CInt(SqlReader("int_iA1")) Else _iA1 = Integer.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("int_iA2")) = False Then _iA2 = CInt(SqlReader("int_iA2")) Else _iA2 = Integer.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("int_iA3")) = False Then _iA3 = CInt(SqlReader("int_iA3")) Else _iA3 = Integer.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("int_iA4")) = False Then _iA4 = CInt(SqlReader("int_iA4")) Else _iA4 = Integer.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("dat_Verw_ZielDatum")) = False Then _Verw_ZielDatum = CDate(SqlReader("dat_Verw_ZielDatum")) Else _Verw_ZielDatum = Nothing
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("wae_Verw_ZielBetrag")) = False Then _Verw_ZielBetrag = CDbl(SqlReader("wae_Verw_ZielBetrag")) Else _Verw_ZielBetrag = Double.MinValue
                ' Memo column read like the text columns; NULL becomes an empty string.
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("mem_Memo")) = False Then _Memo = CStr(SqlReader("mem_Memo")) Else _Memo = ""
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("dbl_Zinssatz")) = False Then _Zinssatz = CDbl(SqlReader("dbl_Zinssatz")) Else _Zinssatz = Double.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("wae_Rate")) = False Then _Rate = CDbl(SqlReader("wae_Rate")) Else _Rate = Double.MinValue
                If SqlReader.IsDBNull(SqlReader.GetOrdinal("byt_Intervall")) = False Then _Intervall = CByte(SqlReader("byt_Intervall")) Else _Intervall = 255
            End If
        Catch ex As Exception
            ' The exception is passed to Class_Fehler.Fehler with the method name and is not
            ' rethrown here, so the caller continues with whatever fields were filled before the
            ' failure.
            Class_Fehler.Fehler(ex, "cVermVerb > DatenLesenAusDB1")
        Finally
            ' Runs after both success and failure, so the shared connection is closed whenever
            ' this method returns.
            M_Prog.oDB.Conn.Close()
            If SqlReader IsNot Nothing Then SqlReader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Saves inside the caller's transaction: the caller must already have opened M_Prog.oDB.Conn
    ''' and begun TR on it, and remains responsible for commit, rollback and closing.
    ''' </summary>
    Friend Overloads Sub DatenSpeichernInDB(ByVal Aenderart As M_Prog.eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub

    ''' <summary>
    ''' Saves on its own: the connection is opened just for this one command and closed again
    ''' afterwards.
    ''' </summary>
    Friend Overloads Sub DatenSpeichernInDB(ByVal Aenderart As M_Prog.eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    ''' <summary>
    ''' Builds the SQL for the requested change kind, binds the fields when inserting or updating,
    ''' runs the command and checks that exactly one row was affected. MitTR decides both whether TR
    ''' is attached and whether this method opens and closes the connection.
    ''' </summary>
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As M_Prog.eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        ' CInt of a Boolean gives -1 for True and 0 for False. Example: Aendern with an empty _ID
        ' gives CInt(True) = -1, which If treats as true, so the ArgumentException is thrown
        ' before any SQL is built; Neu with an empty _ID gives 0 and continues.
        Dim Fehler1 As Integer = CInt(Aenderart <> M_Prog.eAenderArt.Neu AndAlso _ID = Guid.Empty)
        If Fehler1 Then Throw New ArgumentException("cVermVerb > _DatenSpeichernInDB1 > ID=empty")
        Dim Cmd As OleDb.OleDbCommand

        Dim anz As Integer
        Dim Sql As String = " "
        ' Only a new record is stamped with the current customer from M_Prog.IDKunde, overriding
        ' any value set earlier.
        If Aenderart = M_Prog.eAenderArt.Neu Then
            idKunde = M_Prog.IDKunde
            ' The column list and the VALUES list are in the same order, and because OleDb binds
            ' by position the Add calls below must follow exactly this order, starting with @ID.
            Sql = "INSERT INTO VermVerb (ID, txt_Bezeichnung, jn__VermFord, jn__Vermoegen, txt_Kategorie, byt_bKategorie, txt_Art1, txt_Art2, txt_Art3, JN__NichtMitzaehlen, byt_Verwendung, txt_VerwendungText, wae_Nominalbetrag, dat_Startdatum, wae_Startwert, dat_Wertdatum, wae_WertAktuell, dat_Enddatum, wae_Endwert, ID__idKunde, byt_Eigentuemer, byt_Liquiditaet, byt_Sicherheit, dbl_Rendite, dbl_RenditeAktuell, byt_Dialog, byt_DialogSeite, txt_KontoNr, lon_Art, txt_Res1, ID__idDepot, ID__idWP, dbl_Kurs, wae_Wert1, wae_Wert2, dbl_Anteil1, dbl_Anteil2, txt_urlHomebanking, wae_WertAktuell_WHRG, lon_Whrg, byt_Anlagedauer, byt_bA1, byt_bA2, byt_bA3, byt_bA4, int_iA1, int_iA2, int_iA3, int_iA4, dat_Verw_ZielDatum, wae_Verw_ZielBetrag, mem_Memo, dbl_Zinssatz, wae_Rate, byt_Intervall) VALUES (@ID, @Bezeichnung, @VermFord, @Vermoegen, @Kategorie, @bKategorie, @Art1, @Art2, @Art3, @NichtMitzaehlen, @Verwendung, @VerwendungText, @Nominalbetrag, @Startdatum, @Startwert, @Wertdatum, @WertAktuell, @Enddatum, @Endwert, @idKunde, @Eigentuemer, @Liquiditaet, @Sicherheit, @Rendite, @RenditeAktuell, @Dialog, @DialogSeite, @KontoNr, @Art, @Res1, @idDepot, @idWP, @Kurs, @Wert1, @Wert2, @Anteil1, @Anteil2, @urlHomebanking, @WertAktuell_WHRG, @Whrg, @Anlagedauer, @bA1, @bA2, @bA3, @bA4, @iA1, @iA2, @iA3, @iA4, @Verw_ZielDatum, @Verw_ZielBetrag, @Memo, @Zinssatz, @Rate, @Intervall)"
        End If
        If Aenderart = M_Prog.eAenderArt.Aendern Then
            ' The UPDATE has no @ID placeholder; the row is chosen by the ID embedded as a {Guid
            ' {...}} literal in the WHERE clause, so the first bound parameter here is
            ' @Bezeichnung.
            Sql = "UPDATE VermVerb SET txt_Bezeichnung = @Bezeichnung, jn__VermFord = @VermFord, jn__Vermoegen = @Vermoegen, txt_Kategorie = @Kategorie, byt_bKategorie = @bKategorie, txt_Art1 = @Art1, txt_Art2 = @Art2, txt_Art3 = @Art3, JN__NichtMitzaehlen = @NichtMitzaehlen, byt_Verwendung = @Verwendung, txt_VerwendungText = @VerwendungText, wae_Nominalbetrag = @Nominalbetrag, dat_Startdatum = @Startdatum, wae_Startwert = @Startwert, dat_Wertdatum = @Wertdatum, wae_WertAktuell = @WertAktuell, dat_Enddatum = @Enddatum, wae_Endwert = @Endwert, ID__idKunde = @idKunde, byt_Eigentuemer = @Eigentuemer, byt_Liquiditaet = @Liquiditaet, byt_Sicherheit = @Sicherheit, dbl_Rendite = @Rendite, dbl_RenditeAktuell = @RenditeAktuell, byt_Dialog = @Dialog, byt_DialogSeite = @DialogSeite, txt_KontoNr = @KontoNr, lon_Art = @Art, txt_Res1 = @Res1, ID__idDepot = @idDepot, ID__idWP = @idWP, dbl_Kurs = @Kurs, wae_Wert1 = @Wert1, wae_Wert2 = @Wert2, dbl_Anteil1 = @Anteil1, dbl_Anteil2 = @Anteil2, txt_urlHomebanking = @urlHomebanking, wae_WertAktuell_WHRG = @WertAktuell_WHRG, lon_Whrg = @Whrg, byt_Anlagedauer = @Anlagedauer, byt_bA1 = @bA1, byt_bA2 = @bA2, byt_bA3 = @bA3, byt_bA4 = @bA4, int_iA1 = @iA1, int_iA2 = @iA2, int_iA3 = @iA3, int_iA4 = @iA4, dat_Verw_ZielDatum = @Verw_ZielDatum, wae_Verw_ZielBetrag = @Verw_ZielBetrag, mem_Memo = @Memo, dbl_Zinssatz = @Zinssatz, wae_Rate = @Rate, byt_Intervall = @Intervall WHERE ID = {Guid {" & ID.ToString & "}}"
        End If
        ' DELETE uses the same embedded ID literal and needs no parameters, which is why the
        ' binding block below is skipped for it.
        If Aenderart = M_Prog.eAenderArt.Loeschen Then Sql = "DELETE FROM VermVerb WHERE ID = {Guid {" & ID.ToString & "}}"
        Cmd = New OleDb.OleDbCommand(Sql, M_Prog.oDB.Conn)
        ' With a transaction the command must be enlisted in it, since OleDb rejects a command run
        ' on a connection that has a pending transaction unless the command carries that
        ' transaction.
        If MitTR Then Cmd.Transaction = TR

        ' Parameters are added only for INSERT and UPDATE; the shared Add sequence below works for
        ' both because the only difference, @ID, comes first and is added for Neu alone.
        If Aenderart <> M_Prog.eAenderArt.Loeschen Then
            With Cmd.Parameters
                If Aenderart = M_Prog.eAenderArt.Neu Then
                    ' The new Guid is generated here, after the SQL text is built, and stored in
                    ' the object before the command runs; if the execution then fails, the object
                    ' still holds the new ID although no row was written.
                    ID = Guid.NewGuid
                    .Add("@ID", OleDb.OleDbType.Guid).Value = ID
                End If
                ' From here on each Add must stay in the placeholder order of both statements; the
                ' names are only labels. Every field, including its unset marker such as 255,
                ' MinValue or an empty string, is handed to Service.VorN, and that call's result
                ' becomes the stored value.
                .Add("@Bezeichnung", OleDb.OleDbType.VarChar).Value = Service.VorN(_Bezeichnung)
                .Add("@VermFord", OleDb.OleDbType.Boolean).Value = Service.VorN(_VermFord)
                .Add("@Vermoegen", OleDb.OleDbType.Boolean).Value = Service.VorN(_Vermoegen)
                .Add("@Kategorie", OleDb.OleDbType.VarChar).Value = Service.VorN(_Kategorie)
                .Add("@bKategorie", OleDb.OleDbType.UnsignedTinyInt).Value = Service.VorN(_bKategorie)
                .Add("@Art1", OleDb.OleDbType.VarChar).Value = Service.VorN(_Art1)
                .Add("@Art2", OleDb.OleDbType.VarChar).Value = Service.VorN(_Art2)
                .Add("@Art3", OleDb.OleDbType.VarChar).Value = Service.VorN(_Art3)
                .Add("@NichtMitzaehlen", OleDb.OleDbType.Boolean).Value = Service.VorN(_NichtMitzaehlen)
                .Add("@Verwendung", OleDb.OleDbType.UnsignedTinyInt).Value = Service.VorN(_Verwendung)
                .Add("@VerwendungText", OleDb.OleDbType.VarChar).Value = Service.VorN(_VerwendungText)
                ' Amount fields held as Double are bound as Currency.
                .Add("@Nominalbetrag", OleDb.OleDbType.Currency).Value = Service.VorN(_Nominalbetrag)
                .Add("@Startdatum", OleDb.OleDbType.Date).Value = Service.VorN(_Startdatum)
                .Add("@Startwert", OleDb.OleDbType.Currency).Value = Service.VorN(_Startwert)
                .Add("@Wertdatum", OleDb.OleDbType.Date).Value = Service.VorN(_Wertdatum)
                .Add("@WertAktuell", OleDb.OleDbType.Currency).Value = Service.VorN(_WertAktuell)
                .Add("@Enddatum", OleDb.OleDbType.Date).Value = Service.VorN(_Enddatum)
                .Add("@Endwert", OleDb.OleDbType.Currency).Value = Service.VorN(_Endwert)
                .Add("@idKunde", OleDb.OleDbType.Guid).Value = Service.VorN(_idKunde)
                .Add("@Eigentuemer", OleDb.OleDbType.UnsignedTinyInt).Value = Service.VorN(_Eigentuemer)
                .Add("@Liquiditaet", OleDb.OleDbType.UnsignedTinyInt).Value = Service.VorN(_Liquiditaet)
                .Add("@Sicherheit", OleDb.OleDbType.UnsignedTinyInt).Value = Service.VorN(_Sicherheit)
                .Add("@Rendite", OleDb.OleDbType.Double).Value = Service.VorN(_Rendite)
                .Add("@RenditeAktuell", OleDb.OleDbType.Double).Value = Service.VorN(_RenditeAktuell)
                .Add("@Dialog", OleDb.OleDbType.UnsignedTinyInt).Value = Service.VorN(_Dialog)
                .Add("@DialogSeite", OleDb.OleDbType.UnsignedTinyInt).Value = Service.VorN(_DialogSeite)
                .Add("@KontoNr", OleDb.OleDbType.VarChar).Value = Service.VorN(_KontoNr)
                .Add("@Art", OleDb.OleDbType.Integer).Value = Service.VorN(_Art)
                .Add("@Res1", OleDb.OleDbType.VarChar).Value = Service.VorN(_Res1)
                .Add("@idDepot", OleDb.OleDbType.Guid).Value = Service.VorN(_idDepot)
                .Add("@idWP", OleDb.OleDbType.Guid).Value = Service.VorN(_idWP)
                .Add("@Kurs", OleDb.OleDbType.Double).Value = Service.VorN(_Kurs)
                .Add("@Wert1", OleDb.OleDbType.Currency).Value = Service.VorN(_Wert1)
                .Add("@Wert2", OleDb.OleDbType.Currency).Value = Service.VorN(_Wert2)
                .Add("@Anteil1", OleDb.OleDbType.Double).Value = Service.VorN(_Anteil1)
                .Add("@Anteil2", OleDb.OleDbType.Double).Value = Service.VorN(_Anteil2)
                .Add("@urlHomebanking", OleDb.OleDbType.VarChar).Value = Service.VorN(_urlHomebanking)
                .Add("@WertAktuell_WHRG", OleDb.OleDbType.Currency).Value = Service.VorN(_WertAktuell_WHRG)
                .Add("@Whrg", OleDb.OleDbType.Integer).Value = Service.VorN(_Whrg)
                .Add("@Anlagedauer", OleDb.OleDbType.UnsignedTinyInt).Value = Service.VorN(_Anlagedauer)
                ' The four bA fields are bound as TinyInt, unlike the other Byte fields, which use
                ' UnsignedTinyInt.
                .Add("@bA1", OleDb.OleDbType.TinyInt).Value = Service.VorN(_bA1)
                .Add("@bA2", OleDb.OleDbType.TinyInt).Value = Service.VorN(_bA2)
                .Add("@bA3", OleDb.OleDbType.TinyInt).Value = Service.VorN(_bA3)
                .Add("@bA4", OleDb.OleDbType.TinyInt).Value = Service.VorN(_bA4)
                ' The iA fields are Integer in the class but bound as SmallInt.
                .Add("@iA1", OleDb.OleDbType.SmallInt).Value = Service.VorN(_iA1)
                .Add("@iA2", OleDb.OleDbType.SmallInt).Value = Service.VorN(_iA2)
                .Add("@iA3", OleDb.OleDbType.SmallInt).Value = Service.VorN(_iA3)
                .Add("@iA4", OleDb.OleDbType.SmallInt).Value = Service.VorN(_iA4)
                .Add("@Verw_ZielDatum", OleDb.OleDbType.Date).Value = Service.VorN(_Verw_ZielDatum)
                .Add("@Verw_ZielBetrag", OleDb.OleDbType.Currency).Value = Service.VorN(_Verw_ZielBetrag)
                .Add("@Memo", OleDb.OleDbType.VarChar).Value = Service.VorN(_Memo)
                .Add("@Zinssatz", OleDb.OleDbType.Double).Value = Service.VorN(_Zinssatz)
                .Add("@Rate", OleDb.OleDbType.Currency).Value = Service.VorN(_Rate)
                .Add("@Intervall", OleDb.OleDbType.TinyInt).Value = Service.VorN(_Intervall)
            End With
        End If
        ' Without a transaction this method opens the connection itself; with one it relies on the
        ' caller having opened it.
        If MitTR = False Then M_Prog.oDB.Conn.Open()
        Try
            ' ExecuteNonQuery returns the number of rows inserted, updated or deleted; there is no
            ' Catch, so a database error goes to the caller after the Finally has run.
            anz = Cmd.ExecuteNonQuery
        Finally
            ' Only the connection this method opened is closed here; a transaction's connection is
            ' left open for the caller.
            If MitTR = False Then M_Prog.oDB.Conn.Close()
        End Try
        ' Exactly one affected row is expected for every change kind. Example: deleting an ID that
        ' no longer exists gives anz = 0, which shows the message box and writes the error file
        ' but raises no exception, so the caller carries on.
        If anz <> 1 Then
            MessageBox.Show(anz.ToString & " Datensätze geändert/aufgenommen/gelöscht in cVermVerb." & Chr(13) & Chr(10) & "Bitte informieren Sie den Softwaresupport.", "Es ist ein Fehler aufgetreten.")
            ' The log entry includes _ID, which for an insert is already the newly generated Guid.
            Class_Fehler.SchreibeInFehlerdatei(anz.ToString & " Datensätze geändert/aufgenommen/gelöscht" & Chr(13) & Chr(10) & "cVermVerb" & Chr(13) & Chr(10) & "ID: " & _ID.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Reports whether any row in SICHERHEITEN refers to this object through ID__Vermoegen. The
    ''' query runs on every read of the property, so each access costs a database round trip.
    ''' </summary>
    Public ReadOnly Property JN_Kreditsicherheit() As Boolean
        Get
            Dim nn As Object
            ' The current _ID is embedded as a {Guid {...}} literal, the same form the UPDATE and
            ' DELETE statements use.
            Dim Sql As String = "SELECT count(*) FROM SICHERHEITEN Where ID__Vermoegen = {Guid {" & _ID.ToString & "}}"
            nn = Class_DBCmd.DB_Scalar(Sql, M_Prog.oDB.Conn)
            ' A Nothing result from Class_DBCmd.DB_Scalar counts as "no security".
            If nn Is Nothing Then Return False
            If IsNumeric(nn) Then
                ' Any count above zero returns True; a count of 0, or a result that IsNumeric
                ' rejects, returns False.
                If CInt(nn) > 0 Then Return True Else Return False
            Else
                Return False
            End If
        End Get
    End Property

End Class
