' Code-behind for a fund savings plan form that edits the plan's savings instalments in DGV and
' its sales in DGV_V, each through a modal dialog, and then saves or deletes the plan. Instalments
' live in oFS.ListEinAus, and the grid is rebuilt from that list after every dialog. Sales are
' written straight to the database as cEinAusEinzeln records, after which oFS.oTVerkaeufe is
' reloaded. Every instalment or sale action then reruns GesamtbetragRechnen, ErtragBerechnen and
' RenditeBerechnen in that order. Closing goes through Ende, which validates unless deleting,
' saves with the current AenderArt, copies it into Result, releases oForm and oFS and hides the
' form.
Partial Public Class Form_Fondssparen
    Inherits System.Windows.Forms.Form

    ' One hint tooltip for the whole form, made on first use and released with components.
    Private ttHinweis As ToolTip

#Region "Private Member"
#End Region
#Region "Einzahlung"
    ''' <summary>
    ''' Rebuilds DGV from oFS.ListEinAus, skipping entries marked Loeschen or LN. Each row's Tag
    ''' holds its cEinAus object, which the change and delete handlers read back through
    ''' DGV_GewaehlteZeile_Tag.
    ''' </summary>
    Private Sub EAsInDGVanzeigen()

        Dim iRow As Integer
        Dim oRow As DataGridViewRow
        DGV.Rows.Clear()

        For Each zEA As cEinAus In oFS.ListEinAus

            If zEA.Aenderart_EA = M_Prog.eAenderArt.Loeschen Then Continue For
            If zEA.Aenderart_EA = M_Prog.eAenderArt.LN Then Continue For

            oRow = New DataGridViewRow
            iRow = DGV.Rows.Add()
            oRow = DGV.Rows(iRow)
            With oRow
                .Cells("AB").Value = zEA.Ab
                ' An unset end date stays an empty cell rather than showing the default date.
                If zEA.Bis = Nothing Then
                    .Cells("Bis").Value = Nothing
                Else
                    .Cells("Bis").Value = zEA.Bis
                End If
                .Cells("Betrag").Value = zEA.Betrag
                .Cells("Intervall").Value = zEA.Get_IntervallAsString

                .Cells("Bezeichnung").Value = zEA.Bezeichnung
                .Cells("Dyn").Value = zEA.Get_DynProzAsString

                .Tag = zEA
            End With
        Next
        ' Rows are sorted by start date, and all selections are cleared afterwards, so no row
        ' counts as chosen until the user picks one.
        DGV.Sort(DGV.Columns("AB"), System.ComponentModel.ListSortDirection.Ascending)
        For Each R As DataGridViewRow In DGV.Rows : R.Selected = False : Next
    End Sub
    Private Sub but_Neu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Neu.Click
        Dim zEA As New cEinAus
        Dim FB As New Form_Beitraege
        FB.Ueberschrift = " Ansparraten"
        ' The dialog fills the new cEinAus, which is added to the plan only when the dialog
        ' reports Neu; a cancelled dialog adds nothing.
        Call FB.Aufruf_Beitraege(M_Prog.eAenderArt.Neu, zEA, ID_Vertrag, Nothing, Nothing, 2, "")
        If FB.Get_Result = M_Prog.eAenderArt.Neu Then oFS.EinAusNeuanlage(zEA)
        EAsInDGVanzeigen()
        FB.Dispose()
        GesamtbetragRechnen()
        ErtragBerechnen()
        RenditeBerechnen()
    End Sub
    Private Sub but_aendern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_aendern.Click
        Dim zEA As cEinAus
        ' Change and delete both act on the object stored in the selected row's Tag. With no
        ' selection, a warning tooltip appears for 1500 ms and nothing else happens.
        zEA = oForm.DGV_GewaehlteZeile_Tag(DGV)
        If zEA Is Nothing Then
            If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
            ttHinweis.ToolTipTitle = "Keine Zeile markiert"
            ttHinweis.ToolTipIcon = ToolTipIcon.Warning
            ' The text is a single space, so only the title and icon carry the message.
            ttHinweis.Show(" ", but_aendern, -300, 50, 1500)
            Exit Sub
        End If
        Dim FB As New Form_Beitraege
        FB.Ueberschrift = " Ansparraten"
        Call FB.Aufruf_Beitraege(M_Prog.eAenderArt.Aendern, zEA, ID_Vertrag, Nothing, Nothing, 2, "")
        ' The grid and totals are refreshed whatever the dialog returned, so any edit it made to
        ' the cEinAus object appears at once.
        EAsInDGVanzeigen()
        FB.Dispose()
        GesamtbetragRechnen()
        ErtragBerechnen()
        RenditeBerechnen()
    End Sub
    Private Sub but_Raten_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_LoeschenDGVR.Click
        Dim zEA As cEinAus
        zEA = oForm.DGV_GewaehlteZeile_Tag(DGV)
        If zEA Is Nothing Then
            If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
            ttHinweis.ToolTipTitle = "Keine Zeile markiert"
            ttHinweis.ToolTipIcon = ToolTipIcon.Warning
            ttHinweis.Show(" ", but_aendern, -300, 50, 1500)
            Exit Sub
        End If
        Dim FB As New Form_Beitraege
        FB.Ueberschrift = " Ansparraten"
        Call FB.Aufruf_Beitraege(M_Prog.eAenderArt.Loeschen, zEA, ID_Vertrag, Nothing, Nothing, 2, "")
        ' The refresh drops any entry whose Aenderart_EA is now Loeschen, because EAsInDGVanzeigen
        ' skips those.
        EAsInDGVanzeigen()
        FB.Dispose()
        GesamtbetragRechnen()
        ErtragBerechnen()
        RenditeBerechnen()
    End Sub
    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' Row index -1 is the header row, so double-clicking a header opens nothing.
        If e.RowIndex > -1 Then but_aendern_Click(Me, e)
    End Sub
    Private Sub DGV_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        'useful for right clicking to show the datagridview's ContextMenuStrip
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                ' The empty Catch absorbs a click on the header row, where Rows(-1) throws.
                DGV.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If

    End Sub

#End Region
#Region "Verkauf"
    Private Sub TSMI_V_Neu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_V_Neu.Click
        Verkaeufe(M_Prog.eAenderArt.Neu)

    End Sub
    Private Sub TSMI_V_Aendern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_V_Aendern.Click
        Verkaeufe(M_Prog.eAenderArt.Aendern)

    End Sub
    Private Sub TSMI_V_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_V_Loeschen.Click
        Verkaeufe(M_Prog.eAenderArt.Loeschen)

    End Sub
    Private Sub but_NeuV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_NeuV.Click
        Verkaeufe(M_Prog.eAenderArt.Neu)
    End Sub
    Private Sub but_aendernV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_aendernV.Click
        Verkaeufe(M_Prog.eAenderArt.Aendern)
    End Sub
    Private Sub but_LoeschenDGVRV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_LoeschenDGVRV.Click
        Verkaeufe(M_Prog.eAenderArt.Loeschen)
    End Sub
    ''' <summary>
    ''' Shared handler behind the sale buttons, the menu items and the double-click. For a change or
    ''' delete, the selected sale's ID, date and net amount are read first and shown as defaults.
    ''' For a new sale, Guid.Empty, the default date and 0 are passed instead.
    ''' </summary>
    Private Sub Verkaeufe(ByVal eArt As M_Prog.eAenderArt)
        Dim ID As Guid = Guid.Empty
        Dim dDatum As Date = Nothing
        Dim wBetrag As Double = 0

        If eArt <> M_Prog.eAenderArt.Neu Then
            ID = oForm.DGV_GewaehlteZeile_ID(DGV_V)
            If ID = Guid.Empty Then
                If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
                ttHinweis.ToolTipTitle = "Keine Zeile markiert"
                ttHinweis.ToolTipIcon = ToolTipIcon.Warning
                ttHinweis.Show(" ", but_aendernV, -300, 50, 1500)
                Exit Sub
            End If
            ' SelectedRows(0) can be read safely here because a nonempty ID was returned for the
            ' selected row.
            dDatum = CDate(DGV_V.SelectedRows(0).Cells("dat_Datum").Value)
            wBetrag = CDbl(DGV_V.SelectedRows(0).Cells("wae_Netto").Value)
        End If

        Dim fDB As New Form_Datum_Betrag
        fDB.aufruf(eArt, dDatum, wBetrag)
        If fDB.Result <> M_Prog.eAenderArt.Abbruch Then

            ' The dialog's result replaces the requested action, so the save below uses whatever
            ' action the dialog finally reports.
            eArt = fDB.Result

            With New cEinAusEinzeln()

                ' An existing record is loaded first, so fields not set below keep their stored
                ' values.
                If eArt <> M_Prog.eAenderArt.Neu Then .DatenLesenAusDB(ID)


                .idFremd = oFS.ID_Vertrag
                ' The name is cut to 30 characters. For a fund named "Global Equity Fund",
                ' "Verkauf Global Equity Fund" has 26 characters and stays whole.
                .Bezeichnung = Strings.Left("Verkauf " & oFS.oWP.Bezeichnung, 30)
                ' Date and amount come from the Tags of the dialog's text boxes, not from their
                ' text.
                .Datum = CDate(fDB.txtdDatum.Tag)
                .Netto = CDbl(fDB.txtwBetrag.Tag)
                ' Sales are booked in EUR at rate 1, with gross equal to net, so Brutto and
                ' eBrutto both equal the entered amount.
                .Brutto = .Netto
                .ArtText = 4
                .Art = 102
                .einaus = True          ' ist kein Beitrag, also 'True'
                .idKunde = IDKunde
                .Inhaber = oFS.oVertrag.Vertragseigner
                .sKontoNr = ""
                .waehrung = "EUR"
                .WKurs = 1
                .eBrutto = .Brutto

                .DatenSpeichernInDB(eArt)
            End With
            ' The sales table is reloaded from the database so that DGV_V and the following
            ' calculations see the saved change.
            oFS.oTVerkaeufe.DT_aus_DB_Aktualisieren()
            GesamtbetragRechnen()
            ErtragBerechnen()
            RenditeBerechnen()
        End If

        fDB.Dispose()
        ' Selections in DGV_V are cleared even after a cancel, so the next change or delete needs
        ' a fresh choice.
        For Each R As DataGridViewRow In DGV_V.Rows : R.Selected = False : Next
    End Sub
    Private Sub DGV_v_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_V.CellDoubleClick
        If e.RowIndex > -1 Then
            Verkaeufe(M_Prog.eAenderArt.Aendern)
        End If
    End Sub
    Private Sub DGV_V_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_V.CellMouseDown
        'useful for right clicking to show the datagridview's ContextMenuStrip
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try : DGV_V.Rows(e.RowIndex).Selected = True : Catch ex As Exception : End Try
        End If
    End Sub
