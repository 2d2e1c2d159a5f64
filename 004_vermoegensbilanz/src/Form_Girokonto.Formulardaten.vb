' Checks the giro account dialog's input and copies it into the data objects held in oGK: the
' contract, the asset entry, the account details, and three recurring entries for fees, debit
' interest and credit interest. Validierung stops at the first failing check, normalizes several
' Tag values and triggers the fee and interest calculations. DatenFromFormToObj reads parsed
' values from the controls' Tag properties, including those Validierung normalized.
' Double.MinValue in a Tag is handled like an empty entry. The remaining handlers cancel or delete
' the account, expose the outcome through GetResult, and send the grid's new, change and delete
' actions to Ertraege.
Option Explicit On 

Imports DevExpress.XtraCharts

Partial Public Class Form_Girokonto
    Inherits System.Windows.Forms.Form

#Region "Speicherung der Formulardaten in Vermögenstruktur und Verträge übergeben"



    ''' <summary>
    ''' Returns True only if every check passes. The return value starts as False, so each early
    ''' Exit Function reports failure. Some checks depend on earlier answers: the account type, the
    ''' radio buttons, and whether a fee or credit rate was entered.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim ZinsBerechnungMoeglich As Boolean
        Validierung = False
        Dim oV As New Validierung1
        oV.TabCon = TabControl1
        ' True when the selected account type value is 102010200. It makes the security combo
        ' mandatory here and the credit interest rate mandatory further down.
        Dim KontoTypHaben As Boolean = (comiKontoTyp.SelectedValue = 102010200)
        '------------------------------------------------------------------------
        ' Bei jeder Abfrage wird diese Sub verlassen, wenn das Feld fehlerhaft ist
        ' Es braucht also danach auf Fehler <>"" nicht nochmals abgefragt zu werden
        ' - oV.TabPageNr = 0 entspricht TabPageVertrag
        ' - oV.TabPageNr = 0 entspricht TabPageErtrag

        ' Register Vertrag
        oV.TabPageNr = 0
        ' Each Pruefe_* call returns a non-empty string when its field fails. That is the only
        ' failure signal the function tests.
        If oV.Pruefe_Text(txt_Vertragsnummer, True, 1, 50) <> "" Then Exit Function
        ' The bank has no Pruefe_* check of its own, so this branch switches to the first tab
        ' itself before reporting the error.
        If lbl_Vertragspartner.Text = "" Then
            TabControl1.SelectedIndex = 0
            Class_Fehler.Validierungsfehler(lbl_Vertragspartner, 1, "Bank, Sparkasse", "Bitte Bank/Sparkasse wählen. Klicken Sie auf den Button [wahl|neu]")
            Exit Function
        End If
        If oV.Pruefe_comi(comiSicherheit, KontoTypHaben) <> "" Then Exit Function
        If oV.Pruefe_comi(comiVerwendung, False) <> "" Then Exit Function
        ' For purpose value 3 the text comes from oGK.oVermVerb.VerwendungText, not from a control
        ' on the form. The error is therefore attached to the details button.
        If comiVerwendung.SelectedValue = 3 Then
            If oGK.oVermVerb.VerwendungText = "" Then
                TabControl1.SelectedIndex = 0
                Class_Fehler.Validierungsfehler(but_VwzDetails, 1, "Verwendungszweck", "Bitte erfassen Sie einen Verwendungszweck")
                Exit Function
            End If
        End If
        If oV.Pruefe_Betrag(txtwWertAktuell, True, 0, 0, 0) <> "" Then Exit Function
        ' A foreign-currency account also needs the converted euro amount, because
        ' DatenFromFormToObj stores that label as WertAktuell.
        If comzWaehrung.SelectedValue <> 0 Then
            If oV.Pruefe_Betrag(lblwBetragEURO, True, 0, 0, 0) <> "" Then Exit Function
        End If


        ' DiSpo
        If comiKontoTyp.Tag = 102010100 Then
            If oV.Pruefe_Betrag(txtwDispo, False, 1, 0, 0) <> "" Then Exit Function
        Else
            txtwDispo.Tag = 0.0
        End If
        If oV.Pruefe_Datum(TxtdAb, False, DateTime.MinValue, DateTime.MaxValue) <> "" Then Exit Function
        If oV.Pruefe_Datum(TxtdBis, False, DateTime.MinValue, DateTime.MaxValue) <> "" Then Exit Function

        oV.TabPageNr = 0 ' Register Ertrag/Aufwand

        '------------------------------
        ' Kontoführungsgebühren
        If oV.Pruefe_Betrag(txtwBetragGeb, False, 1, 0, 0) <> "" Then Exit Function
        ' The fee interval is mandatory only when a fee other than zero was entered. For example,
        ' a fee of 5.00 makes the interval required, while an empty fee (Double.MinValue) or 0
        ' does not.
        If txtwBetragGeb.Tag = Double.MinValue Then
            ZinsBerechnungMoeglich = False
        ElseIf CDec(txtwBetragGeb.Tag) = 0 Then
            ZinsBerechnungMoeglich = False
        Else
            ZinsBerechnungMoeglich = True
        End If
        If oV.Pruefe_comi(comiIntervallAllMonGeb, ZinsBerechnungMoeglich) <> "" Then Exit Function
        ' Runs after the fee and its interval have passed their checks and before the monthly fee
        ' label is checked. Keep that order.
        BetragMonatlichRechnenGeb()
        If oV.Pruefe_Betrag(LblwMonBetragGeb, True, 1, 0, 0) <> "" Then Exit Function

        ' ----------------------------------------------------------------------------------------------

        If oV.Pruefe_Text(txtsMemo, False, 0, 50000) <> "" Then Exit Function
        '------------------------------
        ' Haben-Zinsen (im Haben- / Guthaben)
        oV.TabPageNr = 0 ' Register Ertrag/Aufwand


        ' ------------------------------
        ' Sollzinsen
        If rad_SollZinsPauschal.Checked Then
            ' With the flat-rate option the flat debit interest amount is mandatory. Otherwise it
            ' is optional but still checked.
            If oV.Pruefe_Betrag(txtwSollzinsPausch, True, 2, 0, 0) <> "" Then Exit Function
        Else
            If oV.Pruefe_Betrag(txtwSollzinsPausch, False, 1, 0, 0) <> "" Then Exit Function
        End If

        If rad_SollzinsBerechnen.Checked Then
            ' Both rates must lie between 0 and 99 when debit interest is calculated. Otherwise
            ' they are optional but still limited to that range.
            If oV.Pruefe_DoubleZahl(txtpDispozinssatz, True, 1, 0, 99) <> "" Then Exit Function


            If oV.Pruefe_DoubleZahl(txtPUeberziehungszinssatz, True, 1, 0, 99) <> "" Then Exit Function

            If rad_KtoStandDSSollZins.Checked Then
                ' The reference balance for debit interest must be negative, between -100,000,000
                ' and -0.01. It is mandatory only when the reference-date option is selected.
                If oV.Pruefe_Betrag(TxtwDSKtoStandSollzins, True, 0, -100000000, -0.01) <> "" Then Exit Function
            Else
                If oV.Pruefe_Betrag(TxtwDSKtoStandSollzins, False, 0, -100000000, -0.01) <> "" Then Exit Function
            End If
        Else
            If oV.Pruefe_DoubleZahl(txtpDispozinssatz, False, 1, 0, 99) <> "" Then Exit Function
            If oV.Pruefe_DoubleZahl(txtPUeberziehungszinssatz, False, 1, 0, 99) <> "" Then Exit Function
            If oV.Pruefe_Betrag(TxtwDSKtoStandSollzins, False, 0, -100000000, -0.01) <> "" Then Exit Function
        End If

        ' Any debit interest setting except "none" needs its interval.
        If Not rad_SollZinsKein.Checked Then
            ' Flat or calculated debit interest always needs its interval.
            If oV.Pruefe_comi(comiIntervallAllMonSZ, True) <> "" Then Exit Function
        End If
        ' The debit interest labels are checked only after SollZinsRechnen has run, so it must
        ' stay before them.
        SollZinsRechnen()
        If oV.Pruefe_Betrag(lblwSollzinsImIntervall, True, 1, 0, 0) <> "" Then Exit Function
        If oV.Pruefe_Betrag(lblwMonBetragSZ, True, 1, 0, 0) <> "" Then Exit Function
        oV.TabPageNr = 0 ' Register Ertrag/Aufwand

        '------------------------------------------------------------------
        ' Habenzinsen
        '------------------------------------------------------------------
        ' DispoZinssatz Pflichtfeld bei Funktion DP
        If (Funktion And PrFunc.dp) <> 0 Then KontoTypHaben = False
        ' KontoTypHaben was cleared just above when Funktion has the dp bit set. In that case the
        ' credit rate is optional even for type 102010200.
        If oV.Pruefe_DoubleZahl(txtpHabenzinssatz, KontoTypHaben, 1, 0, 0) <> "" Then Exit Function

        ' The rate is cleared after its check, so a rate typed while the checkbox is off is
        ' dropped. The Double.MinValue Tag then flows into Zinssatz and Habenzinssatz.
        If Not chk_Habenzins.Checked Then
            txtpHabenzinssatz.Text = ""
            txtpHabenzinssatz.Tag = Double.MinValue
        End If
        ' A cleared rate (Double.MinValue) or a rate of 0 is not above 0, so the reference balance
        ' is only checked for a positive rate. It is mandatory only with the reference-date
        ' option.
        If txtpHabenzinssatz.Tag > 0 Then
            If oV.Pruefe_Betrag(TxtwDSKtoStand, rad_KtoStandDS.Checked, 0, 0, 0) <> "" Then Exit Function
        End If
        HabenZinsRechnen()
        ' The same empty-or-zero test as for the fee: the credit interval and both credit amount
        ' labels become mandatory only for a positive rate.
        If txtpHabenzinssatz.Tag = Double.MinValue Then
            ZinsBerechnungMoeglich = False
        ElseIf CDec(txtpHabenzinssatz.Tag) = 0 Then
            ZinsBerechnungMoeglich = False
        Else
            ZinsBerechnungMoeglich = True
        End If
        If oV.Pruefe_comi(comiIntervallAllMonHZ, ZinsBerechnungMoeglich) <> "" Then Exit Function
        If oV.Pruefe_Betrag(lblwMonBetragHZi, ZinsBerechnungMoeglich, 1, 0, 0) <> "" Then Exit Function
        If oV.Pruefe_Betrag(lblwHabenZins, ZinsBerechnungMoeglich, 1, 0, 0) <> "" Then Exit Function

        If oV.Pruefe_DoubleZahl(TxtpQSteuerP, False, 1, 0, 0) <> "" Then Exit Function
        ' An empty withholding tax rate becomes 0. The Quellensteuersatz > 0 test in
        ' DatenFromFormToObj then always compares a number.
        If TxtpQSteuerP.Tag = Double.MinValue Then TxtpQSteuerP.Tag = 0

        oV = Nothing
        Validierung = True

    End Function

    ''' <summary>
    ''' Fills the oGK objects from the parsed Tag values and selected items. Some Tags are
    ''' normalized by Validierung, so calling it after a successful Validierung gives those values.
    ''' </summary>
    Private Sub DatenFromFormToObj()

        Dim Fremdwaehrung As Boolean
        Dim Whrg As Double = 0
        Fremdwaehrung = comzWaehrung.SelectedValue <> 0
        ' The exchange rate is read from the KursBrief column of the selected currency row. For
        ' euro it stays 0 and is only used in the WaehrungToEuro conversions below.
        If Fremdwaehrung Then Whrg = CType(CType(comzWaehrung.SelectedItem, DataRowView)("KursBrief"), Double)


        ' -------------------------------------------------------------------------------------------
        ' Daten eintragen
        ' -------------------------------------------------------------------------------------------
        Try
            ''''
            '''' cVertrag
            ''''
            With oGK.oVertrag
                .Vertragseigner = comiVertragseigner.Tag
                .VArt = comiKontoTyp.Tag
                .Dialog = FormNr
                .VKategorie = 1
                If comzWaehrung.SelectedValue = 0 Then
                    ' Trim removes the trailing space when no contract number was entered.
                    .Vertragsbezeichnung = Trim(comiKontoTyp.Text & " " & txt_Vertragsnummer.Text)
                Else
                    .Vertragsbezeichnung = Trim(comiKontoTyp.Text & " " & Waehrung & " " & txt_Vertragsnummer.Text)
                End If
                .Vertragsart1 = "Kontovertrag"
                .Vertragsnummer = txt_Vertragsnummer.Tag
                ' An open account has its end date cleared. A dissolved account keeps whatever end
                ' date it already has.
                If chk_KontoAufgeloest.Checked = False Then .Vertragsende = CDate(Nothing)
                .Memo = txtsMemo.Tag
                .DialogSeite = 1 ' Seite 1
                ' The customer id is assigned only to new records. Existing records keep theirs.
                If AenderArt = eAenderArt.Neu Then .idKunde = IDKunde
                .geloescht = chk_KontoAufgeloest.Checked
            End With
            '''' cVermVerb
            With oGK.oVermVerb
                ' In a foreign currency, WertAktuell takes the euro label and WertAktuell_WHRG
                ' takes the amount entered in that currency.
                If comzWaehrung.SelectedValue = 0 Then
                    .WertAktuell = txtwWertAktuell.Tag
                    .WertAktuell_WHRG = 0
                Else
                    .WertAktuell = lblwBetragEURO.Tag
                    .WertAktuell_WHRG = txtwWertAktuell.Tag
                End If
                ' oVermVerb.Whrg is set here, and the three entry blocks below choose between euro
                ' and foreign currency from it. This block must therefore run first.
                .Whrg = CType(comzWaehrung.Tag, Long)
                .Eigentuemer = comiVertragseigner.Tag
                .Art = comiKontoTyp.Tag
                .Dialog = FormNr
                .Bezeichnung = comiKontoTyp.Text
                If comzWaehrung.SelectedValue = 0 Then
                    .Bezeichnung = comiKontoTyp.Text
                Else
                    ' The foreign-currency name is cut to 50 characters.
                    .Bezeichnung = Strings.Left(comiKontoTyp.Text & " " & Waehrung, 50)
                End If
                ' The sign of the entered balance decides the classification. For example, -250
                ' gives VermFord False, "sonstige Kredite und Darlehen" and bKategorie 22, while
                ' 250 gives Bankguthaben and 2.
                .VermFord = (txtwWertAktuell.Tag >= 0)
                .Vermoegen = False
                If txtwWertAktuell.Tag >= 0 Then
                    .Kategorie = "Bankguthaben"
                    .bKategorie = 2
                Else
                    .Kategorie = "sonstige Kredite und Darlehen"
                    .bKategorie = 22
                End If
                .Art1 = comiKontoTyp.Text
                ' Homebanking fields are copied only when that form exists. Otherwise the values
                ' already in oVermVerb stay.
                If f_HB IsNot Nothing Then
                    .Art2 = CType(f_HB, Form_Homebanking).txt_user.Text
                    .Art3 = CType(f_HB, Form_Homebanking).txt_kennwort.Text
                    .urlHomebanking = CType(f_HB, Form_Homebanking).txt_URL_HB.Text
                End If
                .Startdatum = TxtdAb.Tag
                .Wertdatum = DTP_Wertdatum.Tag
                ' The amounts are stored as absolute values. After this the sign survives only in
                ' VermFord and Kategorie.
                .WertAktuell = CDbl(IIf(.WertAktuell < 0, .WertAktuell * -1, .WertAktuell))
                .WertAktuell_WHRG = CDbl(IIf(.WertAktuell_WHRG < 0, .WertAktuell_WHRG * -1, .WertAktuell_WHRG))
                .Enddatum = TxtdBis.Tag
                .Liquiditaet = 1
                .Anlagedauer = 1
                .Sicherheit = comiSicherheit.Tag
                ' Only type 102010200 takes its return from the credit return label. Every other
                ' type gets Double.MinValue.
                If comiKontoTyp.SelectedValue = 102010200 Then
                    .Rendite = lblpRenditeHaben.Tag ' prozentuale Rendite
                Else
                    .Rendite = Double.MinValue ' -> Wird neu berechnet
                End If
                .RenditeAktuell = .Rendite ' Nur aus Gründen der Rückwärtskompatibilität (v. 2.1.8) 
                .Verwendung = comiVerwendung.Tag
                ' For purpose 3 the text entered through the details button stays. Any other
                ' purpose clears the text, the target amount and the target date.
                If .Verwendung = 3 Then
                    ' Verwendungstext siehe oGK.oVermVerb.VerwendungText
                Else
                    ' wenn .Verwendung <> 3 dann ist .verwendungstext = ""
                    .VerwendungText = ""
                    .Verw_ZielBetrag = Double.MinValue
                    .Verw_ZielDatum = CDate(Nothing)
                End If
                .DialogSeite = 1 ' Seite 1
                ' The account number is cut to 20 characters.
                .KontoNr = Strings.Left(txt_Vertragsnummer.Tag, 20)
                .Zinssatz = txtpHabenzinssatz.Tag
            End With
            ''''
            '''' cDetailGirokonto
            ''''
            With oGK.oDetail
                .Dispo = txtwDispo.Tag
                .Dispozinssatz = txtpDispozinssatz.Tag
                .Ueberziehungszinssatz = txtPUeberziehungszinssatz.Tag
                .SollzinsPausch = txtwSollzinsPausch.Tag
                .Habenzinssatz = txtpHabenzinssatz.Tag
                .HabenzinsDSKtoStand = TxtwDSKtoStand.Tag
                ' The debit interest option is stored as 1 for none, 2 for flat rate and 3 for
                ' calculated.
                If rad_SollZinsKein.Checked Then .SollzinsBerechnung = 1
                If rad_SollZinsPauschal.Checked Then .SollzinsBerechnung = 2
                If rad_SollzinsBerechnen.Checked Then .SollzinsBerechnung = 3
                ' The balance basis is stored as 0 for the reference-date balance and 1 for the
                ' current balance. This applies to credit interest here and to debit interest two
                ' lines down.
                If rad_KtoStandDS.Checked Then .Habenzinsberechnung = 0
                If rad_KtoStandAkt.Checked Then .Habenzinsberechnung = 1
                If rad_KtoStandDSSollZins.Checked Then .SollzinsBerechnung2 = 0
                If rad_KtoStandAktSollZins.Checked Then .SollzinsBerechnung2 = 1
                .SollzinsDSKtoStand = TxtwDSKtoStandSollzins.Tag
                .idUmsatzImportEinstellung = idUmsatzImportEinstellung
            End With

            ''''
            '''' cEinAus_Geb
            ''''

            If AenderArt = eAenderArt.Neu Then oGK.oEinAus_Geb.idKunde = IDKunde
            ' The fee is an expense (EinAus False) of Art 161. In a foreign currency, BETRAG_WHRG
            ' holds the entered amount and Betrag the euro value converted with the rate read
            ' above.
            With oGK.oEinAus_Geb
                .EinAus = False
                .Variabel = False
                .Art = 161
                .Bezeichnung = "Kontoführungsgebühren " & comiKontoTyp.Text
                .bKat = 23 ' Sonstige Aufwendungen
                If oGK.oVermVerb.Whrg = 0 Then
                    .Betrag = txtwBetragGeb.Tag
                    .BETRAG_WHRG = 0
                Else
                    .BETRAG_WHRG = txtwBetragGeb.Tag
                    .Betrag = Class_KfmRechnen.WaehrungToEuro(.BETRAG_WHRG, Whrg)
                End If
                .waehrung = oGK.oVermVerb.Whrg
                ' An empty fee (Double.MinValue) is stored with Betrag 0.
                If txtwBetragGeb.Tag = Double.MinValue Then .Betrag = 0
                .Intervallallmon = comiIntervallAllMonGeb.Tag
                .Faellig = DTP_FaelligGeb.Tag
                If Not chk_KontoAufgeloest.Checked Then .Bis = CDate(Nothing)
                .Zahlungsart = 2
                .thesaurierend = False
                ' All three entries point to the contract through ID_Vertrag. Their lfdNr (3 fees,
                ' 4 debit interest, 0 credit interest) tells them apart.
                .KontoNr = ID_Vertrag
                .Dialogseite = 1 ' Seite1
                .lfdNr = 3
                .ArtBerechnung = 0
                .ZAST = False
                ' jahrBetrag is assigned last in each block, after amount, currency and interval
                ' are set.
                .jahrBetrag = .JahrBetrag_setzen()
            End With
            ''''
            '''' cEinAus_SollZi
            ''''

            If AenderArt = eAenderArt.Neu Then oGK.oEinAus_SollZi.idKunde = IDKunde
            ' The debit interest expense of Art 162 takes its amount from the interval label that
            ' SollZinsRechnen filled during validation.
            With oGK.oEinAus_SollZi
                .EinAus = False
                .Variabel = False
                .Art = 162
                .Bezeichnung = "Dispo-/Überziehungszinsen " & comiKontoTyp.Text
                .bKat = 23 ' Sonstige Aufwendungen
                If oGK.oVermVerb.Whrg = 0 Then
                    .Betrag = lblwSollzinsImIntervall.Tag
                    .BETRAG_WHRG = 0
                Else
                    .BETRAG_WHRG = lblwSollzinsImIntervall.Tag
                    .Betrag = Class_KfmRechnen.WaehrungToEuro(.BETRAG_WHRG, Whrg)
                End If
                .waehrung = oGK.oVermVerb.Whrg
                .Intervallallmon = comiIntervallAllMonSZ.Tag
                .Faellig = DTP_FaelligSZ.Tag
                If Not chk_KontoAufgeloest.Checked Then .Bis = CDate(Nothing)
                .Zahlungsart = 2
                .thesaurierend = False
                .KontoNr = ID_Vertrag
                .Dialogseite = 1 ' Seite1
                .lfdNr = 4
                .ArtBerechnung = 0
                .ZAST = False
                .jahrBetrag = .JahrBetrag_setzen()
            End With
            ''''
            '''' cEinAus_HabenZi
            ''''

            If AenderArt = eAenderArt.Neu Then oGK.oEinAus_HabenZi.idKunde = IDKunde
            With oGK.oEinAus_HabenZi
                .EinAus = True
                .Variabel = False
                .Quellensteuersatz = TxtpQSteuerP.Tag
                ' For a domestic bank: a withholding rate above 0 gives Art 4, otherwise a credit
                ' rate of 1 or less gives Art 2, otherwise Art 1. A foreign bank always gives Art
                ' 3. For example, domestic, 0 tax and rate 0.5 gives Art 2, and rate 2.0 gives Art
                ' 1. A cleared rate (Double.MinValue) also gives Art 2.
                If Not oGK.oVP.Auslandsbank Then
                    If .Quellensteuersatz > 0 Then
                        .Art = 4 ' Quellen-Steuerpflichtig 102010100
                    ElseIf txtpHabenzinssatz.Tag <= 1 Then
                        .Art = 2 ' Quellen-steuerfrei
                    Else
                        .Art = 1 ' Inland/Ausland unbekannt
                    End If
                Else
                    .Art = 3 ' Zinsen aus Anlagen im Ausland
                End If
                .Bezeichnung = "Guthabenzinsen " & comiKontoTyp.Text
                .bKat = 3 ' Haben-Zinseinnahmen

                If oGK.oVermVerb.Whrg = 0 Then
                    .Betrag = lblwHabenZins.Tag
                    .BETRAG_WHRG = 0
                Else
                    .BETRAG_WHRG = lblwHabenZins.Tag
                    .Betrag = Class_KfmRechnen.WaehrungToEuro(.BETRAG_WHRG, Whrg)
                End If
                .waehrung = oGK.oVermVerb.Whrg
                .Intervallallmon = comiIntervallAllMonHZ.Tag
                .Faellig = DTP_FaelligHZ.Tag
                ' .Faellig is assigned just before this line because, for type 102010200 with an
                ' interval, the start comes from StartAktHabenzinsZeitraum using interval and due
                ' date. Otherwise the account's start date is used.
                If comiKontoTyp.SelectedValue = 102010200 AndAlso .Intervallallmon > 0 Then
                    .Ab = oGK.StartAktHabenzinsZeitraum(.Intervallallmon, .Faellig)
                Else
                    .Ab = TxtdAb.Tag
                End If
                ' Unlike the other two entries, credit interest always copies the end date,
                ' whether or not the account is dissolved.
                .Bis = TxtdBis.Tag
                .Zahlungsart = 2
                .thesaurierend = False
                .KontoNr = ID_Vertrag
                .Dialogseite = 1 ' Seite1
                .lfdNr = 0 ' cEinAus_HabenZi -> Erste Habenzinseinnahme noch nicht vorhanden
                ' Credit interest uses ArtBerechnung 2 and ZAST True, while fees and debit
                ' interest use 0 and False.
                .ArtBerechnung = 2
                .ZAST = True
                .jahrBetrag = .JahrBetrag_setzen()

            End With

        Catch ex As Exception
            ' The exception is only reported. Objects keep the assignments made up to the failing
            ' line, and the caller is not told.
            Class_Fehler.Fehler(ex, "Form_Girokonto > DatenFromFormToObj")
        End Try

    End Sub

