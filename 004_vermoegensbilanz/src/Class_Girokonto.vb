' Manages one current-account contract. It loads and saves the contract record together with its
' asset record, bank partner, account details and three income/expense entries: regular payments,
' debit interest and credit interest. All of these are tied together by the contract's Guid. After
' a balance change, Wert_Aktualisiert recomputes debit interest and then credit interest into
' those entries, and Projektdaten_Speichern then writes everything in one transaction.
' Get_Umsaetze_Unreg, the report row and the interest routines all read the objects filled by
' Projektdaten_Laden, so that call has to come first.
Imports System.Data.OleDb


''' <summary>
''' Every member works on the public objects below, so an instance stands for one contract at a time
''' and is reloaded through Projektdaten_Laden to switch to another.
''' </summary>
Public Class Class_Girokonto
    Implements iVVDaten
    Implements iVVReportDaten
    Implements iVV_Umsaetze_unreg
    Implements iVV_WertAktualisiert
    Implements iVVDatenAktualisieren

    ''' <summary>
    ''' Contract record whose ID keys the related records: its foreign keys locate the asset,
    ''' partner and detail records, and the three entries and the deleted postings are found by it.
    ''' </summary>
    Public oVertrag As New cVertrag
    Public oVermVerb As New cVermVerb
    Public oVP As New cVertragspartner
    ''' <summary>
    ''' Holds the dispo limit, the rates and the interest-calculation modes that HabenZinsRechnen,
    ''' SollZinsRechnen and Get_Umsaetze_Unreg branch on.
    ''' </summary>
    Public oDetail As New cDetailGirokonto
    Public oEinAus_Geb As New cEinAus '           Einnahme/Ausgabe Gehalt/Rente/Miete 
    ''' <summary>
    ''' SollZinsRechnen_Berechnen writes its Betrag, and its Intervallallmon sets the debit-interest
    ''' period (13 is handled as weekly).
    ''' </summary>
    Public oEinAus_SollZi As New cEinAus '           Einnahme/Ausgabe Sollzins
    ''' <summary>
    ''' Its Intervallallmon, Faellig and Ab drive the credit-interest postings; HabenZinsRechnen
    ''' writes its Betrag and jahrBetrag.
    ''' </summary>
    Public oEinAus_HabenZi As New cEinAus '           Einnahme/Ausgabe Habenzins
    ''' <summary>
    ''' Payment plan that only Zahlungsplan_Fuellen fills.
    ''' </summary>
    Public oZP As New Class_Zahlungsplan

    Private _AenderArt As M_Prog.eAenderArt
    ''' <summary>
    ''' Set only in Projektdaten_Laden: a fresh Guid for a new contract, otherwise the ID passed in.
    ''' </summary>
    Private _ID_Vertrag As Guid
    Public ReadOnly Property ID_Vertrag() As System.Guid
        Get
            Return _ID_Vertrag
        End Get
    End Property

    ''' <summary>
    ''' Fills all member objects for an existing contract. For a new one it only creates the
    ''' contract ID; the other objects keep their freshly constructed state until the caller sets
    ''' them.
    ''' </summary>
    Friend Sub Projektdaten_Laden(ByVal AenderArt As M_Prog.eAenderArt, ByVal ID_Vertrag1 As System.Guid, ByVal ID_VermVerb1 As System.Guid) Implements vermoegensbilanz.iVVDaten.Projektdaten_Laden
        _AenderArt = AenderArt

        ' The new Guid is copied into oVertrag.ID at once so that later saves and lookups use the
        ' same key.
        If AenderArt = M_Prog.eAenderArt.Neu Then
            _ID_Vertrag = System.Guid.NewGuid
            oVertrag.ID = _ID_Vertrag
        Else
            _ID_Vertrag = ID_Vertrag1
        End If

        If AenderArt <> M_Prog.eAenderArt.Neu Then
            ' The contract is read first because its stored references (VermVerb, Vertragspartner,
            ' Vertragsdetails) are what locate the asset, partner and detail records.
            oVertrag.DatenLesenAusDB(_ID_Vertrag, "")
            oVermVerb.ID = oVertrag.VermVerb
            oVermVerb.DatenLesenAusDB(oVermVerb.ID)

            oVP.DatenLesenAusDB(oVertrag.Vertragspartner)
            oDetail.DatenLesenAusDB(oVertrag.Vertragsdetails)

            ' The three entries are told apart only by the flag and number arguments passed with
            ' the contract ID; each lookup must run before its DatenLesenAusDB_EinAus call, which
            ' reads the entry found.
            oEinAus_Geb.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, False, 3, 3)
            oEinAus_Geb.DatenLesenAusDB_EinAus()
            oEinAus_SollZi.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, False, 4, 4)
            oEinAus_SollZi.DatenLesenAusDB_EinAus()
            oEinAus_HabenZi.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, True, 0, 0)
            oEinAus_HabenZi.DatenLesenAusDB_EinAus()
        End If
    End Sub

    ''' <summary>
    ''' Writes all member objects in the order the AenderArt requires, inside one transaction on the
    ''' shared connection. Any exception rolls back every step, so the records never end up partly
    ''' saved.
    ''' </summary>
    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt) Implements iVVDaten.Projektdaten_Speichern
        ' The connection is opened here and closed on both the commit path and the rollback path.
        oDB.Conn.Open()
        Dim SQLTrans As OleDb.OleDbTransaction = oDB.Conn.BeginTransaction
        Dim Ergebnis As Integer
        Dim strSQL As String

        Try
            ' For a new contract, the asset and detail records are saved before the contract so
            ' that their IDs exist when the contract stores them as references; the entries
            ' receive the contract ID before they are saved.
            If AenderArt = eAenderArt.Neu Then
                oVermVerb.DatenSpeichernInDB(AenderArt, SQLTrans)
                oDetail.DatenSpeichernInDB(AenderArt, SQLTrans)

                oVertrag.Vertragspartner = oVP.ID
                oVertrag.VermVerb = oVermVerb.ID
                oVertrag.Vertragsdetails = oDetail.ID
                oVertrag.ID = _ID_Vertrag
                oVertrag.DatenSpeichernInDB(AenderArt, SQLTrans)

                oEinAus_Geb.ID_Vertrag = _ID_Vertrag
                oEinAus_Geb.DatenSpeichernInDB_EinAus(AenderArt, SQLTrans)
                oEinAus_SollZi.ID_Vertrag = _ID_Vertrag
                oEinAus_SollZi.DatenSpeichernInDB_EinAus(AenderArt, SQLTrans)
                oEinAus_HabenZi.ID_Vertrag = _ID_Vertrag
                oEinAus_HabenZi.DatenSpeichernInDB_EinAus(AenderArt, SQLTrans)
            End If

            ' When changing, only the partner reference is refreshed; the asset and detail
            ' references stay as they were loaded.
            If AenderArt = eAenderArt.Aendern Then
                oDetail.DatenSpeichernInDB(AenderArt, SQLTrans)
                oVermVerb.DatenSpeichernInDB(AenderArt, SQLTrans)

                oVertrag.Vertragspartner = oVP.ID
                oVertrag.DatenSpeichernInDB(AenderArt, SQLTrans)

                oEinAus_Geb.DatenSpeichernInDB_EinAus(AenderArt, SQLTrans)
                oEinAus_SollZi.DatenSpeichernInDB_EinAus(AenderArt, SQLTrans)
                oEinAus_HabenZi.DatenSpeichernInDB_EinAus(AenderArt, SQLTrans)
            End If

            ' Deleting also removes postings and single income/expense rows keyed on this contract
            ' ID, in the same transaction as the records themselves.
            If AenderArt = eAenderArt.Loeschen Then

                oDetail.DatenSpeichernInDB(AenderArt, SQLTrans)
                oVermVerb.DatenSpeichernInDB(AenderArt, SQLTrans)
                oVertrag.DatenSpeichernInDB(AenderArt, SQLTrans)
                oEinAus_Geb.DatenSpeichernInDB_EinAus(AenderArt, SQLTrans)
                oEinAus_SollZi.DatenSpeichernInDB_EinAus(AenderArt, SQLTrans)
                oEinAus_HabenZi.DatenSpeichernInDB_EinAus(AenderArt, SQLTrans)

                strSQL = "DELETE * FROM Umsaetze WHERE id__idKonto={Guid {" & _ID_Vertrag.ToString & "}}" 'kann sich um Umsaetze UNREG handeln
                Ergebnis = db_ExecuteNonQuery(strSQL, oDB.Conn, SQLTrans)
            End If

            If AenderArt = eAenderArt.Loeschen Then
                Call db_ExecuteNonQuery("Delete * From EinAusEinzeln WHERE ID__idFremd={Guid {" & ID_Vertrag.ToString & "}}", oDB.Conn, SQLTrans)

            End If
            ' Reached only if every statement above succeeded, so a commit means all records
            ' changed together.
            SQLTrans.Commit()

            If Not (oDB.Conn.State = ConnectionState.Closed) Then oDB.Conn.Close()
        Catch ex As Exception
            Fehler(ex, "class Girokonto > Projektdaten_Speichern")
            SQLTrans.Rollback()
            If Not (oDB.Conn.State = ConnectionState.Closed) Then oDB.Conn.Close()
        End Try
    End Sub

    '-------------------------------------------------------------------------------------------------------------
    '------------------------------- Zinsberechnung/ Kontoauszüge ------------------------------------------------


    Public Function StartAktHabenzinsZeitraum(ByVal intervallAllMon As Integer, ByVal Faellig As Date) As Date
        'gibt das FälligkeitsDatum des aktuellen Habenzins-Zeitraums zurück (das letzte liegt in der Vergangenheit) 
        Dim i As Integer

        Dim H_ZinsFaellig As Date
        ' The anchor is the due day and month in the next calendar year; the loop steps back
        ' interval × i months from that fixed anchor until it reaches a date not after today,
        ' which gives the latest due date on or before today. Because each step is measured from
        ' the anchor, AddMonths clamping a day 31 does not carry over to later steps. Example:
        ' interval 3 tries 3, 6, 9… months back. An interval of 0 would never move the date;
        ' Daten_Aktualisieren calls this only with a positive interval.
        H_ZinsFaellig = DateSerial(Today.Date.Year + 1, Faellig.Month, Faellig.Day)

        Dim Zeitraum_Aktuell As Date '     FälligkeitsDatum eines Zinszeitraums

        i = 0
        Do
            i += 1
            Zeitraum_Aktuell = H_ZinsFaellig.AddMonths(intervallAllMon * i * -1)
        Loop While Zeitraum_Aktuell > Today.Date()
        Return Zeitraum_Aktuell
    End Function

    ''' <summary>
    ''' Splits a deposit period into a first partial interest span up to the first due date, regular
    ''' full-interval interest, and a last partial span; all results come back through the ByRef
    ''' pairs of amount, from-date and to-date. The partial amounts are passed to Zins with each
    ''' span's start and end.
    ''' </summary>
    Private Sub UmsaetzeErmitteln_Habenzinsen(ByVal Kapital As Decimal, _
            ByVal AnlageAb As Date, ByVal AnlageBis As Date, _
            ByVal ZinsTermin As Date, ByVal IntervallAllMon As Byte, _
            ByVal zinssatz As Double, ByRef ZinsLfd As Double, _
            ByRef ZinslfdAb As Date, ByRef ZinslfdBis As Date, _
            ByRef ZinsErster As Double, ByRef ZinsErsterAb As Date, _
            ByRef ZinsErsterBis As Date, ByRef ZinsLetzter As Double, _
            ByRef ZinsLetzterAb As Date, ByRef ZinsLetzterBis As Date)
        'Die Gesamtzinsdauer besteht aus Kapitalanlagebeginn bis erstem Zinstermin (Erster),
        'den laufenden Zinsterminen (Lfd) und dem letzten Zinstermin bis Kapitalanlageende (Letzter).

        Dim ErsterZinstermin As Date
        Dim Letzter_Zinstermin As Date
        Dim Fall As Byte

        ' Full regular amount: for example, 10000 at 1.2 % gives 10000 × 1.2 / 1200 = 10 per
        ' month, × 3 = 30 for a quarterly interval.
        ZinsLfd = Kapital * zinssatz / 1200 'Zins/Termin = Anlage * Zinssatz% / 12 * Intervall
        ZinsLfd = ZinsLfd * IntervallAllMon
        Try
            ' If either the start or the end date is missing, the case is treated as "many terms",
            ' and the first and last due dates are not searched; the branches below then check
            ' each missing date separately.
            If Not (AnlageAb <> Nothing AndAlso AnlageBis <> Nothing) Then
                Fall = 1
            Else
                'Anlagedauer---------------
                ErsterZinstermin = ZinsTermin

                'ersten Zinstermin nach AnlageAb suchen
                ErsterZinstermin = DateSerial(AnlageAb.Year - 1, ErsterZinstermin.Month, ErsterZinstermin.Day)
                ' Starting a year before AnlageAb and stepping forward by the interval yields the
                ' first due date strictly after AnlageAb; a positive interval is required for the
                ' loop to advance.
                Do
                    ErsterZinstermin = ErsterZinstermin.AddMonths(IntervallAllMon)
                Loop While ErsterZinstermin <= AnlageAb

                'letzten Zinstermin vor AnlageBis suchen
                Letzter_Zinstermin = ZinsTermin
                ' Mirror search: from a year after AnlageBis, step back to the last due date
                ' strictly before AnlageBis.
                Letzter_Zinstermin = DateSerial(AnlageBis.Year + 1, Letzter_Zinstermin.Month, Letzter_Zinstermin.Day)
                Do
                    Letzter_Zinstermin = Letzter_Zinstermin.AddMonths(-IntervallAllMon)
                Loop While Letzter_Zinstermin >= AnlageBis

                ' Quarter-end due dates as an example: a deposit from mid-February to mid-March
                ' finds its last due date at the end of December, which is before the start, so
                ' Fall 3; mid-February to mid-May finds first and last both at the end of March,
                ' so Fall 2; mid-February to mid-August finds end of March and end of June, so
                ' Fall 1.
                If Letzter_Zinstermin <= AnlageAb Then
                    Fall = 3
                ElseIf Letzter_Zinstermin = ErsterZinstermin Then
                    Fall = 2
                Else
                    Fall = 1
                End If
            End If

            ' No due date falls inside the deposit, so the whole period is a single partial span.
            If Fall = 3 Then '--Anlagedauer innerhalb von Zinstermin
                ZinsLfd = 0
                ZinslfdAb = Nothing
                ZinslfdBis = Nothing

                ZinsErster = 0 '       erster Zins 
                ZinsErsterAb = Nothing
                ZinsErsterBis = Nothing

                ZinsLetzter = Zins(0, Kapital, zinssatz, AnlageAb, AnlageBis) 'letzter Zins
                ZinsLetzterAb = AnlageAb
                ZinsLetzterBis = AnlageBis
            End If
            ' Exactly one due date falls inside, so there are two partial spans meeting at that
            ' date and no regular interest.
            If Fall = 2 Then '--Anlagedauer zwischen 2 Zinsterminen
                ZinsLfd = 0
                ZinslfdAb = Nothing
                ZinslfdBis = Nothing

                ZinsErster = Zins(0, Kapital, zinssatz, AnlageAb, ErsterZinstermin) 'erster Zins
                ZinsErsterAb = AnlageAb
                ZinsErsterBis = ErsterZinstermin

                ZinsLetzter = Zins(0, Kapital, zinssatz, Letzter_Zinstermin, AnlageBis) 'letzter Zins
                ZinsLetzterAb = ErsterZinstermin.AddDays(+1)
                ZinsLetzterBis = AnlageBis
            End If

            ' Several due dates fall inside; ZinsLfd keeps the full-interval amount computed
            ' above.
            If Fall = 1 Then '--mehr als 2 Zinstermine
                'a) ersten Zins
                If AnlageAb = Nothing Then
                    ZinsErster = 0
                    ZinsErsterAb = Nothing
                    ZinsErsterBis = Nothing
                Else
                    ZinsErster = Zins(0, Kapital, zinssatz, AnlageAb, ErsterZinstermin) 'erster Zins
                    ZinsErsterAb = AnlageAb
                    ZinsErsterBis = ErsterZinstermin
                End If

                'b) laufende (wiederkehrende) Zinsen
                ZinsLfd = ZinsLfd

                If AnlageAb = Nothing Then
                    ZinslfdAb = Nothing
                Else
                    ZinslfdAb = ErsterZinstermin.AddDays(+1)
                End If

                If AnlageBis = Nothing Then
                    ZinslfdBis = Nothing
                Else
                    ZinslfdBis = AnlageBis.AddDays(-1)
                End If

                'c) letzten Zins
                If AnlageBis = Nothing Then
                    ZinsLetzter = 0
                    ZinsLetzterAb = Nothing
                    ZinsLetzterBis = Nothing
                Else
                    ZinsLetzter = Zins(0, Kapital, zinssatz, Letzter_Zinstermin, AnlageBis) 'letzter Zins
                    ZinsLetzterAb = AnlageBis
                    ZinsLetzterBis = AnlageBis
                End If

            End If
        Catch ex As Exception
            ' On an exception only the error is reported, and the ByRef outputs keep whatever had
            ' been assigned before the failure.
            Fehler(ex, "Girokonto > ZinsErmittlungTagesgeld")
        End Try
    End Sub

   
