' Models a savings account as a set of linked records: contract, asset/liability entry, contract
' partner, savings-product detail, an interest record (oEinAus), a savings-instalment record
' (oEinAusSR) and two appointment records. Projektdaten_Laden records the change mode and the
' contract ID, and for existing contracts reads the contract first, whose foreign keys locate the
' other parts. Projektdaten_Speichern writes every part in one OleDb transaction on the shared oDB
' connection, branching on new, change or delete. Daten_Aktualisieren rebuilds oZP through
' Zahlungsplan_Fuellen to get today's balance, then HabenzinsRechnen derives the interest amount,
' and ReportdatenLesen turns the loaded state into one report row.
Imports vermoegensbilanz.PROD.M_EinAus

Public Class Class_Sparkonto
    Implements iVVDaten, iVVDatenAktualisieren, iVV_WertAktualisiert, iVVReportDaten


    'public Kollektionen der Instanzen() und Listen() können in der Class nicht definiert werden,
    'sondern nur in der Form, in der die Instanzen() bzw. Listen() benötigt werden
    Public oVermVerb As New cVermVerb
    Public oVertrag As New cVertrag
    Public oVP As New cVertragspartner
    Public oEinAus As New cEinAus ' für die Zinsen
    Public oEinAusSR As New cEinAus ' für die Sparraten
    Public oDetail As New cDetailSparprodukt
    'bank
    Public oTermine1 As New cTermine
    Public oTermine2 As New cTermine
    'berechnungsbedarf für WertAktuell, jetzt nur noch für WertAktuell. '30.12.07
    Public oZP As New Class_Zahlungsplan


    Private _AenderArt As M_Prog.eAenderArt

    'Das ist der Datensatzidentifikator für die einzelnen Instanzen in den Tabellen. 
    'Aufgrund der eineindeutigen IDs kann auch mit Fremdschlüsseln eine Beziehung zwischen den einzelnen
    'Tabellen hergestellt werden
    Private _ID_Vertrag As Guid

    ''' <summary>
    ''' For a new contract this is a fresh Guid made in Projektdaten_Laden; otherwise it is the ID
    ''' passed in. Projektdaten_Speichern copies it into the contract and dependent records.
    ''' </summary>
    ReadOnly Property ID_Vertrag() As System.Guid
        Get
            Return _ID_Vertrag
        End Get
    End Property


    ''' <summary>
    ''' Must run before Projektdaten_Speichern, because the save uses _ID_Vertrag. In new mode
    ''' nothing is read, so every part keeps its freshly constructed state.
    ''' </summary>
    Friend Sub Projektdaten_Laden(ByVal AenderArt As eAenderArt, _
                                  ByVal ID_Vertrag1 As Guid, ByVal ID_VermVerb1 As Guid) Implements iVVDaten.Projektdaten_Laden

        _AenderArt = AenderArt

        If AenderArt = eAenderArt.Neu Then
            _ID_Vertrag = Guid.NewGuid()
            oVertrag.ID = _ID_Vertrag
        Else
            _ID_Vertrag = ID_Vertrag1
        End If

        If Not AenderArt = eAenderArt.Neu Then
            ' The contract is read first because its VermVerb, Vertragspartner and Vertragsdetails
            ' keys are what the following reads use.
            oVertrag.DatenLesenAusDB(_ID_Vertrag, "")
            oVermVerb.ID = oVertrag.VermVerb
            oVermVerb.DatenLesenAusDB(oVermVerb.ID)
            oVP.DatenLesenAusDB(oVertrag.Vertragspartner)
            oDetail.DatenLesenAusDB_Detail(oVertrag.Vertragsdetails)
            ' The Boolean selects which EinAus record is looked up for this contract: True fills
            ' the interest record, False (below) the savings-instalment record.
            oEinAus.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, True)
            oEinAus.DatenLesenAusDB_EinAus()
            oEinAusSR.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, False)
            oEinAusSR.DatenLesenAusDB_EinAus()
            oTermine1.DatenLesenAusDB(_ID_Vertrag, 1)
            oTermine2.DatenLesenAusDB(_ID_Vertrag, 2)
        End If

    End Sub

    ''' <summary>
    ''' Exceptions are logged and rolled back here and do not reach the caller, so a failed save
    ''' leaves the in-memory objects unchanged but writes nothing.
    ''' </summary>
    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt) Implements iVVDaten.Projektdaten_Speichern

        oDB.Conn.Open()
        Dim lObjTrans As OleDb.OleDbTransaction = oDB.Conn.BeginTransaction()

        Try

            '1. VermVerb speichern
            If AenderArt = eAenderArt.Neu Then

                ' Asset entry and detail are written before the contract so their IDs exist when
                ' they are copied into the contract's foreign keys.
                oVermVerb.DatenSpeichernInDB(AenderArt, lObjTrans)
                oDetail.DatenSpeichernInDB(AenderArt, lObjTrans)

                oVertrag.Vertragspartner = oVP.ID
                oVertrag.VermVerb = oVermVerb.ID
                oVertrag.Vertragsdetails = oDetail.ID_D
                oVertrag.ID = _ID_Vertrag
                oVertrag.DatenSpeichernInDB(AenderArt, lObjTrans)

                ' Dependent records get the contract ID before insertion so they can later be
                ' found by it during loading.
                oEinAus.ID_Vertrag = _ID_Vertrag
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, lObjTrans)
                oEinAusSR.ID_Vertrag = _ID_Vertrag
                oEinAusSR.DatenSpeichernInDB_EinAus(AenderArt, lObjTrans)
                oTermine1.idVertrag = _ID_Vertrag
                oTermine1.DatenSpeichernInDB(AenderArt, lObjTrans)
                oTermine2.idVertrag = _ID_Vertrag
                oTermine2.DatenSpeichernInDB(AenderArt, lObjTrans)

            End If


            If AenderArt = eAenderArt.Aendern Then

                oDetail.DatenSpeichernInDB(AenderArt, lObjTrans)
                oVermVerb.DatenSpeichernInDB(AenderArt, lObjTrans)

                oVertrag.Vertragspartner = oVP.ID

                oVertrag.DatenSpeichernInDB(AenderArt, lObjTrans)
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, lObjTrans)
                oEinAusSR.DatenSpeichernInDB_EinAus(AenderArt, lObjTrans)
                'termine archivieren
                If oVertrag.geloescht Then
                    oTermine1.erledigt = True
                End If
                oTermine1.DatenSpeichernInDB(AenderArt, lObjTrans)
                If oVertrag.geloescht Then
                    oTermine2.erledigt = True
                End If

                oTermine2.DatenSpeichernInDB(AenderArt, lObjTrans)
            End If


            If AenderArt = eAenderArt.Loeschen Then

                oDetail.DatenSpeichernInDB(AenderArt, lObjTrans)
                oVermVerb.DatenSpeichernInDB(AenderArt, lObjTrans)

                oVertrag.DatenSpeichernInDB(AenderArt, lObjTrans)
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, lObjTrans)
                oEinAusSR.DatenSpeichernInDB_EinAus(AenderArt, lObjTrans)

                ' On deletion, an appointment with no memo text is deleted along with the
                ' contract. One with text is kept: it is detached (Guid.Empty), flagged internal
                ' and done, and saved as a change.
                If Trim(oTermine1.Memo).Length = 0 Then
                    oTermine1.DatenSpeichernInDB(AenderArt, lObjTrans)
                Else
                    oTermine1.idVertrag = Guid.Empty
                    oTermine1.intern = True
                    oTermine1.erledigt = True
                    oTermine1.DatenSpeichernInDB(eAenderArt.Aendern, lObjTrans)
                End If
                If Trim(oTermine2.Memo).Length = 0 Then
                    oTermine2.DatenSpeichernInDB(AenderArt, lObjTrans)
                Else
                    oTermine2.idVertrag = Guid.Empty
                    oTermine2.intern = True
                    oTermine2.erledigt = True
                    oTermine2.DatenSpeichernInDB(eAenderArt.Aendern, lObjTrans)
                End If
            End If

            ' The connection is closed only after a successful commit; the Catch branch handles
            ' closing on failure.
            lObjTrans.Commit()
            If Not oDB.Conn.State = ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

        Catch ex As System.Exception

            Class_Fehler.Fehler(ex, "Class Sparkonto > Projektdaten_Speichern")

            ' Logging happens before the rollback, so an error is recorded even if the rollback
            ' itself fails.
            lObjTrans.Rollback()
            If Not oDB.Conn.State = ConnectionState.Closed Then
                oDB.Conn.Close()
            End If


        End Try

    End Sub

    '13.07.06 /13.11.07/22.01.09
    Public Sub Zahlungsplan_Fuellen(ByVal Kontostand1 As Double, ByVal dKontostand1 As DateTime, _
                                    ByVal Startdatum1 As Date, ByVal Enddatum1 As Date, ByVal Zinssatz1 As Double, _
                                    ByVal Zinsintervall As Byte, ByVal Zinsdatum As Date, _
                                    ByVal jnRate As Boolean, ByVal Rate As Double, ByVal RatenIntervall As Byte, _
                                    ByVal RateAb As Date, ByVal RateBis As Date)

        Dim Datum As DateTime
        Dim Datum1 As DateTime
        Dim i As Integer


        ' Starts a fresh calculation whose opening deposit is the known balance on its date, so
        ' the schedule projects forward from that balance rather than from the account's start.
        oZP.Do_1NeueBerechnung()
        oZP.Do_Anlage(dKontostand1, Zinssatz1, Kontostand1)

        'falls kein Enddatum eingegeben wurde: 3 Jahre im Voraus rechnen
        If Enddatum1 = #12:00:00 AM# Then
            ' Example: with a balance date and no end date, the schedule runs to the same day
            ' three years later; an end on or before the balance date shrinks the span to one
            ' month.
            Enddatum1 = dKontostand1.AddYears(3)
        End If
        'falls Enddatum<= Eröffnungsdatum: Zeitspanne auf 1 Monat
        If Enddatum1 <= dKontostand1 Then
            Enddatum1 = dKontostand1.AddMonths(1)
        End If

        '22.01.09
        oZP.Do_EndeMitZinskapitalisierung(Enddatum1)

        'Sparraten einsetzen
        If jnRate Then
            'wenn eine Rate eingegeben wurde aber kein Ende der Sparrate, die Rate bis zum Ende laufen lassen
            If RateBis = #12:00:00 AM# Then RateBis = Enddatum1

            ' Instalment dates are always computed from RateAb rather than the previous date, so a
            ' day-31 start with interval 1 clamps in short months and returns to 31 afterwards.
            ' RatenIntervall must be above zero for the loop to advance.
            Datum = RateAb
            i = 0
            Do While Datum <= Enddatum1 And Datum <= RateBis

                ' Instalments dated before the balance date are skipped because the known balance
                ' already contains them.
                If Datum >= dKontostand1 Then
                    oZP.Do_Einzahlung(Datum, Rate)
                End If
                i = i + 1
                Datum = RateAb.AddMonths(i * RatenIntervall)
            Loop
        End If

        'ZinsenEinzahlen
        Datum1 = DateSerial(dKontostand1.Year - 1, Zinsdatum.Month, Zinsdatum.Day)
        ' Interest dates start on Zinsdatum's day and month in the year before the balance date
        ' and step Zinsintervall months. Only dates from the balance date onward and strictly
        ' before the end are used, because the end gets its own capitalisation above.
        Datum = Datum1
        i = 0
        Do While Datum < Enddatum1
            If Datum >= dKontostand1 Then oZP.Do_Zinskapitalisierung(Datum)
            i = i + 1
            Datum = Datum1.AddMonths(i * Zinsintervall)
        Loop

        oZP.Zahlungsplan_berechnen()

    End Sub

    '14.11.07
    Public Sub Daten_Aktualisieren() Implements iVVDatenAktualisieren.Daten_Aktualisieren

        'Zahlungsplan nur für WertAktuell 30.12.07
        oZP = New Class_Zahlungsplan
        ' A new schedule on each call ensures entries from an earlier run cannot leak into this
        ' one.
        oZP.Vorgaben_Setzen(False, True, False, False, 0, 0, 2000, 0)
        ' Interest is capitalised every oEinAus interval counted from day 30 of month 12;
        ' instalments come from oEinAusSR and are used only when oDetail.Raten is set.
        Zahlungsplan_Fuellen(oDetail.Kontostand, oDetail.DatumKontostand, oVermVerb.Startdatum, _
                                oVermVerb.Enddatum, oDetail.Zinssatz, _
                                oEinAus.Intervallallmon, DateSerial(2000, 12, 30), _
                                oDetail.Raten, oEinAusSR.Betrag, oEinAusSR.Intervallallmon, oEinAusSR.Ab, oEinAusSR.Bis)
        ' The current value is the schedule's balance for today, passed through FormatNumber
        ' before assignment.
        oVermVerb.WertAktuell = FormatNumber(oZP.GetKontostand(Today.Date))

        oVermVerb.Rate = oEinAusSR.Betrag
        oVermVerb.Intervall = oEinAusSR.Intervallallmon

        oVermVerb.Zinssatz = oDetail.Zinssatz

        ' After this oZP is Nothing, so any further call to Zahlungsplan_Fuellen needs a new
        ' Class_Zahlungsplan assigned first.
        oZP = Nothing

        ' Runs after WertAktuell is updated because the interest calculation reads it.
        HabenzinsRechnen()

    End Sub

    '30.06.05
    Public Sub Wert_Aktualisiert() Implements iVV_WertAktualisiert.Wert_Aktualisiert

        ' The manually entered value becomes the new balance dated today, so the next
        ' Daten_Aktualisieren projects forward from it.
        oDetail.Kontostand = oVermVerb.WertAktuell
        oDetail.DatumKontostand = Today
        HabenzinsRechnen()

    End Sub

    '30.06.05
    Private Sub HabenzinsRechnen()

        ' Interest = WertAktuell × Zinssatz / 100, rounded to 2 places. Example: 1234.56 at 2.25
        ' gives 27.7776, stored as 27.78. Any exception leaves oEinAus unchanged.
        Dim kapital As Decimal = 0
        Dim zinssatz As Double = 0
        Dim Habenzins As Decimal = 0

        Try

            '14.11.07 wenn der DS immer aktuell ist, keine Zinsberechnung.
            If oDetail.jnDSKontostand Then Exit Sub

            kapital = oVermVerb.WertAktuell
            zinssatz = oDetail.Zinssatz

            Habenzins = kapital * zinssatz / 100
            Habenzins = Class_KfmRechnen.KfmRunden(Habenzins, 2)
            oEinAus.Betrag = Habenzins
            oEinAus.jahrBetrag = oEinAus.JahrBetrag_setzen

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Dates equal to the Date default count as unset and are omitted from the text. The finished
    ''' text becomes txtText of one new row in DT_Report, whose named columns must exist.
    ''' </summary>
    Friend Sub ReportdatenLesen(ByRef DT_Report As System.Data.DataTable, ByVal bInhaberx As Byte) Implements iVVReportDaten.ReportDatenLesen

        Dim sb As New System.Text.StringBuilder("", 200)

        sb.Append("<b>" & oVertrag.Vertragsbezeichnung & "</b>")
        sb.Append("<br>Zinssatz: " & Format(oDetail.Zinssatz, "#0.00#") & "%  ")
        If oVermVerb.Startdatum > #12:00:00 AM# Then sb.Append("<br>Anlage ab " & oVermVerb.Startdatum.ToShortDateString & "  ")
        If oVermVerb.Enddatum > #12:00:00 AM# Then sb.Append("bis " & oVermVerb.Enddatum.ToShortDateString)
        If oDetail.Raten Then
            ' The instalment line appears only when instalments are enabled, and the amount only
            ' when it is above zero.
            If oEinAusSR.Betrag > 0 Then sb.Append("<br>Sparraten: " & FormatNumber(oEinAusSR.Betrag) & "  " & M_EinAus.GetIntervall(oEinAusSR.Intervallallmon))
            If oEinAusSR.Ab > #12:00:00 AM# Then sb.Append(" ab " & oEinAusSR.Ab.ToShortDateString)
            If oEinAusSR.Bis > #12:00:00 AM# Then sb.Append(" bis " & oEinAusSR.Bis.ToShortDateString)
        End If

        If oVertrag.gekuendigtZum > #12:00:00 AM# Then
            sb.Append("<br>gekündigt zum " & oVertrag.gekuendigtZum.ToShortDateString & ":  ")
            If oDetail.gekuendigt > 0 Then sb.Append(FormatNumber(oDetail.gekuendigt) & " EUR")
        End If

        ' The BLZ suffix is appended only when it is above zero.
        sb.Append("<br>Kto Nr. " & oVertrag.Vertragsnummer & "  " & _
                                    oVP.Firma1 + IIf(oVP.BLZ > 0, "  BLZ: " & oVP.BLZ.ToString, ""))

        '24.07.06
        If oVermVerb.JN_Kreditsicherheit Then
            sb.Append("<br><u><9>Dient als Sicherheit für Kredit/Darlehen:<9></u>")
            Dim oSI As New Class_Sicherheiten
            ' Appends the text Class_Sicherheiten returns for this asset entry's ID.
            sb.Append(oSI.Sicherheit(oVermVerb.ID))
            oSI = Nothing
        End If

        'neu 28.12.05
        'In das Schatten-DataSet FourDim speichern

        Dim newRow As DataRow
        newRow = DT_Report.NewRow()
        newRow("WertAktuell") = oVermVerb.WertAktuell
        newRow("Vertragseigner") = oVertrag.Vertragseigner
        newRow("Art") = oVertrag.VArt
        newRow("txtText") = sb.ToString
        newRow("jnVermFord") = oVermVerb.VermFord
        newRow("txt_Kategorie") = oVermVerb.Kategorie
        newRow("byt_bKategorie") = oVermVerb.bKategorie
        newRow("sInhaber") = oPersonen.Get_Name(oVertrag.Vertragseigner)
        ' Turns the VermFord flag into a readable category label for the report.
        newRow("sVermFord") = IIf(oVermVerb.VermFord, "Vermögen", "Verbindlichkeiten")
        DT_Report.Rows.Add(newRow)

    End Sub
End Class
