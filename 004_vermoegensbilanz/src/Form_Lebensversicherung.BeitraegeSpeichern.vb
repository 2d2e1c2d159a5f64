' Manages the contribution list of a life insurance contract and the ways this form is closed. The
' grid is always rebuilt from oLV.ListEinAus by EAsInDGVanzeigen, and each row's Tag holds its
' cEinAus. New, change and delete all go through the Form_Beitraege dialog, then refresh the grid
' and call Einbezahlt_ermitteln. OK, dissolving the contract and deleting the contract all end in
' Ende. For everything except a delete, Ende runs Validierung before saving, then releases oLV and
' hides the form.
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports DevExpress.XtraEditors

Partial Public Class Form_Lebensversicherung
    Inherits System.Windows.Forms.Form

    ' One hint tooltip for the whole form, made on first use and released with components.
    Private ttHinweis As ToolTip


#Region "Form: DGV"

    Private Sub but_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu_DGV.Click
        Dim dVB, dVE As Date
        Dim oForm_Ea As Form_Beitraege
        Dim oEa As cEinAus
        ' If a field does not parse as a date, the variable keeps Date's default value, which is
        ' Date.MinValue, and that is what the dialog receives.
        If IsDate(txtdVertragsbeginn.Text) = True Then dVB = CDate(txtdVertragsbeginn.Text)
        If IsDate(txtdVertragsende.Text) = True Then dVE = CDate(txtdVertragsende.Text)
        oEa = New cEinAus : oForm_Ea = New Form_Beitraege()
        oForm_Ea.Aufruf_Beitraege(M_Prog.eAenderArt.Neu, oEa, ID_Vertrag, dVB, dVE, 1, "")

        ' Only a dialog result of Neu adds the entry to oLV, so cancelling leaves the list
        ' unchanged. The grid refresh and the recalculation run either way.
        If oForm_Ea.Get_Result = M_Prog.eAenderArt.Neu Then oLV.EinAusNeuanlage(oEa)
        EAsInDGVanzeigen()
        oForm_Ea.Dispose()
        Einbezahlt_ermitteln()
    End Sub
    Private Sub but_aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Aendern_DGV.Click
        Dim dVB, dVE As Date
        Dim oForm_Ea As Form_Beitraege
        Dim oEa As cEinAus
        If IsDate(txtdVertragsbeginn.Text) = True Then dVB = CDate(txtdVertragsbeginn.Text)
        If IsDate(txtdVertragsende.Text) = True Then dVE = CDate(txtdVertragsende.Text)
        ' The selected row's Tag is the cEinAus placed there by EAsInDGVanzeigen. No list call
        ' follows the dialog, and the grid is rebuilt from oLV.ListEinAus afterwards.
        oEa = CType(oForm.DGV_GewaehlteZeile_Tag(DGV), cEinAus)
        If oEa Is Nothing = True Then
            ' The tooltip is created only once, and it is passed components so that it is released
            ' together with the form. It appears 300 px to the left of and 50 px below the button
            ' and stays for 1500 ms.
            If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
            ttHinweis.ToolTipTitle = "Keine Zeile markiert"
            ttHinweis.ToolTipIcon = ToolTipIcon.Warning
            ttHinweis.Show(" ", But_Aendern_DGV, -300, 50, 1500)
            Exit Sub
        End If

        oForm.ValiDatum(txtdVertragsende)

        oForm_Ea = New Form_Beitraege()
        ' Once the account is marked as dissolved, the entry opens in Anzeigen mode with
        ' Date.MinValue instead of the contract dates.
        If chk_KontoAufgeloest.Checked = False Then
            oForm_Ea.Aufruf_Beitraege(M_Prog.eAenderArt.Aendern, oEa, ID_Vertrag, dVB, dVE, 1, "")
        Else
            oForm_Ea.Aufruf_Beitraege(M_Prog.eAenderArt.Anzeigen, oEa, ID_Vertrag, Date.MinValue, Date.MinValue, 1, "")
        End If
        EAsInDGVanzeigen()
        oForm_Ea.Dispose()
        Einbezahlt_ermitteln()
    End Sub
    Private Sub but_LoeschenDGVR_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen_DGV.Click
        Dim oForm_Ea As Form_Beitraege
        Dim oEa As cEinAus
        oEa = CType(oForm.DGV_GewaehlteZeile_Tag(DGV), cEinAus)
        If oEa Is Nothing = True Then
            If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
            ttHinweis.ToolTipTitle = "Keine Zeile markiert"
            ttHinweis.ToolTipIcon = ToolTipIcon.Warning
            ttHinweis.Show(" ", But_Aendern_DGV, -300, 50, 1500)
            Exit Sub
        End If

        oForm_Ea = New Form_Beitraege()
        ' EAsInDGVanzeigen skips entries whose Aenderart_EA is Loeschen, so an entry marked this
        ' way disappears from the grid on the refresh below.
        oForm_Ea.Aufruf_Beitraege(M_Prog.eAenderArt.Loeschen, oEa, ID_Vertrag, Date.MinValue, Date.MinValue, 1, "")
        EAsInDGVanzeigen()
        oForm_Ea.Dispose()
        Einbezahlt_ermitteln()
    End Sub
    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        but_Neu_Click(sender, e)
    End Sub
    Private Sub ÄndernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem.Click
        but_aendern_Click(sender, e)
    End Sub
    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        but_LoeschenDGVR_Click_1(sender, e)
    End Sub
    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' RowIndex -1 is the header row, so double-clicking a column header does not open an edit.
        If e.RowIndex > -1 Then but_aendern_Click(Me, e)
    End Sub
    Private Sub DGV_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        'Rechte Maustaste soll die Zeile markieren
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-clicking a header gives RowIndex -1, and Rows(-1) throws. The empty Catch
            ' ignores that case.
            Try
                DGV.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Clears and refills the grid, leaving out entries marked Loeschen or LN. An empty Bis is
    ''' shown as a blank cell. The rows are sorted by start date in ascending order, so their order
    ''' does not depend on the list order.
    ''' </summary>
    Private Sub EAsInDGVanzeigen()
        Dim iZ As Integer
        Dim DGV_Row As DataGridViewRow
        Dim oEa As cEinAus
        DGV.Rows.Clear()
        For Each oEa In oLV.ListEinAus
            If oEa.Aenderart_EA = M_Prog.eAenderArt.Loeschen Then Continue For
            If oEa.Aenderart_EA = M_Prog.eAenderArt.LN Then Continue For
            DGV_Row = New DataGridViewRow()
            iZ = DGV.Rows.Add()
            DGV_Row = DGV.Rows.Item(iZ)
            DGV_Row.Cells("AB").Value = oEa.Ab
            ' CDate(Nothing) is Date.MinValue, so an entry with no end date shows an empty Bis
            ' cell instead of 01.01.0001.
            If oEa.Bis = CDate(Nothing) Then DGV_Row.Cells("Bis").Value = Nothing Else DGV_Row.Cells("Bis").Value = oEa.Bis
            DGV_Row.Cells("Betrag").Value = oEa.Betrag
            DGV_Row.Cells("Intervall").Value = oEa.Get_IntervallAsString
            DGV_Row.Cells("Bezeichnung").Value = oEa.Bezeichnung
            DGV_Row.Cells("Dyn").Value = oEa.Get_DynProzAsString
            DGV_Row.Tag = oEa
        Next oEa
        DGV.Sort(DGV.Columns("AB"), System.ComponentModel.ListSortDirection.Ascending)
        ' Clears the selection after each refresh, so change and delete need a row selected
        ' explicitly.
        For Each row As System.Windows.Forms.DataGridViewRow In DGV.Rows
            row.Selected = False
        Next
    End Sub
#End Region

#Region "Form:allg. Ereignisse"

    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs)
    End Sub
    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiVerwendung.SelectedIndexChanged
        Dim oItem As Object
        ' Ignores the change while bListenLaden is set, so loading the lists does not toggle the
        ' controls.
        If bListenLaden = True Then Exit Sub
        oItem = comiVerwendung.SelectedValue

        ' Purpose value 3 shows the purpose text and the details button, and narrows the combo
        ' from 240 to 190 to make room.
        If oItem = 3 Then
            lbl_VerwendungText.Visible = True
            but_VwzDetails.Visible = True
            comiVerwendung.Width = 190
        Else
            lbl_VerwendungText.Visible = False
            but_VwzDetails.Visible = False
            comiVerwendung.Width = 240
        End If
    End Sub
    Private Sub but_VwzDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_VwzDetails.Click
        Dim oVwzDetails As New Form_VerwZweckDetails
        Dim bBEinzahlung As Double
        bBEinzahlung = oLV.BeitraegeHeute
        ' BeitraegeHeute is passed as the amount paid in so far. The current purpose values are
        ' passed in so the dialog starts from them.
        oVwzDetails.Aufruf(oLV.oVermVerb.Bezeichnung, oLV.oVermVerb.WertAktuell, oLV.oVP.Firma1, bBEinzahlung, oLV.oVermVerb.VerwendungText, oLV.oVermVerb.Verw_ZielBetrag, oLV.oVermVerb.Verw_ZielDatum, oLV.oVermVerb.Memo)
        With oLV.oVermVerb
            ' All four values are copied back without checking how the dialog was closed.
            .VerwendungText = oVwzDetails.Verwendung
            .Verw_ZielDatum = oVwzDetails.ZielDatum
            .Verw_ZielBetrag = oVwzDetails.ZielBetrag
            .Memo = oVwzDetails.Memo
            ' Double.MinValue and the default date mean "not set", so those parts are left out.
            ' For example, text "Studium" with no amount and no date gives just "Studium". Adding
            ' a target date gives "Studium | " followed by that short date.
            lbl_VerwendungText.Text = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " + FormatNumber(.Verw_ZielBetrag), "") + IIf(.Verw_ZielDatum > CDate(Nothing), " | " + .Verw_ZielDatum.ToShortDateString, "")
        End With
        oVwzDetails.Dispose()
    End Sub
#End Region

#Region "Ende"
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Ende()
    End Sub
    Private Sub but_KontoAufloesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KontoAufloesen.Click
        Dim dVerkaufDat As Date
        Dim oForm As Form_Vertragsaufloesung = New Form_Vertragsaufloesung(1)
        ' AenderArt is set to Aendern before the dialog opens, so cancelling leaves the form in
        ' change mode.
        AenderArt = M_Prog.eAenderArt.Aendern
        oForm.ShowDialog()
        ' The date is read before Dispose, because the dialog's controls are released after that.
        dVerkaufDat = oForm.dtp_aufloesungsdatum.Value
        Dim oEa As Object
        If oForm.result = M_Prog.eAenderArt.Abbruch Then oForm.Dispose() : Exit Sub
        oForm.Dispose()
        For Each oEa In oLV.ListEinAus
            ' Rejects any entry that ends after the dissolution date. It also rejects an
            ' open-ended entry unless it is a one-off payment (ArtBerechnung 3) or marked
            ' Loeschen; the Loeschen exclusion applies only to the open-ended test. For example,
            ' with dissolution on 30.06.2025, an entry ending 31.12.2025 stops the process.
            If CType(oEa, cEinAus).Bis > dVerkaufDat OrElse
                (CType(oEa, cEinAus).Bis = CDate(Nothing) AndAlso CType(oEa, cEinAus).ArtBerechnung <> 3 AndAlso CType(oEa, cEinAus).Aenderart_EA <> M_Prog.eAenderArt.Loeschen) Then
                MessageBox.Show("Bitte berichtigen Sie zuerst die 'bis incl.'-Daten der Beiträge!" + Chr(13) + Chr(10) + "Diese dürfen nicht nach dem Auflösungsdatum liegen oder unbefristet sein.", "Vertrag auflösen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' A one-off payment with no end date whose start date lies after the dissolution date
            ' also stops the process.
            If CType(oEa, cEinAus).Bis = Nothing And
                CType(oEa, cEinAus).ArtBerechnung = 3 And CType(oEa, cEinAus).Ab > dVerkaufDat Then
                MessageBox.Show("Das Auflösungsdatum darf nicht vor der Einmalzahlung liegen!", "Vertrag auflösen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Next oEa

        ' The form is changed only after every entry has passed. The pension entry then ends on
        ' the dissolution date, and Ende saves.
        chk_KontoAufgeloest.Checked = True
        oLV.oEinAus_Rente.Bis = dVerkaufDat
        Ende()
    End Sub
    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        Dim dlgResult As DialogResult
        ' The default button is No, so pressing Enter does not delete.
        dlgResult = MessageBox.Show("Diese Lebensversicherung mit allen Daten unwiderrufbar löschen?" + Chr(13) + Chr(10) + Chr(13) + Chr(10) _
                                 + "Mit dieser Aktion werden alle Daten gelöscht." + Chr(13) + Chr(10) _
                                 + "Sollen die Beiträge und Leistungen für andere Auswertungen erhalten bleiben," + Chr(13) + Chr(10) _
                                 + "wählen Sie bitte 'Vertrag auflösen' anstatt 'Löschen'", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If dlgResult = Windows.Forms.DialogResult.No Then AenderArt = M_Prog.eAenderArt.Aendern : Exit Sub
        AenderArt = M_Prog.eAenderArt.Loeschen
        Ende()
    End Sub
    Private Sub Ende()
        ' In a single-line If, every statement after Then depends on the condition. A delete
        ' therefore skips both STEtoTag and Validierung, while any other mode stays open if
        ' validation fails.
        If AenderArt <> M_Prog.eAenderArt.Loeschen Then oForm.STEtoTag() : If Validierung() = False Then Exit Sub
        DatenSpeichernInDB()
        ' Result is set after saving. The form is hidden, not closed, so the caller can still read
        ' Result on the instance.
        Result = AenderArt
        oLV.oVertrag = Nothing : oLV.oVP = Nothing
        oLV = Nothing
        Me.Hide()
    End Sub
    Private Sub DatenSpeichernInDB()
        ' Form values are copied into the objects first, so that Projektdaten_Speichern stores
        ' what is currently on screen with the chosen AenderArt.
        DatenFromFormToObj()
        oLV.Projektdaten_Speichern(AenderArt)
    End Sub

#End Region

#Region "Validierung"
    ''' <summary>
    ''' Runs the checks in a fixed order. The first failure shows its message and leaves through
    ''' Exit Function, which returns the Boolean default, False. Only the end of the function
    ''' returns True.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim bVali As Boolean = False
        Dim oVali As New Validierung1
        oVali.TabCon = TabControl1

        ' Every check is reported against tab page 0.
        oVali.TabPageNr = 0
        If oVali.Pruefe_comi(comiArt1, True) <> "" Then Exit Function
        If oVali.Pruefe_comi(comiArt2, False) <> "" Then Exit Function
        If oVali.Pruefe_comi(comiArt3, False) <> "" Then Exit Function
        If oVali.Pruefe_Text(txtsVertragsnummer, True, 1, 50) <> "" Then Exit Function
        If oVali.Pruefe_Text(lbl_Vertragspartner, True, 1, 50) <> "" Then Exit Function
        If oVali.Pruefe_comi(ComiSicherheit, False) <> "" Then Exit Function
        If oVali.Pruefe_comi(comiVerwendung, False) <> "" Then Exit Function
        If comiVerwendung.SelectedValue = 3 Then
            If oLV.oVermVerb.VerwendungText = "" Then TabControl1.SelectedIndex = 0 : Class_Fehler.Validierungsfehler(but_VwzDetails, 1, "Verwendungszweck", "Bitte erfassen Sie einen Verwendungszweck") : Exit Function
        End If
        ' If the asset button is hidden, all four shares and their indices are reset to 0. If it
        ' is visible, the shares must add up to exactly 100: for example, 50+30+20+0 passes, but
        ' 50+30+10+0 = 90 fails.
        If but_Assets.Visible = False Then
            oLV.oVermVerb.bA1 = 0 : oLV.oVermVerb.iA1 = 0
            oLV.oVermVerb.bA2 = 0 : oLV.oVermVerb.iA2 = 0
            oLV.oVermVerb.bA3 = 0 : oLV.oVermVerb.iA3 = 0
            oLV.oVermVerb.bA4 = 0 : oLV.oVermVerb.iA4 = 0
        Else
            If IsNumeric(oLV.oVermVerb.bA1) = True AndAlso
                IsNumeric(oLV.oVermVerb.bA2) = True AndAlso
                IsNumeric(oLV.oVermVerb.bA3) = True AndAlso
                IsNumeric(oLV.oVermVerb.bA4) = True Then
            Else
                TabControl1.SelectedIndex = oVali.TabPageNr : Class_Fehler.Validierungsfehler(but_Assets, 1, "Assetzuordnung", "Bitte stellen Sie die Assetzuordnung ein.") : Exit Function
            End If
            ' An addition that throws is reported the same way as a sum that is not 100.
            Try
                If (oLV.oVermVerb.bA1 + oLV.oVermVerb.bA2 + oLV.oVermVerb.bA3 + oLV.oVermVerb.bA4) <> 100 Then
                    TabControl1.SelectedIndex = oVali.TabPageNr : Class_Fehler.Validierungsfehler(but_Assets, 1, "Assetzuordnung", "Bitte stellen Sie die Assetzuordnung ein.") : Exit Function
                End If
            Catch ex As Exception
                TabControl1.SelectedIndex = oVali.TabPageNr : Class_Fehler.Validierungsfehler(but_Assets, 1, "Assetzuordnung", "Bitte stellen Sie die Assetzuordnung ein.") : Exit Function
            End Try
        End If
        If oVali.Pruefe_Datum(txtdVertragsbeginn, True, Date.MinValue, Date.MinValue) <> "" Then Exit Function
        ' The contract end date is optional only when the type text contains "Rentenversicherung".
        If comiArt1.Text.ToString.IndexOf("Rentenversicherung") > -1 Then
            If oVali.Pruefe_Datum(txtdVertragsende, False, Date.MinValue, Date.MinValue) <> "" Then Exit Function
        Else
            If oVali.Pruefe_Datum(txtdVertragsende, True, Date.MinValue, Date.MinValue) <> "" Then Exit Function
        End If
        ' Types with Tag 2 or 3 have no nominal amount, so the field is set to 0 before the
        ' checks.
        If comiArt1.Tag = 2 Or comiArt1.Tag = 3 Then txtwNominalbetrag.Text = 0
        If oVali.Pruefe_Betrag(txtwBetrag, False, 1, 0, 0) <> "" Then Exit Function
        ' The start date and the account number become required only when the amount's Tag is
        ' greater than 0.
        If oVali.Pruefe_Datum(txtdAb, txtwBetrag.Tag > 0, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
        If txtwBetrag.Tag > 0 AndAlso comiKontoNR.Text = "" Then Class_Fehler.Validierungsfehler(comiKontoNR, 1, "KontoNr", "Eintrag ist erforderlich") : Exit Function
        oForm.ValiDatum(txtdWertdatum)
        If txtwWertAktuell.Text = "" Then txtwWertAktuell.Text = 0
        oForm.ValiBetrag(txtwWertAktuell)
        If (comiArt1.Tag = 2 Or comiArt1.Tag = 3) Then
            ' For these types, a Tag that is positive, or negative but not Double.MinValue, is
            ' rejected. A Tag of 0 or Double.MinValue passes.
            If (txtwNominalbetrag.Tag > 0 Or
                (txtwNominalbetrag.Tag < 0 And txtwNominalbetrag.Tag <> Double.MinValue)) _
            Then
                Class_Fehler.Validierungsfehler(txtwNominalbetrag, 1, "", "Eingabe ist bei Rentenversicherung nicht möglich") : Exit Function
            End If
        Else
            If oVali.Pruefe_Betrag(txtwNominalbetrag, True, 2, 0, 0) <> "" Then Exit Function
        End If
        If oVali.Pruefe_Betrag(txtwTodesfallleistung, False, 1, 0, 0) <> "" Then Exit Function
        If oVali.Pruefe_Betrag(txtwWertAktuell, True, 1, 0, 0) <> "" Then Exit Function
        ' The value date is required only when the current value's Tag is neither Double.MinValue
        ' nor 0. For example, a value of 12000 needs a date, while 0 does not. The date must fall
        ' between 31.12.1899 and 01.01.2900.
        If txtwWertAktuell.Tag = Double.MinValue Then bVali = False Else bVali = True
        If txtwWertAktuell.Tag = 0 Then bVali = False
        If oVali.Pruefe_Datum(txtdWertdatum, bVali, #12/31/1899#, #1/1/2900#) <> "" Then Exit Function
        If oVali.Pruefe_Text(txtsMemo, False, 0, 0) <> "" Then Exit Function
        If oVali.Pruefe_DoubleZahl(lblpRendite, False, 0, 0, 0) <> "" Then Exit Function

        oVali = Nothing
        Return True
    End Function

#End Region


End Class
