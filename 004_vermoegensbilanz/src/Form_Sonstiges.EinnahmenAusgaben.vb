Option Strict Off

Partial Class Form_Sonstiges
    Inherits System.Windows.Forms.Form

    ' One hint tooltip for the whole form, made on first use and released with components.
    Private ttHinweis As ToolTip

#Region "Einnahmen (DGV_E) und Ausgaben (DGV)"
    ''' <summary>
    ''' Ausgaben in DGV, Einnahmen in DGV_E; zum Löschen vorgemerkte Einträge werden nicht gezeigt.
    ''' Die Zeile trägt ihren Eintrag im Tag.
    ''' </summary>
    Private Sub EAsInDGVanzeigen()
        ' Each grid gets its own column names because the column sets differ per grid, so the
        ' income call passes "Beitrag_E" for the amount column where the expense call passes
        ' "Betrag".
        EAsInDGV(DGV, oSO.ListEinAus_A, "AB", "Bis", "Bezeichnung", "Betrag", "Intervall", "Dyn")
        EAsInDGV(DGV_E, oSO.ListEinAus_E, "AB_E", "Bis_E", "Bezeichnung_E", "Beitrag_E", "Intervall_E", "Dyn_E")
    End Sub

    ''' <summary>
    ''' Clears the grid first, so repeated calls after each edit never duplicate rows. Every column
    ''' name passed in must exist in D, or Cells(name) fails on the first entry that is shown.
    ''' </summary>
    Private Sub EAsInDGV(ByVal D As DataGridView, ByVal Liste As ArrayList, ByVal sAb As String, ByVal sBis As String, ByVal sBez As String, ByVal sBetrag As String, ByVal sIntervall As String, ByVal sDyn As String)
        D.Rows.Clear()
        For Each oEA As cEinAus In Liste
            If oEA.Aenderart_EA = eAenderArt.Loeschen Then Continue For
            ' Rows.Add() returns the index of the new row, which is then used to fetch that row
            ' for filling.
            Dim row As DataGridViewRow = D.Rows(D.Rows.Add())
            row.Cells(sAb).Value = oEA.Ab
            ' An unset end date is the default Date, which equals Nothing. It is written as an
            ' empty cell instead of the default date.
            If oEA.Bis = Nothing Then row.Cells(sBis).Value = Nothing Else row.Cells(sBis).Value = oEA.Bis
            row.Cells(sBez).Value = oEA.Bezeichnung
            row.Cells(sBetrag).Value = oEA.Betrag
            row.Cells(sIntervall).Value = oEA.Get_IntervallAsString
            row.Cells(sDyn).Value = oEA.Get_DynProzAsString
            ' cEinAus is a class, so the Tag holds the same object as the list. Edits made through
            ' the row therefore change the list entry itself.
            row.Tag = oEA
        Next
        ' After every refresh no row starts out selected.
        D.ClearSelection()
    End Sub

    ''' <summary>
    ''' Öffnet Form_Beitraege für eine Ausgabe (Aufwand) bzw. eine Einnahme (Ertrag) dieses Vertrags.
    ''' Ein neuer Eintrag kommt in die Liste, wenn er bestätigt wird.
    ''' </summary>
    Private Sub EinAus_bearbeiten(ByVal Art As eAenderArt, ByVal jnEinnahme As Boolean)
        ' In read-only mode, or when the account is dissolved, every action returns at once,
        ' including adding new entries.
        If AenderArt = eAenderArt.Anzeigen Or chk_KontoAufgeloest.Checked Then Exit Sub
        ' IIf returns Object. Option Strict Off allows the implicit conversion to DataGridView
        ' here.
        Dim D As DataGridView = IIf(jnEinnahme, DGV_E, DGV)
        Dim oEA As cEinAus
        If Art = eAenderArt.Neu Then
            oEA = New cEinAus
        Else
            ' For a change or a deletion, the entry is taken from the Tag of the selected row in
            ' the chosen grid.
            oEA = CType(oForm.DGV_GewaehlteZeile_Tag(D), cEinAus)
            If oEA Is Nothing Then
                If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
                ttHinweis.ToolTipTitle = "Keine Zeile markiert"
                ttHinweis.ToolTipIcon = ToolTipIcon.Warning
                ' The title carries the warning, and the body is a single space. The tooltip
                ' appears at the grid's top-left corner for 1500 ms.
                ttHinweis.Show(" ", D, 0, 0, 1500)
                Exit Sub
            End If
        End If
        ' Empty or invalid contract dates stay at the default Date and are passed to the dialog
        ' that way.
        Dim dVon As Date = Nothing, dBis As Date = Nothing
        If IsDate(TxtdAb.Text) Then dVon = CDate(TxtdAb.Text)
        If IsDate(TxtdBis.Text) Then dBis = CDate(TxtdBis.Text)
        ' Taken before the dialog runs. It is true only when an existing row's entry still has
        ' Aenderart_EA = Neu, and the line after the dialog relies on it.
        Dim bWarNeu As Boolean = (Art <> eAenderArt.Neu AndAlso oEA.Aenderart_EA = eAenderArt.Neu)
        Dim FB As New Form_Beitraege
        If jnEinnahme Then
            ' Income and expense use different entry points of the same dialog. Both get the
            ' contract ID and its date range, and the expense call takes an extra empty string.
            FB.Aufruf_Ertraege(Art, oEA, ID_Vertrag, dVon, dBis, 3)
        Else
            FB.Aufruf_Beitraege(Art, oEA, ID_Vertrag, dVon, dBis, 3, "")
        End If
        ' Only a confirmed new entry is added to the matching list. On cancel, the fresh cEinAus
        ' is simply dropped.
        If FB.Get_Result = eAenderArt.Neu Then
            If jnEinnahme Then oSO.EinAusNeuanlage_E(oEA) Else oSO.EinAusNeuanlage_A(oEA)
        End If
        ' Ein in dieser Sitzung neu erfasster Eintrag bleibt beim Ändern neu, sonst fehlte er in der DB.
        If FB.Get_Result = eAenderArt.Aendern AndAlso bWarNeu Then oEA.Aenderart_EA = eAenderArt.Neu
        ' The grids are rebuilt after every dialog, whatever its result, so entries now marked
        ' Loeschen disappear from view.
        FB.Dispose()
        EAsInDGVanzeigen()
    End Sub

    ''' <summary>
    ''' Buttons and context-menu items share these handlers. The Boolean picks the grid: False for
    ''' expenses (DGV), True for income (DGV_E).
    ''' </summary>
    Private Sub but_Neu_A_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_Neu_A.Click, NeuToolStripMenuItem.Click
        EinAus_bearbeiten(eAenderArt.Neu, False)
    End Sub
    Private Sub but_Aendern_A_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_Aendern_A.Click, ÄndernToolStripMenuItem.Click
        EinAus_bearbeiten(eAenderArt.Aendern, False)
    End Sub
    Private Sub but_Loeschen_A_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_Loeschen_A.Click, LöschenToolStripMenuItem.Click
        EinAus_bearbeiten(eAenderArt.Loeschen, False)
    End Sub
    Private Sub but_Neu_E_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_Neu_E.Click, TSMI_Neu_E.Click
        EinAus_bearbeiten(eAenderArt.Neu, True)
    End Sub
    Private Sub But_Aendern_E_Click(ByVal sender As Object, ByVal e As EventArgs) Handles But_Aendern_E.Click, TSMI_Aendern_E.Click
        EinAus_bearbeiten(eAenderArt.Aendern, True)
    End Sub
    Private Sub but_Loeschen_E_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_Loeschen_E.Click, TSMI_Loeschen_E.Click
        EinAus_bearbeiten(eAenderArt.Loeschen, True)
    End Sub

    ''' <summary>
    ''' RowIndex -1 is the header row, so a double-click there does nothing. Comparing the sender
    ''' with DGV_E selects the income side.
    ''' </summary>
    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick, DGV_E.CellDoubleClick
        If e.RowIndex > -1 Then EinAus_bearbeiten(eAenderArt.Aendern, sender Is DGV_E)
    End Sub

    Private Sub DGV_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown, DGV_E.CellMouseDown
        ' Rechtsklick wählt die Zeile, auf die das Kontextmenü wirkt.
        If e.Button = MouseButtons.Right AndAlso e.RowIndex > -1 Then CType(sender, DataGridView).Rows(e.RowIndex).Selected = True
    End Sub
