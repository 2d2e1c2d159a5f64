' Validates the security dialog, copies its input into the object graph held in oWertpapier, and
' handles cancel and the income-label toggle. Validierung checks the data tab through fWPDaten and
' the usage selection, and switches to the failing tab, whose index depends on AenderArt.
' DatenFromFormToObj first reads the depot bank and booking account from the database, then fills
' oVertrag, oVermVerb, oDetail, oWP, oEinAus, oTermin and oTerminFaellig in that order, because
' later blocks read values set by earlier ones. The cancel handler sets Result, which GetResult
' exposes after the form is hidden.
Imports ADODB
Imports System.Data.SqlClient
Imports System.Drawing.SystemIcons
Imports System.Data.OleDb
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Preview
Partial Public Class Form_Wertpapier
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns False at the first failing check and True only when all checks pass. In Neu mode the
    ''' checked pages are tab 0 and tab 1, in any other mode tab 2 and tab 3.
    ''' </summary>
    Private Function Validierung(ByVal BeiSpeichern As Boolean) As Boolean
        'Return value
        Validierung = False
        Dim Prüf As Validierung1 = New Validierung1
        Prüf.TabCon = TabControl1
        If AenderArt = M_Prog.eAenderArt.Neu Then
            Prüf.TabPageNr = 0
        Else
            Prüf.TabPageNr = 2
        End If
        ' The data tab is checked by fWPDaten itself, which receives the tab control and page
        ' index so it can show the failing page.
        If Not fWPDaten.Validierung(TabControl1, Prüf.TabPageNr) Then
            Exit Function
        End If



        If AenderArt = M_Prog.eAenderArt.Neu Then
            Prüf.TabPageNr = 1
        Else
            Prüf.TabPageNr = 3
        End If
        ' A non-empty string from Pruefe_comi means the usage combo failed its check.
        If Prüf.Pruefe_comi(comiVerwendung, False) <> "" Then
            Exit Function
        End If
        If comiVerwendung.Enabled Then


            ' Usage 3 needs a purpose text. That text is read from oWertpapier.oVermVerb, not from
            ' a form control, so it must already be stored on the object. The tab is switched
            ' before the error is shown on but_VwzDetails.
            If comiVerwendung.SelectedValue = 3 Then ' - Altersvorsorge oder Ausbildung
                If oWertpapier.oVermVerb.VerwendungText = "" Then
                    If AenderArt = M_Prog.eAenderArt.Neu Then
                        TabControl1.SelectedIndex = 1
                    Else
                        TabControl1.SelectedIndex = 3
                    End If
                    Class_Fehler.Validierungsfehler(but_VwzDetails, 1, "Verwendungszweck", "Bitte erfassen Sie einen Verwendungszweck")
                    Exit Function
                End If
            End If
        End If
        Prüf = Nothing


        Return True

    End Function

    ''' <summary>
    ''' Works in two phases. If the database lookup fails, the error is reported and no object is
    ''' filled. If a later step fails, the objects keep whatever was assigned before the exception.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        Dim oRead As Object
        Dim sSQL As String
        Try
            'KontoGUID->2. Datenbankeintrag notwendig
            sSQL = "SELECT ID__Vertragspartner "
            sSQL &= " FROM Vertrag "
            sSQL = sSQL & " WHERE  ID = {Guid {" & IDDepot.ToString & "}}"
            oRead = Class_DBCmd.DB_Scalar(sSQL, M_Prog.oDB.Conn)
            IDDepotbank = oRead
            ' Finds the booking account through the EinAus row linked to the depot contract. A
            ' DBNull result becomes Guid.Empty.
            sSQL = "SELECT EinAus.ID__KONTONR FROM (Vertrag INNER JOIN EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) WHERE Vertrag.ID = {Guid {" & IDDepot.ToString & "}}"
            oRead = Class_DBCmd.DB_Scalar(sSQL, M_Prog.oDB.Conn)
            If Not IsDBNull(oRead) Then GuidKonto = oRead Else GuidKonto = Guid.Empty
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Aktie > DatenSpeichernInDB (1)")
            Exit Sub
        End Try

        Try



            With oWertpapier.oVertrag
                .Vertragseigner = byt_Vertragseigner
                .VArt = fWPDaten.comiWPArt.Tag
                ' Maps the security type to a dialog number: 1→14, 2→18, 3→13, 4→19. Any other
                ' value leaves Dialog unchanged.
                If bWPArt = 1 Then .Dialog = 14
                If bWPArt = 2 Then .Dialog = 18
                If bWPArt = 3 Then .Dialog = 13
                If bWPArt = 4 Then .Dialog = 19
                .VKategorie = 2
                ' Types 3 and 4 use the name alone. Types 1 and 2 prefix the type text: combo text
                ' "X" and name "Y" give "X: Y". Both forms are cut to 50 characters.
                If bWPArt > 2 Then
                    .Vertragsbezeichnung = Strings.Left(fWPDaten.txt_Bezeichnung.Tag, 50)
                Else
                    .Vertragsbezeichnung = Strings.Left(fWPDaten.comiWPArt.Text & ": " + fWPDaten.txt_Bezeichnung.Tag, 50)
                End If
                .Vertragsart1 = fWPDaten.comiWPArt.Text
                .Vertragsnummer = fWPDaten.lbl_ISIN.Tag
                ' Only types 3 and 4 carry a contract end date.
                If bWPArt > 2 Then .Vertragsende = CDate(fWPDaten.txtdEnddatum.Tag)
                .Memo = txt_Memo.Tag
                .DialogSeite = 4
                .Depotbank = IDDepotbank
                .geloescht = chk_KontoAufgeloest.Checked
            End With

            ' Several fields here are copied from oVertrag, so the contract block must run first.
            With oWertpapier.oVermVerb
                .Eigentuemer = byt_Vertragseigner

                .Art = oWertpapier.oVertrag.VArt
                .Dialog = oWertpapier.oVertrag.Dialog
                .Bezeichnung = oWertpapier.oVertrag.Vertragsbezeichnung
                .VermFord = True
                .Vermoegen = False
                ' Type 4 is booked as category 2 (Bankguthaben), every other type as category 5
                ' (Wertpapiere).
                If bWPArt = 4 Then
                    .Kategorie = "Bankguthaben"
                    .bKategorie = 2
                Else
                    .Kategorie = "Wertpapiere"
                    .bKategorie = 5
                End If
                .Art2 = fWPDaten.comiWPArt.Text
                If bWPArt = 4 Then
                    .Art1 = "Bankguthaben"
                    .bKategorie = 2
                Else
                    .Art1 = "Wertpapier"
                    .bKategorie = 5
                End If
                .Wertdatum = Today.Date
                .Enddatum = CDate(fWPDaten.txtdEnddatum.Tag)
                ' Types 1 and 2 are always sehrlangfristig. For other types the calendar months
                ' until Enddatum choose the band. Example: an end date 20 months ahead gives dauer
                ' 20, which falls in 13–36, so the result is mittelfristig. An end date today or
                ' earlier gives kurzfristig.
                If bWPArt < 3 Then
                    .Anlagedauer = M_Prog.eAnlagedauer.sehrlangfristig
                ElseIf IsDate(.Enddatum) AndAlso .Enddatum > Date.Today Then
                    Dim dauer As Long = DateDiff(DateInterval.Month, Today.Date, .Enddatum)
                    If dauer >= 0 AndAlso dauer <= 3 Then .Anlagedauer = M_Prog.eAnlagedauer.kurzfristig
                    If dauer >= 4 AndAlso dauer <= 12 Then .Anlagedauer = M_Prog.eAnlagedauer.eineinhalbJahr
                    If dauer >= 13 AndAlso dauer <= 36 Then .Anlagedauer = M_Prog.eAnlagedauer.mittelfristig
                    If dauer >= 37 AndAlso dauer <= 72 Then .Anlagedauer = M_Prog.eAnlagedauer.langfristig
                    If dauer > 72 Then .Anlagedauer = M_Prog.eAnlagedauer.sehrlangfristig
                Else
                    .Anlagedauer = M_Prog.eAnlagedauer.kurzfristig
                End If
                .Liquiditaet = M_Prog.eLiquiditaet.sehrgut
                ' Liquidity starts at sehrgut and is downgraded only when the lock date is in the
                ' future, using the same month bands as numbers 1–5. Example: a lock 40 months
                ' ahead gives 4.
                If txtdGesperrtBis.Tag > Today.Date Then
                    Dim dauer As Long = DateDiff(DateInterval.Month, Today.Date, txtdGesperrtBis.Tag)
                    If dauer >= 0 AndAlso dauer <= 3 Then .Liquiditaet = 1
                    If dauer >= 4 AndAlso dauer <= 12 Then .Liquiditaet = 2
                    If dauer >= 13 AndAlso dauer <= 36 Then .Liquiditaet = 3
                    If dauer >= 37 AndAlso dauer <= 72 Then .Liquiditaet = 4
                    If dauer > 72 Then .Liquiditaet = 5
                End If
                .Sicherheit = fWPDaten.comiSicherheit.Tag
                .Verwendung = comiVerwendung.Tag
                ' Any usage other than 3 clears the purpose text and sets the target amount and
                ' target date to the MinValue markers.
                If .Verwendung <> 3 Then
                    .VerwendungText = ""
                    .Verw_ZielBetrag = Double.MinValue
                    .Verw_ZielDatum = DateTime.MinValue
                End If
                .bA1 = oWertpapier.oWP.bA1
                .bA2 = oWertpapier.oWP.bA2
                .bA3 = oWertpapier.oWP.bA3
                .bA4 = oWertpapier.oWP.bA4
                .iA1 = oWertpapier.oWP.iA1
                .iA2 = oWertpapier.oWP.iA2
                .iA3 = oWertpapier.oWP.iA3
                .iA4 = oWertpapier.oWP.iA4
                .DialogSeite = 1
                .KontoNr = Strings.Left(oWertpapier.oWP.ISIN, 20)
                .idDepot = IDDepot
                If bWPArt = 3 Then .Zinssatz = fWPDaten.txtpZinssatz1.Tag
            End With

            ' Stop-loss and take-profit thresholds come from the control Tags.
            With oWertpapier.oDetail
                .IDDepot = IDDepot

                .StopPKurs = txtwStopPKurs.Tag
                .StopPProzent = txtpStopPProzent.Tag
                .StopPGewinn = txtwStopPGewinn.Tag

                .StopMKurs = txtwStopMKurs.Tag
                .StopMProzent = txtpStopMProzent.Tag
                .StopMGewinn = txtwStopMGewinn.Tag
                .StopHinweis = lbl_StopHinweis.Tag
                .Portfolio = Com_Portfolio.Tag
                .gesperrt_bis = txtdGesperrtBis.Tag
                ' A lock date more than 7 days in the past is reset to MinValue. With today the
                ' 10th, a date on the 5th is kept and one on the 1st is cleared. A cleared date
                ' also leaves the lock appointment below empty.
                If .gesperrt_bis < Today.Date.AddDays(-7) Then .gesperrt_bis = DateTime.MinValue

            End With

            With oWertpapier.oWP
                .ISIN = fWPDaten.lbl_ISIN.Tag
                .KennNr = fWPDaten.txt_KennNr.Tag
                .Bezeichnung = fWPDaten.txt_Bezeichnung.Tag
                .Branche = fWPDaten.ComzBranche.Tag
                .Region = fWPDaten.comzLand.Tag
                .Boerse = fWPDaten.comzBoerse.Tag
                .BoersenKZ1 = fWPDaten.lbl_BoersenKZ1.Tag
                .BoersenKZ2 = fWPDaten.lbl_BoersenKZ2.Tag
                If bWPArt = 3 Then .Rating = ComiRating.Tag
                .Risiko = fWPDaten.comiSicherheit.Tag
                .WPArt1 = bWPArt
                .WPArt2 = fWPDaten.comiWPArt.Tag
                ' Type 1 takes the first 20 characters of the combo text, type 2 gets "Fonds" and
                ' type 3 gets "Anleihe". Type 4 keeps its previous WPArt.
                Select Case bWPArt
                    Case 1
                        .WPArt = Strings.Left(fWPDaten.comiWPArt.Text, 20)
                    Case 2
                        .WPArt = "Fonds"
                    Case 3
                        .WPArt = "Anleihe"
                End Select
                .WPKZ1 = fWPDaten.txtswpkz1.Tag
                .WPKZ2 = fWPDaten.txtswpkz2.Tag
                .WPKZ3 = fWPDaten.txtswpkz3.Tag
                .Ertrag = fWPDaten.txtwDividende.Tag
                .Ertragsdatum = CDate(fWPDaten.txttErtragsdatum.Tag)
                .wahrung = fWPDaten.comzWaehrung.SelectedValue
                ' The currency code and rate are taken from the selected DataRowView only for new
                ' entries. In edit mode the stored rate is kept.
                If AenderArt = M_Prog.eAenderArt.Neu Then
                    .waehrungskuerzel = CType(fWPDaten.comzWaehrung.SelectedItem, System.Data.DataRowView).Item("whrg").ToString
                    .waehrungskurs = CType(fWPDaten.comzWaehrung.SelectedItem, System.Data.DataRowView).Item("KursBrief")
                End If

                If bWPArt <= 2 Then .Quellensteuersatz = fWPDaten.TxtpQSteuerP.Tag
                If bWPArt = 2 Then .SteuerpflichtigerAnteil = fWPDaten.txtwSteuerpflAnteil.Tag
                ' Types 3 and 4 are quoted per 100, the others per 1.
                .KursProXNW = IIf(bWPArt > 2, 100, 1)
                ' For types 3 and 4 the withholding rate comes from the interest field, and the
                ' maturity is the contract end date set above.
                If bWPArt > 2 Then
                    .Zinssatz1 = fWPDaten.txtpZinssatz1.Tag
                    .ZinslaufAb = fWPDaten.txtdZinslaufAb.Tag
                    .ErsterZinsTermin = fWPDaten.txtdErsterZinstermin.Tag
                    .faellig = oWertpapier.oVertrag.Vertragsende
                    .Zinsintervall = fWPDaten.comiIntervallAllMon.Tag
                    .JN1 = fWPDaten.chk_verlZiSchein.Checked
                    .Quellensteuersatz = fWPDaten.TxtpQSteuerPZINS.Tag
                End If
                ' ArtKursAktu is used as bit flags. Ticking the box sets it to 1 only when it was
                ' 0 or Byte.MaxValue, so an existing non-zero setting survives. Clearing the box
                ' sets it to 0.
                If fWPDaten.chk_KursAktualisierung.Checked Then
                    If .ArtKursAktu = 0 OrElse .ArtKursAktu = Byte.MaxValue Then .ArtKursAktu = 1
                Else
                    .ArtKursAktu = 0
                End If
                Dim tmp As String = ""
                ' Bit 1 means a price URL is stored as a template: each identifier entered on the
                ' form is replaced by a placeholder, in the order ISIN, KennNr, symbol 3, 1, 2.
                ' Example: "q?id=ABC" with symbol 1 "ABC" becomes "q?id=#symbol1#".
                If (.ArtKursAktu And 1) <> 0 Then
                    tmp = Trim$(fWPDaten.Txt_UrlKursAkt.Text)
                    If Trim$(fWPDaten.lbl_ISIN.Text) <> "" Then tmp = tmp.Replace(Trim$(fWPDaten.lbl_ISIN.Text), "#isin#")
                    If Trim$(fWPDaten.txt_KennNr.Text) <> "" Then tmp = tmp.Replace(Trim$(fWPDaten.txt_KennNr.Text), "#kennnr#")
                    If Trim$(fWPDaten.txtswpkz3.Text) <> "" Then tmp = tmp.Replace(Trim$(fWPDaten.txtswpkz3.Text), "#symbol3#")
                    If Trim$(fWPDaten.txtswpkz1.Text) <> "" Then tmp = tmp.Replace(Trim$(fWPDaten.txtswpkz1.Text), "#symbol1#")
                    If Trim$(fWPDaten.txtswpkz2.Text) <> "" Then tmp = tmp.Replace(Trim$(fWPDaten.txtswpkz2.Text), "#symbol2#")

                    ' Stores "url|text before price|decimal-comma flag" across two fields of up to
                    ' 255 characters. Mid$ is 1-based, so the second part starts at character 256.
                    ' Example: 300 characters are split into 255 + 45, and anything past 510 is
                    ' dropped.
                    Dim data As String = Trim$(tmp) & "|" & Trim$(fWPDaten.txt_TextVorKurs.Text) & "|" & IIf(fWPDaten.rad_DezKomma.Checked, "1", "0")
                    .KursAktu1 = Strings.Left(data, 255)
                    If data.Length > 255 Then
                        .KursAktu2 = Mid$(data, 256, 255)
                    Else
                        .KursAktu2 = ""
                    End If
                ' A non-zero ArtKursAktu without bit 1 leaves both KursAktu fields as they were.
                ElseIf .ArtKursAktu = 0 Then
                    .KursAktu1 = ""
                    .KursAktu2 = ""
                End If
                '    ' 12.10.2015 jetzt die InfoUrl l
                Dim Tmp2 As String = ""
                ' The info URL gets the same placeholder replacement, but it starts from the
                ' control's Tag, not its Text.
                Tmp2 = Trim$(fWPDaten.Txt_UrlWPInfo.Tag.ToString)

                If Trim$(fWPDaten.lbl_ISIN.Text) <> "" Then
                    Tmp2 = Tmp2.Replace(Trim$(fWPDaten.lbl_ISIN.Text), "#isin#")
                End If
                If Trim$(fWPDaten.txt_KennNr.Text) <> "" Then Tmp2 = Tmp2.Replace(Trim$(fWPDaten.txt_KennNr.Text), "#kennnr#")
                If Trim$(fWPDaten.txtswpkz3.Text) <> "" Then Tmp2 = Tmp2.Replace(Trim$(fWPDaten.txtswpkz3.Text), "#symbol3#")
                If Trim$(fWPDaten.txtswpkz1.Text) <> "" Then Tmp2 = Tmp2.Replace(Trim$(fWPDaten.txtswpkz1.Text), "#symbol1#")
                If Trim$(fWPDaten.txtswpkz2.Text) <> "" Then Tmp2 = Tmp2.Replace(Trim$(fWPDaten.txtswpkz2.Text), "#symbol2#")
                .UrlWPInfo = Strings.Left(Tmp2, 255)

                If bWPArt = 1 Then .jnThesaurierend = False
                If bWPArt = 2 Then .jnThesaurierend = fWPDaten.Rad_thesaurierend.Checked
            End With

            ' Only shares and funds get a recurring income booking. Domestic depots use Art 11
            ' without a withholding deduction and 13 with one. Funds add 20, so a domestic fund
            ' with a withholding rate gets Art 33.
            If bWPArt < 3 Then 'Aktie und Fonds
                With oWertpapier.oEinAus
                    If AenderArt = M_Prog.eAenderArt.Neu Then .idKunde = M_Prog.IDKunde
                    .EinAus = True
                    .Variabel = False
                    If oWertpapier.Auslandsdepot Then
                        ' A rate of 0 or the Double.MinValue marker both count as no withholding
                        ' deduction.
                        If fWPDaten.TxtpQSteuerP.Tag = 0 Or fWPDaten.TxtpQSteuerP.Tag = Double.MinValue Then
                            .Art = 12 'Dividende ohne Abzug Kag
                        Else
                            .Art = 12 'Dividende mit Abzug Kag
                        End If
                    End If
                    If Not oWertpapier.Auslandsdepot Then
                        If fWPDaten.TxtpQSteuerP.Tag = 0 Or fWPDaten.TxtpQSteuerP.Tag = Double.MinValue Then
                            .Art = 11 'Dividende ohne Abzug
                        Else
                            .Art = 13 'Dividende mit Abzug
                        End If
                    End If
                    If bWPArt = 2 Then .Art += 20 'Fonds
                    If bWPArt = 1 Then .Bezeichnung = Strings.Left("Dividende: " & fWPDaten.txt_Bezeichnung.Text, 50)
                    If bWPArt = 2 Then .Bezeichnung = Strings.Left("Fondsertrag: " & fWPDaten.txt_Bezeichnung.Text, 50)
                    .bKat = 3
                    ' For a foreign currency (wahrung > 0) the amount is first built in that
                    ' currency and then converted. Example: Ertrag 0.5 × 200 units = 100,
                    ' converted with waehrungskurs. Without a positive income or holding, the
                    ' currency amount gets the MinValue marker and the euro amount 0.
                    If oWertpapier.oWP.wahrung > 0 Then
                        .waehrung = oWertpapier.oWP.wahrung
                        If oWertpapier.oWP.Ertrag > 0.0 AndAlso oWertpapier.Stueck_Bestand > 0.0 Then
                            .BETRAG_WHRG = oWertpapier.oWP.Ertrag * oWertpapier.Stueck_Bestand
                            .Betrag = Class_KfmRechnen.WaehrungToEuro(.BETRAG_WHRG, oWertpapier.oWP.waehrungskurs)
                        Else
                            .BETRAG_WHRG = Double.MinValue
                            .Betrag = 0.0
                        End If
                    Else
                        ' Without a foreign currency the income × holding product is taken
                        ' directly as the euro amount.
                        If oWertpapier.Stueck_Bestand > 0.0 AndAlso oWertpapier.oWP.Ertrag > 0.0 Then
                            .Betrag = oWertpapier.oWP.Ertrag * oWertpapier.Stueck_Bestand
                        Else
                            .Betrag = 0.0
                        End If
                    End If
                    ' For funds the total taxable portion is stored in the label's Tag and then
                    ' copied into Steuerbrutto. A foreign-currency portion is converted, a euro
                    ' portion is rounded to 2 places.
                    If bWPArt = 2 Then
                        If oWertpapier.oWP.wahrung > 0 Then
                            fWPDaten.LblwSteuerpflAnteilEURGesamt.Tag = Class_KfmRechnen.WaehrungToEuro(fWPDaten.txtwSteuerpflAnteil.Tag * oWertpapier.Stueck_Bestand, oWertpapier.oWP.waehrungskurs)
                        Else
                            fWPDaten.LblwSteuerpflAnteilEURGesamt.Tag = Class_KfmRechnen.KfmRunden(oWertpapier.Stueck_Bestand * fWPDaten.txtwSteuerpflAnteil.Tag, 2)
                        End If
                        .Steuerbrutto = fWPDaten.LblwSteuerpflAnteilEURGesamt.Tag
                    End If
                    ' The booking is annual, first due on the entered income date and valid from
                    ' today.
                    .Intervallallmon = 12
                    .Faellig = CDate(fWPDaten.txttErtragsdatum.Tag)
                    .Ab = Date.Today.Date
                    .Zahlungsart = 4
                    If bWPArt = 1 Then .thesaurierend = False
                    If bWPArt = 2 Then .thesaurierend = fWPDaten.Rad_thesaurierend.Checked

                    .KontoNr = GuidKonto
                    .Dialogseite = 1
                    .lfdNr = 1
                    .ArtBerechnung = 0
                    .ZAST = True
                    .ZASTimmer = False
                    .Quellensteuersatz = fWPDaten.TxtpQSteuerP.Tag
                    ' JahrBetrag_setzen runs last, after all inputs to the booking are assigned.
                    .jahrBetrag = .JahrBetrag_setzen()
                End With
            End If

            ' The lock-end appointment gets text only when the lock date survived the reset above.
            ' Otherwise text and Anlass are emptied.
            With oWertpapier.oTermin
                .Datum = oWertpapier.oDetail.gesperrt_bis
                If .Datum > Date.MinValue Then
                    .sText = "Ende der Sperrfrist: " & oWertpapier.oWP.Bezeichnung & " - im Depot Nr. " & LabelDepotNr.Text
                    .sText = Strings.Left(.sText, 255)
                    .Anlass = "Termin autom."
                Else
                    .sText = ""
                    .Anlass = ""
                End If

                .intern = False
                .manuell = False
                .idKunde = M_Prog.IDKunde
                .PersNr = oWertpapier.oVertrag.Vertragseigner
                .lfdNr = 1

            End With
            ' The maturity appointment is always filled. lfdNr 2 separates it from the lock
            ' appointment, which uses lfdNr 1.
            With oWertpapier.oTerminFaellig
                .Datum = oWertpapier.oVermVerb.Enddatum
                .Betrag = oWertpapier.oVermVerb.Nominalbetrag
                .sText = "Endfällig:  " & oWertpapier.oVermVerb.Bezeichnung & " - ISIN: " & oWertpapier.oWP.ISIN
                .sText = Strings.Left(.sText, 255)
                .manuell = False
                .intern = False
                .Anlass = "Termin autom."

                .idKunde = M_Prog.IDKunde
                .PersNr = oWertpapier.oVertrag.Vertragseigner
                .lfdNr = 2
            End With

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Aktie > DatenFromFormToObj")
        End Try


    End Sub


    ''' <summary>
    ''' Returns the Result set by the form's handlers. After cancel it is Abbruch.
    ''' </summary>
    Friend ReadOnly Property GetResult() As M_Prog.eAenderArt
        Get
            Return Result
        End Get
    End Property

    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch
        ' The form is hidden, not closed, so the caller can still read GetResult.
        Me.Hide()
    End Sub


    ''' <summary>
    ''' While Start is set, clicks are ignored. Otherwise the shared income flag is toggled, the
    ''' label colour shows the new state, the flag is persisted in My.Settings, and the data is
    ''' reloaded with Daten_Einlesen(False).
    ''' </summary>
    Private Sub Label_Ertrag_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_Ertrag.MouseClick
        If Start Then Exit Sub
        M_Prog.WP_Ertraege = Not M_Prog.WP_Ertraege
        If M_Prog.WP_Ertraege Then
            Label_Ertrag.ForeColor = System.Drawing.SystemColors.ControlText
        Else
            Label_Ertrag.ForeColor = System.Drawing.Color.DarkGray
        End If
        My.Settings.WP_Ertraege = M_Prog.WP_Ertraege
        Daten_Einlesen(False)
    End Sub

    ''' <summary>
    ''' Hover and leave give the label a highlight so it reads as clickable.
    ''' </summary>
    Private Sub Label_Ertrag_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_Ertrag.MouseHover
        Label_Ertrag.BackColor = System.Drawing.Color.WhiteSmoke
    End Sub

    Private Sub Label_Ertrag_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_Ertrag.MouseLeave
        Label_Ertrag.BackColor = Color.Transparent
    End Sub

End Class
