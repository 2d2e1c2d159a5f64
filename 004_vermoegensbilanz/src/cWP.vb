''' <summary>
''' Holds one row of the WP table in typed private fields and moves it between memory and the
''' database through the shared connection oDB.Conn. Each field starts at a sentinel for its type,
''' and loading writes that same sentinel back whenever a column is NULL, so an unloaded object and
''' a NULL column look alike. DatenLesenAusDB binds or uses _ID and fills every field from the
''' single matching row. DatenSpeichernInDB inserts, updates or deletes that row according to
''' eAenderArt, either inside a caller's transaction or opening and closing the connection itself.
''' The properties only store and return values, with no checks.
''' </summary>
Public Class cWP

    ''' <summary>
    ''' Key of the WP row. Guid.Empty means no row is bound: loading then returns at once, and a
    ''' change or delete throws. An insert replaces this value with a fresh Guid.
    ''' </summary>
    Private _ID As System.Guid
    Private _ISIN As String = ""
    Private _KennNr As String = ""
    Private _Bezeichnung As String = ""
    ''' <summary>
    ''' Int64 fields use Int64.MinValue as "no value". Loading writes that sentinel back whenever
    ''' the matching lon_ column is NULL, so an untouched field and a NULL column cannot be told
    ''' apart.
    ''' </summary>
    Private _Branche As Int64 = Int64.MinValue
    Private _Region As Int64 = Int64.MinValue
    Private _Boerse As Int64 = Int64.MinValue
    Private _BoersenKZ1 As String = ""
    Private _BoersenKZ2 As String = ""
    ''' <summary>
    ''' Byte fields use Byte.MaxValue (255) as "no value". For the rating this lies outside the 0 to
    ''' 6 classes the property summary names, so it cannot collide with a real class.
    ''' </summary>
    Private _Rating As Byte = Byte.MaxValue
    Private _Risiko As Int64 = Int64.MinValue
    Private _WPArt1 As Int64 = Int64.MinValue
    Private _WPArt2 As Int64 = Int64.MinValue
    Private _WPArt As String = ""
    Private _WPKZ2 As String = ""
    Private _WPKZ3 As String = ""
    Private _WPKZ1 As String = ""
    Private _Notizen As String = ""
    ''' <summary>
    ''' Date fields use Date.MinValue as "no value", which matches what loading assigns for a NULL
    ''' dat_ column.
    ''' </summary>
    Private _Kursdatum As Date = Date.MinValue
    ''' <summary>
    ''' Double fields, for both wae_ and dbl_ columns, use Double.MinValue as "no value", so a
    ''' genuine 0 stays distinct from an unset amount or rate.
    ''' </summary>
    Private _Ertrag As Double = Double.MinValue
    Private _Ertragsdatum As Date = Date.MinValue
    Private _wahrung As Int64 = Int64.MinValue
    Private _waehrungskuerzel As String = ""
    Private _waehrungskurs As Double = Double.MinValue
    Private _aktKurs As Double = Double.MinValue
    Private _Quellensteuersatz As Double = Double.MinValue
    Private _SteuerpflichtigerAnteil As Double = Double.MinValue
    Private _KursProXNW As Int64 = Int64.MinValue
    Private _ArtKursAktu As Byte = Byte.MaxValue
    Private _KursAktu1 As String = ""
    Private _KursAktu2 As String = ""
    Private _UrlWPInfo As String = ""
    Private _Zinssatz1 As Double = Double.MinValue
    Private _Zinssatz2 As Double = Double.MinValue
    Private _Zinssatz3 As Double = Double.MinValue
    Private _Zinssatz4 As Double = Double.MinValue
    Private _Zinssatz5 As Double = Double.MinValue
    Private _Zinssatz6 As Double = Double.MinValue
    Private _Zinssatz7 As Double = Double.MinValue
    Private _ZinslaufAb As Date = Date.MinValue
    Private _ErsterZinsTermin As Date = Date.MinValue
    Private _faellig As Date = Date.MinValue
    ''' <summary>
    ''' A value of 255 here means the interval is unset, as with the other Byte fields.
    ''' </summary>
    Private _Zinsintervall As Byte = Byte.MaxValue
    Private _Rueckkaufswert As Double = Double.MinValue
    ''' <summary>
    ''' Boolean fields have no sentinel. False is both the default and what loading assigns for a
    ''' NULL jn__ column, so NULL and False read the same.
    ''' </summary>
    Private _JN1 As Boolean = False
    Private _bA1 As Byte = Byte.MaxValue
    Private _bA2 As Byte = Byte.MaxValue
    Private _bA3 As Byte = Byte.MaxValue
    Private _bA4 As Byte = Byte.MaxValue
    ''' <summary>
    ''' Int32 fields use Int32.MinValue as "no value", and loading assigns it again when an int_
    ''' column is NULL.
    ''' </summary>
    Private _iA1 As Int32 = Int32.MinValue
    Private _iA2 As Int32 = Int32.MinValue
    Private _iA3 As Int32 = Int32.MinValue
    Private _iA4 As Int32 = Int32.MinValue
    Private _jnThesaurierend As Boolean = False

    ''' <summary>
    ''' Setting ID and then calling the parameterless DatenLesenAusDB loads that row. An insert
    ''' through _DatenSpeichernInDB1 overwrites this value with a new Guid.
    ''' </summary>
    Public Property ID() As System.Guid
        Get
            Return _ID
        End Get
        Set(ByVal value As System.Guid)
            _ID = value
        End Set
    End Property

    ''' <summary>
    ''' Read from txt_ISIN. A NULL in the table comes back as an empty string, the same as the
    ''' field's initial value.
    ''' </summary>
    Public Property ISIN() As String
        Get
            Return _ISIN
        End Get
        Set(ByVal value As String)
            _ISIN = value
        End Set
    End Property

    ''' <summary>
    ''' Kennnummer des Wertpapiers (siehe Vorlage CASH.MSI Seite 5)
    ''' </summary>
    Public Property KennNr() As String
        Get
            Return _KennNr
        End Get
        Set(ByVal value As String)
            _KennNr = value
        End Set
    End Property

    ''' <summary>
    ''' Bezeichnung des Wertpapiers
    ''' </summary>
    Public Property Bezeichnung() As String
        Get
            Return _Bezeichnung
        End Get
        Set(ByVal value As String)
            _Bezeichnung = value
        End Set
    End Property

    ''' <summary>
    ''' Branche der Aktie; v. lon_Listenelement
    ''' </summary>
    Public Property Branche() As Int64
        Get
            Return _Branche
        End Get
        Set(ByVal value As Int64)
            _Branche = value
        End Set
    End Property

    ''' <summary>
    ''' Region der Aktie; v. lon_Listenelement
    ''' </summary>
    Public Property Region() As Int64
        Get
            Return _Region
        End Get
        Set(ByVal value As Int64)
            _Region = value
        End Set
    End Property

    ''' <summary>
    ''' Börse der Aktie; v. lon_Listenelement
    ''' </summary>
    Public Property Boerse() As Int64
        Get
            Return _Boerse
        End Get
        Set(ByVal value As Int64)
            _Boerse = value
        End Set
    End Property

    ''' <summary>
    ''' nicht bei Wertpapieren! Nur bei Konten. (txt_BoersenKZ1)
    ''' </summary>
    Public Property BoersenKZ1() As String
        Get
            Return _BoersenKZ1
        End Get
        Set(ByVal value As String)
            _BoersenKZ1 = value
        End Set
    End Property

    ''' <summary>
    ''' nicht bei Wertpapieren! Nur bei Konten. (txt_BoersenKZ2)
    ''' </summary>
    Public Property BoersenKZ2() As String
        Get
            Return _BoersenKZ2
        End Get
        Set(ByVal value As String)
            _BoersenKZ2 = value
        End Set
    End Property

    ''' <summary>
    ''' Ratingklasse (0=schlechteste; 6=Beste; byt_Rating)
    ''' </summary>
    Public Property Rating() As Byte
        Get
            Return _Rating
        End Get
        Set(ByVal value As Byte)
            _Rating = value
        End Set
    End Property

    ''' <summary>
    ''' Risikostufe bei Anlagefonds (1...7; lon_Risiko)
    ''' </summary>
    Public Property Risiko() As Int64
        Get
            Return _Risiko
        End Get
        Set(ByVal value As Int64)
            _Risiko = value
        End Set
    End Property

    ''' <summary>
    ''' WPArt1 (1=Aktien; 2=Renten; 3=Optionsscheine; mem__arten)
    ''' </summary>
    Public Property WPArt1() As Int64
        Get
            Return _WPArt1
        End Get
        Set(ByVal value As Int64)
            _WPArt1 = value
        End Set
    End Property

    ''' <summary>
    ''' WPArt2 (z.B. bei Aktien: 1=Stammaktien, 2=Vorzugsaktien, ...)
    ''' </summary>
    Public Property WPArt2() As Int64
        Get
            Return _WPArt2
        End Get
        Set(ByVal value As Int64)
            _WPArt2 = value
        End Set
    End Property

    ''' <summary>
    ''' WPArt2 der Aktie; v. lon_Listenelement; mem__aktenartdaten
    ''' </summary>
    Public Property WPArt() As String
        Get
            Return _WPArt
        End Get
        Set(ByVal value As String)
            _WPArt = value
        End Set
    End Property

    ''' <summary>
    ''' Bei Aktien: Bonusanteile; mem__aktiendaten
    ''' </summary>
    Public Property WPKZ2() As String
        Get
            Return _WPKZ2
        End Get
        Set(ByVal value As String)
            _WPKZ2 = value
        End Set
    End Property

    ''' <summary>
    ''' Bei Aktien: In diesem Jahr abgehaltene Hauptversammlung; mem__aktiendaten
    ''' </summary>
    Public Property WPKZ3() As String
        Get
            Return _WPKZ3
        End Get
        Set(ByVal value As String)
            _WPKZ3 = value
        End Set
    End Property

    ''' <summary>
    ''' Bei SICAV: Anderer Fondsmanager; mem__investmentfond
    ''' </summary>
    Public Property WPKZ1() As String
        Get
            Return _WPKZ1
        End Get
        Set(ByVal value As String)
            _WPKZ1 = value
        End Set
    End Property

    ''' <summary>
    ''' Notizen; mem_Notizen
    ''' </summary>
    Public Property Notizen() As String
        Get
            Return _Notizen
        End Get
        Set(ByVal value As String)
            _Notizen = value
        End Set
    End Property

    ''' <summary>
    ''' Kursdatum; dat_Kursdatum
    ''' </summary>
    Public Property Kursdatum() As Date
        Get
            Return _Kursdatum
        End Get
        Set(ByVal value As Date)
            _Kursdatum = value
        End Set
    End Property

    ''' <summary>
    ''' Ertrag je Stück der Aktie; wae_Ertrag
    ''' </summary>
    Public Property Ertrag() As Double
        Get
            Return _Ertrag
        End Get
        Set(ByVal value As Double)
            _Ertrag = value
        End Set
    End Property

    ''' <summary>
    ''' Ertragsdatum; dat_Ertragsdatum
    ''' </summary>
    Public Property Ertragsdatum() As Date
        Get
            Return _Ertragsdatum
        End Get
        Set(ByVal value As Date)
            _Ertragsdatum = value
        End Set
    End Property

    ''' <summary>
    ''' Id zum Wechselkurs der Währung der Wertpapier; dbl_waehrungskurs; 1= EUR; 2= CHF; lon_wahrung
    ''' </summary>
    Public Property wahrung() As Int64
        Get
            Return _wahrung
        End Get
        Set(ByVal value As Int64)
            _wahrung = value
        End Set
    End Property

    ''' <summary>
    ''' Währungskürzel der Währung v. wahrung; txt_waehrungskuerzel
    ''' </summary>
    Public Property waehrungskuerzel() As String
        Get
            Return _waehrungskuerzel
        End Get
        Set(ByVal value As String)
            _waehrungskuerzel = value
        End Set
    End Property

    ''' <summary>
    ''' Wechselkurs zur Währung; dbl_waehrungskurs
    ''' </summary>
    Public Property waehrungskurs() As Double
        Get
            Return _waehrungskurs
        End Get
        Set(ByVal value As Double)
            _waehrungskurs = value
        End Set
    End Property

    ''' <summary>
    ''' Current price, read from dbl_aktKurs. It is Double.MinValue when the column is NULL or
    ''' nothing was loaded.
    ''' </summary>
    Public Property aktKurs() As Double
        Get
            Return _aktKurs
        End Get
        Set(ByVal value As Double)
            _aktKurs = value
        End Set
    End Property

    ''' <summary>
    ''' Read from dbl_Quellensteuersatz and written back as an OleDb Double, unlike the wae_
    ''' amounts, which are bound as Currency.
    ''' </summary>
    Public Property Quellensteuersatz() As Double
        Get
            Return _Quellensteuersatz
        End Get
        Set(ByVal value As Double)
            _Quellensteuersatz = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by the wae_SteuerpflichtigerAnteil column. It is read with CDbl but written as OleDb
    ''' Currency, so on save it is bound as a fixed-point amount with four decimal places rather
    ''' than as a Double.
    ''' </summary>
    Public Property SteuerpflichtigerAnteil() As Double
        Get
            Return _SteuerpflichtigerAnteil
        End Get
        Set(ByVal value As Double)
            _SteuerpflichtigerAnteil = value
        End Set
    End Property

    ''' <summary>
    ''' Kurs in Notierungseinheiten; lon_KursProXNW
    ''' </summary>
    Public Property KursProXNW() As Int64
        Get
            Return _KursProXNW
        End Get
        Set(ByVal value As Int64)
            _KursProXNW = value
        End Set
    End Property

    ''' <summary>
    ''' Art der Kursaktualisierung von Online; byt_ArtKursAktu
    ''' </summary>
    Public Property ArtKursAktu() As Byte
        Get
            Return _ArtKursAktu
        End Get
        Set(ByVal value As Byte)
            _ArtKursAktu = value
        End Set
    End Property

    ''' <summary>
    ''' Datensatz von Abfrage Kurs; txt_KursAktu1
    ''' </summary>
    Public Property KursAktu1() As String
        Get
            Return _KursAktu1
        End Get
        Set(ByVal value As String)
            _KursAktu1 = value
        End Set
    End Property

    ''' <summary>
    ''' Datensatz von Abfrage Name; txt_KursAktu2
    ''' </summary>
    Public Property KursAktu2() As String
        Get
            Return _KursAktu2
        End Get
        Set(ByVal value As String)
            _KursAktu2 = value
        End Set
    End Property

    ''' <summary>
    ''' Url für Info zum Wertpapier; txt_UrlWPInfo
    ''' </summary>
    Public Property UrlWPInfo() As String
        Get
            Return _UrlWPInfo
        End Get
        Set(ByVal value As String)
            _UrlWPInfo = value
        End Set
    End Property

    ''' <summary>
    ''' (Nominal)Zinssatz 1; dbl_Zinssatz1
    ''' </summary>
    Public Property Zinssatz1() As Double
        Get
            Return _Zinssatz1
        End Get
        Set(ByVal value As Double)
            _Zinssatz1 = value
        End Set
    End Property

    ''' <summary>
    ''' (Nominal)Zinssatz 2; dbl_Zinssatz2
    ''' </summary>
    Public Property Zinssatz2() As Double
        Get
            Return _Zinssatz2
        End Get
        Set(ByVal value As Double)
            _Zinssatz2 = value
        End Set
    End Property

    ''' <summary>
    ''' (Nominal)Zinssatz 3; dbl_Zinssatz3
    ''' </summary>
    Public Property Zinssatz3() As Double
        Get
            Return _Zinssatz3
        End Get
        Set(ByVal value As Double)
            _Zinssatz3 = value
        End Set
    End Property

    ''' <summary>
    ''' (Nominal)Zinssatz 4; dbl_Zinssatz4
    ''' </summary>
    Public Property Zinssatz4() As Double
        Get
            Return _Zinssatz4
        End Get
        Set(ByVal value As Double)
            _Zinssatz4 = value
        End Set
    End Property

    ''' <summary>
    ''' (Nominal)Zinssatz 5; dbl_Zinssatz5
    ''' </summary>
    Public Property Zinssatz5() As Double
        Get
            Return _Zinssatz5
        End Get
        Set(ByVal value As Double)
            _Zinssatz5 = value
        End Set
    End Property

    ''' <summary>
    ''' (Nominal)Zinssatz 6; dbl_Zinssatz6
    ''' </summary>
    Public Property Zinssatz6() As Double
        Get
            Return _Zinssatz6
        End Get
        Set(ByVal value As Double)
            _Zinssatz6 = value
        End Set
    End Property

    ''' <summary>
    ''' (Nominal)Zinssatz 7; dbl_Zinssatz7
    ''' </summary>
    Public Property Zinssatz7() As Double
        Get
            Return _Zinssatz7
        End Get
        Set(ByVal value As Double)
            _Zinssatz7 = value
        End Set
    End Property

    ''' <summary>
    ''' Beginn des Zinslaufes; dat_ZinslaufAb
    ''' </summary>
    Public Property ZinslaufAb() As Date
        Get
            Return _ZinslaufAb
        End Get
        Set(ByVal value As Date)
            _ZinslaufAb = value
        End Set
    End Property

    ''' <summary>
    ''' Erster Zinstermin; dat_ErsterZinsTermin
    ''' </summary>
    Public Property ErsterZinsTermin() As Date
        Get
            Return _ErsterZinsTermin
        End Get
        Set(ByVal value As Date)
            _ErsterZinsTermin = value
        End Set
    End Property

    ''' <summary>
    ''' Fälligkeitstermin; dat_faellig
    ''' </summary>
    Public Property faellig() As Date
        Get
            Return _faellig
        End Get
        Set(ByVal value As Date)
            _faellig = value
        End Set
    End Property

    ''' <summary>
    ''' Anzahl Monate zwischen den Zinszahlungsterminen; byt_Zinsintervall
    ''' </summary>
    Public Property Zinsintervall() As Byte
        Get
            Return _Zinsintervall
        End Get
        Set(ByVal value As Byte)
            _Zinsintervall = value
        End Set
    End Property

    ''' <summary>
    ''' Rückkaufswert je Stück der Aktie; wae_Rueckkaufswert
    ''' </summary>
    Public Property Rueckkaufswert() As Double
        Get
            Return _Rueckkaufswert
        End Get
        Set(ByVal value As Double)
            _Rueckkaufswert = value
        End Set
    End Property

    ''' <summary>
    ''' Analogie zum cKonten; jn__JN1
    ''' </summary>
    Public Property JN1() As Boolean
        Get
            Return _JN1
        End Get
        Set(ByVal value As Boolean)
            _JN1 = value
        End Set
    End Property

    ''' <summary>
    ''' Analogie zum cKonten; byt_bA1
    ''' </summary>
    Public Property bA1() As Byte
        Get
            Return _bA1
        End Get
        Set(ByVal value As Byte)
            _bA1 = value
        End Set
    End Property

    ''' <summary>
    ''' Analogie zum cKonten; byt_bA2
    ''' </summary>
    Public Property bA2() As Byte
        Get
            Return _bA2
        End Get
        Set(ByVal value As Byte)
            _bA2 = value
        End Set
    End Property

    ''' <summary>
    ''' Analogie zum cKonten; byt_bA3
    ''' </summary>
    Public Property bA3() As Byte
        Get
            Return _bA3
        End Get
        Set(ByVal value As Byte)
            _bA3 = value
        End Set
    End Property

    ''' <summary>
    ''' Analogie zum cKonten; byt_bA4
    ''' </summary>
    Public Property bA4() As Byte
        Get
            Return _bA4
        End Get
        Set(ByVal value As Byte)
            _bA4 = value
        End Set
    End Property

    ''' <summary>
    ''' Analogie zum cKonten; int_iA1
    ''' </summary>
    Public Property iA1() As Int32
        Get
            Return _iA1
        End Get
        Set(ByVal value As Int32)
            _iA1 = value
        End Set
    End Property

    ''' <summary>
    ''' Analogie zum cKonten; int_iA2
    ''' </summary>
    Public Property iA2() As Int32
        Get
            Return _iA2
        End Get
        Set(ByVal value As Int32)
            _iA2 = value
        End Set
    End Property

    ''' <summary>
    ''' Analogie zum cKonten; int_iA3
    ''' </summary>
    Public Property iA3() As Int32
        Get
            Return _iA3
        End Get
        Set(ByVal value As Int32)
            _iA3 = value
        End Set
    End Property

    ''' <summary>
    ''' Analogie zum cKonten; int_iA4
    ''' </summary>
    Public Property iA4() As Int32
        Get
            Return _iA4
        End Get
        Set(ByVal value As Int32)
            _iA4 = value
        End Set
    End Property

    ''' <summary>
    ''' Analogie zum cKonten; jn__jnThesaurierend
    ''' </summary>
    Public Property jnThesaurierend() As Boolean
        Get
            Return _jnThesaurierend
        End Get
        Set(ByVal value As Boolean)
            _jnThesaurierend = value
        End Set
    End Property

    ''' <summary>
    ''' cWP.ID muß mit ID des WP gefüllt sein
    ''' </summary>
    Sub DatenLesenAusDB(ByVal ID As System.Guid)
        ' This overload binds the object to the given key before loading, so the argument itself
        ' meets the precondition in the summary. Passing Guid.Empty stores it and then loads
        ' nothing.
        _ID = ID
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' cWP.ID muß mit ID des WP gefüllt sein
    ''' </summary>
    Sub DatenLesenAusDB()
        ' Loads with whatever _ID already holds, for example after setting the ID property or
        ' after an insert assigned a new Guid.
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' cWP.ID muß mit ID des WP gefüllt sein
    ''' </summary>
    Private Sub DatenLesenAusDB1()
        ' With no key there is no row to fetch. The method returns before touching the connection,
        ' and every field keeps its current value.
        If _ID = Guid.Empty Then Exit Sub
        ' Here the key is passed as a parameter, unlike the UPDATE and DELETE statements, which
        ' write the ID into the SQL text.
        Const strSQL As String = "SELECT * FROM WP WHERE ID = @ID"
        Dim cmd As New System.Data.OleDb.OleDbCommand(strSQL, oDB.Conn)
        Dim para As System.Data.OleDb.OleDbParameter
        Dim dr As System.Data.OleDb.OleDbDataReader = Nothing
        ' OleDb binds parameters by position, so the name @ID only labels the single placeholder.
        ' It is typed as Guid to carry the value of _ID.
        para = New System.Data.OleDb.OleDbParameter("@ID", System.Data.OleDb.OleDbType.Guid)
        para.Direction = ParameterDirection.Input
        para.Value = _ID
        cmd.Parameters.Add(para)
        Try
            ' The shared connection is opened here and closed in Finally, so it must be closed on
            ' entry. OleDbConnection.Open throws on a connection that is already open, and that
            ' exception would land in the Catch below.
            oDB.Conn.Open()
            ' SingleRow asks the provider for at most one row, and only that first row is read
            ' below.
            dr = cmd.ExecuteReader(CommandBehavior.SingleRow)
            ' When no row has this ID, nothing is assigned. The fields keep the values they had
            ' before the call, which may belong to a previously loaded record.
            If dr.HasRows Then
                dr.Read()
                ' Every column follows the same pattern: a non-NULL value is converted to the
                ' field's type, otherwise the field gets the sentinel from its initializer.
                ' GetOrdinal throws if a column name is missing. That jumps to the Catch, leaving
                ' the earlier fields overwritten and the later ones at their old values.
                If Not dr.IsDBNull(dr.GetOrdinal("txt_ISIN")) = True Then
                    _ISIN = CStr(dr.Item("txt_ISIN"))
                Else
                    _ISIN = ""
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_KennNr")) = True Then
                    _KennNr = CStr(dr.Item("txt_KennNr"))
                Else
                    _KennNr = ""
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_Bezeichnung")) = True Then
                    _Bezeichnung = CStr(dr.Item("txt_Bezeichnung"))
                Else
                    _Bezeichnung = ""
                End If
                ' lon_ columns convert with CLng. A NULL becomes Int64.MinValue, so callers must
                ' test for that value rather than for zero.
                If Not dr.IsDBNull(dr.GetOrdinal("lon_Branche")) = True Then
                    _Branche = CLng(dr.Item("lon_Branche"))
                Else
                    _Branche = Int64.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("lon_Region")) = True Then
                    _Region = CLng(dr.Item("lon_Region"))
                Else
                    _Region = Int64.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("lon_Boerse")) = True Then
                    _Boerse = CLng(dr.Item("lon_Boerse"))
                Else
                    _Boerse = Int64.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_BoersenKZ1")) = True Then
                    _BoersenKZ1 = CStr(dr.Item("txt_BoersenKZ1"))
                Else
                    _BoersenKZ1 = ""
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_BoersenKZ2")) = True Then
                    _BoersenKZ2 = CStr(dr.Item("txt_BoersenKZ2"))
                Else
                    _BoersenKZ2 = ""
                End If
                ' CByte throws an OverflowException for values outside 0 to 255. Like any other
                ' conversion error, it ends loading at this field through the Catch.
                If Not dr.IsDBNull(dr.GetOrdinal("byt_Rating")) = True Then
                    _Rating = CByte(dr.Item("byt_Rating"))
                Else
                    _Rating = Byte.MaxValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("lon_Risiko")) = True Then
                    _Risiko = CLng(dr.Item("lon_Risiko"))
                Else
                    _Risiko = Int64.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("lon_WPArt1")) = True Then
                    _WPArt1 = CLng(dr.Item("lon_WPArt1"))
                Else
                    _WPArt1 = Int64.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("lon_WPArt2")) = True Then
                    _WPArt2 = CLng(dr.Item("lon_WPArt2"))
                Else
                    _WPArt2 = Int64.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_WPArt")) = True Then
                    _WPArt = CStr(dr.Item("txt_WPArt"))
                Else
                    _WPArt = ""
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_WPKZ2")) = True Then
                    _WPKZ2 = CStr(dr.Item("txt_WPKZ2"))
                Else
                    _WPKZ2 = ""
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_WPKZ3")) = True Then
                    _WPKZ3 = CStr(dr.Item("txt_WPKZ3"))
                Else
                    _WPKZ3 = ""
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_WPKZ1")) = True Then
                    _WPKZ1 = CStr(dr.Item("txt_WPKZ1"))
                Else
                    _WPKZ1 = ""
                End If
                ' A NULL in mem_Notizen yields an empty string. As with every String field here,
                ' callers never see Nothing after a load.
                If Not dr.IsDBNull(dr.GetOrdinal("mem_Notizen")) = True Then
                    _Notizen = CStr(dr.Item("mem_Notizen"))
                Else
                    _Notizen = ""
                End If
                ' Date columns convert with CDate, and a NULL becomes Date.MinValue, the same
                ' value the field starts with.
                If Not dr.IsDBNull(dr.GetOrdinal("dat_Kursdatum")) = True Then
                    _Kursdatum = CDate(dr.Item("dat_Kursdatum"))
                Else
                    _Kursdatum = Date.MinValue
                End If
                ' wae_ currency columns are read as Double through CDbl, the same as the dbl_
                ' columns further down.
                If Not dr.IsDBNull(dr.GetOrdinal("wae_Ertrag")) = True Then
                    _Ertrag = CDbl(dr.Item("wae_Ertrag"))
                Else
                    _Ertrag = Double.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dat_Ertragsdatum")) = True Then
                    _Ertragsdatum = CDate(dr.Item("dat_Ertragsdatum"))
                Else
                    _Ertragsdatum = Date.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("lon_wahrung")) = True Then
                    _wahrung = CLng(dr.Item("lon_wahrung"))
                Else
                    _wahrung = Int64.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_waehrungskuerzel")) = True Then
                    _waehrungskuerzel = CStr(dr.Item("txt_waehrungskuerzel"))
                Else
                    _waehrungskuerzel = ""
                End If
                ' Double.MinValue here marks an absent exchange rate, not a rate of zero.
                If Not dr.IsDBNull(dr.GetOrdinal("dbl_waehrungskurs")) = True Then
                    _waehrungskurs = CDbl(dr.Item("dbl_waehrungskurs"))
                Else
                    _waehrungskurs = Double.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dbl_aktKurs")) = True Then
                    _aktKurs = CDbl(dr.Item("dbl_aktKurs"))
                Else
                    _aktKurs = Double.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dbl_Quellensteuersatz")) = True Then
                    _Quellensteuersatz = CDbl(dr.Item("dbl_Quellensteuersatz"))
                Else
                    _Quellensteuersatz = Double.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("wae_SteuerpflichtigerAnteil")) = True Then
                    _SteuerpflichtigerAnteil = CDbl(dr.Item("wae_SteuerpflichtigerAnteil"))
                Else
                    _SteuerpflichtigerAnteil = Double.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("lon_KursProXNW")) = True Then
                    _KursProXNW = CLng(dr.Item("lon_KursProXNW"))
                Else
                    _KursProXNW = Int64.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("byt_ArtKursAktu")) = True Then
                    _ArtKursAktu = CByte(dr.Item("byt_ArtKursAktu"))
                Else
                    _ArtKursAktu = Byte.MaxValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_KursAktu1")) = True Then
                    _KursAktu1 = CStr(dr.Item("txt_KursAktu1"))
                Else
                    _KursAktu1 = ""
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_KursAktu2")) = True Then
                    _KursAktu2 = CStr(dr.Item("txt_KursAktu2"))
                Else
                    _KursAktu2 = ""
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_UrlWPInfo")) = True Then
                    _UrlWPInfo = CStr(dr.Item("txt_UrlWPInfo"))
                Else
                    _UrlWPInfo = ""
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dbl_Zinssatz1")) = True Then
                    _Zinssatz1 = CDbl(dr.Item("dbl_Zinssatz1"))
                Else
                    _Zinssatz1 = Double.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dbl_Zinssatz2")) = True Then
                    _Zinssatz2 = CDbl(dr.Item("dbl_Zinssatz2"))
                Else
                    _Zinssatz2 = Double.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dbl_Zinssatz3")) = True Then
                    _Zinssatz3 = CDbl(dr.Item("dbl_Zinssatz3"))
                Else
                    _Zinssatz3 = Double.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dbl_Zinssatz4")) = True Then
                    _Zinssatz4 = CDbl(dr.Item("dbl_Zinssatz4"))
                Else
                    _Zinssatz4 = Double.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dbl_Zinssatz5")) = True Then
                    _Zinssatz5 = CDbl(dr.Item("dbl_Zinssatz5"))
                Else
                    _Zinssatz5 = Double.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dbl_Zinssatz6")) = True Then
                    _Zinssatz6 = CDbl(dr.Item("dbl_Zinssatz6"))
                Else
                    _Zinssatz6 = Double.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dbl_Zinssatz7")) = True Then
                    _Zinssatz7 = CDbl(dr.Item("dbl_Zinssatz7"))
                Else
                    _Zinssatz7 = Double.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dat_ZinslaufAb")) = True Then
                    _ZinslaufAb = CDate(dr.Item("dat_ZinslaufAb"))
                Else
                    _ZinslaufAb = Date.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dat_ErsterZinsTermin")) = True Then
                    _ErsterZinsTermin = CDate(dr.Item("dat_ErsterZinsTermin"))
                Else
                    _ErsterZinsTermin = Date.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dat_faellig")) = True Then
                    _faellig = CDate(dr.Item("dat_faellig"))
                Else
                    _faellig = Date.MinValue
                End If
                ' The interval in months comes back as a Byte, and a NULL gives 255.
                If Not dr.IsDBNull(dr.GetOrdinal("byt_Zinsintervall")) = True Then
                    _Zinsintervall = CByte(dr.Item("byt_Zinsintervall"))
                Else
                    _Zinsintervall = Byte.MaxValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("wae_Rueckkaufswert")) = True Then
                    _Rueckkaufswert = CDbl(dr.Item("wae_Rueckkaufswert"))
                Else
                    _Rueckkaufswert = Double.MinValue
                End If
                ' jn__ yes/no columns convert with CBool, and a NULL becomes False. A missing flag
                ' and an explicit No therefore give the same field value.
                If Not dr.IsDBNull(dr.GetOrdinal("jn__JN1")) = True Then
                    _JN1 = CBool(dr.Item("jn__JN1"))
                Else
                    _JN1 = False
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("byt_bA1")) = True Then
                    _bA1 = CByte(dr.Item("byt_bA1"))
                Else
                    _bA1 = Byte.MaxValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("byt_bA2")) = True Then
                    _bA2 = CByte(dr.Item("byt_bA2"))
                Else
                    _bA2 = Byte.MaxValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("byt_bA3")) = True Then
                    _bA3 = CByte(dr.Item("byt_bA3"))
                Else
                    _bA3 = Byte.MaxValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("byt_bA4")) = True Then
                    _bA4 = CByte(dr.Item("byt_bA4"))
                Else
                    _bA4 = Byte.MaxValue
                End If
                ' int_ columns convert with CInt, which throws an OverflowException for values
                ' outside the Int32 range. A NULL becomes Int32.MinValue.
                If Not dr.IsDBNull(dr.GetOrdinal("int_iA1")) = True Then
                    _iA1 = CInt(dr.Item("int_iA1"))
                Else
                    _iA1 = Int32.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("int_iA2")) = True Then
                    _iA2 = CInt(dr.Item("int_iA2"))
                Else
                    _iA2 = Int32.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("int_iA3")) = True Then
                    _iA3 = CInt(dr.Item("int_iA3"))
                Else
                    _iA3 = Int32.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("int_iA4")) = True Then
                    _iA4 = CInt(dr.Item("int_iA4"))
                Else
                    _iA4 = Int32.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("jn__jnThesaurierend")) = True Then
                    _jnThesaurierend = CBool(dr.Item("jn__jnThesaurierend"))
                Else
                    _jnThesaurierend = False
                End If
            End If
        Catch ex As Exception
            ' Errors are passed to Class_Fehler.Fehler together with the method name and are not
            ' rethrown here. Callers therefore get no exception from this method and cannot tell a
            ' failed load from a successful one through it.
            Class_Fehler.Fehler(ex, "cWP > DatenLesenAusDB1")
        Finally
            ' The connection is closed on every path through the Try, including after an exception
            ' or when no row matched. The reader is closed only if ExecuteReader got far enough to
            ' create it.
            oDB.Conn.Close()
            If dr IsNot Nothing Then dr.Close()
        End Try
    End Sub 'DatenLesenAusDB1

    ''' <summary>
    ''' cWP.ID muß beim Löschen zuvor mit ID des WP gefüllt sein;
    ''' Transaction muß eröffnet und an TR übergeben werden!
    ''' Nach dieser Routine muß eine Commit oder Rollback der Transaction erfolgen.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As System.Data.OleDb.OleDbTransaction)
        ' MitTR = True makes the worker attach TR to the command and leave the connection state
        ' alone. The caller that opened the transaction owns the open connection and decides on
        ' Commit or Rollback.
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub

    ''' <summary>
    ''' cWP.ID muß beim Löschen zuvor mit ID des WP gefüllt sein
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        ' Without a transaction the worker opens and closes oDB.Conn itself, and the single
        ' statement is not bundled with any other change.
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    ''' <summary>
    ''' Builds one INSERT, UPDATE or DELETE for the WP table according to Aenderart and binds the
    ''' field values as parameters for the first two. It runs the statement once and checks that
    ''' exactly one row was affected. TR is used only when MitTR is True. Exceptions from the
    ''' command are not caught here; they reach the caller after the connection, if it was opened
    ''' here, has been closed.
    ''' </summary>
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As System.Data.OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        ' Change and delete address an existing row by _ID, so an empty key is rejected with an
        ' ArgumentException before any SQL is built. A new row needs no key because one is
        ' generated below.
        If Aenderart <> eAenderArt.Neu Then
            If _ID = Guid.Empty Then Throw New ArgumentException("cWP > _DatenSpeichernInDB1 > ID=empty")
        End If
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim recAffect As Integer
        ' For Neu, Aendern and Loeschen, one of the three assignments below replaces this value.
        Dim strSQL As String = " "
        ' The INSERT lists ID as its first column. Only in this case is a key value bound as a
        ' parameter.
        If Aenderart = eAenderArt.Neu Then strSQL = _
                "INSERT INTO WP (ID, txt_ISIN, txt_KennNr, txt_Bezeichnung, " & _
                "lon_Branche, lon_Region, lon_Boerse, txt_BoersenKZ1, txt_BoersenKZ2, " & _
                "byt_Rating, lon_Risiko, lon_WPArt1, lon_WPArt2, txt_WPArt, txt_WPKZ2, " & _
                "txt_WPKZ3, txt_WPKZ1, mem_Notizen, dat_Kursdatum, wae_Ertrag, dat_Ertragsdatum, " & _
                "lon_wahrung, txt_waehrungskuerzel, dbl_waehrungskurs, dbl_aktKurs, " & _
                "dbl_Quellensteuersatz, wae_SteuerpflichtigerAnteil, lon_KursProXNW, " & _
                "byt_ArtKursAktu, txt_KursAktu1, txt_KursAktu2, txt_UrlWPInfo, " & _
                "dbl_Zinssatz1, dbl_Zinssatz2, dbl_Zinssatz3, dbl_Zinssatz4, dbl_Zinssatz5, " & _
                "dbl_Zinssatz6, dbl_Zinssatz7, dat_ZinslaufAb, dat_ErsterZinsTermin, " & _
                "dat_faellig, byt_Zinsintervall, wae_Rueckkaufswert, jn__JN1, " & _
                "byt_bA1, byt_bA2, byt_bA3, byt_bA4, int_iA1, int_iA2, int_iA3, int_iA4, jn__jnThesaurierend) " & _
                "VALUES " & _
                "(@ID, @ISIN, @KennNr, @Bezeichnung, " & _
                "@Branche, @Region, @Boerse, @BoersenKZ1, @BoersenKZ2, " & _
                "@Rating, @Risiko, @WPArt1, @WPArt2, @WPArt, @WPKZ2, " & _
                "@WPKZ3, @WPKZ1, @Notizen, @Kursdatum, @Ertrag, @Ertragsdatum, " & _
                "@wahrung, @waehrungskuerzel, @waehrungskurs, @aktKurs, " & _
                "@Quellensteuersatz, @SteuerpflichtigerAnteil, @KursProXNW, " & _
                "@ArtKursAktu, @KursAktu1, @KursAktu2, @UrlWPInfo, " & _
                "@Zinssatz1, @Zinssatz2, @Zinssatz3, @Zinssatz4, @Zinssatz5, " & _
                "@Zinssatz6, @Zinssatz7, @ZinslaufAb, @ErsterZinsTermin, " & _
                "@faellig, @Zinsintervall, @Rueckkaufswert, @JN1, " & _
                "@bA1, @bA2, @bA3, @bA4, @iA1, @iA2, @iA3, @iA4, @jnThesaurierend)"
        ' The UPDATE sets every column except ID. The key is written into the statement text as a
        ' GUID literal taken from the ID property, so this statement has no @ID placeholder and no
        ' key parameter.
        If Aenderart = eAenderArt.Aendern Then strSQL = _
                "UPDATE WP SET " & _
                "txt_ISIN = @ISIN, txt_KennNr = @KennNr, " & _
                "txt_Bezeichnung = @Bezeichnung, lon_Branche = @Branche, " & _
                "lon_Region = @Region, lon_Boerse = @Boerse, txt_BoersenKZ1 = @BoersenKZ1, " & _
                "txt_BoersenKZ2 = @BoersenKZ2, byt_Rating = @Rating, lon_Risiko = @Risiko, " & _
                "lon_WPArt1 = @WPArt1, lon_WPArt2 = @WPArt2, txt_WPArt = @WPArt, " & _
                "txt_WPKZ2 = @WPKZ2, txt_WPKZ3 = @WPKZ3, txt_WPKZ1 = @WPKZ1, " & _
                "mem_Notizen = @Notizen, dat_Kursdatum = @Kursdatum, " & _
                "wae_Ertrag = @Ertrag, dat_Ertragsdatum = @Ertragsdatum, lon_wahrung = @wahrung, " & _
                "txt_waehrungskuerzel = @waehrungskuerzel, dbl_waehrungskurs = @waehrungskurs, " & _
                "dbl_aktKurs = @aktKurs, dbl_Quellensteuersatz = @Quellensteuersatz, " & _
                "wae_SteuerpflichtigerAnteil = @SteuerpflichtigerAnteil, " & _
                "lon_KursProXNW = @KursProXNW, byt_ArtKursAktu = @ArtKursAktu, " & _
                "txt_KursAktu1 = @KursAktu1, txt_KursAktu2 = @KursAktu2, txt_UrlWPInfo = @UrlWPInfo, " & _
                "dbl_Zinssatz1 = @Zinssatz1, dbl_Zinssatz2 = @Zinssatz2, dbl_Zinssatz3 = @Zinssatz3, " & _
                "dbl_Zinssatz4 = @Zinssatz4, dbl_Zinssatz5 = @Zinssatz5, dbl_Zinssatz6 = @Zinssatz6, " & _
                "dbl_Zinssatz7 = @Zinssatz7, dat_ZinslaufAb = @ZinslaufAb, " & _
                "dat_ErsterZinsTermin = @ErsterZinsTermin, dat_faellig = @faellig, " & _
                "byt_Zinsintervall = @Zinsintervall, wae_Rueckkaufswert = @Rueckkaufswert, " & _
                "jn__JN1 = @JN1, byt_bA1 = @bA1, byt_bA2 = @bA2, " & _
                "byt_bA3 = @bA3, byt_bA4 = @bA4, int_iA1 = @iA1, " & _
                "int_iA2 = @iA2, int_iA3 = @iA3, int_iA4 = @iA4, jn__jnThesaurierend = @jnThesaurierend " & _
                "WHERE ID = {Guid {" & ID.ToString & "}}"
        ' DELETE uses the same literal form of the key and needs no parameters at all.
        If Aenderart = eAenderArt.Loeschen Then strSQL = _
                "DELETE FROM WP " & _
                "WHERE ID = {Guid {" & ID.ToString & "}}"
        ' The command is created on the shared connection whether or not a transaction is given.
        cmd = New System.Data.OleDb.OleDbCommand(strSQL, oDB.Conn)
        ' While a transaction is pending on the connection, OleDb refuses to execute a command
        ' that does not carry that transaction, so TR is attached here.
        If MitTR Then cmd.Transaction = TR
        ' Only INSERT and UPDATE have placeholders. OleDb binds them by position, so the order of
        ' the Add calls below must match the placeholder order in both statements. The only
        ' difference is @ID, which is added first and only for a new row.
        If Not (Aenderart = eAenderArt.Loeschen) Then
            With cmd.Parameters
                If Aenderart = eAenderArt.Neu Then
                    ' A new Guid is assigned through the ID property before binding, so the object
                    ' already carries its new key when the INSERT runs. If the INSERT then fails,
                    ' the object keeps that key even though no row holds it.
                    ID = Guid.NewGuid()
                    .Add("@ID", System.Data.OleDb.OleDbType.Guid).Value = ID
                End If
                ' Most values go through Service.VorN before binding. The OleDbType follows the
                ' column prefix: txt_ and mem_ as VarChar, lon_ as Integer, byt_ as TinyInt, dbl_
                ' as Double, wae_ as Currency, dat_ as Date, jn__ as Boolean and int_ as SmallInt.
                .Add("@ISIN", System.Data.OleDb.OleDbType.VarChar).Value = Service.VorN(_ISIN)
                ' KennNr and the three codes are stored as they are, "" too: the price update and the
                ' CSV export read them as text.
                .Add("@KennNr", System.Data.OleDb.OleDbType.VarChar).Value = _KennNr
                .Add("@Bezeichnung", System.Data.OleDb.OleDbType.VarChar).Value = Service.VorN(_Bezeichnung)
                .Add("@Branche", System.Data.OleDb.OleDbType.Integer).Value = Service.VorN(_Branche)
                .Add("@Region", System.Data.OleDb.OleDbType.Integer).Value = Service.VorN(_Region)
                .Add("@Boerse", System.Data.OleDb.OleDbType.Integer).Value = Service.VorN(_Boerse)
                .Add("@BoersenKZ1", System.Data.OleDb.OleDbType.VarChar).Value = Service.VorN(_BoersenKZ1)
                .Add("@BoersenKZ2", System.Data.OleDb.OleDbType.VarChar).Value = Service.VorN(_BoersenKZ2)
                .Add("@Rating", System.Data.OleDb.OleDbType.TinyInt).Value = Service.VorN(_Rating)
                .Add("@Risiko", System.Data.OleDb.OleDbType.Integer).Value = Service.VorN(_Risiko)
                .Add("@WPArt1", System.Data.OleDb.OleDbType.Integer).Value = Service.VorN(_WPArt1)
                .Add("@WPArt2", System.Data.OleDb.OleDbType.Integer).Value = Service.VorN(_WPArt2)
                .Add("@WPArt", System.Data.OleDb.OleDbType.VarChar).Value = Service.VorN(_WPArt)
                .Add("@WPKZ2", System.Data.OleDb.OleDbType.VarChar).Value = _WPKZ2
                .Add("@WPKZ3", System.Data.OleDb.OleDbType.VarChar).Value = _WPKZ3
                .Add("@WPKZ1", System.Data.OleDb.OleDbType.VarChar).Value = _WPKZ1
                .Add("@Notizen", System.Data.OleDb.OleDbType.VarChar).Value = Service.VorN(_Notizen)
                .Add("@Kursdatum", System.Data.OleDb.OleDbType.Date).Value = Service.VorN(_Kursdatum)
                ' Currency is the OLE DB fixed-point type with four decimal places, so the three
                ' wae_ amounts are bound this way while rates and prices stay Double.
                .Add("@Ertrag", System.Data.OleDb.OleDbType.Currency).Value = Service.VorN(_Ertrag)
                .Add("@Ertragsdatum", System.Data.OleDb.OleDbType.Date).Value = Service.VorN(_Ertragsdatum)
                .Add("@wahrung", System.Data.OleDb.OleDbType.Integer).Value = Service.VorN(_wahrung)
                .Add("@waehrungskuerzel", System.Data.OleDb.OleDbType.VarChar).Value = Service.VorN(_waehrungskuerzel)
                .Add("@waehrungskurs", System.Data.OleDb.OleDbType.Double).Value = Service.VorN(_waehrungskurs)
                .Add("@aktKurs", System.Data.OleDb.OleDbType.Double).Value = Service.VorN(_aktKurs)
                .Add("@Quellensteuersatz", System.Data.OleDb.OleDbType.Double).Value = Service.VorN(_Quellensteuersatz)
                .Add("@SteuerpflichtigerAnteil", System.Data.OleDb.OleDbType.Currency).Value = Service.VorN(_SteuerpflichtigerAnteil)
                .Add("@KursProXNW", System.Data.OleDb.OleDbType.Integer).Value = Service.VorN(_KursProXNW)
                .Add("@ArtKursAktu", System.Data.OleDb.OleDbType.TinyInt).Value = Service.VorN(_ArtKursAktu)
                .Add("@KursAktu1", System.Data.OleDb.OleDbType.VarChar).Value = Service.VorN(_KursAktu1)
                .Add("@KursAktu2", System.Data.OleDb.OleDbType.VarChar).Value = Service.VorN(_KursAktu2)
                .Add("@UrlWPInfo", System.Data.OleDb.OleDbType.VarChar).Value = Service.VorN(_UrlWPInfo)
                .Add("@Zinssatz1", System.Data.OleDb.OleDbType.Double).Value = Service.VorN(_Zinssatz1)
                .Add("@Zinssatz2", System.Data.OleDb.OleDbType.Double).Value = Service.VorN(_Zinssatz2)
                .Add("@Zinssatz3", System.Data.OleDb.OleDbType.Double).Value = Service.VorN(_Zinssatz3)
                .Add("@Zinssatz4", System.Data.OleDb.OleDbType.Double).Value = Service.VorN(_Zinssatz4)
                .Add("@Zinssatz5", System.Data.OleDb.OleDbType.Double).Value = Service.VorN(_Zinssatz5)
                .Add("@Zinssatz6", System.Data.OleDb.OleDbType.Double).Value = Service.VorN(_Zinssatz6)
                .Add("@Zinssatz7", System.Data.OleDb.OleDbType.Double).Value = Service.VorN(_Zinssatz7)
                .Add("@ZinslaufAb", System.Data.OleDb.OleDbType.Date).Value = Service.VorN(_ZinslaufAb)
                .Add("@ErsterZinsTermin", System.Data.OleDb.OleDbType.Date).Value = Service.VorN(_ErsterZinsTermin)
                .Add("@faellig", System.Data.OleDb.OleDbType.Date).Value = Service.VorN(_faellig)
                .Add("@Zinsintervall", System.Data.OleDb.OleDbType.TinyInt).Value = Service.VorN(_Zinsintervall)
                .Add("@Rueckkaufswert", System.Data.OleDb.OleDbType.Currency).Value = Service.VorN(_Rueckkaufswert)
                .Add("@JN1", System.Data.OleDb.OleDbType.Boolean).Value = Service.VorN(_JN1)
                .Add("@bA1", System.Data.OleDb.OleDbType.TinyInt).Value = Service.VorN(_bA1)
                .Add("@bA2", System.Data.OleDb.OleDbType.TinyInt).Value = Service.VorN(_bA2)
                .Add("@bA3", System.Data.OleDb.OleDbType.TinyInt).Value = Service.VorN(_bA3)
                .Add("@bA4", System.Data.OleDb.OleDbType.TinyInt).Value = Service.VorN(_bA4)
                .Add("@iA1", System.Data.OleDb.OleDbType.SmallInt).Value = Service.VorN(_iA1)
                .Add("@iA2", System.Data.OleDb.OleDbType.SmallInt).Value = Service.VorN(_iA2)
                .Add("@iA3", System.Data.OleDb.OleDbType.SmallInt).Value = Service.VorN(_iA3)
                .Add("@iA4", System.Data.OleDb.OleDbType.SmallInt).Value = Service.VorN(_iA4)
                .Add("@jnThesaurierend", System.Data.OleDb.OleDbType.Boolean).Value = Service.VorN(_jnThesaurierend)
            End With
        End If
        ' Inside a transaction the connection is already open and belongs to the caller, so it is
        ' opened only in the stand-alone case. The call sits outside the Try, so if Open fails,
        ' the Close in Finally is skipped.
        If Not MitTR Then oDB.Conn.Open()
        Try
            ' ExecuteNonQuery returns the number of rows the single statement inserted, changed or
            ' deleted.
            recAffect = cmd.ExecuteNonQuery
            ' Each kind of change is expected to touch exactly one row. A count of 0, for example
            ' from an UPDATE or DELETE whose ID has no row, shows a message box and writes the
            ' count and ID to the error file. It throws nothing, so a caller holding TR gets no
            ' signal from this method to roll back.
            If Not recAffect = 1 Then
                System.Windows.Forms.MessageBox.Show(recAffect.ToString & " Datensätze geändert/aufgenommen/gelöscht in cWP." & vbNewLine & _
                        "Bitte informieren Sie den Softwaresupport.", _
                        "Es ist ein Fehler aufgetreten.")
                Class_Fehler.SchreibeInFehlerdatei(recAffect.ToString & " Datensätze geändert/aufgenommen/gelöscht" & vbNewLine & _
                        "cWP" & vbNewLine & _
                        "ID: " & _ID.ToString)
            End If
        Finally
            ' The connection is closed only when it was opened above. With a transaction, the
            ' caller still needs the open connection for Commit or Rollback.
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub

End Class 'cWP