#End Region

#Region "Verwendung, Vertragspartner, Infos"
    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles comiVerwendung.SelectedIndexChanged
        ' Selection changes are ignored while bListenLaden is set.
        If bListenLaden Then Exit Sub
        ' Only the usage value 3 shows the usage text label and its details button.
        lbl_VerwendungText.Visible = (comiVerwendung.SelectedValue = 3)
        but_VwzDetails.Visible = lbl_VerwendungText.Visible
    End Sub

    Private Sub but_VwzDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_VwzDetails.Click
        Dim frm As New Form_VerwZweckDetails
        Dim wWert As Double = 0
        ' A non-numeric current value is passed as 0.
        If IsNumeric(txtwWertAktuell.Text) Then wWert = CDbl(txtwWertAktuell.Text)
        frm.Aufruf(txt_Bezeichnung.Text, wWert, oSO.oVP.Firma1, 0, oSO.oVermVerb.VerwendungText, oSO.oVermVerb.Verw_ZielBetrag, oSO.oVermVerb.Verw_ZielDatum, oSO.oVermVerb.Memo)
        ' All four values are copied back whatever button closed the dialog, so the stored data
        ' always matches the dialog's final state.
        With oSO.oVermVerb
            .VerwendungText = frm.Verwendung
            .Verw_ZielDatum = frm.ZielDatum
            .Verw_ZielBetrag = frm.ZielBetrag
            .Memo = frm.Memo
            ' Double.MinValue and DateTime.MinValue mean unset, and those parts are left out. For
            ' example, text "Urlaub", amount 5000 and no date give "Urlaub | " followed by 5000
            ' formatted by FormatNumber.
            lbl_VerwendungText.Text = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") + IIf(.Verw_ZielDatum > DateTime.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
        End With
        frm.Dispose()
    End Sub

    Private Sub but_WahlNeu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_WahlNeu.Click, lbl_Vertragspartner.Click
        If chk_KontoAufgeloest.Checked Then Exit Sub
        Dim frm As New Form_Vertragspartner_Liste
        Dim x As Integer, y As Integer
        oForm.Position(lbl_Vertragspartner, x, y)
        frm.StartPosition = FormStartPosition.Manual
        ' The list window opens at the label's screen position, moved 132 pixels to the left.
        frm.SetDesktopLocation(x - 132, y)
        If oSO.oVP.ID <> Guid.Empty Then frm.ID = oSO.oVP.ID
        frm.Create(False, True, True, True, True)
        ' Only a confirmed choice replaces the partner. The label is cut to 30 characters and the
        ' partner data is reloaded from the database.
        If frm.Result = eAenderArt.OK Then
            lbl_Vertragspartner.Text = Strings.Left(frm.ResultName, 30)
            oSO.oVP.ID = frm.ID
            oSO.oVP.DatenLesenAusDB()
        End If
        frm.Dispose()
        ' Runs after every result, so the details button always matches the label.
        Buttons_VP_de_aktivieren()
    End Sub

    Private Sub but_Details_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_Details.Click
        If oSO.oVP.ID = Guid.Empty Then
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim frm As New Form_Vertragspartner_Dialog
        frm.Aufruf(oSO.oVP.ID, eAenderArt.Aendern)
        ' Here the label takes the full Firma1 text, without the 30-character cut used when a
        ' partner is chosen from the list.
        If frm.Result = eAenderArt.Aendern Then lbl_Vertragspartner.Text = frm.txt_Firma1.Text
        frm.Close()
        frm.Dispose()
        Buttons_VP_de_aktivieren()
    End Sub

    Private Sub Buttons_VP_de_aktivieren()
        ' The details button is enabled exactly when the label shows a name.
        but_Details.Enabled = (lbl_Vertragspartner.Text <> "")
    End Sub

    Private Sub but_InfoAbBis_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_InfoAbBis.Click
        oForm.FeldInfo("Info", "Sie können, müssen jedoch nichts eintragen. Die Laufzeit wirkt sich auf die Anlagedauer und das Anlagendiagramm aus." & vbNewLine & _
            " ""bis"": Wenn die Forderung bzw. Verbindlichkeit zu einem bestimmten Datum fällig wird.", TxtdAb)
    End Sub

    Private Sub lbl_KreditSicherheit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_KreditSicherheit.Click
        Class_Sicherheiten.Sicherheit_anzeigen(oSO.oVermVerb.ID)
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_Hilfe.Click
        Help.ShowHelp(Me, M_Prog.HilfePfad, "sonstiges.htm")
    End Sub
