' Drives the savings-account dialog from user input through to saving. Changes to the notice date
' or notice period recompute the notice-effective date, and changes to the rate, balance or
' balance source recompute yearly and monthly interest. The OK, close-account and delete buttons
' all end in Ende, which recalculates and validates, then has DatenSpeichernInDB copy control
' values (mostly their Tag properties) into the objects held by oSp and store them with the
' current AenderArt. bDatenFehler is shared by DatenFromFormToObj, DatenSpeichernInDB and Ende, so
' a failed copy keeps the form open. Entering the chart tab runs a relaxed validation before
' building the payment plan.
Option Explicit On
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
Imports DevExpress.XtraTab

Partial Public Class Form_Sparkonto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to False at the start of each DatenSpeichernInDB and set to True only in the Catch of
    ''' DatenFromFormToObj. Ende reads it to decide whether the form may be hidden.
    ''' </summary>
    Private bDatenFehler As Boolean


    ''' <summary>
    ''' Recomputes the notice-effective date here and on a period change, so it keeps in step
    ''' whichever of the two inputs the user edits.
    ''' </summary>
    Private Sub txtdKuendAm_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdKuendAm.Validated
        Kuendigungsdaten()
    End Sub

    Private Sub Num_Kuendfrist_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumlKuendfrist.ValueChanged
        Kuendigungsdaten()
    End Sub

    ''' <summary>
    ''' The date value is kept in txtdKuendZum.Tag and the text only shows it. AddMonths clamps to
    ''' the month's last day, so notice given on the 31st with a one-month period lands on the 30th
    ''' when the next month has 30 days.
    ''' </summary>
    Private Sub Kuendigungsdaten()
        If IsDate(txtdKuendAm.Text) Then
            txtdKuendZum.Tag = CDate(txtdKuendAm.Text).AddMonths(Convert.ToInt32(NumlKuendfrist.Value))
            txtdKuendZum.Text = CDate(txtdKuendZum.Tag).ToShortDateString
        Else
            ' Date.MinValue marks "no date"; the Faelligkeittermin logic and the validation of
            ' txtdKuendZum test the Tag against it.
            txtdKuendZum.Tag = Date.MinValue
            txtdKuendZum.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Also listens to TextChanged of the current-value label, so interest follows when that label
    ''' is updated from code and not only after user edits.
    ''' </summary>
    Private Sub txt_AlleEntsprTextBoxen_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpHabenzinssatz.Validated, TxtwDSKtoStand.Validated, lblwWertaktuell.TextChanged
        HabenZinsRechnen()
    End Sub

    'Habenzinsen berechnen-----------------------------------------------------------------------
    Private Sub rad_KtoStandDS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad_KtoStandDS.CheckedChanged
        HabenZinsRechnen()
    End Sub
    ''' <summary>
    ''' Annual interest is balance × rate / 100, rounded to 2 places with KfmRunden, and monthly
    ''' interest is that rounded value / 12, rounded again. Example: balance 10,000 at 1.5 gives
    ''' 150.00 per year and 12.50 per month.
    ''' </summary>
    Private Sub HabenZinsRechnen()
        '-------------------------------------Zinsen aus Anlage 
        Dim wKto As Decimal = 0
        Dim pRate As Double = 0
        Dim wHabenZins As Decimal = 0

        Try
            ' If neither radio button is checked, wKto stays 0 and both result labels are cleared
            ' below. A non-numeric start-of-year balance under rad_KtoStandDS also leaves it at 0.
            If rad_KtoStandAkt.Checked Then
                If IsNumeric(lblwWertaktuell.Text) Then
                    wKto = CDec(lblwWertaktuell.Text)
                Else
                    wKto = 0
                End If
            End If
            If rad_KtoStandDS.Checked Then
                If IsNumeric(TxtwDSKtoStand.Text) Then
                    wKto = CDec(TxtwDSKtoStand.Text)
                End If
            End If

            If IsNumeric(txtpHabenzinssatz.Text) Then
                pRate = CDbl(txtpHabenzinssatz.Text)
            Else
                pRate = 0
            End If
            ' A zero or negative balance or rate blanks both labels. Validierung, when not called
            ' for the payment plan, then checks lblwHabenzins with its required flag set.
            If wKto <= 0 OrElse pRate <= 0 Then
                lblwMonBetragHZi.Text = "" : lblwHabenzins.Text = ""
                Exit Sub
            Else
                ' The balance is converted to Double because pRate is Double, and the product is
                ' converted back to Decimal for rounding.
                wHabenZins = CDec(Convert.ToDouble(wKto) * pRate / 100)
                wHabenZins = CDec(Class_KfmRechnen.KfmRunden(wHabenZins, 2))
                lblwHabenzins.Text = FormatNumber(wHabenZins)
                ' The monthly figure comes from the already rounded yearly figure, so 12 × monthly
                ' may differ by cents: 100.00 / 12 gives 8.33, and 12 × 8.33 = 99.96.
                lblwMonBetragHZi.Text = FormatNumber(Class_KfmRechnen.KfmRunden(CDbl(wHabenZins / 12), 2))
            End If
        Catch exce As Exception
            ' Any conversion or arithmetic exception just blanks the labels and is not reported to
            ' the user.
            lblwMonBetragHZi.Text = "" : lblwHabenzins.Text = ""
        End Try
    End Sub

    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Ende()
    End Sub

    ''' <summary>
    ''' Closing an account asks for a closure date. It rejects dates before the investment end or
    ''' before the last savings rate, then marks the account closed and saves it through Ende.
    ''' </summary>
    Private Sub but_KontoAufloesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KontoAufloesen.Click
        Dim aufloesungsdat As Date


        Dim dlgKa As Form_Vertragsaufloesung = New Form_Vertragsaufloesung(1)
        ' Set before the dialog so that a confirmed closure is saved as a change to the existing
        ' record.
        AenderArt = M_Prog.eAenderArt.Aendern 'erstmal: Vertrag wird geändert
        dlgKa.ShowDialog()
        ' The picker value is read before either branch below disposes the dialog.
        aufloesungsdat = dlgKa.dtp_aufloesungsdatum.Value

        ' The cancel check runs before the date checks. Both paths dispose the dialog.
        If dlgKa.result = M_Prog.eAenderArt.Abbruch Then
            dlgKa.Dispose()
            Exit Sub
        End If
        dlgKa.Dispose()

        ' The end date is compared using TxtdBis.Tag right after ValiDatum. A Tag of Date.MinValue
        ' means no end date and skips the check.
        oForm.ValiDatum(TxtdBis) ''Endedatum ist das Datum aus TxtdBis
        If TxtdBis.Tag <> Date.MinValue Then
            If aufloesungsdat < TxtdBis.Tag Then
                MessageBox.Show("Das Auflösungsdatum liegt vor dem Ende der Geldanlage." & vbCrLf & "Erfassen Sie die Kontoauflösung erst nach Ablauf der Anlage oder ändern Sie die Anlagedaten.", _
                "Kontoauflösung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        oForm.ValiDatum(txtdRateBis)
        ' The last-rate check applies only while savings rates are switched on.
        If chk_Sparraten.Checked And txtdRateBis.Tag <> Date.MinValue Then
            If aufloesungsdat < txtdRateBis.Tag Then
                MessageBox.Show("Das Auflösungsdatum liegt vor dem Datum der letzten Sparrate." & vbCrLf & "Erfassen Sie die Kontoauflösung erst nach der letzten Sparrate oder ändern Sie den Ratenzeitraum.", _
                   "Kontoauflösung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        ' With the box checked, DatenFromFormToObj keeps Vertragsende and sets geloescht to True.
        chk_KontoAufgeloest.Checked = True
        ' Written directly to the contract object, because DatenFromFormToObj only clears
        ' Vertragsende and never sets it.
        oSp.oVertrag.Vertragsende = aufloesungsdat
        ' Empty end dates are filled with the closure date so the display shows the account and
        ' its rates ending at closure.
        If TxtdBis.Tag = Date.MinValue Then TxtdBis.Text = aufloesungsdat.ToShortDateString
        If txtdRateBis.Tag = Date.MinValue Then txtdRateBis.Text = aufloesungsdat.ToShortDateString

        Ende()
    End Sub

    ''' <summary>
    ''' Unless deleting, Ende needs KontoStand_berechnen to succeed, refreshes interest, runs
    ''' STEtoTag and passes full validation. It then saves, and only after a save without error does
    ''' it set Result, release the oSp objects and hide the form.
    ''' </summary>
    Private Sub Ende()
        '--------------------------------------------Zinsertrag errechnen können, also alle Eingaben für die Anlageberechnung gemacht: 

        If AenderArt <> M_Prog.eAenderArt.Loeschen Then
            If Not KontoStand_berechnen() Then Exit Sub
            HabenZinsRechnen()
            ' Runs before Validierung because both it and DatenFromFormToObj read values from
            ' control Tag properties.
            oForm.STEtoTag() 'z.B. für Steuerübertrag auf Nach Hause Seite
            If Not Validierung(False) Then Exit Sub
        End If
        DatenSpeichernInDB()
        If bDatenFehler Then Exit Sub
        ' Result is set only after a successful save, so GetResult reports Aendern, Neu or
        ' Loeschen only for stored changes.
        Result = AenderArt
        oSp.oVertrag = Nothing
        oSp.oVP = Nothing
        oSp.oEinAus = Nothing
        oSp = Nothing
        ' Hidden rather than closed, so the caller can still read GetResult afterwards.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Resets the error flag on every call. For a deletion no form data are copied, and
    ''' Projektdaten_Speichern receives Loeschen directly.
    ''' </summary>
    Private Sub DatenSpeichernInDB()
        bDatenFehler = False
        If AenderArt <> M_Prog.eAenderArt.Loeschen Then
            DatenFromFormToObj()
            If bDatenFehler Then Exit Sub
        End If
        oSp.Projektdaten_Speichern(AenderArt)
    End Sub

    ''' <summary>
    ''' Checks run in screen order and stop at the first failure. Each Pruefe_* call returns a
    ''' non-empty string on error, and Exit Function then returns False, the Function's default.
    ''' With fuerZahlungsplan set, the computed labels lblwWertaktuell and lblwHabenzins are not
    ''' checked.
    ''' </summary>
    Private Function Validierung(ByVal fuerZahlungsplan As Boolean) As Boolean
        Dim b As Boolean
        Dim bDaten As Boolean = False
        Dim oVali As Validierung1 = New Validierung1
        oVali.TabCon = TabControl1
        oVali.TabPageNr = 0
        If oVali.Pruefe_Text(txt_Vertragsnummer, True, 1, 50) <> "" Then Exit Function
        If lbl_Vertragspartner.Text = "" Then
            TabControl1.SelectedIndex = 0
            Class_Fehler.Validierungsfehler(lbl_Vertragspartner, 1, "Bank, Sparkasse", "Bitte Bank/Sparkasse wählen. Klicken Sie auf den Button [wahl|neu]") : Exit Function
        End If
        If oVali.Pruefe_comi(comiSicherheit, True) <> "" Then Exit Function
        If oVali.Pruefe_comi(comiVerwendung, False) <> "" Then Exit Function
        ' Purpose 3 needs a purpose text in oSp.oVermVerb, which is edited behind but_VwzDetails
        ' and not on this page.
        If comiVerwendung.SelectedValue = 3 AndAlso oSp.oVermVerb.VerwendungText = "" Then
            TabControl1.SelectedIndex = 0
            Class_Fehler.Validierungsfehler(but_VwzDetails, 1, "Verwendungszweck", "Bitte erfassen Sie einen Verwendungszweck") : Exit Function
        End If
        If oVali.Pruefe_Betrag(txtwKontostand, True, 2, 0, 0) <> "" Then Exit Function
        If dtp_DatumKtoStand.Value > Today.Date Then
            TabControl1.SelectedIndex = 0
            Class_Fehler.Validierungsfehler(dtp_DatumKtoStand, 1, "Datum Kontostand", "Darf nicht in der Zukunft liegen.")
            Exit Function
        End If

        ' A nested single-line If: the value check runs only when not validating for the payment
        ' plan.
        If Not fuerZahlungsplan Then If oVali.Pruefe_Betrag(lblwWertaktuell, True, 1, 0, 0) <> "" Then Exit Function
        If oVali.Pruefe_Datum(TxtdAb, False, Nothing, Date.MaxValue) <> "" Then Exit Function
        If oVali.Pruefe_Datum(TxtdBis, False, Nothing, Date.MaxValue) <> "" Then Exit Function

        ' b drives whether the rate amount, interval and start date are required. The two
        ' rate-amount calls also pass a different third argument.
        b = chk_Sparraten.Checked
        If b Then If oVali.Pruefe_Betrag(txtwRate, b, 2, 0, 0) <> "" Then Exit Function
        If Not b Then If oVali.Pruefe_Betrag(txtwRate, b, 1, 0, 0) <> "" Then Exit Function
        If oVali.Pruefe_comi(ComiIntervallAllMonRaten, b) <> "" Then Exit Function
        If oVali.Pruefe_Datum(txtdRateAb, b, Nothing, Date.MaxValue) <> "" Then Exit Function
        ' The rate end date, which is optional, may not lie before the rate start held in
        ' txtdRateAb.Tag.
        If oVali.Pruefe_Datum(txtdRateBis, False, CDate(txtdRateAb.Tag), Date.MaxValue) <> "" Then Exit Function
        If b Then
            ' For Zahlungsart Tag 2 or 3 an account must be selected. For Tag 1, which the message
            ' treats as cash, none may be selected.
            If comiRateZahlungsart.Tag = 2 Or comiRateZahlungsart.Tag = 3 Then
                If comiRateKontoNR.Text = "" Then
                    TabControl1.SelectedIndex = 0
                    Class_Fehler.Validierungsfehler(comiRateKontoNR, 1, "KontoNr", "Bei dieser Zahlungsart bitte ein Konto wählen.") : Exit Function
                End If
            End If
            If comiRateZahlungsart.Tag = 1 Then
                If comiRateKontoNR.Text <> "" Then
                    TabControl1.SelectedIndex = 0
                    Class_Fehler.Validierungsfehler(comiRateKontoNR, 1, "KontoNr", "Bei Barzahlung KEINE KontoNr wählen.") : Exit Function
                End If
            End If
        End If
        'Seite 1
        If oVali.Pruefe_DoubleZahl(txtpHabenzinssatz, True, 2, 0.01, 99) <> "" Then Exit Function
        ' The start-of-year balance is required only when it is the chosen interest base.
        If oVali.Pruefe_Betrag(TxtwDSKtoStand, rad_KtoStandDS.Checked, 2, 0, 0) <> "" Then Exit Function
        If Not fuerZahlungsplan Then If oVali.Pruefe_Betrag(lblwHabenzins, True, 1, 0, 0) <> "" Then Exit Function
        If oVali.Pruefe_Betrag(txtwKuendBetrag, False, 2, 0, 0) <> "" Then Exit Function
        ' The notice dates become required once the notice amount Tag is above 0, and the
        ' effective date must be at least one day after the notice date.
        If oVali.Pruefe_Datum(txtdKuendAm, txtwKuendBetrag.Tag > 0, Nothing, Date.MaxValue) <> "" Then Exit Function
        If oVali.Pruefe_Datum(txtdKuendZum, txtwKuendBetrag.Tag > 0, CDate(txtdKuendAm.Tag).AddDays(1), Date.MaxValue) <> "" Then Exit Function
        If oVali.Pruefe_Text(txtsMemo, False, 0, 30000) <> "" Then Exit Function
        oVali = Nothing
        bDaten = True
        ' Reached only after every check has passed, so True is returned only here.
        Return bDaten
    End Function


    ''' <summary>
    ''' Daten von allen Objekten und Listenobjekten ins DataSet zurückführen, Unterprogramm für 'DatenSpeichern'
    ''' </summary>
    ''' 
    Private Sub DatenFromFormToObj()
        ' Fills the contract, asset, interest-income, savings-rate, detail and two appointment
        ' objects of oSp from control Tag values. Any exception sets bDatenFehler and is reported,
        ' and the objects may then be only partly filled.
        Dim Faelligkeittermin As Date
        Dim RestlaufzeitInMonaten As Integer
        Dim dauer As Integer
        Try
            With oSp.oVertrag
                .Vertragseigner = CByte(comiVertragseigner.Tag) 'Nummer des Eigentümers
                .VArt = 102020301 'Sparkonto, nicht garantierte Rendite 2.2.2,
                .Dialog = FormNr 'eigene Nr. in Formular 'Form_xy'
                .VKategorie = 1
                ' Built from the notice period, for example period 3 gives "Sparkonto 3M. KF".
                .Vertragsbezeichnung = "Sparkonto " & NumlKuendfrist.Value.ToString & "M. KF" 'individueller Text 
                .Vertragsnummer = CStr(txt_Vertragsnummer.Tag) ' die KontoNr
                ' Clears the end only for an open account, which keeps the value set by the
                ' closure path.
                If Not chk_KontoAufgeloest.Checked Then .Vertragsende = Nothing
                .KuendigungsfristMon = CByte(NumlKuendfrist.Value)
                .gekuendigtAm = CDate(txtdKuendAm.Tag)
                .gekuendigtZum = CDate(txtdKuendZum.Tag)
                .Memo = CStr(txtsMemo.Tag)
                .DialogSeite = 1
                .geloescht = chk_KontoAufgeloest.Checked
            End With
            With oSp.oVermVerb
                .Eigentuemer = CByte(comiVertragseigner.Tag) 
                .Art = 102020301 'Sparkonto nicht garantierte Rendite        2.2.2,
                .Dialog = FormNr 'eigene Nr. in Formular 'Form_xy'
                .Bezeichnung = "Sparkonto " & NumlKuendfrist.Value.ToString & "M. KF" 'individueller Text 
                .VermFord = True                 'ist Forderung gegen ...
                .Vermoegen = False
                .Kategorie = "Bankguthaben"    'Kategorie des VermVerb-Objektes
                .bKategorie = 2 'Nummer der Kategorie innerhalb des Rahmens
                .Startdatum = CDate(TxtdAb.Tag) 'Datum Beginn Anlage
                .Wertdatum = Today 'Wert-Stichtag
                .WertAktuell = CDbl(lblwWertaktuell.Tag) 'Zeitwert am Stichtag ausgewiesen
                .Enddatum = CDate(TxtdBis.Tag)
                'Restlaufzeit berechenbar=anlagedauer ableiten-------------------------------
                Faelligkeittermin = Nothing
                ' For a Date, Nothing is Date.MinValue, so the end date is copied only when one is
                ' set.
                If .Enddatum > Nothing Then
                    Faelligkeittermin = .Enddatum
                End If
                ' The shortest remaining term is the notice period plus the notice lock period,
                ' both in months.
                RestlaufzeitInMonaten = oSp.oVertrag.KuendigungsfristMon + CInt(NumbKuendSperrfrist.Tag)
                ' Takes the later of the investment end and today plus that minimum term.
                If (Today.Date).AddMonths(RestlaufzeitInMonaten) > Faelligkeittermin Then Faelligkeittermin = (Today.Date).AddMonths(RestlaufzeitInMonaten)
                ' A set notice-effective date overrides both earlier values.
                If txtdKuendZum.Tag > Date.MinValue Then Faelligkeittermin = CDate(txtdKuendZum.Tag)
                If Faelligkeittermin = Nothing Then
                    .Anlagedauer = M_Prog.eAnlagedauer.kurzfristig
                Else
                    ' DateDiff by month counts month boundaries crossed. Example: notice period 3,
                    ' lock 0 and no end date give 3, which maps to kurzfristig. An end date two
                    ' years ahead gives 24, which maps to mittelfristig.
                    dauer = CInt(DateDiff(DateInterval.Month, Today.Date, Faelligkeittermin))
                    ' A negative value, from a notice date in the past, counts as kurzfristig.
                    Select Case dauer
                        Case Is <= 3 : .Anlagedauer = M_Prog.eAnlagedauer.kurzfristig '"kurzfristig bis 3 Monate"
                        Case 4 To 12 : .Anlagedauer = M_Prog.eAnlagedauer.eineinhalbJahr '"4 bis 12 Monate"
                        Case 13 To 36 : .Anlagedauer = M_Prog.eAnlagedauer.mittelfristig '"1 bis 3 Jahre"
                        Case 37 To 72 : .Anlagedauer = M_Prog.eAnlagedauer.langfristig '"3 bis 6 Jahre"
                        Case Is > 72 : .Anlagedauer = M_Prog.eAnlagedauer.sehrlangfristig '"über 6 Jahre"
                    End Select
                End If
                .Liquiditaet = M_Prog.eLiquiditaet.sehrgut '"kurzfristig verfügbar"
                .Sicherheit = CByte(comiSicherheit.Tag) 'Risiko Kategorie, numerisch
                .Rendite = CDbl(txtpHabenzinssatz.Tag) 'x % Rendite in % p.a.
                .RenditeAktuell = CDbl(txtpHabenzinssatz.Tag) 'x % Rendite in % p.a., Rendite aktuell
                .Verwendung = CByte(comiVerwendung.Tag) '3 = 'Sonstiges'
                ' In a single-line If all colon-separated statements are conditional, so all three
                ' purpose details are reset for any purpose other than 3.
                If .Verwendung <> 3 Then .VerwendungText = "" : .Verw_ZielBetrag = Double.MinValue : .Verw_ZielDatum = Nothing
                'Details geht in eigene Dataset-Tabelle: cDetailSparprodukt:
                .DialogSeite = 1 'Nummer des Registers
                ' The account number is cut to 20 characters.
                .KontoNr = Strings.Left(CStr(txt_Vertragsnummer.Tag), 20) 'Nur mal so für Zinskonto, was immer das soll
                .Zinssatz = CDbl(txtpHabenzinssatz.Tag)
                .Rate = CDbl(txtwRate.Tag)
                .Intervall = CByte(ComiIntervallAllMonRaten.Tag)
            End With
            With oSp.oEinAus 'Handbuch 1.4.2 Zins Sparkonto
                ' The customer id is assigned only for new records.
                If AenderArt = M_Prog.eAenderArt.Neu Then .idKunde = M_Prog.IDKunde 'ID wird automatisch vergeben
                .EinAus = True
                .Variabel = False
                .Art = 1 'Handbuch 1.1.1 Zinseinnahmen Girokonto, Tagesgeld, 'Zins Sparkonto'
                ' A rate Tag below 1 switches Art from 1 to 2; for example, 0.75 gives 2.
                If txtpHabenzinssatz.Tag < 1 Then .Art = 2 'Handbuch 1.4.2
                .Bezeichnung = "Zins Sparkonto"
                .bKat = 3 'Kategorie neu: Handbuch 1.4.2 Zins Sparkonto
                ' The yearly interest from the label Tag is booked once every 12 months.
                .Betrag = CDbl(lblwHabenzins.Tag)
                .Intervallallmon = 12
                .Faellig = #12/30/2000#
                .Ab = CDate(TxtdAb.Tag)
                .Bis = CDate(TxtdBis.Tag)
                .Zahlungsart = 2 'Zahlungsart=Überweisungseingang
                .thesaurierend = False
                .Dialogseite = 1
                .ArtBerechnung = 0
                .ZAST = True
                .ZASTimmer = chk_ZASTimmer.Checked
                .jahrBetrag = .JahrBetrag_setzen()
            End With

            With oSp.oEinAusSR '2.  Sparrate als EinAus für die Ratenzahlbeträge
                If AenderArt = M_Prog.eAenderArt.Neu Then .idKunde = M_Prog.IDKunde
                .EinAus = False
                .Variabel = False
                .Art = 186 '.Handbuch: 1.4.5 Sparraten 
                .Bezeichnung = "Ansparrate Sparkonto"
                .bKat = 24 'Kategorie neu: Handbuch 1.4.5 Ansparrate Sparkonto Umlauf
                .Betrag = CDbl(txtwRate.Tag)
                .Intervallallmon = CByte(ComiIntervallAllMonRaten.Tag)
                .Faellig = CDate(txtdRateAb.Tag)
                .Ab = CDate(txtdRateAb.Tag)
                .Bis = CDate(txtdRateBis.Tag)
                .Zahlungsart = CByte(comiRateZahlungsart.Tag)
                ' A Tag that does not parse as a Guid raises an exception, which the Catch turns
                ' into bDatenFehler.
                .KontoNr = New Guid(comiRateKontoNR.Tag.ToString)
                .Dialogseite = 1
                .ArtBerechnung = 0
                .jahrBetrag = .JahrBetrag_setzen()
                ' With rates switched off the object is still filled, but the amount and the
                ' yearly amount computed just above are zeroed.
                If Not chk_Sparraten.Checked Then .Betrag = 0 : .jahrBetrag = 0
            End With

            With oSp.oDetail
                .Zinssatz = CDbl(txtpHabenzinssatz.Tag)
                .Kuendigungssperrfrist = CByte(NumbKuendSperrfrist.Tag) 'In Monaten
                .jnDSKontostand = rad_KtoStandDS.Checked
                .jnDSKontostand = Not rad_KtoStandAkt.Checked
                .DSKontostand = CDbl(TxtwDSKtoStand.Tag) '01.01. des Bezugsjahres
                .gekuendigt = CDbl(txtwKuendBetrag.Tag) 'In Bezugsperiode gekündigt
                .Kontostand = CDbl(txtwKontostand.Tag) 'Kontostand aktuell
                .DatumKontostand = CDate(dtp_DatumKtoStand.Tag) 'Datum Kontostand
                .Raten = chk_Sparraten.Checked
            End With

            With oSp.oTermine1 '1. Termin als ausstehende-Termine-Objekt
                ' The first appointment uses the investment end date and the current value. Its
                ' text is cut to 255 characters.
                .Datum = oSp.oVermVerb.Enddatum
                .Betrag = oSp.oVermVerb.WertAktuell
                .sText = "Sparkonto vorgem. Ende der Anlage:  " & oSp.oVermVerb.Bezeichnung & " - Konto Nr: " & oSp.oVertrag.Vertragsnummer & " bei " & oSp.oVP.Firma1
                .sText = Strings.Left(.sText, 255)
                .manuell = False
                .idKunde = M_Prog.IDKunde
                .PersNr = oSp.oVertrag.Vertragseigner
                .intern = False 'damit legt man fest, ob der Termin intern mit Sound oder extern über Outlook erreicht wird
                .Anlass = "Termin autom."
                .lfdNr = 1 '1. Eintrag der 3 Termine als Standard nur in Form_Grundmaske
            End With

            With oSp.oTermine2 '2. Termin als ausstehende-Termine-Objekt
                ' The second appointment carries the notice-effective date and the amount under
                ' notice.
                .Datum = oSp.oVertrag.gekuendigtZum
                .Betrag = oSp.oDetail.gekuendigt
                .sText = "Anlagebetrag gekündigt:  " & oSp.oVertrag.Vertragsbezeichnung & " - Nr. " & oSp.oVertrag.Vertragsnummer & " bei " & oSp.oVP.Firma1
                .sText = Strings.Left(.sText, 255)
                .manuell = False
                .idKunde = M_Prog.IDKunde
                .PersNr = oSp.oVertrag.Vertragseigner
                .intern = False 'damit legt man fest, ob der Termin intern mit Sound oder extern über Outlook erreicht wird
                .Anlass = "Termin autom."
                .lfdNr = 2 '2. Eintrag der 3 Termine als Standard nur in Form_Grundmaske
            End With

        Catch ex As Exception
            ' Keeps Ende from hiding the form, so the user can correct input.
            bDatenFehler = True
            Class_Fehler.Fehler(ex, "Form_Sparkonto > DatenFromFormToObj")
        End Try
    End Sub

    ''' <summary>
    ''' Cancelling saves nothing, reports Abbruch through GetResult and releases the oSp objects.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch
        oSp.oVertrag = Nothing
        oSp.oVP = Nothing
        oSp.oVermVerb = Nothing
        oSp.oEinAus = Nothing
        oSp = Nothing
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The default button is No, so pressing Enter does not delete.
    ''' </summary>
    Private Sub but_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        Dim MsgLoesch As DialogResult = MessageBox.Show("Dieses Sparkonto mit allen Daten unwiderrufbar löschen?" & vbCrLf & _
                vbCrLf & _
                "Mit dieser Aktion werden alle Daten, auch die Zinserträge, gelöscht." & vbCrLf & _
                "Sollen die Erträge für andere Auswertungen erhalten bleiben," & vbCrLf & _
                "wählen Sie bitte 'Konto auflösen' anstatt 'Löschen'", "Löschen", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        ' A No resets AenderArt, so a later OK saves as a change.
        If MsgLoesch = DialogResult.No Then
            AenderArt = M_Prog.eAenderArt.Aendern
            Exit Sub
        End If
        ' Loeschen makes Ende skip calculation and validation, and makes DatenSpeichernInDB skip
        ' copying the form data.
        AenderArt = M_Prog.eAenderArt.Loeschen 'durch Löschung ist der Datensatz unauffindbar, löschen: Aenderart ist das Egebnis  
        Ende()
    End Sub

    ''' <summary>
    ''' Read by the caller after the form has hidden itself.
    ''' </summary>
    Friend ReadOnly Property GetResult() As M_Prog.eAenderArt
        Get
            Return Result
        End Get
    End Property

    Private Sub but_InfoSicherheit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_InfoSicherheit.Click
        Dim sMesg As String = ""
        sMesg = "Prüfen Sie insbesondere, inwieweit die Anlage durch " _
            & "gesetzliche Regelungen und durch Einlagensicherungsfonds der jeweiligen Banken-/Sparkassenverbände abgesichert ist."
        ' Shows the hint next to the security-category combo box.
        oForm.FeldInfo("Info", sMesg, comiSicherheit)
    End Sub

    Private Sub but_InfoAbBis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_InfoAbBis.Click
        Dim sMesg As String = "Sie können, müssen jedoch nichts eintragen. "
        sMesg += "Sie sollten nur Einträge vornehmen, wenn Sie einen bestimmten Betrag für einen bestimmten Zeitraum anlegen." & vbNewLine
        sMesg += " ""Anlage ab"" (hat nur auf die Anzeige im Anlagendiagramm eine Auswirkung.) " & vbNewLine
        sMesg += " ""Anlage bis"" Wenn Sie bereits wissen, wann Sie das Geld abheben müssen."
        ' Shows the optional-dates hint next to the start-date field.
        oForm.FeldInfo("Info", sMesg, TxtdAb)
    End Sub

    ''' <summary>
    ''' Entering the chart tab refreshes Tags, validates without the computed labels, then creates a
    ''' new payment plan, embeds the chart, calculates and displays it. A validation failure leaves
    ''' the previous plan object in place.
    ''' </summary>
    Private Sub TabPageZPChart_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageZPChart.Enter
        oForm.STEtoTag() 'z.B. für Steuerübertrag auf Nach Hause Seite
        If Not Validierung(True) Then Exit Sub
        oSp.oZP = New Class_Zahlungsplan
        ChZP_einbetten()
        Zahlungsplan_berechnen(False)
        fDiaZP.Aufruf(CZWahl, False, False, True)
    End Sub

End Class