#Region "Zins-Zahlung"

    ''' <summary>
    ''' Appends credit-interest postings with due dates inside dAb–dBis to DT_Ums. It filters by
    ''' owner and account number, takes the interest base from the detail settings, and walks the
    ''' due-date grid from a start date to an optional end date. The first term inside the holding
    ''' period is paid pro rata, later terms in full, and a held part after the last full term is
    ''' paid on the next due date.
    ''' </summary>
    Public Sub Get_Umsaetze_Unreg(ByVal dAb As Date, ByVal dBis As Date, _
                                    ByVal bInhaber As Byte, ByVal sKontoNr As String, _
                                    ByVal ein1aus2einaus0 As Byte, ByVal NurKapitalErtraege As Boolean, _
                                    ByVal MitThesaurierende As Boolean, ByRef DT_Ums As DataTable) Implements iVV_Umsaetze_unreg.Get_Umsaetze_Unreg
        'Habenzins-Umsätze im Zeitraum dAb bis dBis berechnen und in DT_Ums eintragen
        'ein1aus2einaus0: Einnahme 1 / Ausgabe 2 / Einnahme und Ausgabe 0 (Default)

        Dim Date1 As Date '-               Ende der Vermögensbestandsdauer
        Dim Date2 As Date '-               Beginn der Zinsverrechnung
        Dim Kapital_bekannt As Double '-           Bezugswert für den Habenzins
        Dim Zinssatz As Double '-
        Dim Intervallallmon As Byte
        Dim Faelligzi As Date
        Dim ZinsBetrag As Decimal
        Dim ZinsBetrag_zugv As Double
        Dim NaechsterZahlTermin As Date '      nächster Zahltermin
        Dim Faellig_ZahlTermin As Date '         Fälligkeitsdatum eines Zinszeitraums
        Dim LetzterZahlTermin As Date '
        Dim j As Integer
        Dim Umsatz_Exists, hat_auch_Zinszahlung As Boolean

        ' 1. Eigner prüfen  
        Select Case bInhaber
            ' Owner filter: 0 accepts all; 1 and 2 accept that owner or 3; 3 accepts 3 or lower;
            ' any other value must match exactly.
            Case 0
            Case 1
                If oVertrag.Vertragseigner <> 1 And oVertrag.Vertragseigner <> 3 Then Exit Sub
            Case 2
                If oVertrag.Vertragseigner <> 2 And oVertrag.Vertragseigner <> 3 Then Exit Sub
            Case 3
                If oVertrag.Vertragseigner > 3 Then Exit Sub
            Case Else
                If oVertrag.Vertragseigner <> bInhaber Then Exit Sub
        End Select

        ' 2. Kontonummer prüfen
        If sKontoNr <> "" Then
            ' An empty account number means no filter.
            If sKontoNr <> oVertrag.Vertragsnummer Then Exit Sub
        End If

        ' 3. KH oder KL oder beide
        If ein1aus2einaus0 = 2 Then
            'nur Ausgabegeschäfte
        Else
            ' Only reached when income is requested (1 or 0): credit interest is always written as
            ' income, so a request for expenses only (2) yields no rows. Accumulating entries are
            ' skipped unless MitThesaurierende is set.
            If Not MitThesaurierende Then
                If oEinAus_HabenZi.thesaurierend Then Exit Sub
            End If

            '4. Bezugswert für die Habenzins-Berechnung
            If oDetail.Habenzinsberechnung = 0 Then
                ' Mode 0 uses the fixed balance from the detail record. Mode 1 uses the current
                ' asset value, and only if the record is an asset (VermFord). Any other mode
                ' leaves the base at 0, which exits below.
                Kapital_bekannt = oDetail.HabenzinsDSKtoStand
            End If
            If oDetail.Habenzinsberechnung = 1 Then
                If oVermVerb.VermFord Then
                    Kapital_bekannt = oVermVerb.WertAktuell
                Else
                    Kapital_bekannt = 0
                End If
            End If
            If Kapital_bekannt <= 0 Then Exit Sub '       Kapital = 0

            '5. Prüfungen der Berechnungsvoraussetzungen
            Zinssatz = oDetail.Habenzinssatz
            ' Date2 is where interest starts to count and Date1 where holding ends; either can be
            ' Nothing, meaning open-ended.
            Date2 = oVermVerb.Startdatum
            Date1 = oVermVerb.Enddatum
            Faelligzi = oEinAus_HabenZi.Faellig
            Intervallallmon = oEinAus_HabenZi.Intervallallmon
            NaechsterZahlTermin = oEinAus_HabenZi.Ab
            ' A known Ab date of the interest entry moves the start forward but never back.
            If NaechsterZahlTermin <> Nothing Then 'falls ab-Datum bekannt
                If (Date2 < NaechsterZahlTermin) Then 'und die Vermögensbestandsdauer vorher beginnt
                    Date2 = NaechsterZahlTermin   'Zinsverrechnung erst ab dem ab-Datum
                End If
            End If

            ' Double.MinValue serves as the "no rate" marker alongside 0.
            If Zinssatz = 0 Or Zinssatz = Double.MinValue Or Intervallallmon = 0 Then Exit Sub

            ' Full amount per term, rounded to cents: 5000 at 2 % with a 12-month interval gives
            ' 5000 × 2 / 1200 = 8.333… × 12 = 100.00.
            ZinsBetrag_zugv = Kapital_bekannt * Zinssatz / 1200
            ZinsBetrag_zugv *= Intervallallmon
            ZinsBetrag_zugv = KfmRunden(ZinsBetrag_zugv, 2)

            Try

                j = 1
                Umsatz_Exists = False
                hat_auch_Zinszahlung = False

                ' Erster Berechnungsstart für die erste Zinsverrechnung
                If Date2 <> Nothing Then
                    ' The grid anchor is the due day and month two years before the start (or
                    ' before dAb if there is no start), so it always lies before Date2 and the
                    ' first grid point after Date2 is found.
                    LetzterZahlTermin = DateSerial(Date2.Year - 2, Faelligzi.Month, Faelligzi.Day)
                Else
                    LetzterZahlTermin = DateSerial(dAb.Year - 2, Faelligzi.Month, Faelligzi.Day)
                End If

                ' Without a start date there is no pro-rata first term: every term inside the
                ' holding period gets the full amount.
                If Date2 = Nothing Then hat_auch_Zinszahlung = True

                Do
                    ' Each due date is computed from the fixed anchor (interval × j), so day
                    ' clamping does not accumulate across terms.
                    Faellig_ZahlTermin = LetzterZahlTermin.AddMonths(Intervallallmon * j)

                    ' für normale Zinsen
                    If (Faellig_ZahlTermin > Date2 Or Date2 = Nothing) And (Faellig_ZahlTermin <= Date1 Or Date1 = Nothing) Then
                        If Not hat_auch_Zinszahlung Then
                            ' The first term inside the period pays only from Date2 to this due
                            ' date.
                            ZinsBetrag = Zins(0, Kapital_bekannt, Zinssatz, Date2, Faellig_ZahlTermin)
                            ' neuen  Zinsumsatz schreiben
                            If Faellig_ZahlTermin >= dAb And Faellig_ZahlTermin <= dBis Then
                                ' Postings are computed for every term but added only when they
                                ' fall inside the requested range.
                                NeuenHZUmsatzSchreiben(Faellig_ZahlTermin, ZinsBetrag, DT_Ums)
                            End If

                            hat_auch_Zinszahlung = True
                            ' If holding ends exactly on a due date, that posting already covers
                            ' everything and no final stub is added.
                            If Faellig_ZahlTermin = Date1 Then Umsatz_Exists = True
                        Else '
                            ' neuen  Zinsumsatz schreiben
                            If Faellig_ZahlTermin >= dAb And Faellig_ZahlTermin <= dBis Then
                                NeuenHZUmsatzSchreiben(Faellig_ZahlTermin, ZinsBetrag_zugv, DT_Ums)
                            End If

                            If Faellig_ZahlTermin = Date1 Then Umsatz_Exists = True
                        End If
                    End If

                    ' Am Ende der Vermögensdauer aber vor dem nächsten folgenden Zinstermin
                    If Date1 <> Nothing And Faellig_ZahlTermin > Date1 Then
                        ' First due date after the end of holding: the held part of the last
                        ' period is paid on that due date.
                        If hat_auch_Zinszahlung Then
                            ' Full term amount minus interest for the unheld remainder: for
                            ' example, 25 per quarter minus the interest from Date1 to the due
                            ' date leaves the interest for the held days.
                            ZinsBetrag = ZinsBetrag_zugv - Zins(0, Kapital_bekannt, Zinssatz, Date1, Faellig_ZahlTermin)
                            ' neuen  Zinsumsatz schreiben
                            If Faellig_ZahlTermin >= dAb And Faellig_ZahlTermin <= dBis Then
                                NeuenHZUmsatzSchreiben(Faellig_ZahlTermin, ZinsBetrag, DT_Ums)
                            End If
                        Else
                            ' Holding ended before any term was paid, so the whole span from Date2
                            ' to Date1 is paid at once.
                            ZinsBetrag = Zins(0, Kapital_bekannt, Zinssatz, Date2, Date1)
                            ' neuen  Zinsumsatz schreiben
                            If Faellig_ZahlTermin >= dAb And Faellig_ZahlTermin <= dBis Then
                                NeuenHZUmsatzSchreiben(Faellig_ZahlTermin, ZinsBetrag, DT_Ums)
                            End If
                        End If

                        ' The end stub is the last posting, so the loop stops here.
                        Umsatz_Exists = True
                    End If

                    ' Passing dBis also stops the loop; with an open end date this is the only way
                    ' it stops.
                    If Faellig_ZahlTermin > dBis Then Umsatz_Exists = True

                    j += 1
                Loop While Not Umsatz_Exists


            Catch ex As Exception
                Fehler(ex, "Class Girokonto > Get_Umsaetze_Unreg")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds one income row for the credit-interest entry; DT_Ums must already have every column
    ''' named here. EinAus True marks income, and Variabel False marks a fixed amount.
    ''' </summary>
    Private Sub NeuenHZUmsatzSchreiben(ByVal Datum As Date, ByVal Betrag As Double, ByRef DT_Ums As DataTable)
        Dim ZeileUms As DataRow
        ZeileUms = DT_Ums.NewRow
        ZeileUms.Item("ID") = Me.oEinAus_HabenZi.ID_EA
        ZeileUms.Item("Datum") = Datum
        ZeileUms.Item("EinAus") = True
        ZeileUms.Item("Brutto") = Betrag
        ZeileUms.Item("Bezeichnung") = Me.oEinAus_HabenZi.Bezeichnung
        ZeileUms.Item("Variabel") = False 'bearbeitbar
        ZeileUms.Item("KontoNr") = AusDB(oVertrag.Vertragsnummer, 5)
        ZeileUms.Item("Vertrag") = oVertrag.Vertragsbezeichnung
        ZeileUms.Item("bKat") = oEinAus_HabenZi.bKat
        ZeileUms.Item("Art") = oEinAus_HabenZi.Art
        ZeileUms.Item("KI") = oVP.ID
        ZeileUms.Item("sKI") = oVP.Firma1
        ZeileUms.Item("Inhaber") = oVertrag.Vertragseigner
        ZeileUms.Item("ZASTimmer") = oEinAus_HabenZi.ZASTimmer
        ZeileUms.Item("jnZAST") = oEinAus_HabenZi.ZAST
        ZeileUms.Item("QStP") = oEinAus_HabenZi.Quellensteuersatz
        DT_Ums.Rows.Add(ZeileUms)
    End Sub


#End Region


#Region "Wert erfasst"

    ''' <summary>
    ''' Records a new balance: it reloads the contract, sets the value (converted for foreign
    ''' currency) and date, recomputes interest, and saves. Projektdaten_Laden takes the asset ID
    ''' from the contract, so Guid.Empty is enough as its last argument.
    ''' </summary>
    Public Sub Neuen_Kontostand_speichern(ByVal IDV As Guid, ByVal Kontostand As Double, ByVal Datum As Date)
        Dim KursBrief As Double = 0
        Dim KursO As Object

        Projektdaten_Laden(M_Prog.eAenderArt.Aendern, IDV, System.Guid.Empty)

        ' Currency 0 is the domestic case: the balance is stored as is.
        If oVermVerb.Whrg = 0 Then
            oVermVerb.WertAktuell = Kontostand
        Else
            ' The rate is looked up by the currency's ISO numeric code; the foreign amount is kept
            ' in WertAktuell_WHRG and the converted amount in WertAktuell.
            KursO = DB_Scalar("SELECT KursBrief FROM Laender WHERE isoNum=" & oVermVerb.Whrg.ToString, oDB.Conn)
            ' Without a numeric rate the error is reported and the method leaves before anything
            ' is changed or saved.
            If IsNumeric(KursO) Then KursBrief = CDbl(KursO) Else Fehler("Währungskurs kann nicht ermittelt werden (IDV: " & IDV.ToString & ")") : Exit Sub

            oVermVerb.WertAktuell_WHRG = Kontostand
            oVermVerb.WertAktuell = WaehrungToEuro(Kontostand, KursBrief)
        End If
        oVermVerb.Wertdatum = Datum

        ' Interest must be recomputed before saving, because the save persists the entries' new
        ' Betrag and jahrBetrag.
        Wert_Aktualisiert()
        Projektdaten_Speichern(eAenderArt.Aendern)
    End Sub

    ''' <summary>
    ''' Debit interest runs first, then credit interest; both work from the current asset value, and
    ''' both may set Rendite to Double.MinValue.
    ''' </summary>
    Public Sub Wert_Aktualisiert() Implements iVV_WertAktualisiert.Wert_Aktualisiert
        SollZinsRechnen()
        HabenZinsRechnen()
    End Sub