#End Region

#Region "Dokumente, Informationen, Blättern"
    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TabPageDokumente.Enter
        ' Without a contract ID the documents cannot be loaded, so the error is reported and the
        ' tab stays empty.
        If ID_Vertrag = Guid.Empty Then
            Class_Fehler.Fehler("Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString)
            Exit Sub
        End If
        ' The documents form is built anew on every entry and embedded as a child control.
        ' TopLevel must be False before it can be added to the tab page.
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
        ' The form is removed from the tab page before disposal, and FDoc is set to Nothing so the
        ' Leave check works on the next visit.
        TabPageDokumente.Controls.Remove(FDoc)
        FDoc.Close()
        FDoc.Dispose()
        FDoc = Nothing
    End Sub

    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TabPageInformationen.Enter
        ' The information form is created only on the first entry. Later entries reuse it because
        ' FInfo is no longer Nothing.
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
            ' Any failure, such as looking up the address for FormNr, is reported and leaves the
            ' tab empty.
            Class_Fehler.Fehler(ex)
        End Try
    End Sub

    Private Sub but_zurueck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_zurueck.Click
        ' Back and forward stop at the first and last tab instead of going out of range.
        If TabControl1.SelectedIndex > 0 Then TabControl1.SelectedIndex -= 1
    End Sub

    Private Sub but_weiter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_weiter.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then TabControl1.SelectedIndex += 1
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' With four tabs, index 0 disables back and index 3 disables forward.
        but_zurueck.Enabled = (TabControl1.SelectedIndex > 0)
        but_weiter.Enabled = (TabControl1.SelectedIndex < TabControl1.TabCount - 1)
    End Sub
#End Region

End Class