#End Region
#Region "Form Verlassen"

    ''' <summary>
    ''' Sets Result to Abbruch and drops oGK and its objects. The form is hidden rather than closed,
    ''' so GetResult stays readable on the instance.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        Result = eAenderArt.Abbruch
        oGK.oVertrag = Nothing
        oGK.oVP = Nothing
        oGK.oDetail = Nothing
        oGK.oEinAus_Geb = Nothing
        oGK.oEinAus_HabenZi = Nothing
        oGK.oEinAus_SollZi = Nothing
        oGK = Nothing

        Me.Hide()

    End Sub
    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click

        Dim ergebnis As DialogResult
        Dim txt As String = ""
        ' An account used as clearing account elsewhere is never deleted. txt supplies the list
        ' shown in the message, and the mode goes back to Aendern.
        If oGK.IstGiroKontoEinKorrespondenzkonto(txt) Then
            MessageBox.Show("Das Konto dient als Verrechnungskonto für " & vbCrLf & vbCrLf & txt & vbCrLf & "Es kann daher nicht gelöscht werden." & vbCrLf & "Ändern Sie ggf. das Verrechnungskonto bei der Einnahme/Ausgabe bzw. dem Vertrag.", "Konto kann nicht gelöscht werden", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AenderArt = eAenderArt.Aendern
        Else
            ' No is the default button, so Enter keeps the account. Only Yes sets Loeschen and
            ' calls Ende.
            ergebnis = MessageBox.Show("Dieses Konto mit allen Daten unwiderrufbar löschen?" & vbCrLf & vbCrLf & "Mit dieser Aktion werden alle Daten, auch die Zinserträge, gelöscht." & vbCrLf & "Sollen die Erträge und ggf. Aufwendungen für andere Auswertungen erhalten bleiben," & vbCrLf & "wählen Sie bitte 'Konto auflösen' anstatt 'Löschen'", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If ergebnis = DialogResult.No Then
                AenderArt = eAenderArt.Aendern
                Exit Sub
            End If
            AenderArt = eAenderArt.Loeschen
            Ende()
        End If
    End Sub

    ''' <summary>
    ''' Returns the Result set by the closing handlers, for example Abbruch after cancel.
    ''' </summary>
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            GetResult = Result
        End Get
    End Property

#End Region


    ''' <summary>
    ''' The button and menu handlers only pass the requested mode to Ertraege. New, change and
    ''' delete each have two entry points.
    ''' </summary>
    Private Sub but_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_NeuErtraege.Click
        Ertraege(eAenderArt.Neu)
    End Sub

    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        Ertraege(eAenderArt.Neu)
    End Sub

    Private Sub but_aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AendernErtraege.Click
        Ertraege(eAenderArt.Aendern)
    End Sub

    Private Sub AendernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AendernToolStripMenuItem.Click
        Ertraege(eAenderArt.Aendern)
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Ertraege.CellDoubleClick
        ' A RowIndex of -1 is the column header, so double-clicking it does not start a change.
        If e.RowIndex > -1 Then Ertraege(eAenderArt.Aendern)
    End Sub

    Private Sub LoeschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoeschenToolStripMenuItem.Click
        Ertraege(eAenderArt.Loeschen)
    End Sub

    Private Sub but_LoeschenDGVR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_LoeschenErtraege.Click
        Ertraege(eAenderArt.Loeschen)
    End Sub


End Class