#Region "Güthaben"

    ''' <summary>
    ''' Computes the credit-interest amount per interval and per year into oEinAus_HabenZi, and runs
    ''' an effective-rate schedule when the base is at least 10. Any exception zeroes both amounts.
    ''' </summary>
    Private Sub HabenZinsRechnen()
        Dim ValutaDatum As Date
        Dim BestandsDatum As Date
        Dim StartBestandsDatum As Date
        Dim EndBestandsDatum As Date

        Dim n As Integer
        Dim ZinsSumme As Double
        Dim Zz As Class_EffZiPAngV2000
        Dim HabenZins_pro_Intervall As Decimal
        Dim Kapital As Decimal
        Dim Zins As Double
        Dim Intervall As Byte

        Try
            ' Mode 0 uses the fixed balance from the detail record and mode 1 the current asset
            ' value; any other mode leaves Kapital at 0, which exits below.
            Select Case oDetail.Habenzinsberechnung
                Case 0
                    'aus DS Konto zu errechnen
                    Kapital = oDetail.HabenzinsDSKtoStand
                Case 1 'aus Bezugskonto errechnen
                    Kapital = oVermVerb.WertAktuell
            End Select

            ' Double.MinValue means no rate and is turned into 0, which then exits.
            If oDetail.Habenzinssatz = Double.MinValue Then
                Zins = 0
            Else
                Zins = oDetail.Habenzinssatz
            End If
            Intervall = oEinAus_HabenZi.Intervallallmon

            'kein Intervall = keine Berechung
            If Intervall = 0 Then
                Exit Sub
            End If

            If Kapital <= 0 OrElse Zins <= 0 Then
                Exit Sub
            End If

            ValutaDatum = Nothing
            If oVermVerb.Startdatum <> Nothing Then
                ValutaDatum = oVermVerb.Startdatum
            End If

            EndBestandsDatum = Nothing
            If oVermVerb.Enddatum <> Nothing Then
                EndBestandsDatum = oVermVerb.Enddatum
            End If

            'Zins/ Termin = Kapital * Zinssatz% / 12 * Intervall
            HabenZins_pro_Intervall = Kapital * Zins / 1200
            ' Interval 13 is treated as weekly: monthly interest / 30 × 7. Example: 12000 at 1.5 %
            ' is 15 a month, so 3.50 a week; with interval 3 it is 45.
            If Intervall = 13 Then
                HabenZins_pro_Intervall = (HabenZins_pro_Intervall / 30) * 7 'Wochenzins !
            Else
                HabenZins_pro_Intervall = HabenZins_pro_Intervall * Intervall
            End If
            'Betrag eintragen
            oEinAus_HabenZi.Betrag = HabenZins_pro_Intervall

            Dim Zinssumma As Decimal = HabenZins_pro_Intervall

            'Basisjahreszins setzen
            Select Case Intervall
                Case 13 'wöchentlich
                    ' Weekly amounts are scaled to a year by 365 days: 3.50 × 365 / 7 = 182.50.
                    oEinAus_HabenZi.jahrBetrag = CDbl(Math.Round((Zinssumma * 365) / 7, 2))
                Case 0
                    oEinAus_HabenZi.jahrBetrag = CDbl(Zinssumma * 12)
                Case Else
                    ' Other intervals give per-interval × 12 / interval: 45 × 12 / 3 = 180.00.
                    oEinAus_HabenZi.jahrBetrag = CDbl(Math.Round(Zinssumma * 12 / Intervall, 2))
            End Select

            'effektivzinsberechnung
            If Kapital >= 10 Then
                'Effektiver Zinssatz
                Zz = New Class_EffZiPAngV2000
                ' The schedule uses a fixed reference day: the base goes out at the start, the
                ' interval interest comes in at each term from Get_Termin until one year later,
                ' and then the base comes back.
                StartBestandsDatum = New Date(2000, 12, 30)
                Zz.Start(StartBestandsDatum, Kapital)

                n = 0
                Do
                    n = n + 1
                    BestandsDatum = Get_Termin(StartBestandsDatum, n, Intervall)
                    Zz.Hinzu(BestandsDatum, HabenZins_pro_Intervall)

                Loop While BestandsDatum < StartBestandsDatum.AddYears(1)

                Zz.Hinzu(StartBestandsDatum.AddYears(1), Kapital)
                ZinsSumme = Zz.GetEffzinssatz

            Else
                ' Below a base of 10 no rate is computed and Rendite is set to the "none" marker.
                oVermVerb.Rendite = Double.MinValue
            End If

        Catch ex As Exception
            ' A failure leaves both amounts at 0 rather than at a half-computed value.
            oEinAus_HabenZi.jahrBetrag = 0
            oEinAus_HabenZi.Betrag = 0
        End Try
    End Sub

    ''' <summary>
    ''' Runs the debit-interest calculation unless the calculation mode is 255, 1 or 2; in those
    ''' cases the entry's stored amounts stay untouched. The yearly amount is then taken from the
    ''' entry's own JahrBetrag_setzen.
    ''' </summary>
    Private Sub SollZinsRechnen()
        Dim Sollzins As Decimal 'aktuell zu zahlender Zins
        Dim ZinsBerechnung As Byte

        Try
            If oDetail.SollzinsBerechnung <> 255 Then
                ZinsBerechnung = oDetail.SollzinsBerechnung
            Else
                Exit Sub
            End If

            If ZinsBerechnung = 1 Or _
                    ZinsBerechnung = 2 Then
                Exit Sub
            End If

            Sollzins = SollZinsRechnen_Berechnen()
            oEinAus_SollZi.jahrBetrag = oEinAus_SollZi.JahrBetrag_setzen
        Catch ex As Exception
            oEinAus_SollZi.jahrBetrag = 0
            oEinAus_SollZi.Betrag = 0
        End Try
    End Sub

    ''' <summary>
    ''' Splits an overdraft into a part within the dispo limit, charged at the dispo rate, and a
    ''' part beyond it, charged at the overdraft rate. It writes their sum to oEinAus_SollZi.Betrag
    ''' and returns it. A balance of 0 or above, or an interval of 0, gives 0.
    ''' </summary>
    Private Function SollZinsRechnen_Berechnen() As Double
        Dim Sollzins As Decimal 'aktuell zu zahlender Zins
        Dim BestandsDatum As Date
        Dim StartBestandsDatum As Date

        Dim n As Integer
        Dim ZinsSumme As Double
        Dim Zz As Class_EffZiPAngV2000
        Dim Dispo As Decimal
        Dim Dispozinssatz As Double
        Dim Ueberziehungszinssatz As Double
        Dim Vermoegenswert As Decimal
        Dim Intervallallmon As Byte
        Dim Ueberziehung As Decimal
        Dim UeberziehungUeberDispo As Decimal
        Dim DispoZins As Decimal
        Dim Ueberziehungszins As Decimal

        DispoZins = 0
        Ueberziehung = 0
        Ueberziehungszins = 0

        Try
            ' A negative current value is the overdrawn amount.
            Vermoegenswert = oVermVerb.WertAktuell
            Dispo = oDetail.Dispo
            Dispozinssatz = oDetail.Dispozinssatz
            Ueberziehungszinssatz = oDetail.Ueberziehungszinssatz
            ' A missing overdraft rate (Double.MinValue) counts as 0 %.
            If Ueberziehungszinssatz = Double.MinValue Then Ueberziehungszinssatz = 0
            Intervallallmon = oEinAus_SollZi.Intervallallmon 'aus oEinAus

            '7. SollZins  
            If Intervallallmon = 0 Then
            Else
                'Überziehung und Dispolimit
                If Vermoegenswert >= 0 Then
                Else
                    ' With no positive dispo limit, no dispo interest is charged, and the whole
                    ' overdraft above the limit falls to the overdraft rate below.
                    If Dispo > 0 Then
                        ' The dispo part is capped at the limit: a balance of −3000 with a limit
                        ' of 2000 charges dispo interest on 2000.
                        If (-1 * (Vermoegenswert)) > Dispo Then
                            Ueberziehung = Dispo
                        Else
                            Ueberziehung = -1 * (Vermoegenswert)
                        End If
                        ' Monthly dispo interest is rounded before scaling: 2000 at 12 % gives
                        ' 20.00, × 3 = 60.00 for a quarterly interval; for weekly (13), 20 / 30 ×
                        ' 7 is rounded again to 4.67.
                        DispoZins = KfmRunden(Ueberziehung * Dispozinssatz / 1200, 2)
                        If Intervallallmon < 13 Then 'sonst wöchentlich
                            DispoZins *= Intervallallmon
                        End If
                        If Intervallallmon = 13 Then
                            DispoZins = KfmRunden(((DispoZins / 30) * 7), 2) 'Wochenzins !
                        End If
                    End If

                    ' Only the amount beyond the limit: −3000 with a limit of 2000 leaves 1000.
                    If (-1 * (Vermoegenswert)) > Dispo Then
                        UeberziehungUeberDispo = (-1 * (Vermoegenswert)) - Dispo
                        ' 1000 at 18 % gives 15 a month; unlike dispo interest, it is rounded only
                        ' after scaling, so quarterly gives 45.00.
                        Ueberziehungszins = UeberziehungUeberDispo * Ueberziehungszinssatz / 1200

                        If Intervallallmon < 13 Then
                            Ueberziehungszins *= Intervallallmon
                        End If

                        If Intervallallmon = 13 Then
                            Ueberziehungszins = ((Ueberziehungszins / 30) * 7) 'Wochenzins !
                        End If
                        Ueberziehungszins = KfmRunden(Ueberziehungszins, 2)
                    End If
                End If
            End If

            ' Example total for −3000 charged monthly: 20 + 15 = 35.
            Sollzins = DispoZins + Ueberziehungszins
            oEinAus_SollZi.Betrag = Sollzins

            'effektivzinsberechnung
            If Vermoegenswert <= -10 AndAlso Intervallallmon > 0 Then
                'Effektiver Zinssatz
                Zz = New Class_EffZiPAngV2000
                ' The effective-rate schedule treats the overdraft as a loan: the debt at the
                ' start, the interest every Intervallallmon months for one year, and the debt
                ' again at the end.
                StartBestandsDatum = New Date(2000, 12, 30)
                Zz.Start(StartBestandsDatum, (-1 * (Vermoegenswert)))

                n = 0
                Do
                    n = n + Intervallallmon

                    BestandsDatum = StartBestandsDatum.AddMonths(n)
                    Zz.Hinzu(BestandsDatum, Sollzins)

                Loop While BestandsDatum < StartBestandsDatum.AddYears(1)


                Zz.Hinzu(StartBestandsDatum.AddYears(1), -1 * Vermoegenswert)
                ZinsSumme = Zz.GetEffzinssatz

            Else
                oVermVerb.Rendite = Double.MinValue
            End If

        Catch ex As Exception
            ' On failure the amount and Rendite are reset; the function still returns whatever
            ' Sollzins held at that point.
            Fehler(ex)
            oEinAus_SollZi.Betrag = 0
            oVermVerb.Rendite = Double.MinValue
        End Try

        Return Sollzins
    End Function


