' Collects the entries of a fund savings plan dialog into the objects held by oFS: contract, asset
' record, security, income entry, security detail and appointment. It also runs the dialog's tab
' navigation and its embedded child forms. DatenFromFormToObj first runs two scalar queries keyed
' by IDDepot to find the depot bank and the linked account. It then copies control Tag values into
' the objects in a fixed order. Later steps read back from oFS.oVertrag and oFS.oVermVerb, so the
' contract must be filled first. Child forms are hosted as borderless, non-top-level forms docked
' into tab pages, and GetResult exposes the Result that the cancel button sets.
#Region "Imports"
Imports System.Math
#End Region

Partial Public Class Form_Fondssparen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only if both Try blocks finish. The first exception in either block goes to
    ''' Fehler with a location label and the function returns False. If the second block fails, the
    ''' objects stay partly filled.
    ''' </summary>
    Private Function DatenFromFormToObj() As Boolean
        ' Never assigned, so it keeps Guid.Empty. It serves as the fallback whenever a query
        ' yields no usable value.
        Dim IDKonto As Guid
        Try 'Konto
            Dim SQLString As String
            SQLString = "SELECT ID__Vertragspartner "
            SQLString += " FROM Vertrag "
            ' The contract partner of the depot contract becomes the depot bank. The Guid literal
            ' is built by concatenating IDDepot into the SQL text.
            SQLString &= " WHERE  ID = {Guid {" & IDDepot.ToString & "}}"
            Dim o As Object
            o = DB_Scalar(SQLString, oDB.Conn)
            ' If there is no row or a NULL value, the depot bank falls back to IDKonto, which is
            ' Guid.Empty.
            IDDepotbank = If(o Is Nothing OrElse IsDBNull(o), IDKonto, CType(o, Guid))


            ' Reads the account number from the EinAus row joined to the depot contract. It is
            ' later assigned to the income entry as GuidKonto.
            SQLString = "SELECT EinAus.ID__KONTONR FROM (Vertrag INNER JOIN EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) WHERE Vertrag.ID = {Guid {" & IDDepot.ToString & "}}"
            o = DB_Scalar(SQLString, oDB.Conn)

            ' DBNull and Nothing both end as Guid.Empty, through different branches.
            If Not IsDBNull(o) Then
                GuidKonto = If(o Is Nothing, IDKonto, CType(o, Guid))
            Else
                GuidKonto = Guid.Empty
            End If
        Catch ex As Exception
            Fehler(ex, "Form_Fondssparen > DatenFromFormToObj (1)")
            Return False
        End Try

        ' Fills the oFS objects. The contract comes first because VArt, Vertragsbezeichnung,
        ' Vertragsende and Vertragseigner are read back from oFS.oVertrag further down.
        Try 'Objekte
            Dim o_Vertrag As cVertrag = oFS.oVertrag
            o_Vertrag.Vertragseigner = bVertragseigner
            '------------------------------------------------------------------------
            '   Ermittlung der Vertragsart: eine 3 an fünfter Stelle wird durch 4 ersetzt
            o_Vertrag.VArt = CLng(fWPDaten.comiWPArt.Tag)
            ' Example: 105030100 becomes "105030100"; index 4 is "3" and is replaced with "4",
            ' giving 105040100. That value then selects Anlagedauer 1 below. A value with fewer
            ' than five digits makes Substring throw, which ends in the Catch and returns False.
            If o_Vertrag.VArt.ToString.Substring(4, 1) = "3" Then o_Vertrag.VArt = CLng(o_Vertrag.VArt.ToString.Remove(4, 1).Insert(4, "4"))
            '------------------------------------------------------------------------
            o_Vertrag.Dialog = FormNr
            o_Vertrag.VKategorie = 2

            If chk_VL.Checked Then
                ' Left caps the label at 50 characters. The prefix distinguishes VL plans from
                ' ordinary fund savings.
                o_Vertrag.Vertragsbezeichnung = Microsoft.VisualBasic.Left("VL Fondssparen : " + fWPDaten.txt_Bezeichnung.Tag, 50)
            Else
                o_Vertrag.Vertragsbezeichnung = Microsoft.VisualBasic.Left("Fondssparen: " + fWPDaten.txt_Bezeichnung.Tag, 50)
            End If
            o_Vertrag.Vertragsart1 = fWPDaten.comiWPArt.Text
            o_Vertrag.Vertragsnummer = CStr(fWPDaten.lbl_ISIN.Tag)
            ' Only VL plans get an end date. Every other plan gets Date.MinValue, which the later
            ' steps treat as "no end date".
            If chk_VL.Checked Then o_Vertrag.Vertragsende = CDate(dtp_Vertragsende.Value).Date Else o_Vertrag.Vertragsende = Date.MinValue
            o_Vertrag.Memo = CStr(txt_Memo.Tag)
            o_Vertrag.DialogSeite = 1
            o_Vertrag.Depotbank = IDDepotbank
            o_Vertrag.geloescht = chk_KontoAufgeloest.Checked

            ' Clears only the local reference. The object itself stays reachable through
            ' oFS.oVertrag.
            o_Vertrag = Nothing

            '=======================================================================================
            Dim o_VermVerb As cVermVerb = oFS.oVermVerb
            o_VermVerb.Eigentuemer = bVertragseigner
            ' Read back from the contract, so the type adjusted above is what the asset record
            ' receives.
            o_VermVerb.Art = oFS.oVertrag.VArt
            o_VermVerb.Dialog = FormNr
            o_VermVerb.Bezeichnung = oFS.oVertrag.Vertragsbezeichnung
            o_VermVerb.VermFord = True
            o_VermVerb.Vermoegen = False
            o_VermVerb.Kategorie = "Wertpapiere"
            o_VermVerb.bKategorie = 5
            o_VermVerb.Art1 = "Fondssparen"

            o_VermVerb.Nominalbetrag = CDbl(txt5Nominalbetrag.Tag)
            Dim dtmTemp As Date = oFS.DatumDerErstenRate
            ' The start date is overwritten only when a first instalment date is known.
            If Not dtmTemp = Date.MinValue Then o_VermVerb.Startdatum = dtmTemp
            'MOMENTANER WERT
            '==========================================================================================
            o_VermVerb.Kurs = CDbl(lblpAktKurs.Tag)
            o_VermVerb.Wertdatum = dtp_dAnteile.Value
            o_VermVerb.WertAktuell = CDbl(lblwKurswertEuro.Tag)

            'Berechnen Anlagedauer nach Vertragsart
            Select Case oFS.oVertrag.VArt
                ' Base investment period chosen by contract type: 6, 1 or 4, and 5 for all other
                ' types.
                Case 105040601
                    o_VermVerb.Anlagedauer = 6
                Case 105040100
                    o_VermVerb.Anlagedauer = 1
                Case 105040200, 105040201
                    o_VermVerb.Anlagedauer = 4
                Case Else
                    o_VermVerb.Anlagedauer = 5
            End Select

            'Restlaufzeit bis Vertragsende verlängert die Anlagedauer
            If Not oFS.oVertrag.Vertragsende = Date.MinValue Then
                ' The value from Alter_berechnen between today and the contract end can only raise
                ' the period. With 7 and a base of 1 it becomes 5; with 4 and a base of 1 it
                ' becomes 4. A base of 5 or 6 is never lowered.
                Dim i_temp As Integer = Alter_berechnen(Today, oFS.oVertrag.Vertragsende)

                If i_temp >= 6 And o_VermVerb.Anlagedauer < 5 Then
                    o_VermVerb.Anlagedauer = 5
                ElseIf i_temp >= 3 And o_VermVerb.Anlagedauer < 4 Then
                    o_VermVerb.Anlagedauer = 4
                End If
            End If

            ' Default liquidity class. Only VL plans with an end date are graded further below.
            o_VermVerb.Liquiditaet = 1

            'i ist variable für dauer
            If chk_VL.Checked AndAlso Not oFS.oVertrag.Vertragsende = Date.MinValue Then
                Dim i As Integer = 0
                ' DateDiff counts month boundaries crossed. Example: 20 months gives class 3. An
                ' end date in the past gives a negative count that matches no Case, so the class
                ' stays 1.
                i = DateDiff(DateInterval.Month, Today.Date, oFS.oVertrag.Vertragsende)
                ' 1 = 0-3 monate, 2 = 4-12 monate, 3 = 13-36 monate, 4 = 37-72 monate, 5 = > 72 monate.       
                Select Case i
                    Case 0 To 3
                        o_VermVerb.Liquiditaet = 1
                    Case 4 To 12
                        o_VermVerb.Liquiditaet = 2
                    Case 13 To 36
                        o_VermVerb.Liquiditaet = 3
                    Case 37 To 72
                        o_VermVerb.Liquiditaet = 4
                    Case Is > 72
                        o_VermVerb.Liquiditaet = 5
                End Select
            End If

            ''0 = Risiko, 1 = Normal, 2 = Sicher
            o_VermVerb.Sicherheit = CByte(fWPDaten.comiSicherheit.Tag)
            ''=======================================================================================
            ''Rendite
            o_VermVerb.RenditeAktuell = CDbl(lblpRendite.Tag)
            ' Double.MinValue serves here as the "no value" marker, the same value TagToSTE_p and
            ' TagToSTE_w render as an empty string.
            o_VermVerb.Rendite = Double.MinValue
            ''=======================================================================================
            'Verwendung
            o_VermVerb.Verwendung = CByte(comiVerwendung.Tag)
            ' Purpose 3 keeps its existing text, target amount and target date. Any other purpose
            ' resets them to empty or to the MinValue markers.
            If o_VermVerb.Verwendung = 3 Then
            Else
                o_VermVerb.VerwendungText = ""
                o_VermVerb.Verw_ZielBetrag = Double.MinValue
                o_VermVerb.Verw_ZielDatum = Date.MinValue
            End If
            '=======================================================================================
            o_VermVerb.bA1 = oFS.oWP.bA1
            o_VermVerb.bA2 = oFS.oWP.bA2
            o_VermVerb.bA3 = oFS.oWP.bA3
            o_VermVerb.bA4 = oFS.oWP.bA4
            '-------
            o_VermVerb.iA1 = oFS.oWP.iA1
            o_VermVerb.iA2 = oFS.oWP.iA2
            o_VermVerb.iA3 = oFS.oWP.iA3
            o_VermVerb.iA4 = oFS.oWP.iA4
            '-------
            o_VermVerb.Rate = oFS.BeitraegeHeute()
            o_VermVerb.Intervall = 1 '= Monatlich

            o_VermVerb.DialogSeite = 1

            ' The ISIN, cut to 20 characters, doubles as the account number.
            o_VermVerb.KontoNr = Microsoft.VisualBasic.Left(CStr(fWPDaten.lbl_ISIN.Tag), 20)
            '2009-04-09
            o_VermVerb.Res1 = IIf(chk_VL.Checked, "1", "0")

            o_VermVerb.idDepot = IDDepot
            o_VermVerb = Nothing

            Dim o_WP As cWP = oFS.oWP

            o_WP.ISIN = CStr(fWPDaten.lbl_ISIN.Tag)
            o_WP.KennNr = CStr(fWPDaten.txt_KennNr.Tag)
            o_WP.Bezeichnung = CStr(fWPDaten.txt_Bezeichnung.Tag)
            o_WP.Branche = CLng(fWPDaten.ComzBranche.Tag)
            o_WP.Region = CLng(fWPDaten.comzLand.Tag)
            o_WP.Boerse = CLng(fWPDaten.comzBoerse.Tag)
            o_WP.BoersenKZ1 = CStr(fWPDaten.lbl_BoersenKZ1.Tag)
            o_WP.BoersenKZ2 = CStr(fWPDaten.lbl_BoersenKZ2.Tag)
            ' Risk uses the same combo Tag as the asset record's Sicherheit, so the two always
            ' match.
            o_WP.Risiko = CLng(fWPDaten.comiSicherheit.Tag)
            o_WP.WPArt1 = 2
            o_WP.WPArt2 = CLng(fWPDaten.comiWPArt.Tag)
            o_WP.WPArt = "Fonds"
            o_WP.WPKZ1 = CStr(fWPDaten.txtswpkz1.Tag)
            o_WP.WPKZ2 = CStr(fWPDaten.txtswpkz2.Tag)
            o_WP.WPKZ3 = CStr(fWPDaten.txtswpkz3.Tag)
            o_WP.Ertrag = CDbl(fWPDaten.txtwDividende.Tag)
            o_WP.Ertragsdatum = CDate(fWPDaten.txttErtragsdatum.Tag)
            o_WP.wahrung = CLng(fWPDaten.comzWaehrung.SelectedValue)
            ' Currency code and exchange rate are taken from the selected row only for new
            ' records. When editing, the stored values are kept.
            If AenderArt = eAenderArt.Neu Then
                o_WP.waehrungskuerzel = CType(fWPDaten.comzWaehrung.SelectedItem, DataRowView)("whrg").ToString
                o_WP.waehrungskurs = CType(CType(fWPDaten.comzWaehrung.SelectedItem, DataRowView).Item("KursBrief"), Double)
            End If
            o_WP.Quellensteuersatz = CDbl(fWPDaten.TxtpQSteuerP.Tag)
            o_WP.SteuerpflichtigerAnteil = CDbl(fWPDaten.txtwSteuerpflAnteil.Tag)
            '-----------------------------------------------------------------------
            '2010-02-18

            o_WP.KursProXNW = 1
            ' Switching price updates on keeps any existing mode, except 0 and Byte.MaxValue,
            ' which both become 1. Switching off sets 0.
            If fWPDaten.chk_KursAktualisierung.Checked = True Then
                If o_WP.ArtKursAktu = 0 OrElse o_WP.ArtKursAktu = Byte.MaxValue Then o_WP.ArtKursAktu = 1
            Else
                o_WP.ArtKursAktu = 0
            End If

            Dim strKursAkt As String = ""
            ' Only mode 1 builds a URL template. Other nonzero modes leave KursAktu1 and KursAktu2
            ' unchanged.
            If o_WP.ArtKursAktu = 1 Then
                strKursAkt = Trim(fWPDaten.Txt_UrlKursAkt.Text)
                ' Each non-empty identifier in the URL is replaced by its placeholder, in the
                ' order ISIN, number, symbol 3, symbol 1, symbol 2. Example: with ISIN "ABC",
                ' "q?id=ABC" becomes "q?id=#isin#". An earlier replacement wins where one
                ' identifier contains another.
                If Not Trim(fWPDaten.lbl_ISIN.Text) = "" Then strKursAkt = strKursAkt.Replace(Trim(fWPDaten.lbl_ISIN.Text), "#isin#")
                If Not Trim(fWPDaten.txt_KennNr.Text) = "" Then strKursAkt = strKursAkt.Replace(Trim(fWPDaten.txt_KennNr.Text), "#kennnr#")
                If Not Trim(fWPDaten.txtswpkz3.Text) = "" Then strKursAkt = strKursAkt.Replace(Trim(fWPDaten.txtswpkz3.Text), "#symbol3#")
                If Not Trim(fWPDaten.txtswpkz1.Text) = "" Then strKursAkt = strKursAkt.Replace(Trim(fWPDaten.txtswpkz1.Text), "#symbol1#")
                If Not Trim(fWPDaten.txtswpkz2.Text) = "" Then strKursAkt = strKursAkt.Replace(Trim(fWPDaten.txtswpkz2.Text), "#symbol2#")
                Dim tempstring As String
                ' Stored format is URL|text before price|flag, where the flag is "1" when decimal
                ' comma is selected.
                tempstring = (Trim(strKursAkt) & "|" & Trim(fWPDaten.txt_TextVorKurs.Text) & "|") + IIf(fWPDaten.rad_DezKomma.Checked = True, "1", "0")
                ' Split across two 255-character fields. Example: a 300-character string gives 255
                ' characters in KursAktu1 and 45 in KursAktu2. Text past 510 characters is
                ' dropped.
                o_WP.KursAktu1 = Microsoft.VisualBasic.Left(tempstring, 255)
                If tempstring.Length > 255 Then
                    o_WP.KursAktu2 = Mid(tempstring, 256, 255)
                Else
                    o_WP.KursAktu2 = ""
                End If
            ElseIf o_WP.ArtKursAktu = 0 Then
                o_WP.KursAktu1 = ""
                o_WP.KursAktu2 = ""
            End If
            Dim strInfoAdr As String = ""

            ' The info URL is read from the control's Tag, not its Text, and gets the same
            ' placeholder substitution before being cut to 255 characters.
            strInfoAdr = Trim(fWPDaten.Txt_UrlWPInfo.Tag.ToString)
            If Not Trim(fWPDaten.lbl_ISIN.Text) = "" Then strInfoAdr = strInfoAdr.Replace(Trim(fWPDaten.lbl_ISIN.Text), "#isin#")
            If Not Trim(fWPDaten.txt_KennNr.Text) = "" Then strInfoAdr = strInfoAdr.Replace(Trim(fWPDaten.txt_KennNr.Text), "#kennnr#")
            If Not Trim(fWPDaten.txtswpkz3.Text) = "" Then strInfoAdr = strInfoAdr.Replace(Trim(fWPDaten.txtswpkz3.Text), "#symbol3#")
            If Not Trim(fWPDaten.txtswpkz1.Text) = "" Then strInfoAdr = strInfoAdr.Replace(Trim(fWPDaten.txtswpkz1.Text), "#symbol1#")
            If Not Trim(fWPDaten.txtswpkz2.Text) = "" Then strInfoAdr = strInfoAdr.Replace(Trim(fWPDaten.txtswpkz2.Text), "#symbol2#")

            o_WP.UrlWPInfo = Microsoft.VisualBasic.Left(strInfoAdr, 255)
            o_WP.jnThesaurierend = fWPDaten.Rad_thesaurierend.Checked
            o_WP = Nothing

            Dim o_EinAus_Ertraege As cEinAus = oFS.oEinAus_Ertraege
            If AenderArt = eAenderArt.Neu Then o_EinAus_Ertraege.idKunde = IDKunde
            o_EinAus_Ertraege.EinAus = True
            o_EinAus_Ertraege.Variabel = False
            ' Chooses the income type: 12 for a foreign depot, 11 when the withholding rate is 0
            ' or the MinValue marker, otherwise 13. The +20 on the next line turns these into 32,
            ' 31 or 33.
            If oFS.Auslandsdepot Then
                o_EinAus_Ertraege.Art = 12
            ElseIf fWPDaten.TxtpQSteuerP.Tag = 0 Or fWPDaten.TxtpQSteuerP.Tag = Double.MinValue Then
                o_EinAus_Ertraege.Art = 11
            Else
                o_EinAus_Ertraege.Art = 13
            End If
            o_EinAus_Ertraege.Art = o_EinAus_Ertraege.Art + 20
            o_EinAus_Ertraege.Bezeichnung = Microsoft.VisualBasic.Left("Fondsertrag: " & fWPDaten.txt_Bezeichnung.Text, 50)
            o_EinAus_Ertraege.bKat = 3
            '-------
            o_EinAus_Ertraege.Betrag = CDbl(fWPDaten.lblwErtragEuroGesamt.Tag)
            o_EinAus_Ertraege.Steuerbrutto = CDbl(fWPDaten.LblwSteuerpflAnteilEURGesamt.Tag) 'Steuerpflichtig
            '------------
            o_EinAus_Ertraege.Intervallallmon = 12

            o_EinAus_Ertraege.Faellig = CDate(fWPDaten.txttErtragsdatum.Tag)
            o_EinAus_Ertraege.Ab = Today.Date
            ' The income runs from today up to the date of the last instalment.
            o_EinAus_Ertraege.Bis = oFS.DatumDerLetztenRate
            o_EinAus_Ertraege.Zahlungsart = 4
            o_EinAus_Ertraege.thesaurierend = True
            ' Uses the account found by the query in the first block.
            o_EinAus_Ertraege.KontoNr = GuidKonto
            o_EinAus_Ertraege.Dialogseite = 1
            o_EinAus_Ertraege.lfdNr = 1
            o_EinAus_Ertraege.ArtBerechnung = 0
            o_EinAus_Ertraege.ZAST = True
            o_EinAus_Ertraege.ZASTimmer = False
            o_EinAus_Ertraege.Quellensteuersatz = CDbl(fWPDaten.TxtpQSteuerP.Tag)

            ' Placed after every other assignment on this object.
            o_EinAus_Ertraege.jahrBetrag = o_EinAus_Ertraege.JahrBetrag_setzen

            o_EinAus_Ertraege = Nothing
            '-----------------------------------------------------------------------------------
            '2009-02-13
            Dim steuerEUR As Double = 0
            ' Tax is only computed for a positive paid-in amount. Otherwise it stays 0 and the
            ' after-tax values equal Stand.
            If lblwEinbezahlt.Tag > 0 Then
                steuerEUR = oFS.VslSteuernBerechnen(oFS.oVertrag.Vertragseigner, Date.Today, CDbl(lblwEinbezahlt.Tag), CDbl(lblwKurswertEuro.Tag))
            End If
            Dim o_detail As cDetailWertpapier = oFS.oDetail
            ' Read back from the asset record, which was set to IDDepot above.
            o_detail.IDDepot = oFS.oVermVerb.idDepot
            o_detail.Stueck = CDbl(txt5Nominalbetrag.Tag)
            o_detail.AktKurs = CDbl(lblpAktKurs.Tag)
            o_detail.Quellensteuersatz = 0
            '-----------------------------------------------------------------------------------------------------------
            o_detail.investiert = CDbl(lblwNettoaufwand.Tag)       'Bereinigtes Netto-investiert ohne Steuern und Spesen in Fremdwährung

            o_detail.investiertoG = o_detail.investiert  'Netto-investiert ohne Steuern und Spesen in Fremdwährung

            o_detail.GewinnVerlust = CDbl(lblwErtragGesamt.Tag)  ' Gewinn/Verlust ohne Spesen

            o_detail.maxSteuerabzug = steuerEUR
            o_detail.Kaufspesen = 0
            o_detail.vsVerkSpesen = 0
            o_detail.ErtragB = 0
            o_detail.Stand = CDbl(lblwKurswertEuro.Tag)
            o_detail.Stand_vS = o_detail.Stand
            ' Example: Stand 10,000 and tax 150 give Stand_St 9,850.
            o_detail.Stand_St = o_detail.Stand - steuerEUR
            o_detail.Stand_vS_St = o_detail.Stand_St
            If o_detail.investiert > 0 Then
                ' Gain in percent of the net invested amount. Example: 500 on 4,000 gives 12.5. A
                ' zero or negative investment gives 0.
                o_detail.GVp = o_detail.GewinnVerlust * 100 / o_detail.investiert
            Else
                o_detail.GVp = 0
            End If


            'Rendite 
            o_detail.Rendite = CDbl(lblpRendite.Tag)
            'realisierte G/V
            o_detail.GVrealisiert = 0

            'Gesamtergebnis
            o_detail.GVgesamt = o_detail.GewinnVerlust

            o_detail.Portfolio = CStr(Com_Portfolio.Tag)
            'bGSteuersatz
            If o_detail.GewinnVerlust > 0 Then
                ' Tax as a percent of the gain. Example: 150 tax on a 500 gain gives 30. No gain
                ' gives 0.
                o_detail.GSteuersatz = steuerEUR * 100 / o_detail.GewinnVerlust
            Else
                o_detail.GSteuersatz = 0
            End If
            o_detail = Nothing
            '-----------------------------------------------------------------------
            'Termin einrichten
            Dim o_Termin As cTermine = oFS.oTermine


            ' The appointment date is the contract end, which is Date.MinValue for plans that are
            ' not VL.
            o_Termin.Datum = oFS.oVertrag.Vertragsende
            o_Termin.Betrag = 0
            o_Termin.sText = "Ende der VL-Sperrfrist:  " & oFS.oVermVerb.Bezeichnung
            o_Termin.sText = Microsoft.VisualBasic.Left(o_Termin.sText, 255)
            o_Termin.manuell = False
            o_Termin.intern = False
            o_Termin.Anlass = "Termin autom."

            o_Termin.idKunde = IDKunde
            o_Termin.PersNr = oFS.oVertrag.Vertragseigner
            o_Termin.lfdNr = 1
            o_Termin = Nothing
            Return True

        Catch ex As Exception
            Fehler(ex, "Form_Fondssparen > DatenFromFormToObj")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Gives the caller the outcome stored in Result.
    ''' </summary>
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property


    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        Result = eAenderArt.Abbruch
        ' Hide, not Close, keeps the form object alive, so the caller can still read GetResult.
        Me.Hide()
    End Sub

