' Loads one row of the EinAus table into properties, computes yearly, monthly-today and cumulative
' amounts from it, and tracks the pending change state used when it is saved. Unset values are
' marked by sentinels (Double.MinValue, Long.MinValue, Byte.MaxValue or 255, Date.MinValue), and
' the calculation methods check for them. The row is located by ID_EA, which callers either set
' directly or fill through ID_EA_anhand_ID_Vertrag_ermitteln before DatenLesenAusDB_EinAus reads
' it. Amounts that rise by a percentage are computed by building the Beitragsliste date-to-amount
' table, looking values up in it with GetDynBeitragAm, and then discarding the table. Saving first
' merges or sets the change state and then hands the transaction to _DatenSpeichernInDB.
Imports System.Data.OleDb

''''' Klasse EinAus - Langfristverträge
Partial Public Class cEinAus
#Region "Dim"
    ''' <summary>
    ''' Built fresh by ListeErstellenDynBetraege and set back to Nothing by
    ''' Summe_der_Betraege_berechnen and Betraege_Mon_heute after use, so GetDynBeitragAm only finds
    ''' it during one of those two calculations.
    ''' </summary>
    Dim Beitragsliste As Dictionary(Of Date, Double) 'Indizierung im <DateTime,Double>-Dictionary. Dynamisierungsbeträge werden nur einmal berechnet.

#End Region