#End Region

#End Region

    ''' <summary>
    ''' Refreshes the credit-interest entry so that its Ab date is the start of the current interest
    ''' period.
    ''' </summary>
    Public Sub Daten_Aktualisieren() Implements iVVDatenAktualisieren.Daten_Aktualisieren
        With oEinAus_HabenZi
            ' Only for the contract type that the report section labels as Tagesgeld, and only
            ' with a positive interval, which StartAktHabenzinsZeitraum needs to step back.
            If (oVertrag.VArt = 102010200) AndAlso .Intervallallmon > 0 Then
                '-------------------------------------------------------------------------------------
                ' Beginn des aktuellen Habenzins-Zeitraums setzen
                .Ab = StartAktHabenzinsZeitraum(.Intervallallmon, .Faellig)


            End If
        End With

    End Sub

#Region "Zahlungsplan"
    ''' <summary>
    ''' Rebuilds oZP from scratch: it resets the plan, sets the deposit, sets the end with
    ''' capitalization, adds a capitalization at every due date strictly between start and end, and
    ''' then computes the plan. The call order matters because the reset must come before any entry
    ''' is added.
    ''' </summary>
    Public Sub Zahlungsplan_Fuellen(ByVal Anlagebetrag1 As Double, _
                                ByVal Startdatum1 As Date, _
                                ByVal Enddatum1 As Date, _
                                ByVal Zinssatz1 As Double, _
                                ByVal intervallAllMon1 As Byte, _
                                ByVal Zinstermin As Date)
        Dim k As Integer
        Dim Datum_1 As Date
        Dim Datum_2 As Date

        Me.oZP.Do_1NeueBerechnung()

        '0 Startwert (Berechnungsanfang)
        Me.oZP.Do_Anlage(Startdatum1, Zinssatz1, Anlagebetrag1)

        'Berechnungsende setzen
        Me.oZP.Do_EndeMitZinskapitalisierung(Enddatum1)


        'Zwischentermine: die zu berücksichtigenden Zinstermine in einer Schleife durchgehen (Datum)
        k = 0
        ' Grid anchor: the due day and month in the year before the start, so the first due date
        ' after the start is not skipped.
        Datum_1 = DateSerial(Startdatum1.Year - 1, Zinstermin.Month, Zinstermin.Day)
        Do
            k = k + intervallAllMon1 ' Schleifenzähler
            ' k grows cumulatively from the fixed anchor, so month-end clamping does not drift; a
            ' positive interval is required for the loop to end.
            Datum_2 = Datum_1.AddMonths(k)
            ' Due dates equal to the start or end are excluded, because the start and end are
            ' already set as their own entries.
            If Datum_2 > Startdatum1 And Datum_2 < Enddatum1 Then 'anstehende Zinstermine
                Me.oZP.Do_Zinskapitalisierung(Datum_2)
            End If
        Loop While Datum_2 <= Enddatum1

        'Zahlungsplan berechnen
        Me.oZP.Zahlungsplan_berechnen()

    End Sub