#Region "Ereignisse von Fenstern und Steuerelementen"
    ''' <summary>
    ''' Embeds fWPDaten in TabPageWP. TopLevel must be False before a Form can be added to another
    ''' control's Controls collection. Aufruf then loads oFS.oWP, and the currency-change handler is
    ''' attached afterwards.
    ''' </summary>
    Private Sub Form_Wertpapierdaten()
        With fWPDaten
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            TabPageWP.Controls.Add(fWPDaten)
            .BringToFront()
            .Aufruf(oFS.oWP, AenderArt, True)
        End With
        Me.Activate()
        '
        ' Attach EventHandler :
        '
        AddHandler fWPDaten.Waehrung_Changed, AddressOf Waehrung_Changed_handler
    End Sub


    ''' <summary>
    ''' Shows the text passed by fWPDaten's Waehrung_Changed event in both currency labels.
    ''' </summary>
    Public Sub Waehrung_Changed_handler(ByVal data As String)
        '
        ' Handle the Event
        '
        LabelW1.Text = data
        LabelW3.Text = data
    End Sub

    Private Sub but_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_zurueck.Click
        blaettern(False)

    End Sub

    Private Sub but_weiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_weiter.Click
        blaettern(True)

    End Sub

    ''' <summary>
    ''' Moves one tab forward or back, stopping at the first and last tab, then sets the button
    ''' states. Changing SelectedIndex also raises SelectedIndexChanged, which applies the same
    ''' rule.
    ''' </summary>
    Private Sub blaettern(ByVal weiter As Boolean)
        With TabControl1
            'Anzeigeelemente
            If weiter Then
                If .SelectedIndex < (.TabCount - 1) Then
                    .SelectedIndex = .SelectedIndex + 1
                End If
            Else
                If .SelectedIndex > 0 Then
                    .SelectedIndex = .SelectedIndex - 1
                End If
            End If

            'Button Enable / Disable
            If .SelectedIndex = 0 Then
                but_zurueck.Enabled = False
            Else
                but_zurueck.Enabled = True
            End If

            If .SelectedIndex = (.TabCount - 1) Then
                but_weiter.Enabled = False
            Else
                but_weiter.Enabled = True
            End If
        End With

    End Sub

    ''' <summary>
    ''' Keeps the back and next buttons consistent when the user clicks a tab header directly.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        'Button Enable / Disable
        If TabControl1.SelectedIndex = 0 Then
            but_zurueck.Enabled = False
        Else
            but_zurueck.Enabled = True
        End If

        If TabControl1.SelectedIndex = (TabControl1.TabCount - 1) Then
            but_weiter.Enabled = False
        Else
            but_weiter.Enabled = True
        End If

    End Sub

#End Region

    Private Sub but_InfoRendite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoRendite.Click
        oForm.FeldInfo("Info Rendite", "Rendite unter der Voraussetzung, dass die Anteile zum angegebenen Datum und zu dem angegebenen Preis zurückgebeben bzw. verkauft werden. Ohne Berücksichtigung von weiteren Spesen. Wenn keine Rendite angegeben, konnte keine Rendite ermittelt werden.", lblpRendite)
    End Sub

    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter
        ' A new record with no ID gets a fresh Guid, so documents can be attached before the
        ' record is saved.
        If ID_Vertrag = Guid.Empty And AenderArt = eAenderArt.Neu Then ID_Vertrag = Guid.NewGuid()
        If ID_Vertrag = Guid.Empty Then
            Fehler("Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString)
        Else
            ' A new document form is created on every entry. The Leave handler removes and
            ' disposes it.
            FDoc = New Form_Dokumente(ID_Vertrag)
            With FDoc
                .TopLevel = False
                .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                .Dock = DockStyle.Fill
                TabPageDokumente.Controls.Add(FDoc)
                FDoc.BringToFront()
                FDoc.Show()
            End With
            Me.Activate()
        End If
    End Sub

    Private Sub TabPageDokumente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave
        ' Exceptions are swallowed, for example when FDoc is Nothing because Enter reported an
        ' empty ID.
        Try
            TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter
        ' The information page is created once and then kept for the form's lifetime.
        If FInfo Is Nothing Then
            Try
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(FormNr))
                With FInfo
                    .TopLevel = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    TabPageInformationen.Controls.Add(FInfo)
                    FInfo.BringToFront()
                    FInfo.Show()
                End With
                Me.Activate()

            Catch ex As Exception
                Fehler(ex)
            End Try
        End If
    End Sub

    Private Sub lbl_Sicherheit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_KreditSicherheit.Click
        ' Shows the securities registered for the asset record's ID.
        Class_Sicherheiten.Sicherheit_anzeigen(oFS.oVermVerb.ID)
    End Sub
    ''' <summary>
    ''' True only when the count of SICHERHEITEN rows for the asset record is numeric and above 0.
    ''' Nothing or a non-numeric result gives False.
    ''' </summary>
    Private ReadOnly Property JN_Kreditsicherheit() As Boolean
        Get
            Dim SQliString As String = "SELECT count(*) FROM SICHERHEITEN Where ID__Vermoegen = {Guid {" & oFS.oVermVerb.ID.ToString & "}}"

            Dim o As Object
            o = DB_Scalar(SQliString, oDB.Conn)
            If o Is Nothing Then Return False
            If IsNumeric(o) Then
                If CInt(o) > 0 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End Get
    End Property
    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Non-numeric input and the Double.MinValue marker give an empty string. Otherwise the value
    ''' gets three decimals, so 2.5 becomes "2.500" in the current culture's notation.
    ''' </summary>
    Private Function TagToSTE_p(ByVal o As Object) As String

        If Not IsNumeric(o) Then Return ""
        If CDbl(o) = Double.MinValue Then Return ""

        Return Format(o, "#0.000")
    End Function

    ''' <summary>
    ''' Same empty cases. Format "n" uses group separators and two decimals, so 1234.5 becomes
    ''' "1,234.50" or "1.234,50" depending on culture.
    ''' </summary>
    Private Function TagToSTE_w(ByVal o As Object) As String
        If Not IsNumeric(o) Then Return ""
        If CDbl(o) = Double.MinValue Then Return ""
        Return Format(o, "n")
    End Function
    Private Sub but_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the fund savings topic in the help file at M_Prog.HilfePfad.
        System.Windows.Forms.Help.ShowHelp(Me, M_Prog.HilfePfad, "fondssparen.htm")
    End Sub

End Class