#Region "Eigenschaften"
    '''''_______________________________________________________________
    Public Property ID_EA As System.Guid

    Public Property idKunde As System.Guid
    Public Property ID_Vertrag As System.Guid


    '''''_______________________________________________________________
    ''''' <summary> ID_LV_VermVerb ist nur in der Tabelle 'EinAus' gesetzt, sonst nicht </summary>
    Public Property ID_LV_VermVerb As System.Guid   '31: nur in EinAus


    '''''_______________________________________________________________
    Public Property EinAus As Boolean         '5

    '''''_______________________________________________________________
    Private _art As Long = Long.MinValue       '3
    ''' <summary>
    ''' Long.MinValue in _art means not set, and DatenLesenAusDB restores that value when lon_Art is
    ''' null.
    ''' </summary>
    Public Property Art As Long                   'Ausgaben 
        Get
            Return _art
        End Get
        Set(Value As Long)
            _art = Value
        End Set
    End Property
    Private _Bezeichnung As String = ""
    Public Property Bezeichnung As String      '16
        Get
            Return _Bezeichnung
        End Get
        Set(Value As String)
            _Bezeichnung = Value
        End Set
    End Property
    '''''______________________________________________________________
    Private _bKat As Byte = Byte.MaxValue      '27
    Public Property bKat As Byte
        Get
            Return _bKat
        End Get
        Set(Value As Byte)
            _bKat = Value
        End Set
    End Property

    '''''_______________________________________________________________
    Private _ArtBerechnung As Byte = Byte.MaxValue      '1
    ''' <summary>
    ''' Selects the calculation mode read by the amount methods: 0 is a fixed Betrag per interval, 1
    ''' is a Betrag raised by DynProz every DynIntervall months, and 3 is a one-off. Byte.MaxValue
    ''' (unset) and any other code make Summe_der_Betraege_berechnen and Betraege_Mon_heute return
    ''' 0.
    ''' </summary>
    Public Property ArtBerechnung As Byte
        Get
            Return _ArtBerechnung
        End Get
        Set(Value As Byte)
            _ArtBerechnung = Value
        End Set
    End Property

    '''''_______________________________________________________________
    ''''' <summary>
    ''''' Beitrag 
    ''''' </summary>
    Private _Betrag As Double = Double.MinValue
    ''' <summary>
    ''' Amount per payment interval. AktuellenBeitrag_setzen_beiDynamisierung overwrites it with the
    ''' raised amount for a given date, and JahrBetrag_setzen treats Double.MinValue and 0 alike as
    ''' no amount.
    ''' </summary>
    Public Property Betrag As Double
        Get
            Return _Betrag
        End Get
        Set(Value As Double)
            _Betrag = Value
        End Set
    End Property
    '''''_______________________________________________________________
    ''''' <summary>
    ''''' Überweisungsbetrag zB Provision: Überweisungsbetrag abzügl. Kosten, thesaurierend etc.
    ''''' </summary>
    Private _BETRAG_WHRG As Double = Double.MinValue   '34: Überweisungsbetrag zB Provision: Überweisungsbetrag abzügl. Kosten, thesaurierend etc.

    Public Property BETRAG_WHRG As Double
        Get
            Return _BETRAG_WHRG
        End Get
        Set(value As Double)
            _BETRAG_WHRG = value
        End Set
    End Property


    '''''_______________________________________________________________
    Private _waehrung As Long = Long.MinValue   '8, nur in IMMO _Mieteinnahm
    Public Property waehrung() As Long
        Get
            Return _waehrung
        End Get
        Set(Value As Long)
            _waehrung = Value
        End Set
    End Property
    '''''_______________________________________________________________
    Private _jahrBetrag As Double = 0 '39 => ist vom Intervall abhängig: Monatlich =Betrag x 12, Vierteljährlich Betrag x 4, etc.
    ''' <summary>
    ''' Filled by JahrBetrag_setzen. The field starts at 0, but a null wae_jahrBetrag read from the
    ''' database leaves Double.MinValue, so both values can mean "nothing stored".
    ''' </summary>
    Public Property jahrBetrag() As Double
        Get
            Return _jahrBetrag
        End Get
        Set(ByVal Value As Double)
            _jahrBetrag = Value
        End Set
    End Property
    '''''_______________________________________________________________
    Private _jahrNetto As Double = 0 '40, Immobilien
    Public Property jahrNetto() As Double
        Get
            Return _jahrNetto
        End Get
        Set(ByVal Value As Double)
            _jahrNetto = Value
        End Set
    End Property


    '''''_______________________________________________________________
    ''''' <summary>
    ''''' PV: Bruttojahreseinkünfte
    ''''' </summary>
    Private _Steuerbrutto As Double = 0  '35, PV: Bruttojahreseinkünfte

    Public Property Steuerbrutto() As Double
        Get
            Return _Steuerbrutto
        End Get
        Set(ByVal Value As Double)
            _Steuerbrutto = Value
        End Set
    End Property

    '''''_______________________________________________________________
    Private _IntervallAllMon As Byte = Byte.MaxValue     ' 4

    ''' <summary>
    ''' Interval code: months between payments (1, 2, 3, 6, 12), with 13 meaning weekly and 99
    ''' giving 0 in JahrBetrag_setzen and Betraege_Mon_heute. A value of 0 or Byte.MaxValue counts
    ''' as unset there.
    ''' </summary>
    Public Property Intervallallmon() As Byte
        Get
            Return _IntervallAllMon
        End Get
        Set(ByVal Value As Byte)
            _IntervallAllMon = Value
        End Set
    End Property
    ''' <summary>
    ''' ArtBerechnung 3 reports "einmalig" whatever the interval is. Otherwise the interval code
    ''' maps to a label, and any code not listed, such as 0 or Byte.MaxValue, gives "kein
    ''' Intervall".
    ''' </summary>
    ReadOnly Property Get_IntervallAsString As String
        Get

            Select Case True
                Case Me.ArtBerechnung = 3
                    Return "einmalig"
            End Select

            Select Case _IntervallAllMon
                Case 1
                    Return "monatlich"
                Case 2
                    Return "2-monatlich"
                Case 3
                    Return "vierteljährlich"
                Case 6
                    Return "halbjahrlich"
                Case 12
                    Return "jährlich"
                Case 13
                    Return "wöchentlich"
                Case 99
                    Return "einmalig"
                Case Else
                    Return "kein Intervall"
            End Select
        End Get
    End Property


    '''''____________________________________________________________________
    ''''' <summary>
    ''''' PV: Steuerfreibetrag
    ''''' </summary>
    Private _Steuerfreibetrag As Double = Double.MinValue  '38, PV: Steuerfreibetrag
    Public Property Steuerfreibetrag() As Double
        Get
            Return _Steuerfreibetrag
        End Get
        Set(ByVal Value As Double)
            _Steuerfreibetrag = Value
        End Set
    End Property
    '''''___________________________________________________________________________
    Private _Freibetragsart As Byte = Byte.MaxValue '37
    Public Property Freibetragsart() As Byte
        Get
            Return _Freibetragsart
        End Get
        Set(ByVal Value As Byte)
            _Freibetragsart = Value
        End Set
    End Property
    '''''____________________________________________________________________________
    ''''' <summary>
    ''''' Fällig am ...
    ''''' </summary>
    Private _Faellig As Date = Date.MinValue   '6

    Public Property Faellig() As Date
        Get
            Return _Faellig
        End Get
        Set(Value As Date)
            _Faellig = Value
        End Set
    End Property


    '''''_____________________________________________________
    Private _Ab As Date = Date.MinValue                'Beginn der Ausgabenperiode
    ''' <summary>
    ''' First payment date. Summe_der_Betraege_berechnen counts payment dates forward from here, and
    ''' ListeErstellenDynBetraege keys the unraised start amount on it.
    ''' </summary>
    Public Property Ab() As Date
        Get
            Return _Ab
        End Get
        Set(ByVal Value As Date)
            _Ab = Value
        End Set
    End Property

    '''''_____________________________________________________
    Private _Bis As Date = Date.MinValue               'Ende der Ausgabenperiode
    ''' <summary>
    ''' Date.MinValue, which equals Nothing for a Date, means the period has no end. The amount
    ''' methods test for it with = Nothing and then use the caller's date, Date.MaxValue or 1/1/2200
    ''' as the end.
    ''' </summary>
    Public Property Bis() As Date
        Get
            Return _Bis
        End Get
        Set(ByVal Value As Date)
            _Bis = Value
        End Set
    End Property
    '''''_____________________________________________________
    Private _KontoNr As Guid                'Kontonummer
    Public Property KontoNr() As Guid
        Get
            Return _KontoNr
        End Get
        Set(ByVal Value As Guid)
            _KontoNr = Value
        End Set
    End Property
    '''''_____________________________________________________
    Private _Zahlungsart As Byte = Byte.MaxValue       'sind Sachzahlungen dabei?
    Public Property Zahlungsart() As Byte
        Get
            Return _Zahlungsart
        End Get
        Set(ByVal Value As Byte)
            _Zahlungsart = Value
        End Set
    End Property
    '''''_____________________________________________________
    Private _DialogSeite As Byte = Byte.MaxValue   'WelcheSeiteIstInDenDialogGeladenWorden (CéLine.1..5)
    Public Property Dialogseite() As Byte
        Get
            Return _DialogSeite
        End Get
        Set(ByVal Value As Byte)
            _DialogSeite = Value
        End Set
    End Property

    '''''_____________________________________________________
    Private _Variabel As Boolean = False
    Public Property Variabel() As Boolean
        Get
            Return _Variabel
        End Get
        Set(ByVal Value As Boolean)
            _Variabel = Value
        End Set
    End Property
    '''''_____________________________________________________
    Private _DynStart As Date = Date.MinValue              'Startdatum der Dynamisierung
    ''' <summary>
    ''' First date of a raise. AktuellenBeitrag_setzen_beiDynamisierung and
    ''' ListeErstellenDynBetraege both apply one raise already on this date.
    ''' </summary>
    Public Property Dynstart() As Date
        Get
            Return _DynStart
        End Get
        Set(Value As Date)
            _DynStart = Value
        End Set
    End Property

    '''''_____________________________________________________
    Private _DynIntervall As Byte = Byte.MaxValue '39 DynIntervall in Monaten
    ''' <summary>
    ''' Months between raises, added to Dynstart. A value of 13 is refused by
    ''' AktuellenBeitrag_setzen_beiDynamisierung.
    ''' </summary>
    Public Property DynIntervall() As Byte
        Get
            Return _DynIntervall
        End Get
        Set(Value As Byte)
            _DynIntervall = Value
        End Set
    End Property

    '''''_____________________________________________________
    Private _DynProz As Double = Double.MinValue         'Dynamisierungs%satz
    ''' <summary>
    ''' Percent added at each step, compounding on the rounded result: 100 at 3 becomes 103, then
    ''' 106.09.
    ''' </summary>
    Public Property DynProz() As Double
        Get
            Return _DynProz
        End Get
        Set(Value As Double)
            _DynProz = Value
        End Set
    End Property

    '''''_____________________________________________________
    Private _thesaurierend As Boolean = False ' 5.17

    Public Property thesaurierend() As Boolean
        Get
            Return _thesaurierend
        End Get
        Set(ByVal Value As Boolean)
            _thesaurierend = Value
        End Set
    End Property

    '''''_____________________________________________________
    Private _ZAST As Boolean = False  '26

    Public Property ZAST() As Boolean
        Get
            Return _ZAST
        End Get
        Set(ByVal Value As Boolean)
            _ZAST = Value
        End Set
    End Property

    '''''_____________________________________________________
    Private _ZASTimmer As Boolean = False   '5.17

    Public Property ZASTimmer() As Boolean  ' Reminder an Anwender, die ZAST immer per Hand einzugeben. (UI32)
        Get
            Return _ZASTimmer
        End Get
        Set(ByVal Value As Boolean)
            _ZASTimmer = Value
        End Set
    End Property
    '''''_____________________________________________________________
    ReadOnly Property Get_DynProzAsString() As String
        Get
            ' An unset rate shows as an empty string rather than a formatted sentinel.
            If (_DynProz = Double.MinValue) Then Return ""
            ' The "n" format uses the current culture's grouping and two decimals, so 2.5 shows as
            ' "2.50 %" or "2,50 %".
            Return Format(_DynProz, "n") & " %"
        End Get
    End Property

    '''''_____________________________________________________
    Private _DynStartBetrag As Double = Double.MinValue ' 5.17
    ''' <summary>
    ''' Amount before any raise. In the table it is stored under Ab, and it is also the base from
    ''' which each raise compounds.
    ''' </summary>
    Public Property DynStartBetrag() As Double 'Ein oder ausgawe: Dynamisierung Start:Startbetrag;
        Get
            Return _DynStartBetrag
        End Get
        Set(ByVal Value As Double)
            _DynStartBetrag = Value
        End Set
    End Property

    '''''_______________________________________________________________
    Private AenderArt As eAenderArt = eAenderArt.Leer
    ''' <summary>
    ''' Guards the change state as a small state machine. Only Aendern, Neu, Loeschen and Leer are
    ''' accepted, and some transitions throw instead of overwriting.
    ''' </summary>
    Friend Property Aenderart_EA() As eAenderArt
        Get
            Return AenderArt
        End Get
        Set(Value As eAenderArt)
            '''''______________________________________________________
            '''''Hier dürfen nur die Werte Löschen, Neu oder Ändern reinkommen

            If Value <> eAenderArt.Aendern _
               And Value <> eAenderArt.Neu _
               And Value <> eAenderArt.Loeschen _
               And Value <> eAenderArt.Leer _
            Then
                ' The check comes before the Select, so LN or any other code can never be assigned
                ' from outside.
                Throw New Exception("Änderart muss 'ändern','neu' oder 'löschen' sein")

            End If
            Select Case Value
                Case eAenderArt.Neu
                    Select Case AenderArt
                        Case eAenderArt.Neu
                            AenderArt = eAenderArt.Neu
                        ' A Neu request on an entry already marked for change or deletion is
                        ' refused rather than silently downgraded.
                        Case eAenderArt.Aendern, eAenderArt.Loeschen
                            Throw New Exception("Änderart 'Neuanlage' bei bestehender Änderart | cEinAus > AenderArt_EA")
                        Case eAenderArt.Leer
                            AenderArt = eAenderArt.Neu
                        ' An entry already at LN keeps LN for Neu, Aendern and Loeschen alike,
                        ' because these cases assign nothing.
                        Case eAenderArt.LN
                    End Select
                Case eAenderArt.Aendern
                    Select Case AenderArt
                        Case eAenderArt.Neu
                            ' Editing an entry that is still Neu keeps it Neu, so it is still
                            ' inserted rather than updated.
                            AenderArt = eAenderArt.Neu
                        Case eAenderArt.Aendern
                            AenderArt = eAenderArt.Aendern
                        Case eAenderArt.Loeschen
                            Throw New Exception("Änderart 'Änderung' bei bestehender Löschung | cEinAus > AenderArt_EA")
                        Case eAenderArt.Leer
                            AenderArt = eAenderArt.Aendern
                        Case eAenderArt.LN
                    End Select
                Case eAenderArt.Loeschen
                    Select Case AenderArt
                        Case eAenderArt.Neu
                            ' Deleting an entry that is still Neu turns it into LN rather than
                            ' Loeschen.
                            AenderArt = eAenderArt.LN
                        Case eAenderArt.Aendern
                            AenderArt = eAenderArt.Loeschen
                        Case eAenderArt.Loeschen
                            AenderArt = eAenderArt.Loeschen
                        Case eAenderArt.Leer
                            AenderArt = eAenderArt.Loeschen
                        Case eAenderArt.LN
                    End Select
                Case eAenderArt.Leer
                    ' Leer always resets, whatever the current state, and is the only way back
                    ' from LN here.
                    AenderArt = eAenderArt.Leer
            End Select
        End Set
    End Property
    ''' <summary>
    ''' A second merge rule, used only by the ListenEA save methods. It never throws on a
    ''' transition: Neu and Aendern keep any non-Leer state, and Leer takes the requested value.
    ''' </summary>
    Private Property Aenderart_ProduktSpeicherung() As eAenderArt
        Get
            Return AenderArt
        End Get
        Set(Value As eAenderArt)
            '''''______________________________________________________
            '''''Hier dürfen nur die Werte Löschen, Neu oder Ändern reinkommen

            If Value <> eAenderArt.Aendern _
               And Value <> eAenderArt.Neu _
               And Value <> eAenderArt.Loeschen _
            Then
                ' Unlike Aenderart_EA, Leer is rejected here.
                Throw New Exception("Änderart muss 'ä','n' oder 'l' sein")

            End If
            Select Case Value
                Case eAenderArt.Neu
                    Select Case AenderArt
                        Case eAenderArt.Neu
                            AenderArt = eAenderArt.Neu
                        Case eAenderArt.Aendern
                            AenderArt = eAenderArt.Aendern
                        Case eAenderArt.Loeschen
                            AenderArt = eAenderArt.Loeschen
                        Case eAenderArt.Leer
                            AenderArt = eAenderArt.Neu
                        Case eAenderArt.LN
                            AenderArt = eAenderArt.LN

                    End Select
                Case eAenderArt.Aendern
                    Select Case AenderArt
                        Case eAenderArt.Neu
                            AenderArt = eAenderArt.Neu
                        Case eAenderArt.Aendern
                            AenderArt = eAenderArt.Aendern
                        Case eAenderArt.Loeschen
                            AenderArt = eAenderArt.Loeschen
                        Case eAenderArt.Leer
                            AenderArt = eAenderArt.Aendern

                        Case eAenderArt.LN
                            AenderArt = eAenderArt.LN
                    End Select
                Case eAenderArt.Loeschen
                    Select Case AenderArt
                        Case eAenderArt.Neu
                            ' A Neu entry that is then deleted ends as Leer here, whereas
                            ' Aenderart_EA turns the same sequence into LN.
                            AenderArt = eAenderArt.Leer
                        Case eAenderArt.Aendern
                            AenderArt = eAenderArt.Loeschen
                        Case eAenderArt.Loeschen
                            AenderArt = eAenderArt.Loeschen
                        Case eAenderArt.Leer
                            AenderArt = eAenderArt.Loeschen

                        Case eAenderArt.LN
                            AenderArt = eAenderArt.LN

                    End Select

            End Select
        End Set
    End Property
    '''''___________________________________________________________________
    ''''' <summary>
    ''''' hier wird die Anzahl der Zahlungen zwischenAuslesen und Einlesen
    ''''' hier wird gezählt welches wievielte Ereignis das ist
    ''''' dass also im Produkt selbst der Bezug zum Tarif besteht, der ein oder mehrere Zahlungsmomente beinhalten kann
    ''''' </summary>
    Private _lfdNr As Byte = 255  '+ BYT_LFDNR

    ''' <summary>
    ''' 255 means not set. ID_EA_anhand_ID_Vertrag_ermitteln can select a row by a byt_lfdNr range.
    ''' </summary>
    Public Property lfdNr() As Byte
        Get
            Return _lfdNr
        End Get
        Set(Value As Byte)
            _lfdNr = value
        End Set
    End Property

    '''''_______________________________________________________________
    ''''' <summary>Varibale zu Berechnung der Quellensteuer werden hier deklariert, um Sie in entsprechneden Laufwerk Dialog und Class aufrufbar zumachen </summary>

    Private _Quellensteuersatz As Double = 0
    ''' <summary>
    ''' Starts at 0, but DatenLesenAusDB sets Double.MinValue when dbl_Quellensteuersatz is null.
    ''' </summary>
    Public Property Quellensteuersatz() As Double
        Get
            Return _Quellensteuersatz
        End Get
        Set(Value As Double)
            _Quellensteuersatz = Value
        End Set
    End Property
    Private _sonstiges As String = ""
    Public Property sonstiges As String
        Get
            Return _sonstiges
        End Get
        Set(ByVal value As String)
            _sonstiges = value
        End Set
    End Property

    '''''_____________________________________________________
    Private _Pers As Byte = 255   'Bearbeitungen coden

    Public Property Pers() As Byte
        Get
            Return _Pers
        End Get
        Set(ByVal Value As Byte)
            _Pers = Value
        End Set
    End Property