#End Region

    ''' <summary>
    ''' Reports whether other contracts' income/expense entries are booked to this account. It
    ''' appends one description line per entry to Hinweis (it does not clear it first) and returns
    ''' True if at least one exists.
    ''' </summary>
    Public Function IstGiroKontoEinKorrespondenzkonto(ByRef Hinweis As String) As Boolean
        Dim EinAus_Vorhanden As Boolean = False

        'Prüfen, ob das Konto eine Einnahme/Ausgabe besitzt
        Dim o = DB_Scalar(" SELECT COUNT(*) " & _
                       " FROM EINAUS " & _
                       " WHERE ID__KONTONR={Guid {" & Me.oVertrag.ID.ToString & "}} " & _
                       " AND ID__Vertrag <> {Guid {" & Me.oVertrag.ID.ToString & "}} ", oDB.Conn)
        ' The count excludes entries that belong to this contract itself, so only foreign entries
        ' pointing at this account count.
        If IsNumeric(o) AndAlso o > 0 Then

            ' The LEFT JOIN keeps entries that have no contract; those rows get no contract line
            ' below.
            Dim SQL As String = _
                " SELECT EinAus.TXT_BEZEICHNUNG, EinAus.jn__EinAus, EinAus.WAE_JahrBETRAG," & _
                      "Vertrag.ID, Vertrag.txt_Vertragsbezeichnung, Vertrag.txt_Vertragsnummer, Vertrag.byt_Vertragseigner, Vertrag.jn__geloescht " & _
                " FROM EinAus LEFT JOIN Vertrag ON EinAus.ID__VERTRAG = Vertrag.ID " & _
                " WHERE EinAus.ID__KONTONR={Guid {" & Me.oVertrag.ID.ToString & "}} " & _
                " AND EinAus.ID__Vertrag <> {Guid {" & Me.oVertrag.ID.ToString & "}} " & _
                " ORDER BY EinAus.jn__EinAus"

            Dim CMD As New OleDbCommand(SQL, oDB.Conn)
            Try
                ' The connection is opened only if needed and is closed in Finally, even when
                ' reading fails.
                If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
                Using DR As OleDbDataReader = CMD.ExecuteReader

                    Do While DR.Read
                        Hinweis += IIf(Service.AusDB(DR("jn__EinAus"), 7) = True, "Einnahme: ", "Ausgabe:   ") + _
                                    Service.AusDB(DR("TXT_BEZEICHNUNG"), 5)
                        ' The stored yearly amount is divided by 12 to show a monthly figure.
                        Hinweis += ", " & FormatNumber(Service.AusDB(DR("WAE_JahrBETRAG"), 4) / 12, -1) & vbCrLf

                        If IsDBNull(DR("ID")) Then
                            'keine EinAusDauer-Vorgaben
                        Else
                            Hinweis += "     Vertrag: " + Service.AusDB(DR("txt_Vertragsbezeichnung"), 5)
                            Hinweis += ", Nr. " + Service.AusDB(DR("TXT_Vertragsnummer"), 5)
                            Hinweis += ", VI: " & Service.AusDB(DR("byt_Vertragseigner"), 1).ToString
                            ' Deleted contracts are still listed, marked as deleted.
                            Hinweis += ", " + IIf(Service.AusDB(DR("jn__geloescht"), 7) = False, "", "gelöschter Vertrag")
                            Hinweis += vbCrLf
                        End If

                    Loop        'ADO-Rekorddschleife

                End Using       'DR
            Finally
                If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
            End Try

            EinAus_Vorhanden = True
        Else
            'kein Hinweis nötig
        End If

        Return EinAus_Vorhanden
    End Function



#Region "ReportDaten"
    ''' <summary>
    ''' Builds one report row for this account. Its text field carries simple HTML markup: name,
    ''' foreign-currency line, dispo and interest details by contract type, and account and bank
    ''' data.
    ''' </summary>
    Friend Sub ReportdatenLesen(ByRef DT_Report As DataTable, ByVal bInhaberx As Byte) Implements vermoegensbilanz.iVVReportDaten.ReportDatenLesen
        Dim Row As DataRow

        Dim sb As New System.Text.StringBuilder("", 200)
        Dim Dispoliniebenutzt As Boolean = False
        Dim Whrg, Land, KursBrief As Object
        Whrg = Nothing : Land = Nothing : KursBrief = Nothing

        sb.Append("<b>" & Me.oVermVerb.Bezeichnung & "</b>")

        'Vermögensverbindlichkeiten
        If Me.oVermVerb.Whrg <> 0 Then 'Fremdwährung
            ' If several country rows share the ISO code, the values from the last row read are
            ' used.
            Dim cmd As New OleDb.OleDbCommand("SELECT Land, Whrg, KursBrief FROM Laender WHERE ISONum=" & Me.oVermVerb.Whrg.ToString, _
                                oDB.Conn)
            Try
                If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
                Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader
                Using dr
                    Do While dr.Read
                        Whrg = dr.Item("Whrg")
                        Land = dr.Item("Land")
                        KursBrief = dr.Item("KursBrief")
                    Loop
                End Using
            Finally
                If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
            End Try

            ' The country name is cut to 30 characters, and the rate is shown with four decimals;
            ' missing values are simply left out.
            sb.Append(("<br>" & FormatNumber(Me.oVermVerb.WertAktuell_WHRG, -1) & "  ") + If(Whrg Is Nothing, "", Whrg.ToString) + _
                                "  " + If(Land Is Nothing, "", "(" & Trim(Left(Land.ToString, 30)) & ")  ") + _
                                IIf(KursBrief Is Nothing, "", "Kurs " & Format(KursBrief, "##0.0000")))
        Else

        End If

        Select Case Me.oVertrag.VArt
            ' For these contract types, a dispo line is written when a limit is set (above
            ' Double.MinValue), and the credit rate follows on the same line if a dispo line
            ' exists, otherwise on a new line.
            Case 102010100, 102010300
                'Infos zum Dispokredit
                If Me.oDetail.Dispo > Double.MinValue Then
                    Dispoliniebenutzt = True
                    sb.Append("<br>Dispokredit: " & FormatNumber(Me.oDetail.Dispo, -1))
                    If Me.oDetail.Dispozinssatz > Double.MinValue Then sb.Append("  (" & Me.oDetail.Dispozinssatz.ToString & "%) ")
                End If

                If Me.oDetail.Habenzinssatz > 0 Then sb.Append(IIf(Not Dispoliniebenutzt, "<br>", "  ") + "Habenzinssatz: " + Format(Me.oDetail.Habenzinssatz, "##0.00#") + "%")

            Case 102010200
                'Infos zum Tagesgeld
                If Me.oDetail.Habenzinssatz > 0 Then sb.Append("<br>Habenzinssatz: " & Format(Me.oDetail.Habenzinssatz, "##0.00#") & "%")
        End Select

        ' The bank code is shown only when it is positive.
        sb.Append(("<br>Kto Nr. " & Me.oVertrag.Vertragsnummer & "  " & Me.oVP.Firma1) + _
                    IIf(Me.oVP.BLZ > 0, "  BLZ: " & Me.oVP.BLZ.ToString, ""))


        ' The row carries both the raw values for grouping and sorting and the formatted text; the
        ' owner name comes from the global person list.
        Row = DT_Report.NewRow
        Row.Item("WertAktuell") = Me.oVermVerb.WertAktuell
        Row.Item("Vertragseigner") = Me.oVertrag.Vertragseigner
        Row.Item("Art") = Me.oVertrag.VArt
        Row.Item("txtText") = sb.ToString
        Row.Item("jnVermFord") = Me.oVermVerb.VermFord

        Row.Item("txt_Kategorie") = Me.oVermVerb.Kategorie 'eigentlich ist Kategorie unnötig

        Row.Item("byt_bKategorie") = Me.oVermVerb.bKategorie
        Row.Item("sInhaber") = M_Prog.oPersonen.Get_Name(Me.oVertrag.Vertragseigner)
        Row.Item("sVermFord") = IIf(Me.oVermVerb.VermFord, "Vermögen", "Verbindlichkeiten")
        DT_Report.Rows.Add(Row)

    End Sub
#End Region


End Class
