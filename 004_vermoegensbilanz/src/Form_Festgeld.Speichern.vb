Option Strict Off

Partial Public Class Form_Festgeld
    Inherits System.Windows.Forms.Form

#Region "OK, Abbrechen, Löschen, Auflösen"
    ''' <summary>
    ''' OK passes the current AenderArt through Ende, which calculates, validates and saves. If
    ''' validation fails, the form stays open.
    ''' </summary>
    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_ok.Click
        Ende()
    End Sub

    ''' <summary>
    ''' Nothing is saved. The form is only hidden, not closed, so the caller can still read
    ''' GetResult and get Abbruch.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_abbrechen.Click
        Result = eAenderArt.Abbruch
        oFG = Nothing
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The default button is Button2 (No). A stray Enter therefore keeps the data.
    ''' </summary>
    Private Sub but_Loeschen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_loeschen.Click
        Dim MsgLoesch As DialogResult = MessageBox.Show("Dieses Festgeld mit allen Daten unwiderrufbar löschen?" & vbCrLf & vbCrLf & _
                "Mit dieser Aktion werden alle Daten, auch die Zinserträge der Historie, gelöscht." & vbCrLf & _
                "Sollen die Erträge für andere Auswertungen erhalten bleiben," & vbCrLf & _
                "wählen Sie bitte 'Konto auflösen' anstatt 'Löschen'", "Löschen", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        ' Declining turns the dialog into an edit. A later OK then saves as Aendern instead of
        ' deleting.
        If MsgLoesch = DialogResult.No Then
            AenderArt = eAenderArt.Aendern
            Exit Sub
        End If
        ' With Loeschen, Ende skips calculation, validation and DatenFromFormToObj, and hands
        ' Loeschen straight to Projektdaten_Speichern.
        AenderArt = eAenderArt.Loeschen
        Ende()
    End Sub

    Private Sub but_KontoAufloesen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_KontoAufloesen.Click
        Dim dat As Date
        ' Set before the dialog opens, so a cancelled closing still leaves the form in edit mode.
        ' A confirmed closing is then saved as a change, not as a deletion.
        AenderArt = eAenderArt.Aendern
        Dim dlgKa As New Form_Vertragsaufloesung(1)
        dlgKa.ShowDialog()
        ' The date is read before the cancel check. ShowDialog only hides the dialog, so its
        ' picker is still readable here.
        dat = dlgKa.dtp_aufloesungsdatum.Value
        ' On cancel nothing on the contract is touched and the form stays open.
        If dlgKa.result = eAenderArt.Abbruch Then
            dlgKa.Dispose()
            Exit Sub
        End If
        dlgKa.Dispose()
        ' The checked box makes DatenFromFormToObj keep Vertragsende and set geloescht to True.
        ' Without it, the date set on the next line would be cleared again.
        chk_KontoAufgeloest.Checked = True
        oFG.oVertrag.Vertragsende = dat
        Ende()
    End Sub

    ''' <summary>
    ''' Beim Löschen ohne Rechnen und Prüfen; sonst erst rechnen, dann prüfen, dann speichern.
    ''' Das Formular wird versteckt, damit der Aufrufer GetResult lesen kann.
    ''' </summary>
    Private Sub Ende()
        ' The order is fixed. Rechnen runs first, then the control values go to the Tags, then
        ' they are checked, then DatenFromFormToObj reads only the Tags.
        If AenderArt <> eAenderArt.Loeschen Then
            Rechnen()
            oForm.STEtoTag()
            ' On a failed check Result is left unchanged and nothing is saved. The form stays
            ' visible for correction.
            If Not Validierung(False) Then Exit Sub
            DatenFromFormToObj()
        End If
        ' DatenFromFormToObj reports and swallows its own errors, so the save runs even if filling
        ' the objects stopped partway.
        oFG.Projektdaten_Speichern(AenderArt)
        ' Result is set only after the save call. The caller sees Neu, Aendern or Loeschen only
        ' when Projektdaten_Speichern has been reached.
        Result = AenderArt
        oFG = Nothing
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Read by the caller after Me.Hide. It holds the mode passed to the save, or Abbruch after
    ''' Abbrechen.
    ''' </summary>
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property
#End Region

#Region "Validierung, DatenFromFormToObj"
    ''' <summary>
    ''' Each check returns False at the first failure, and a failing Pruefe_* call returns a
    ''' non-empty text. fuerZahlungsplan = True skips contract-only checks: number, bank, security,
    ''' purpose, interest label and memo. It keeps the amount, start date, rates and exchange rate
    ''' that the schedule needs.
    ''' </summary>
    Private Function Validierung(ByVal fuerZahlungsplan As Boolean) As Boolean
        Dim oVali As New Validierung1
        oVali.TabCon = TabControl1
        oVali.TabPageNr = 0
        If Not fuerZahlungsplan Then
            ' The contract number is required, 1 to 50 characters.
            If oVali.Pruefe_Text(txt_Vertragsnummer, True, 1, 50) <> "" Then Return False
            ' The bank is known only through the label text. An empty label means none was chosen.
            If lbl_Vertragspartner.Text = "" Then
                TabControl1.SelectedIndex = 0
                Class_Fehler.Validierungsfehler(lbl_Vertragspartner, 1, "Bank, Sparkasse", "Bitte Bank/Sparkasse wählen. Klicken Sie auf den Button [wahl|neu]") : Return False
            End If
            If oVali.Pruefe_comi(comiSicherheit, True) <> "" Then Return False
            If oVali.Pruefe_comi(comiVerwendung, False) <> "" Then Return False
            ' For Verwendung 3 the purpose text is checked on oFG.oVermVerb, not on a control. The
            ' error is therefore attached to the details button.
            If comiVerwendung.SelectedValue = 3 AndAlso oFG.oVermVerb.VerwendungText = "" Then
                TabControl1.SelectedIndex = 0
                Class_Fehler.Validierungsfehler(but_VwzDetails, 1, "Verwendungszweck", "Bitte erfassen Sie einen Verwendungszweck") : Return False
            End If
        End If
        If oVali.Pruefe_Betrag(txtwWertAktuell, True, 2, 0, 0) <> "" Then Return False
        If oVali.Pruefe_Datum(TxtdStartdatum, True, Nothing, Date.MaxValue) <> "" Then Return False
        ' The interest rate is required and limited to 0 to 99. The withholding rate on the next
        ' line is optional and limited to 0 to 100.
        If oVali.Pruefe_DoubleZahl(txtpHabenzinssatz, True, 1, 0, 99) <> "" Then Return False
        If oVali.Pruefe_DoubleZahl(TxtpQSteuerP, False, 1, 0, 100) <> "" Then Return False
        ' Bei Fremdwährung braucht es den Kurs bei Anlage für den Euro-Betrag.
        If comzWaehrung.SelectedValue <> 0 Then
            If oVali.Pruefe_DoubleZahl(Txt4WKursAnlage, True, 2, 0, 0) <> "" Then Return False
        End If
        If Not fuerZahlungsplan Then
            ' The calculated interest label must hold an amount. This is why Ende runs Rechnen
            ' before validating.
            If oVali.Pruefe_Betrag(lblwHabenzins, True, 1, 0, 0) <> "" Then Return False
            If oVali.Pruefe_Text(txtsMemo, False, 0, 30000) <> "" Then Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Festgeld = Termingeld (Art 102020100): txt_Res1 trägt den Zinssatz, txt_Art2 die Laufzeit in
    ''' Monaten. Bei Fremdwährung ist WertAktuell der Euro-Betrag zum aktuellen Kurs. Der Zinsertrag
    ''' ist eine Einnahme, die zum Laufzeitende fällig wird.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        Dim bFremd As Boolean = (comzWaehrung.SelectedValue <> 0)
        ' Example: 12 months in euro gives "Festgeld 12 Mon.". In a foreign currency, a space and
        ' Waehrung are appended.
        Dim sBez As String = "Festgeld " & num_Monate.Value.ToString & " Mon." & IIf(bFremd, " " & Waehrung, "")
        ' Any exception is reported via Class_Fehler.Fehler and swallowed. The objects may then be
        ' only partly filled when Ende saves them.
        Try
            With oFG.oVertrag
                .Vertragseigner = CByte(comiVertragseigner.Tag)
                .VArt = 102020100 'Termingeld/Festgeld
                .Dialog = FormNr
                .VKategorie = 1
                .Vertragsbezeichnung = sBez
                .Vertragsart1 = "Kontovertrag"
                .Vertragsnummer = CStr(txt_Vertragsnummer.Tag)
                .Vertragsbeginn = CDate(TxtdStartdatum.Tag)
                ' Vertragsende is cleared unless the contract is marked closed. This keeps the
                ' date set by but_KontoAufloesen_Click only in that case.
                If Not chk_KontoAufgeloest.Checked Then .Vertragsende = Nothing
                .Memo = CStr(txtsMemo.Tag)
                .DialogSeite = 1
                ' idKunde is assigned only for new records. Existing ones keep their owner.
                If AenderArt = eAenderArt.Neu Then .idKunde = IDKunde
                .geloescht = chk_KontoAufgeloest.Checked
            End With
            With oFG.oVermVerb
                .Eigentuemer = CByte(comiVertragseigner.Tag)
                .Art = 102020100
                .Dialog = FormNr
                .Bezeichnung = sBez
                .VermFord = True
                .Vermoegen = False
                .Kategorie = "Bankguthaben"
                .bKategorie = 2
                .Art1 = "Festgeld"
                .Art2 = num_Monate.Value.ToString
                .Whrg = CLng(comzWaehrung.Tag)
                ' For a foreign currency, WertAktuell is the euro value, WertAktuell_WHRG the
                ' amount in that currency, and Startwert the euro value at the opening rate. In
                ' euro, Startwert equals WertAktuell and the currency value is 0.
                If bFremd Then
                    .WertAktuell = CDbl(lblwBetragEURO.Tag)
                    .WertAktuell_WHRG = CDbl(txtwWertAktuell.Tag)
                    .Startwert = CDbl(lblwBetragEUROAnlage.Tag)
                    .Kurs = CDbl(Txt4WKursAnlage.Tag)
                Else
                    .WertAktuell = CDbl(txtwWertAktuell.Tag)
                    .WertAktuell_WHRG = 0
                    .Startwert = .WertAktuell
                End If
                .Startdatum = CDate(TxtdStartdatum.Tag)
                .Enddatum = CDate(lbldEnddatum.Tag)
                ' Wertdatum is reset to today on every save.
                .Wertdatum = Today
                .Sicherheit = CByte(comiSicherheit.Tag)
                .Zinssatz = CDbl(txtpHabenzinssatz.Tag)
                .Res1 = CStr(txtpHabenzinssatz.Tag)
                .Rendite = CDbl(lblpRendite.Tag)
                .RenditeAktuell = .Rendite
                .Verwendung = CByte(comiVerwendung.Tag)
                ' All three statements after Then belong to the single-line If. For any purpose
                ' other than 3, the text, target amount and target date are reset to their unset
                ' markers.
                If .Verwendung <> 3 Then .VerwendungText = "" : .Verw_ZielBetrag = Double.MinValue : .Verw_ZielDatum = Nothing
                .DialogSeite = 1
                ' The account number is cut to its first 20 characters.
                .KontoNr = Strings.Left(CStr(txt_Vertragsnummer.Tag), 20)
            End With
            With oFG.oEinAus
                If AenderArt = eAenderArt.Neu Then .idKunde = IDKunde
                .EinAus = True
                .Variabel = False
                .Bezeichnung = "Zinsertrag Festgeld"
                .bKat = 3
                ' A zero or negative withholding rate is stored as 0.
                .Quellensteuersatz = IIf(CDbl(TxtpQSteuerP.Tag) > 0, CDbl(TxtpQSteuerP.Tag), 0)
                ' The income type is chosen in this order. A foreign bank gives 3, otherwise a
                ' withholding rate above 0 gives 4, otherwise 1. Example: a domestic bank with 25
                ' % gives 4.
                If oFG.oVP.Auslandsbank Then
                    .Art = 3
                ElseIf .Quellensteuersatz > 0 Then
                    .Art = 4
                Else
                    .Art = 1
                End If
                ' Foreign interest is kept in its currency and converted to euro at the current
                ' rate, not at the opening rate.
                If bFremd Then
                    .BETRAG_WHRG = CDbl(lblwHabenzins.Tag)
                    .Betrag = Class_KfmRechnen.WaehrungToEuro(.BETRAG_WHRG, CDbl(lbl4WKursAktuell.Tag))
                Else
                    .BETRAG_WHRG = 0
                    .Betrag = CDbl(lblwHabenzins.Tag)
                End If
                ' Einmal fällig zum Laufzeitende: Intervall = Laufzeit.
                .Intervallallmon = CByte(num_Monate.Value)
                .Faellig = oFG.oVermVerb.Enddatum
                .Ab = oFG.oVermVerb.Startdatum
                .Bis = oFG.oVermVerb.Enddatum
                .Zahlungsart = 2
                ' KontoNr holds the contract ID, which links this income to the contract.
                .KontoNr = ID_Vertrag
                .thesaurierend = False
                .Dialogseite = 1
                .ArtBerechnung = 0
                .lfdNr = 0
                .ZAST = True
                .ZASTimmer = chk_ZASTimmer.Checked
                ' JahrBetrag_setzen runs last, after every other field of oEinAus has been
                ' assigned.
                .jahrBetrag = .JahrBetrag_setzen()
            End With
            ' The automatic appointment falls on the maturity date and carries the euro value. Its
            ' text is cut to 255 characters.
            With oFG.oTermine
                .Datum = oFG.oVermVerb.Enddatum
                .Betrag = oFG.oVermVerb.WertAktuell
                .sText = Strings.Left("Festgeld Ende der Anlage:  " & sBez & " - Konto Nr: " & oFG.oVertrag.Vertragsnummer & " bei " & oFG.oVP.Firma1, 255)
                .manuell = False
                .idKunde = M_Prog.IDKunde
                .PersNr = oFG.oVertrag.Vertragseigner
                .intern = False
                .Anlass = "Termin autom."
                .lfdNr = 1
            End With
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Festgeld > DatenFromFormToObj")
        End Try
    End Sub
#End Region

#Region "Historie"
    ''' <summary>
    ''' Die früheren Anlagen dieses Kontos sind Einnahmen mit lfdNr 10; ihre Daten stehen in
    ''' txt_sonstiges (Form_Festgeld_HistErf): Betrag|Ab|Zinssatz|Monate|Netto[|Whrg|…|Kursgewinn].
    ''' </summary>
    Private Sub HistorieAnzeigen()
        ' SuZE adds the euro Betrag of every listed entry. SuKG adds only Kursgewinn fields that
        ' are numeric.
        Dim SuZE As Double = 0, SuKG As Double = 0
        DGV_Historie.Rows.Clear()
        For Each oEA As cEinAus In oFG.ListEinAus
            ' Entries deleted in this session stay in the list but are marked. They are skipped
            ' here.
            If oEA.Aenderart_EA = eAenderArt.Loeschen Then Continue For
            Dim d() As String = oEA.sonstiges.Split("|"c)
            ' Entries with fewer than five fields in sonstiges are not shown.
            If d.Length < 5 Then Continue For
            Dim sWhrg As String = "EUR", sErtrag As String = FormatNumber(oEA.Betrag), sKG As String = ""
            ' The 13-field layout, as written by But_InHistorieUebernehmen_Click, holds the
            ' currency at index 5, the interest in that currency at 10 and the Kursgewinn at 12.
            ' The yield column then shows the currency amount, while SuZE still adds euro.
            If d.Length = 13 Then
                sWhrg = d(5)
                sErtrag = FormatNumber(CDbl(d(10)))
                If IsNumeric(d(12)) Then sKG = FormatNumber(CDbl(d(12))) : SuKG += CDbl(d(12))
            End If
            ' Columns in order: start date, end (Bis), months, amount, currency, rate, yield, net,
            ' gain, and one empty column.
            Dim i As Integer = DGV_Historie.Rows.Add(d(1), oEA.Bis.ToShortDateString, d(3), d(0), sWhrg, d(2), sErtrag, d(4), sKG, "")
            ' The row Tag keeps ID_EA, which HistorieGewaehlt uses to find the entry again.
            DGV_Historie.Rows(i).Tag = oEA.ID_EA
            SuZE += oEA.Betrag
        Next
        labelSuZE.Text = FormatNumber(SuZE)
        LabelSuKG.Text = FormatNumber(SuKG)
    End Sub

    ''' <summary>
    ''' Returns Nothing when no row is current or no entry in ListEinAus has the row's ID.
    ''' </summary>
    Private Function HistorieGewaehlt() As cEinAus
        If DGV_Historie.CurrentRow Is Nothing Then Return Nothing
        For Each oEA As cEinAus In oFG.ListEinAus
            If oEA.ID_EA.Equals(DGV_Historie.CurrentRow.Tag) Then Return oEA
        Next
        Return Nothing
    End Function

    Private Sub Historie(ByVal Art As eAenderArt)
        ' History is read-only in display mode and for a closed contract.
        If AenderArt = eAenderArt.Anzeigen Or chk_KontoAufgeloest.Checked Then Exit Sub
        Dim oEA As cEinAus
        If Art = eAenderArt.Neu Then
            oEA = New cEinAus
        Else
            oEA = HistorieGewaehlt()
            If oEA Is Nothing Then Exit Sub
        End If
        ' Ein in dieser Sitzung neu erfasster Eintrag bleibt beim Ändern neu, sonst fehlte er in der DB.
        Dim bWarNeu As Boolean = (Art <> eAenderArt.Neu AndAlso oEA.Aenderart_EA = eAenderArt.Neu)
        Dim frm As New Form_Festgeld_HistErf(Art, oEA, ID_Vertrag, Waehrung, oFG.oVP.Auslandsbank)
        frm.ShowDialog()
        If frm.Get_Result = eAenderArt.Neu Then oFG.EinAusNeuanlage(oEA)
        If frm.Get_Result = eAenderArt.Aendern AndAlso bWarNeu Then oEA.Aenderart_EA = eAenderArt.Neu
        ' A deletion is passed by ID to oFG. HistorieAnzeigen then skips the entry through its
        ' Loeschen mark.
        If frm.Get_Result = eAenderArt.Loeschen Then oFG.EinAusLoeschen(oEA.ID_EA)
        frm.Dispose()
        ' The grid is redrawn after every dialog, including a cancelled one.
        HistorieAnzeigen()
    End Sub

    Private Sub But_NeuHistorie_Click(ByVal sender As Object, ByVal e As EventArgs) Handles But_NeuHistorie.Click, NeuToolStripMenuItem.Click
        Historie(eAenderArt.Neu)
    End Sub

    Private Sub but_AendernHistorie_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_AendernHistorie.Click, AendernToolStripMenuItem.Click
        Historie(eAenderArt.Aendern)
    End Sub

    Private Sub DGV_Historie_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV_Historie.CellDoubleClick
        ' A double-click on the header row (index -1) is ignored.
        If e.RowIndex >= 0 Then Historie(eAenderArt.Aendern)
    End Sub

    Private Sub but_LoeschenHistorie_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_LoeschenHistorie.Click, LoeschenToolStripMenuItem.Click
        Historie(eAenderArt.Loeschen)
    End Sub

    ''' <summary>
    ''' Übernimmt die abgelaufene Anlage als Historieneintrag (zum Bestätigen in Form_Festgeld_HistErf),
    ''' bevor die Folgeanlage in die Kontoseite eingetragen wird.
    ''' </summary>
    Private Sub But_InHistorieUebernehmen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles But_InHistorieUebernehmen.Click
        oForm.STEtoTag()
        ' Only the values the schedule needs are checked. Contract-only fields may still be
        ' incomplete here.
        If Not Validierung(True) Then Exit Sub
        Dim bFremd As Boolean = (comzWaehrung.SelectedValue <> 0)
        Dim oEA As New cEinAus
        oEA.ID_EA = Guid.NewGuid
        oEA.ID_Vertrag = ID_Vertrag
        oEA.idKunde = IDKunde
        oEA.Bis = CDate(lbldEnddatum.Tag)
        ' The stored Betrag is always euro. Foreign interest is converted at the current rate, as
        ' in DatenFromFormToObj.
        oEA.Betrag = IIf(bFremd, Class_KfmRechnen.WaehrungToEuro(CDbl(lblwHabenzins.Tag), CDbl(lbl4WKursAktuell.Tag)), CDbl(lblwHabenzins.Tag))
        oEA.Quellensteuersatz = IIf(CDbl(TxtpQSteuerP.Tag) > 0, CDbl(TxtpQSteuerP.Tag), 0)
        ' Fields 0 to 12: amount, start date, rate, months, empty net, currency, four rate/euro
        ' values ("0|0|0|0" for euro), interest, and two empty fields. That makes 13 parts, so
        ' HistorieAnzeigen reads it in the long layout with no Kursgewinn.
        oEA.sonstiges = FormatNumber(txtwWertAktuell.Tag, -1) & "|" & CDate(TxtdStartdatum.Tag).ToShortDateString & "|" & txtpHabenzinssatz.Tag.ToString & "|" & num_Monate.Value.ToString & "||" & Waehrung & "|" & _
            IIf(bFremd, Txt4WKursAnlage.Tag.ToString & "|" & lblwBetragEUROAnlage.Tag.ToString & "|" & lbl4WKursAktuell.Tag.ToString & "|" & lblwBetragEURO.Tag.ToString, "0|0|0|0") & "|" & lblwHabenzins.Tag.ToString & "||"
        ' The dialog opens in Aendern mode to confirm the prefilled entry. Any result other than
        ' Abbruch adds it to the list.
        Dim frm As New Form_Festgeld_HistErf(eAenderArt.Aendern, oEA, ID_Vertrag, Waehrung, oFG.oVP.Auslandsbank)
        frm.ShowDialog()
        If frm.Get_Result <> eAenderArt.Abbruch Then
            oFG.EinAusNeuanlage(oEA)
            But_InHistorieUebernehmen.Visible = False
            HistorieAnzeigen()
            TabControl1.SelectedTab = TabPageHistorie
        End If
        frm.Dispose()
    End Sub
#End Region

#Region "Zahlungsplan, Dokumente, Informationen"
    ''' <summary>
    ''' Each entry to the tab builds a new Class_Zahlungsplan and a new embedded chart. A failed
    ''' check leaves the previous chart in place.
    ''' </summary>
    Private Sub TabPageZPChart_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TabPageZPChart.Enter
        oForm.STEtoTag()
        Rechnen()
        If Not Validierung(True) Then Exit Sub
        oFG.oZP = New Class_Zahlungsplan
        ' The old chart is removed from the panel before it is disposed, so only one chart is ever
        ' docked there.
        If fDiaZP IsNot Nothing Then PanelDiaZP.Controls.Remove(fDiaZP) : fDiaZP.Dispose()
        fDiaZP = New Form_ChartZP(oFG.oZP)
        ' The handler is attached only to the new chart. The disposed chart no longer raises
        ' SteuerChanged.
        AddHandler fDiaZP.SteuerChanged, AddressOf Zahlungsplan_neu
        With fDiaZP
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelDiaZP.Controls.Add(fDiaZP)
            .BringToFront()
            .Show()
        End With
        ' The schedule must be calculated before Aufruf draws it.
        Zahlungsplan_berechnen(False)
        fDiaZP.Aufruf(CZWahl, False, False, True)
    End Sub

    ''' <summary>
    ''' Raised by the chart when the user changes its selection or the tax option. The schedule is
    ''' then recalculated and redrawn with the new choice.
    ''' </summary>
    Private Sub Zahlungsplan_neu(ByVal czwahl1 As Byte, ByVal mitSteuer As Boolean)
        CZWahl = czwahl1
        Zahlungsplan_berechnen(mitSteuer)
        fDiaZP.Aufruf(CZWahl, False, False, True)
    End Sub

    ''' <summary>
    ''' The chart's current selection is saved so the next entry to the tab starts with it.
    ''' </summary>
    Private Sub TabPageZPChart_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TabPageZPChart.Leave
        If fDiaZP IsNot Nothing Then CZWahl = fDiaZP.CZWahl
    End Sub

    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TabPageDokumente.Enter
        ' Without a contract ID the documents form is not created and an error is reported.
        If ID_Vertrag = Guid.Empty Then
            Class_Fehler.Fehler("Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString)
            Exit Sub
        End If
        ' A new documents form is created on every entry. The Leave handler removes and disposes
        ' it again.
        FDoc = New Form_Dokumente(ID_Vertrag)
        With FDoc
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill
            TabPageDokumente.Controls.Add(FDoc)
            .BringToFront()
            .Show()
        End With
    End Sub

    Private Sub TabPageDokumente_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TabPageDokumente.Leave
        If FDoc Is Nothing Then Exit Sub
        TabPageDokumente.Controls.Remove(FDoc)
        FDoc.Close()
        FDoc.Dispose()
        FDoc = Nothing
    End Sub

    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TabPageInformationen.Enter
        ' Unlike the documents form, the information form is created once and kept for the rest of
        ' the dialog's life.
        If FInfo IsNot Nothing Then Exit Sub
        Try
            FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(FormNr))
            With FInfo
                .TopLevel = False
                .FormBorderStyle = FormBorderStyle.None
                .Dock = DockStyle.Fill
                TabPageInformationen.Controls.Add(FInfo)
                .BringToFront()
                .Show()
            End With
        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        End Try
    End Sub
#End Region

#Region "Blättern"
    Private Sub but_zurueck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_zurueck.Click
        ' Both paging buttons stay within 0 and TabCount - 1.
        If TabControl1.SelectedIndex > 0 Then TabControl1.SelectedIndex -= 1
    End Sub

    Private Sub but_weiter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_weiter.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then TabControl1.SelectedIndex += 1
    End Sub

    ''' <summary>
    ''' The paging buttons are switched on or off for every tab change, whether it comes from the
    ''' buttons or from the tab headers.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl1.SelectedIndexChanged
        but_zurueck.Enabled = (TabControl1.SelectedIndex > 0)
        but_weiter.Enabled = (TabControl1.SelectedIndex < TabControl1.TabCount - 1)
    End Sub
#End Region

End Class