#End Region

#Region "Methoden (public)"
    ''' <summary>
    ''' Reads the row for the ID_EA already set on the object.
    ''' </summary>
    Sub DatenLesenAusDB_EinAus()
        Me.DatenLesenAusDB()
    End Sub
    ''' <summary>
    ''' _ID_EA is the backing field of the ID_EA auto-property, so this sets the ID and then reads.
    ''' </summary>
    Sub DatenLesenAusDB_EinAus(ID_EinAus As Guid)
        _ID_EA = ID_EinAus
        Me.DatenLesenAusDB()
    End Sub

    ''' <summary>
    ''' Fills every property from the EinAus row whose ID equals ID_EA. Nullable columns are reset
    ''' to their sentinels, except the Guid columns, jn__EinAus and JN__Variabel, which keep their
    ''' previous values when null.
    ''' </summary>
    Private Sub DatenLesenAusDB()

        '''''_____________________________________________
        ''''' normalerweise wird eine 'Datenbankklasse' an die jeweilige
        ''''' Anwednung angepasst, d.H. es wird egal, der Prototyp oder
        ''''' Versionen werden in einer DB-Klasse bearbeitet
        '''''_____________________________________________

        '''''____________________________________________
        '''''hier wird geprüft ob eine ID eingegeben worden ist.
        '''''Wenn ja wird dieser Datensatz gelesen und in die Eigenschaften geschrieben

        '''''____________________________________________
        '''''Hier wird definiert mit Welchen Parameter wird mit
        '''''dem Advantage gearbeitet. Das heisst, da dürfen jetzt eindeutig
        '''''keine ? mehr auftauschen, da hier mit ADO.NET gearbeitet wird
        '''''Geändert: ?erstettzen durch @DatenbankFeld

        If _ID_EA = Guid.Empty Then
            ' With no ID there is nothing to read, so all properties stay exactly as they were.
            Exit Sub
        End If

        Dim SQL As String = "SELECT * FROM EinAus " &
                            "WHERE ID = @ID"
        '''''___________________________________________
        '''''Die Parameternamen können irgendwelche Namen sein, werden aber bei der
        '''''Übergabe der Parameter verwendet
        Dim Befehl As New OleDbCommand(SQL, oDB.Conn) '<- CurrentConnection.Conn
        ' The ID goes in as a typed Guid parameter instead of being written into the SQL text.
        Dim Param_ID_EA As New OleDbParameter("@ID", OleDbType.Guid)
        Dim Reader As OleDbDataReader = Nothing

        '''''____________________________________________
        '''''gibt an, dass dies ein Übergabeparameter ist
        '''''Es können bis auf Ausgabeparameter auch all andere eingestellt werden

        Param_ID_EA.Direction = ParameterDirection.Input
        '''''____________________________________________
        '''''Den Inhalt des Parameters festlegen

        Param_ID_EA.Value = _ID_EA
        '''''____________________________________________
        '''''hier wird noch angegeben, dass die query ein Parameter besitzt und
        '''''wird in das Command-Objeckt eingetragen

        Befehl.Parameters.Add(Param_ID_EA)
        '''''____________________________________________
        '''''Jetzt wird der Befehl ausgeführt. Da die Query einen Wert zurück gibt,
        '''''wird 'ExecuteReader' verwendet

        Try

            ' Opens the shared oDB.Conn. The Finally block closes it again even after an error, so
            ' the connection must not already be open or in use by another open reader.
            oDB.Conn.Open() 'ersetzt: Me.Conn.Open()

            ' SingleRow suits the lookup by primary ID, since at most one row is expected.
            Reader = Befehl.ExecuteReader(CommandBehavior.SingleRow)

            ' When no row matches, nothing is assigned and the object keeps its earlier values.
            If Reader.HasRows Then
                Reader.Read()
                ' A null customer Guid leaves _idKunde unchanged rather than setting Guid.Empty.
                If Reader.IsDBNull(Reader.GetOrdinal("ID__idKunde")) = False Then
                    _idKunde = DirectCast(Reader.Item("id__idKunde"), System.Guid)
                End If
                If Reader.IsDBNull(Reader.GetOrdinal("ID__Vertrag")) = False Then
                    _ID_Vertrag = DirectCast(Reader.Item("ID__VERTRAG"), System.Guid)
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("jn__EinAus")) = False Then
                    ' Reader.Item returns Object, and the plain assignment relies on Visual
                    ' Basic's implicit conversion to the field's type; the other non-Guid columns
                    ' are assigned the same way.
                    _EinAus = Reader.Item("jn__EinAus")
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("ID__LV_VermVerb")) = False Then
                    ID_LV_VermVerb = DirectCast(Reader.Item("ID__LV_VermVerb"), System.Guid)

                End If

                If Reader.IsDBNull(Reader.GetOrdinal("lon_Art")) = False Then
                    _art = Reader.Item("lon_Art")
                Else
                    _art = Long.MinValue
                End If
                If Reader.IsDBNull(Reader.GetOrdinal("txt_Bezeichnung")) = False Then
                    _Bezeichnung = Reader.Item("txt_Bezeichnung")
                Else
                    _Bezeichnung = ""
                End If
                If Reader.IsDBNull(Reader.GetOrdinal("byt_bKat")) = False Then
                    _bKat = Reader.Item("byt_bKat")
                Else
                    _bKat = Byte.MaxValue
                End If
                If Reader.IsDBNull(Reader.GetOrdinal("byt_ArtBerechnung")) = False Then
                    _ArtBerechnung = Reader.Item("byt_ArtBerechnung")
                Else
                    _ArtBerechnung = Byte.MaxValue
                End If


                If Reader.IsDBNull(Reader.GetOrdinal("wae_Betrag")) = False Then
                    _Betrag = Reader.Item("wae_Betrag")
                Else
                    _Betrag = Double.MinValue
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("WAE_BETRAG_WHRG")) = False Then
                    _BETRAG_WHRG = Reader.Item("WAE_BETRAG_WHRG")
                Else
                    _BETRAG_WHRG = Double.MinValue
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("lon_waehrung")) = False Then
                    _waehrung = Reader.Item("lon_waehrung")
                Else
                    _waehrung = Long.MinValue
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("Wae_jahrBetrag")) = False Then
                    _jahrBetrag = Reader.Item("wae_jahrBetrag")
                Else
                    ' Null gives Double.MinValue, not the initializer's 0, so callers must allow
                    ' for both.
                    _jahrBetrag = Double.MinValue
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("Wae_jahrNetto")) = False Then
                    _jahrNetto = Reader.Item("wae_jahrNetto")
                Else
                    _jahrNetto = Double.MinValue
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("Wae_Steuerbrutto")) = False Then
                    _Steuerbrutto = Reader.Item("wae_Steuerbrutto")
                Else
                    _Steuerbrutto = Double.MinValue
                End If


                If Reader.IsDBNull(Reader.GetOrdinal("byt_IntervallAllMon")) = False Then
                    _IntervallAllMon = Reader.Item("Byt_IntervallAllMon")
                Else
                    _IntervallAllMon = Byte.MaxValue
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("wae_Steuerfreibetrag")) = False Then
                    _Steuerfreibetrag = Reader.Item("wae_Steuerfreibetrag")
                Else
                    _Steuerfreibetrag = Double.MinValue
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("byt_FreiBetragsart")) = False Then
                    _Freibetragsart = Reader.Item("byt_FreiBetragsart")
                Else
                    _Freibetragsart = Byte.MaxValue
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("Dat_Faellig")) = False Then
                    _Faellig = Reader.Item("Dat_Faellig")
                Else
                    _Faellig = Date.MinValue
                End If


                If Reader.IsDBNull(Reader.GetOrdinal("dat_Ab")) = False Then
                    _Ab = Reader.Item("dat_Ab")
                Else
                    _Ab = Date.MinValue
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("dat_Bis")) = False Then
                    _Bis = Reader.Item("dat_Bis")
                Else
                    _Bis = Date.MinValue
                End If

                '''''_______________________________________________________________
                If Reader.IsDBNull(Reader.GetOrdinal("ID__KontoNr")) = False Then
                    _KontoNr = DirectCast(Reader.Item("ID__KontoNr"), System.Guid)

                End If

                If Reader.IsDBNull(Reader.GetOrdinal("byt_Zahlungsart")) = False Then
                    _Zahlungsart = Reader.Item("byt_Zahlungsart")
                Else
                    _Zahlungsart = Byte.MaxValue
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("Byt_Dialogseite")) = False Then
                    _DialogSeite = Reader.Item("Byt_Dialogseite")
                Else
                    _DialogSeite = Byte.MaxValue
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("JN__Variabel")) = False Then
                    _Variabel = Reader.Item("JN__Variabel")
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("Dat_DynStart")) = False Then
                    _DynStart = Reader.Item("Dat_DynStart")
                Else
                    _DynStart = Date.MinValue
                End If


                If Reader.IsDBNull(Reader.GetOrdinal("Byt_DynIntervall")) = False Then
                    _DynIntervall = Reader.Item("Byt_DynIntervall")
                Else
                    _DynIntervall = Byte.MaxValue
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("DBL_DynProz")) = False Then
                    _DynProz = Reader.Item("DBL_DynProz")
                Else
                    _DynProz = Double.MinValue
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("wae_DynStartBetrag")) = False Then
                    _DynStartBetrag = Reader.Item("wae_DynStartBetrag")
                Else
                    _DynStartBetrag = Double.MinValue
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("jn__thesaurierend")) = False Then
                    ' GetBoolean needs the column to hold a real Boolean; it is used only for
                    ' these three flags.
                    _thesaurierend = Reader.GetBoolean(Reader.GetOrdinal("jn__thesaurierend"))
                Else
                    _thesaurierend = False
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("jn__ZASTimmer")) = False Then
                    _ZASTimmer = Reader.GetBoolean(Reader.GetOrdinal("jn__ZASTimmer"))
                Else
                    _ZASTimmer = False
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("jn__ZAST")) = False Then
                    _ZAST = Reader.GetBoolean(Reader.GetOrdinal("jn__ZAST"))
                Else
                    _ZAST = False
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("byt_lfdNr")) = False Then
                    _lfdNr = Reader.Item("byt_lfdNr")
                Else
                    _lfdNr = 255
                End If

                '''''_________________________________________
                ''''' Quellensteuersatz
                If Reader.IsDBNull(Reader.GetOrdinal("dbl_Quellensteuersatz")) = False Then
                    _Quellensteuersatz = Reader.Item("dbl_Quellensteuersatz")
                Else
                    ' A null rate reads as Double.MinValue, while a newly created object has 0.
                    _Quellensteuersatz = Double.MinValue
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("txt_sonstiges")) = False Then
                    _sonstiges = Reader.Item("txt_sonstiges")
                Else
                    _sonstiges = ""
                End If

                If Reader.IsDBNull(Reader.GetOrdinal("byt_Pers")) = False Then
                    _Pers = Reader.Item("byt_Pers")
                Else
                    _Pers = 255
                End If

            End If

        Catch ex As Exception
            ' Errors are reported to Class_Fehler.Fehler and not rethrown, so fields assigned
            ' before the error keep their new values.
            Call Class_Fehler.Fehler(ex, "cEinAus > DatenLesenAusDB")
        Finally
            ' The Finally block runs on success and on error. Reader is tested because it is still
            ' Nothing if opening the connection or ExecuteReader failed.
            oDB.Conn.Close()
            If Reader IsNot Nothing Then
                Reader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Merges the requested change through Aenderart_ProduktSpeicherung, so an existing state such
    ''' as LN survives, then saves inside the caller's transaction.
    ''' </summary>
    Friend Sub DatenSpeichernInDB_EinAus_ListenEA(ByVal AenderArt As eAenderArt, ByVal TR As OleDbTransaction)

        Aenderart_ProduktSpeicherung = AenderArt   '51: vor Atrr-Änderung auf LN (Aenderart ALT)
        Me._DatenSpeichernInDB(TR, True)
    End Sub

    ''' <summary>
    ''' Same merge as above, but saves without a transaction by passing Nothing and False.
    ''' </summary>
    Friend Sub DatenSpeichernInDB_EinAus_ListenEA(ByVal AenderArt As eAenderArt)

        Aenderart_ProduktSpeicherung = AenderArt   '51: vor Atrr-Änderung auf LN (Aenderart ALT)
        Me._DatenSpeichernInDB(Nothing, False)
    End Sub

    ''' <summary>
    ''' Assigns the change state field directly, which bypasses the checks of both property setters,
    ''' then saves within TR.
    ''' </summary>
    Friend Sub DatenSpeichernInDB_EinAus(ByVal Aenderart_ As eAenderArt, ByVal TR As OleDbTransaction)

        AenderArt = Aenderart_   '51: vor Atrr-Änderung auf LN (Aenderart ALT)
        Me._DatenSpeichernInDB(TR, True)
    End Sub
    ''' <summary>
    ''' Direct assignment as in the overload above, saving without a transaction.
    ''' </summary>
    Friend Sub DatenSpeichernInDB_EinAus(ByVal Aenderart_ As eAenderArt)

        AenderArt = Aenderart_   '51: vor Atrr-Änderung auf LN (Aenderart ALT)
        Me._DatenSpeichernInDB(Nothing, False)
    End Sub

    ''' <summary>
    ''' Stores the yearly amount for one Betrag per interval in _jahrBetrag and also returns it. A
    ''' missing or zero Betrag gives 0 before the interval is checked.
    ''' </summary>
    Public Function JahrBetrag_setzen() As Double
        If Betrag = Double.MinValue OrElse Betrag = 0.0 Then
            _jahrBetrag = 0.0

            Return 0
        End If

        Select Case _IntervallAllMon
            Case [Byte].MaxValue, 0
                ' An unset interval throws, while a missing Betrag returned earlier without
                ' reaching this check.
                Throw New Exception("Intervall ist noch nicht gesetzt. Jährlicher Betrag kann nicht ermittelt werden.")
            Case 13 'Wochen
                ' Weekly: 52 1/7 payments a year, so a Betrag of 100 gives 100*365/7 = 5214.2857,
                ' rounded to 5214.29.
                _jahrBetrag = _Betrag * 365 / 7
                _jahrBetrag = Class_KfmRechnen.KfmRunden(_jahrBetrag, 2)

            Case 99 ''''' Keine Zahlung
                ' Code 99 carries no yearly amount.
                _jahrBetrag = 0
            Case Else
                ' Months per payment: a Betrag of 100 quarterly (3) gives 100/3*12 = 400, and 50
                ' every 2 months gives 300.
                _jahrBetrag = _Betrag / _IntervallAllMon * 12
                _jahrBetrag = Class_KfmRechnen.KfmRunden(_jahrBetrag, 2)
        End Select
        Return (_jahrBetrag)
    End Function
    ''' <summary>
    ''' Sets Betrag to the amount in force on Datum for ArtBerechnung 1, stepping from
    ''' DynStartBetrag by DynProz every DynIntervall months. A missing date means today.
    ''' </summary>
    Public Sub AktuellenBeitrag_setzen_beiDynamisierung(Datum As Date)

        '''''________________________________________________________
        ''''' Wenn Ändern, Löschen die Betrag soll, also in dem die Dynamisierung mitgereauscht wird,
        ''''' bevor man speichert, auch löschen oder der das Vertragsgameinde ändert
        ''''' Wenn man dann die Stand eibgibt, der Bestand vor dem Löschen
        ''''' kann man also nicht hier, sondern bei der Speicherung die Dynamisierung durchführen. Dann muss man aber den aktuellen Betrag ausgeben

        If Datum = Date.MinValue Then Datum = Today()

        If Datum = Date.MinValue Then
            Datum = Today()
        End If

        ' Fixed and one-off amounts are left as they are.
        If Not _ArtBerechnung = 1 Then
            Exit Sub ''' nur bei dynamisierten Beiträgen
        End If

        Dim Dynstart As Date
        Dim Dynproz, DynStartBetrag As Double
        Dim Intervall As Byte
        Dim LfdNr As Long

        '''''________________________________________________________

        Try

            '''''________________________________________________________
            ''''' 1. Wenn Datum vor dem Beginn liegt, dann = 0
            If Datum < _Ab Then
                _Betrag = 0
                Exit Sub
            End If

            '''''________________________________________________________
            ''''' 1.1. Wenn Datum nach Ende Dynamisierung liegt, dann = 0
            If _Bis <> Nothing Then
                ' Bis is compared only when it is set. Beyond it the amount is 0, just as before
                ' Ab.
                If Datum > _Bis Then
                    ' The Betrag property writes the same field as _Betrag.
                    Betrag = 0
                    Exit Sub
                End If
            End If

            If _DynIntervall = 13 Then 'Wochen
                ' Shows a message box and leaves Betrag unchanged.
                MessageBox.Show("Wöchentliche Dynamisierung wird nicht unterstützt!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            '''''________________________________________________________
            ''''' Dynamisierung beginnt  mit DynStart; Startbetrag wird erst nach Dynintervall um DynProz gesteigert.
            Dynstart = _DynStart
            DynStartBetrag = _DynStartBetrag
            Dynproz = _DynProz
            Intervall = DynIntervall
            LfdNr = 0


            ' Each pass applies one raise whose date is on or before Datum. With DynStart
            ' 1/1/2020, 12 months, 3 %, start 100 and Datum 15/6/2021: the 1/1/2020 raise gives
            ' 103, the 1/1/2021 raise gives 106.09, and the next date 1/1/2022 stops the loop.
            Do Until Datum < Dynstart
                LfdNr += _DynIntervall  '45
                ' Each step date is computed again from _DynStart instead of from the previous
                ' date. DateSerial carries month overflow into the year, so month 13 becomes
                ' January of the next year.
                Dynstart = DateSerial(_DynStart.Year, _DynStart.Month + LfdNr, _DynStart.Day)

                DynStartBetrag += ((DynStartBetrag * _DynProz) / 100)
                DynStartBetrag = Class_KfmRechnen.KfmRunden(DynStartBetrag, 2)
            Loop
            ' Only the result of the last raise is stored; the steps in between are not kept.
            _Betrag = DynStartBetrag


        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "cEinAus > AktuellenBeitrag_setzen_beiDynamisierung")
        End Try

    End Sub
    ''' <summary>
    ''' Adds up all payments from Ab up to the earlier of dBis and a set Bis. A dBis before Ab gives
    ''' 0. ArtBerechnung values other than 0, 1 and 3 reach the end of the function and return the
    ''' default 0.
    ''' </summary>
    Public Function Summe_der_Betraege_berechnen(ByVal dBis As Date) As Double

        Dim Sum As Double = 0
        Dim dAb As Date
        Dim LfdNr As Long
        Dim dBis_modifizieren As Date

        dAb = Ab
        dBis_modifizieren = Bis
        LfdNr = 0

        If dBis < dAb Then
            Return 0
        End If

        ' A Bis that is not set means the caller's dBis is the end, and a Bis earlier than dBis
        ' wins over it.
        If dBis_modifizieren = Nothing Then
            dBis_modifizieren = dBis
        Else
            If dBis_modifizieren < dBis Then
                '''' dann alte dBis gilt
            Else
                dBis_modifizieren = dBis
            End If
        End If

        ' A fixed amount every Intervallallmon months, or every week for 13. An Intervallallmon of 0
        ' never advances dAb, so the loop stops after the first pass and gives 0.
        If ArtBerechnung = 0 Then

            ' Example: Ab 15/1/2024, interval 3, Betrag 100, end 31/12/2024 gives payments on
            ' 15/1, 15/4, 15/7 and 15/10, so 400. The next date, 15/1/2025, ends the loop.
            Do
                If dAb <= dBis_modifizieren Then
                    Sum += Betrag
                End If
                '''''____________________________________________________
                ''''' Nächster Durchgang
                If Intervallallmon = 13 Then 'Wochen
                    LfdNr += 1
                    ' Weekly payments are spaced 7 days apart, counted from _Ab.
                    dAb = _Ab.AddDays(7 * LfdNr)
                Else
                    LfdNr += Intervallallmon
                    ' AddMonths from _Ab keeps the day where the month allows it: Ab 31/1/2024
                    ' gives 30/4 after 3 months and 31/7 after 6, instead of drifting to the 30th.
                    dAb = _Ab.AddMonths(LfdNr)
                End If

            Loop Until dAb > dBis_modifizieren Or dAb.Year > 2100 Or Intervallallmon = 0
            ' A loop cut off by the year 2100 gives 0 rather than a partial sum.
            If dAb.Year > 2100 Or Intervallallmon = 0 Then
                Sum = 0   ''Fehler abfangen
            End If

            Return Sum

        ElseIf ArtBerechnung = 3 Then
            ' A one-off counts its Betrag once, provided Ab lies on or before the end.
            If dAb <= dBis_modifizieren Then
                Sum = Betrag
            End If

            Return Sum

        ElseIf ArtBerechnung = 1 Then
            '''''________________________________________________________
            ''''' Dynamisch berechneten Betrag
            ListeErstellenDynBetraege()
            Dim Betrag_berechnet As Double = 0
            Do
                ' The first pass adds the amount at Ab without checking it against the end. Each
                ' later date is checked only by the loop condition. With the table from
                ' ListeErstellenDynBetraege, yearly payments from 1/1/2019 to 31/12/2021 add 100 +
                ' 103 + 106.09 = 309.09.
                Sum += GetDynBeitragAm(dAb)
                '''''____________________________________________________
                ''''' Nächster Durchgang
                LfdNr += Intervallallmon
                ' DateSerial from _Ab, so the payment dates do not drift from month to month.
                dAb = DateSerial(_Ab.Year, _Ab.Month + LfdNr, _Ab.Day)

            Loop Until dAb > dBis_modifizieren Or dAb.Year > 2100 Or Intervallallmon = 0
            If dAb.Year > 2100 Or Intervallallmon = 0 Then
                Sum = 0 ''Fehler abfangen
            End If
            ' The table is dropped after each sum. A later call to GetDynBeitragAm without
            ' rebuilding it reports an error and returns 0.
            Beitragsliste.Clear()
            Beitragsliste = Nothing 'Dictionary verwerfen (gemäß konzeption zur Indizierung abgelegter Beiträge)
            Return Sum
        Else
            '''''_________________________________________
            '''''noch kein Implementierung : Pauschal, Einmalig

        End If
    End Function

    ''' <summary>
    ''' Gives today's amount converted to a per-month figure. A date outside Ab to Bis, a one-off
    ''' entry (ArtBerechnung 3) or an unset interval gives 0.
    ''' </summary>
    Function Betraege_Mon_heute() As Double

        Dim Betraege As Double = 0.0
        Dim dAb, dBis As Date


        dAb = Ab
        dBis = Bis

        If ArtBerechnung = 0 Then
            ' An open end is treated as lasting forever, so only Ab decides.
            If dBis = Nothing Then dBis = Date.MaxValue
            If dAb <= Today() And dBis >= Today() Then
                '''''_________________________________________
                ''''' Fall klar    AKtueller Zeitstand ist in der Periode Ab - Bis der EA
                Betraege = Betrag

            Else
                '''''_________________________________________
                ''''' Fall du schuldest mir Geld und ich weiß nicht was und ich weiß auch nicht wofür

                Betraege = 0.0
            End If

        ElseIf ArtBerechnung = 3 Then
            ' One-off entries return 0 at once, before the interval conversion.
            Return 0.0

        ElseIf ArtBerechnung = 1 Then

            '''''_________________________________________
            ''''' dynamische Beträge

            ListeErstellenDynBetraege()
            ' Looked up on today's date. Before Ab or after a set Bis this gives 0.
            If dBis = Nothing OrElse dBis >= Today() Then
                Betraege += GetDynBeitragAm(Today())
            End If
            '''''________________________________________
            ''''' Beitragsliste im Dictionary wird wieder gelöscht, gem. eingänglicher Konzeption
            Beitragsliste.Clear()
            Beitragsliste = Nothing 'Dictionary verwerfen (gemäß konzeption zur Indizierung abgelegter Beiträge)

        Else


        End If

        ' The amount per interval is turned into a monthly figure. An unset interval returns 0
        ' even when an amount was found.
        Select Case _IntervallAllMon
            Case [Byte].MaxValue, 0
                Return (0.0)
            Case 13 'Wochen
                ' A weekly 10 gives 10*365/7/12 = 43.452, rounded to 43.45 per month.
                Betraege = Betraege * 365 / 7 / 12
                Betraege = Class_KfmRechnen.KfmRunden(Betraege, 2)

            Case 99
                Betraege = 0
            Case Else
                ' A quarterly 300 gives 100 per month, and a yearly 1200 gives 100.
                Betraege /= _IntervallAllMon
                Betraege = Class_KfmRechnen.KfmRunden(Betraege, 2)
        End Select

        Return Betraege
    End Function

    ''' <summary>
    ''' Fills Beitragsliste with the date from which each amount applies: DynStartBetrag at Ab, one
    ''' raise at DynStart, then a further raise every DynIntervall months. The last entry added is
    ''' the first date after the end.
    ''' </summary>
    Private Sub ListeErstellenDynBetraege()

        '''' die Beiträge bis zum Endzeitpunkt Bis werden in ein Dictionary Beitrgsliste geschrieben.
        '''''________________________________________________________
        '''''________________________________________________________
        Dim Dynstart As Date = _DynStart
        Dim DynStartBetrag As Double = _DynStartBetrag
        Dim Dynbis As Date
        Dim Dynproz As Double = _DynProz
        Dim Intervall As Byte = DynIntervall
        Dim LfdNr As Long = 0
        Beitragsliste = New Dictionary(Of DateTime, Double)
        If _Bis = Nothing Then
            ' With no Bis the table runs to 1/1/2200, which lies past the 2100 limit used by
            ' Summe_der_Betraege_berechnen.
            Dynbis = #1/1/2200#
        Else
            Dynbis = _Bis
        End If

        '''''_____________________________________
        ''''' Startbetrag
        Beitragsliste.Add(_Ab, DynStartBetrag)
        ' The first raise is applied before the loop, so the amount keyed on DynStart is already
        ' one step above the start amount, the same as in
        ' AktuellenBeitrag_setzen_beiDynamisierung.
        DynStartBetrag += ((DynStartBetrag * _DynProz) / 100)
        DynStartBetrag = Class_KfmRechnen.KfmRunden(DynStartBetrag, 2)
        ' The indexer replaces the value, so when DynStart equals Ab the raised amount overwrites
        ' the start entry instead of throwing as Add would.
        Beitragsliste(Dynstart) = DynStartBetrag
        Do
            LfdNr += _DynIntervall  '45
            Dynstart = DateSerial(_DynStart.Year, _DynStart.Month + LfdNr, _DynStart.Day)

            DynStartBetrag += ((DynStartBetrag * _DynProz) / 100)
            DynStartBetrag = Class_KfmRechnen.KfmRunden(DynStartBetrag, 2)
            ' Example: Ab 1/1/2019, DynStart 1/1/2020, 12 months, 3 %, start 100 and Bis
            ' 31/12/2021 give 100, 103 at 1/1/2020, 106.09 at 1/1/2021, and finally 109.27 at
            ' 1/1/2022, which ends the loop.
            Beitragsliste.Add(Dynstart, DynStartBetrag)

        Loop Until Dynstart > Dynbis


    End Sub
    ''' <summary>
    ''' Returns the amount of the latest entry whose date is on or before d. A d before every key
    ''' gives 0. The scan assumes the entries arrive in ascending date order.
    ''' </summary>
    Private Function GetDynBeitragAm(d As Date) As Double

        '''''________________________________________________________
        ''''' im Dictionary Beitragsliste ist nach der Book-To-Book Methode indiziert, verteuert und gespeichert.
        ''''' Beitragsliste.Key ist das Datum, die Beitragsliste.Value der Betrag, der ab dem Key-Datum gewesen, engilt a la Book-To-Book
        ''''' Für das Datum d wird der Wert hier übermittelt. Key < als das angefragt Datum. Wert a la Book-To-Book

        Dim _Result As Double = 0
        ' The table exists only inside Summe_der_Betraege_berechnen and Betraege_Mon_heute.
        ' Outside them this reports an error and returns 0.
        If Beitragsliste Is Nothing Then
            Class_Fehler.Fehler("GetDynBeitragAm > Beitragsliste ist noch nicht initialisiert.")
            Return 0
        End If
        For Each kvpair As KeyValuePair(Of Date, Double) In Beitragsliste
            ' The first key after d ends the scan. With the example table, d = 15/6/2020 passes
            ' 1/1/2019 and 1/1/2020, stops at 1/1/2021, and returns 103.
            If d < kvpair.Key Then

                Return (_Result)
            Else
                _Result = kvpair.Value

            End If

        Next
        Return (_Result)
    End Function

   

    ''' <summary>
    ''' Finds the EinAus ID for a contract and direction flag and stores it in ID_EA, ready for
    ''' DatenLesenAusDB_EinAus. When nothing is found, an error is reported and ID_EA keeps its old
    ''' value.
    ''' </summary>
    Public Sub ID_EA_anhand_ID_Vertrag_ermitteln(ID_Vertrag As System.Guid, JN_EinAus As Boolean)
        Dim SQLString As String, _ID As Object


        ' The contract Guid and the flag are written into the SQL text as literals, with the flag
        ' as "True" or "False".
        SQLString = "Select ID From EinAus Where ID__Vertrag = {Guid {" & ID_Vertrag.ToString & "}} " &
                     "AND JN__EinAus = " & JN_EinAus.ToString()

        ' Only the single value returned by DB_Scalar is used, and it is cast straight to Guid.
        _ID = Class_DBCmd.DB_Scalar(SQLString, oDB.Conn)
        If _ID = Nothing Then
            Class_Fehler.Fehler("ID von Datensatz in EINAUS wurde nicht gefunden. ID_Vertrag: " & ID_Vertrag.ToString)
        Else
            _ID_EA = DirectCast(_ID, System.Guid)
        End If
    End Sub
    ''' <summary>
    ''' Narrows the same lookup to rows whose byt_lfdNr lies between the two bounds, both inclusive;
    ''' equal bounds select a single lfdNr.
    ''' </summary>
    Public Sub ID_EA_anhand_ID_Vertrag_ermitteln(ID_Vertrag As System.Guid, JN_EinAus As Boolean, byt_lfdNrVON As Byte, byt_lfdNrBIS As Byte)
        Dim SQLString As String, _ID As Object


        SQLString = "Select ID From EinAus " &
                    " Where ID__Vertrag = {Guid {" & ID_Vertrag.ToString & "}} " &
                     "AND JN__EinAus = " & JN_EinAus.ToString() & " AND " &
                     " byt_lfdNr >= " & byt_lfdNrVON.ToString & " AND byt_lfdNr <= " & byt_lfdNrBIS.ToString
        _ID = Class_DBCmd.DB_Scalar(SQLString, oDB.Conn)
        If _ID = Nothing Then
            Class_Fehler.Fehler("ID von Datensatz in EINAUS wurde nicht gefunden. ID_Vertrag: " & ID_Vertrag.ToString)
        Else
            _ID_EA = DirectCast(_ID, System.Guid)
        End If
    End Sub
    ''' <summary>
    ''' Filters on the contract alone, without the direction flag.
    ''' </summary>
    Public Sub ID_EA_anhand_ID_Vertrag_ermitteln(ID_Vertrag As System.Guid)
        Dim SQLString As String, _ID As Object


        SQLString = "Select ID From EinAus Where ID__Vertrag = {Guid {" & ID_Vertrag.ToString & "}} "

        _ID = Class_DBCmd.DB_Scalar(SQLString, oDB.Conn)
        If _ID = Nothing Then
            Class_Fehler.Fehler("ID von Datensatz in EINAUS wurde nicht gefunden. ID_Vertrag: " & ID_Vertrag.ToString)
        Else
            _ID_EA = DirectCast(_ID, System.Guid)
        End If
    End Sub
#End Region

End Class