#End Region

    Private Sub ComiSteuer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Multiplies the per-unit figures on fWPDaten by the unit count in txt5Nominalbetrag. For
    ''' example, 0,50 per unit times 120 units gives 60,00. Non-numeric input or any error in either
    ''' block sets that total to 0 and its text to "0,00".
    ''' </summary>
    Private Sub ErtragRechnen()
        ' Runs first so that the per-unit Tags read below are current.
        fWPDaten.DividendeRechnen()
        Try
            If IsNumeric(txt5Nominalbetrag.Text) Then
                txt5Nominalbetrag.Tag = CDbl(txt5Nominalbetrag.Text)
                fWPDaten.lblwErtragEuroGesamt.Tag = fWPDaten.lblwErtragEuro.Tag * txt5Nominalbetrag.Tag
                fWPDaten.lblwErtragEuroGesamt.Text = FormatNumber(fWPDaten.lblwErtragEuroGesamt.Tag)
            Else
                fWPDaten.lblwErtragEuroGesamt.Tag = 0
                fWPDaten.lblwErtragEuroGesamt.Text = "0,00"
            End If
        Catch ex As Exception
            fWPDaten.lblwErtragEuroGesamt.Tag = 0
            fWPDaten.lblwErtragEuroGesamt.Text = "0,00"
        End Try
        Try
            If IsNumeric(txt5Nominalbetrag.Text) Then
                txt5Nominalbetrag.Tag = CDbl(txt5Nominalbetrag.Text)
                fWPDaten.LblwSteuerpflAnteilEURGesamt.Tag = fWPDaten.LblwSteuerpflAnteilEUR.Tag * txt5Nominalbetrag.Tag
                fWPDaten.LblwSteuerpflAnteilEURGesamt.Text = FormatNumber(fWPDaten.LblwSteuerpflAnteilEURGesamt.Tag)
            Else
                fWPDaten.LblwSteuerpflAnteilEURGesamt.Tag = 0
                fWPDaten.LblwSteuerpflAnteilEURGesamt.Text = "0,00"
            End If
        Catch ex As Exception
            fWPDaten.LblwSteuerpflAnteilEURGesamt.Tag = 0
            fWPDaten.LblwSteuerpflAnteilEURGesamt.Text = "0,00"
        End Try
    End Sub
#Region "Ende"

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Ende()
    End Sub
    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        ' "No" is the default button, so pressing Enter does not delete.
        Dim DRes As DialogResult = MessageBox.Show("Wirklich Fondssparvertrag löschen?", "Löschen", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If DRes = Windows.Forms.DialogResult.No Then Exit Sub

        AenderArt = M_Prog.eAenderArt.Loeschen
        Call Ende()
    End Sub
    Private Sub but_KontoAufloesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KontoAufloesen.Click
        Dim AufloesDat As Date
        ' The stored unit count in txt5Nominalbetrag.Tag is checked next; any positive holding
        ' blocks closing the account.
        oForm.Vali5NK(txt5Nominalbetrag)
        'Stück Bestand überprüfen:
        If txt5Nominalbetrag.Tag > 0 Then
            MessageBox.Show("Dieses Wertpapier kann nicht ausgebucht werden, da Sie noch " & txt5Nominalbetrag.Tag.ToString & " Stück im Bestand haben." & vbNewLine & _
                            "Löschen Sie einfach den Bestand (derz. Anteile).", "Wertpapiere aus Depot löschen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim sForm As New Form_Vertragsaufloesung(2)
        ' AenderArt is switched to Aendern before the dialog opens and stays that way even if the
        ' user cancels or a check below fails.
        AenderArt = M_Prog.eAenderArt.Aendern
        sForm.ShowDialog()
        AufloesDat = sForm.dtp_aufloesungsdatum.Value
        If sForm.result = M_Prog.eAenderArt.Abbruch Then
            sForm.Dispose() : Exit Sub
        End If
        sForm.Dispose()

        For Each zEA As Object In oFS.ListEinAus
            If CType(zEA, cEinAus).Aenderart_EA = M_Prog.eAenderArt.Loeschen Then Continue For
            ' Dissolving is refused while any remaining instalment ends after the dissolution
            ' date, or has no end date and an ArtBerechnung other than 3.
            If CType(zEA, cEinAus).Bis > AufloesDat Or (CType(zEA, cEinAus).Bis = Nothing And CType(zEA, cEinAus).ArtBerechnung <> 3) Then
                MessageBox.Show("Bitte berichtigen Sie zuerst die 'bis incl.'-Daten der Ansparraten!" & vbNewLine & _
                                "Diese dürfen nicht nach dem Auflösungsdatum liegen oder unbefristet sein.", "Vertrag auflösen/ausbuchen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Next

        ' Ticking this box before Ende puts the dissolved state into the data that gets saved.
        chk_KontoAufgeloest.Checked = True
        Ende()
    End Sub
    Private Sub Ende()
        ' The depot figures are recomputed first, so the values that are validated and saved are
        ' current.
        Call but_RechnerDepotstand_Click(Nothing, Nothing)

        ' Deletion skips STEtoTag and validation, so a plan can be deleted even when its fields
        ' are invalid.
        If AenderArt <> eAenderArt.Loeschen Then
            Call oForm.STEtoTag()
            If Validierung() = False Then Exit Sub
        End If
        DatenSpeichernInDB()
        Result = AenderArt
        ' Hide rather than Close keeps the form alive, so the caller can still read Result after
        ' oForm and oFS are released.
        oForm = Nothing
        oFS = Nothing
        Me.Hide()

        ' The unit count is read from the Tag, which is still set after oFS is released.
        If AenderArt = eAenderArt.Neu And txt5Nominalbetrag.Tag > 0 Then
            MessageBox.Show("Bitte aktualisieren Sie jetzt die Wertpapierkurse, damit der Wert der Fonds berechnet wird.", "Neuanlage Fondssparen", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub but_Speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call oForm.STEtoTag()
        If Validierung() = False Then Exit Sub
        Call DatenSpeichernInDB()
        ' After the first save, the mode becomes Aendern, so later saves pass Aendern rather than
        ' Neu to Projektdaten_Speichern.
        Me.Text = " Fondssparen | ändern" : AenderArt = eAenderArt.Aendern
    End Sub
    ''' <summary>
    ''' Each Pruefe call returns an empty string on success; the first failure leaves the function
    ''' returning False. The security-data checks on tab page 1 come first, then the checks on tab
    ''' page 0.
    ''' </summary>
    Private Function Validierung() As Boolean
        Validierung = False
        Dim oVali As New Validierung1
        oVali.TabCon = TabControl1
        oVali.TabPageNr = 1
        If fWPDaten.Validierung(TabControl1, oVali.TabPageNr) = False Then Exit Function

        oVali.TabPageNr = 0
        If oVali.Pruefe_comi(comiVerwendung, False) <> "" Then Exit Function
        ' Usage type 3 also requires a usage text, entered through but_VwzDetails.
        If comiVerwendung.SelectedValue = 3 Then
            If oFS.oVermVerb.VerwendungText = "" Then
                TabControl1.SelectedIndex = 0
                Class_Fehler.Validierungsfehler(but_VwzDetails, 1, "Verwendungszweck", "Bitte erfassen Sie einen Verwendungszweck")
                Exit Function
            End If
        End If

        If oVali.Pruefe_Text(txt_Memo, False, 0, 50000) <> "" Then Exit Function
        If oVali.Pruefe_DoubleZahl(txt5Nominalbetrag, True, 1, 0, 0) <> "" Then Exit Function
        If oVali.Pruefe_DoubleZahl(lblpAktKurs, True, 1, 0, 0) <> "" Then Exit Function
        If oVali.Pruefe_DoubleZahl(lblpRendite, False, 0, 0, 0) <> "" Then Exit Function

        If oVali.Pruefe_Betrag(lblwKursWertW, True, 1, 0, 0) <> "" Then Exit Function

        oVali = Nothing
        Validierung = True
    End Function
    ''' <summary>
    ''' For a delete, no form data is copied. Otherwise the plan is saved only if DatenFromFormToObj
    ''' reports success.
    ''' </summary>
    Private Sub DatenSpeichernInDB()
        Dim ret As Boolean = True
        If AenderArt <> eAenderArt.Loeschen Then
            ret = DatenFromFormToObj()
        End If
        If ret = True Then oFS.Projektdaten_Speichern(AenderArt)
    End Sub
#End Region

End Class
