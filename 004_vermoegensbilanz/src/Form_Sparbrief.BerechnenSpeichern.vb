Imports VB = Microsoft.VisualBasic
Partial Public Class Form_Sparbrief
    Inherits System.Windows.Forms.Form

    ' One hint tooltip for the whole form, made on first use and released with components.
    Private ttHinweis As ToolTip

#Region "Daten laden"
    Private Sub StartValidierung()
        'StringLängen definieren (Feldgrößen in der DB)
        txt_Bezeichnung.MaxLength = 50
        txt_ISIN.MaxLength = 12
    End Sub

    ''' <summary>
    ''' Hat das gewählte Depot einen Verwendungszweck, gilt er auch für den Sparbrief.
    ''' </summary>
    Private Sub Depot_Lesen_VerwZweck_Setzen()
        If comiDepot.SelectedValue Is Nothing Then Exit Sub
        Dim cmd As New OleDb.OleDbCommand("SELECT byt_Verwendung FROM (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) WHERE Vertrag.ID = ?", M_Prog.oDB.Conn)
        cmd.Parameters.AddWithValue("ID", New Guid(comiDepot.SelectedValue.ToString))
        If M_Prog.oDB.Conn.State <> ConnectionState.Open Then M_Prog.oDB.Conn.Open()
        Dim o As Object = cmd.ExecuteScalar()
        M_Prog.oDB.Conn.Close()
        If IsNumeric(o) AndAlso o > 0 Then comiVerwendung.SelectedValue = CInt(o)
        comiVerwendung.Enabled = Not (IsNumeric(o) AndAlso o > 0)
        but_VwzDetails.Enabled = comiVerwendung.Enabled
    End Sub

    ''' <summary>
    ''' Loads the stored bond through oSpBr, copies each value into the Tag of its control, and only
    ''' after every Tag is set calls oForm.TagToSTE. Double.MinValue and Date.MinValue act as the
    ''' "not set" markers that the calculation methods below test for.
    ''' </summary>
    Private Sub Daten_Laden()
        oSpBr.Projektdaten_Laden(AenderArt, ID_Vertrag, System.Guid.Empty)

        ' A new entry takes the ID that oSpBr produced and presets the owner, then returns early.
        ' Its controls keep their initial contents and TagToSTE is not called.
        If AenderArt = M_Prog.eAenderArt.Neu Then
            ID_Vertrag = oSpBr.ID_Vertrag
            Service.Vertragseigner_Voreinstellung(comiVertragseigner)
            Exit Sub
        End If

        ' If any property read fails, the error is reported and the remaining Tags stay unset.
        ' TagToSTE is then never reached.
        Try
            With oSpBr.oVertrag
                byt_Vertragseigner = .Vertragseigner
                comiVertragseigner.Tag = .Vertragseigner
                txtdEnddatum.Tag = .Vertragsende
                chk_KontoAufgeloest.Tag = .geloescht
                ' The closed flag is shown only on a bond that is already closed, so a new or open
                ' bond never shows the box.
                chk_KontoAufgeloest.Visible = .geloescht
                IDDepotbank = .Depotbank
            End With
            With oSpBr.oVermVerb
                txt_Bezeichnung.Tag = .Bezeichnung
                txtwNominalbetrag.Tag = .Nominalbetrag
                txtdStartdatum.Tag = .Startdatum
                txtwStartwert.Tag = .Startwert
                comiSicherheit_SpBr.Tag = .Sicherheit
                LblpRendite.Tag = .Rendite
                comiVerwendung.Tag = .Verwendung
                ' Adds the target amount and target date only when they are set. For example, text
                ' "Auto" with target 10000 and no date gives "Auto | 10.000,00" under German
                ' regional settings. but_VwzDetails_Click builds the same text.
                lbl_VerwendungText.Tag = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") + IIf(.Verw_ZielDatum > Date.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
                GuidDepot = .idDepot
                comiDepot.Tag = GuidDepot
                ' Ohne Depot ist es ein effektives Stück (Eigenverwahrung).
                chk_effStuecke.Tag = (GuidDepot = Guid.Empty)
                txtpZinssatz1.Tag = .Zinssatz
            End With
            With oSpBr.oDetail
                txtwStueckzins.Tag = .Stueckzins
                txtwKaufspesen.Tag = .Kaufspesen
                txtpZinssatz2.Tag = .Einstandskurs
                Com_Portfolio.Tag = .Portfolio
            End With
            With oSpBr.oWP
                txt_ISIN.Tag = .ISIN
                txtdZinslaufAb.Tag = .ZinslaufAb
                txtdAb.Tag = .ErsterZinsTermin
                comiIntervallAllMon.Tag = .Zinsintervall
                chk_verlZiSchein.Tag = .JN1
            End With
            ' The partner name is cut to 30 characters and written to both Tag and Text. This
            ' label is not one of the edited fields.
            lbl_Vertragspartner.Tag = VB.Left(oSpBr.oVP.Firma1, 30) : lbl_Vertragspartner.Text = lbl_Vertragspartner.Tag

            oForm.TagToSTE()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Sparbrief > Daten_Laden")
        End Try
    End Sub
#End Region

#Region "Berechnungen"
    ''' <summary>
    ''' Zinsen, Kursgewinn und Steuern gesamt und bis heute (zeitanteilig wie Form_Finanzierungsschatz).
    ''' </summary>
    Private Sub Ertrag_Stand_Berechnen()
        ' Exits without touching any result label when nominal, purchase date or due date is
        ' unset, or the interval Tag is below 1. That happens, for example, on a new entry before
        ' input.
        Try
            oForm.STEtoTag()
            If txtwNominalbetrag.Tag = Double.MinValue OrElse txtdStartdatum.Tag = Date.MinValue OrElse txtdEnddatum.Tag = Date.MinValue OrElse CInt(comiIntervallAllMon.Tag) < 1 Then Exit Sub

            Dim Gesamtzins, ZinsBisHeute As Double
            ' Gesamtzins and ZinsBisHeute start at zero and are read back after this call as the
            ' interest totals.
            oSpBr.ZINS_Ertrag_Ermitteln(txtdStartdatum.Tag, txtdEnddatum.Tag, txtwNominalbetrag.Tag, txtpZinssatz1.Tag, CInt(comiIntervallAllMon.Tag), chk_verlZiSchein.Checked, txtdZinslaufAb.Tag, txtdAb.Tag, Gesamtzins, ZinsBisHeute)
            lblwGesamtZins.Tag = Gesamtzins : lblwGesamtZins.Text = FormatNumber(Gesamtzins)
            ' ohne Stückzins: der bezahlte Stückzins kommt mit dem ersten Zins zurück
            lblwZinsGesamtoStZi.Tag = Gesamtzins - IIf(txtwStueckzins.Tag = Double.MinValue, 0, txtwStueckzins.Tag) : lblwZinsGesamtoStZi.Text = FormatNumber(lblwZinsGesamtoStZi.Tag)
            lblwZinsBisHeute.Tag = ZinsBisHeute : lblwZinsBisHeute.Text = FormatNumber(ZinsBisHeute)

            ' Kursgewinn = Nominal - Kurswert beim Kauf
            lblwKursgewinn.Tag = Class_KfmRechnen.KfmRunden(txtwNominalbetrag.Tag - txtwKurswertKauf.Tag, 2)
            lblwKursgewinn.Text = FormatNumber(lblwKursgewinn.Tag)

            ' The owner comes from the selected depot item only while none is known yet. An
            ' effective certificate always takes the owner list's value. The result is written to
            ' oSpBr before the tax call.
            If byt_Vertragseigner = 0 AndAlso comiDepot.SelectedItem IsNot Nothing Then byt_Vertragseigner = CType(comiDepot.SelectedItem, cSSI).iZahl
            If chk_effStuecke.Checked Then byt_Vertragseigner = comiVertragseigner.Tag
            oSpBr.oVertrag.Vertragseigner = byt_Vertragseigner
            lblwSteuernMax.Tag = oSpBr.VslSteuernBerechnen(txtdStartdatum.Tag, txtwKurswertKauf.Tag, txtwNominalbetrag.Tag)
            lblwSteuernMax.Text = FormatNumber(lblwSteuernMax.Tag)
            ' Total yield is price gain plus interest without accrued interest minus maximum tax.
            ' Example: 75,00 + 1.380,00 − 300,00 = 1.155,00.
            LblwErtrag.Tag = lblwKursgewinn.Tag + lblwZinsGesamtoStZi.Tag - lblwSteuernMax.Tag
            LblwErtrag.Text = FormatNumber(LblwErtrag.Tag)

            ' zeitanteilig bis heute
            lblwKursgewinnAktuell.Tag = 0 : lblwSteuernMaxAktuell.Tag = 0
            ' At or after maturity the full values count. Before or on the purchase date both stay
            ' 0.
            If Today >= txtdEnddatum.Tag Then
                lblwKursgewinnAktuell.Tag = lblwKursgewinn.Tag
                lblwSteuernMaxAktuell.Tag = lblwSteuernMax.Tag
            ElseIf Today > txtdStartdatum.Tag Then
                Dim vLaufzeit As Integer = DateDiff(DateInterval.Day, CDate(txtdStartdatum.Tag), CDate(txtdEnddatum.Tag))
                Dim vBisHeute As Integer = DateDiff(DateInterval.Day, CDate(txtdStartdatum.Tag), Today)
                ' Straight-line share by days. Example: a 730-day term with 365 days elapsed turns
                ' a price gain of 75,00 into 37,50.
                lblwKursgewinnAktuell.Tag = Class_KfmRechnen.KfmRunden(lblwKursgewinn.Tag / vLaufzeit * vBisHeute, 2)
                lblwSteuernMaxAktuell.Tag = Class_KfmRechnen.KfmRunden(lblwSteuernMax.Tag / vLaufzeit * vBisHeute, 2)
            End If
            lblwKursgewinnAktuell.Text = FormatNumber(lblwKursgewinnAktuell.Tag)
            lblwSteuernMaxAktuell.Text = FormatNumber(lblwSteuernMaxAktuell.Tag)
            LblwErtragAktuell.Tag = lblwKursgewinnAktuell.Tag + ZinsBisHeute - lblwSteuernMaxAktuell.Tag
            LblwErtragAktuell.Text = FormatNumber(LblwErtragAktuell.Tag)

            ' The invested amount is the purchase value, and the end balance is the nominal, since
            ' repayment is at par.
            lblwInvestiert.Text = txtwStartwert.Text
            lblwEndstand.Text = txtwNominalbetrag.Text
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Sparbrief > Ertrag_Stand_Berechnen")
        End Try
    End Sub

    ''' <summary>
    ''' Ohne Eingabe ist der erste Zinstermin der erste Termin im Zinsintervall (vom Fälligkeitstag
    ''' zurückgerechnet) nach dem Zinslaufbeginn bzw. nach dem Erwerb.
    ''' </summary>
    Private Sub RechnenStartZinstermin()
        ' Nothing can be derived without a due date, because the schedule is counted back from it.
        If txtdEnddatum.Tag = Date.MinValue Then Exit Sub
        ' An unset interest-run start defaults to the purchase date.
        If txtdZinslaufAb.Tag = Date.MinValue Then txtdZinslaufAb.Tag = txtdStartdatum.Tag : txtdZinslaufAb.Text = VB.Format(txtdZinslaufAb.Tag, "d")
        ' A first interest date that is already filled, whether typed or loaded, is kept. Callers
        ' that want it recomputed must clear it first.
        If txtdAb.Tag <> Date.MinValue OrElse txtdZinslaufAb.Tag = Date.MinValue Then Exit Sub
        Dim Intervall As Integer = CInt(comiIntervallAllMon.Tag)
        ' An interval outside 1 to 12 months is treated as yearly.
        If Intervall < 1 Or Intervall > 12 Then Intervall = 12
        Dim d As Date = CDate(txtdEnddatum.Tag)
        ' Steps back from maturity while one more step stays strictly after the run start.
        ' Example: maturity in month 36, yearly, interest running from month 5: 36 → 24 → 12, and
        ' it stops because 0 is not after 5. A step landing exactly on the run start is not taken.
        Do While d.AddMonths(-Intervall) > CDate(txtdZinslaufAb.Tag)
            d = d.AddMonths(-Intervall)
        Loop
        ' Beim verlängerten Zinsschein liegt der erste Termin ein Intervall später.
        If chk_verlZiSchein.Checked AndAlso d < CDate(txtdEnddatum.Tag) Then d = d.AddMonths(Intervall)
        txtdAb.Tag = d
        txtdAb.Text = d.ToShortDateString
    End Sub

    ''' <summary>
    ''' Kurswert = Kurs % * Nominal / 100; Anschaffungswert = Kurswert + Stückzins + Kaufspesen.
    ''' </summary>
    Private Sub RechnenAlles()
        ' All four amount fields are read here, so every caller gets fresh Tags before the
        ' arithmetic.
        oForm.ValiBetrag(txtwNominalbetrag)
        oForm.ValiProzent(txtpZinssatz2)
        oForm.ValiBetrag(txtwStueckzins)
        oForm.ValiBetrag(txtwKaufspesen)
        ' Without a nominal there is nothing to compute, and all derived fields keep their old
        ' values.
        If txtwNominalbetrag.Tag = Double.MinValue Then Exit Sub
        ' A missing quote becomes 100 %, so the purchase value equals the nominal.
        If txtpZinssatz2.Tag = Double.MinValue Then txtpZinssatz2.Tag = 100 : txtpZinssatz2.Text = "100,00"
        Dim Stueckzins As Double = IIf(txtwStueckzins.Tag = Double.MinValue, 0, txtwStueckzins.Tag)
        Dim Spesen As Double = IIf(txtwKaufspesen.Tag = Double.MinValue, 0, txtwKaufspesen.Tag)
        txtwKurswertKauf.Tag = Class_KfmRechnen.KfmRunden(txtpZinssatz2.Tag * txtwNominalbetrag.Tag / 100, 2)
        txtwKurswertKauf.Text = VB.Format(txtwKurswertKauf.Tag, "n")
        ' Purchase value plus accrued interest plus fees. Example: 4.925,00 + 120,00 + 10,00 gives
        ' a start value of 5.055,00.
        txtwStartwert.Tag = Class_KfmRechnen.KfmRunden(txtwKurswertKauf.Tag + Stueckzins + Spesen, 2)
        txtwStartwert.Text = VB.Format(txtwStartwert.Tag, "n")
        ' Recomputed last, so the yield figures use the start and market values just written.
        Ertrag_Stand_Berechnen()
    End Sub

    Private Sub but_Stuckzinsrechnen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Stuckzinsrechnen.Click
        oForm.STEtoTag()
        ' Runs first so that an empty first interest date is derived before the check below
        ' requires it.
        RechnenStartZinstermin()
        If txtwNominalbetrag.Tag = Double.MinValue OrElse txtdStartdatum.Tag = Date.MinValue OrElse txtdZinslaufAb.Tag = Date.MinValue OrElse txtdAb.Tag = Date.MinValue Then
            MessageBox.Show("Für den Stückzins werden Nominalbetrag, Zinssatz, Erwerbsdatum, Zinslauf ab und der erste Zinstermin benötigt.", "Stückzins", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Zinstage As Integer
        ' Zinstage is filled alongside the result and shown in the label caption.
        txtwStueckzins.Tag = Class_KfmRechnen.RechnenStueckzins(chk_verlZiSchein.Checked, txtdZinslaufAb.Tag, txtdAb.Tag, txtdStartdatum.Tag, txtdEnddatum.Tag, CByte(comiIntervallAllMon.Tag), txtwNominalbetrag.Tag, txtpZinssatz1.Tag, Zinstage)
        txtwStueckzins.Text = VB.Format(txtwStueckzins.Tag, "n")
        label_Stueckzins.Text = "Stückzins (" & Zinstage & " Tage)"
        ' Pushes the new accrued interest into the start value and the yield figures.
        RechnenAlles()
    End Sub

    ''' <summary>
    ''' One handler covers all four inputs, so leaving any of them recomputes every derived value.
    ''' </summary>
    Private Sub txtwWerte_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwNominalbetrag.Validated, txtpZinssatz2.Validated, txtwKaufspesen.Validated, txtwStueckzins.Validated
        RechnenAlles()
    End Sub

    Private Sub chk_verlZiSchein_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_verlZiSchein.CheckedChanged
        ' Ignored while the lists are filled, so loading does not clear stored dates.
        If bListenLaden Then Exit Sub
        ' der erste Zinstermin wird neu bestimmt
        txtdAb.Tag = Date.MinValue : txtdAb.Text = ""
        ' The first date is cleared before STEtoTag and the recalculation, because
        ' RechnenStartZinstermin only fills an empty first date.
        oForm.STEtoTag()
        RechnenStartZinstermin()
        Ertrag_Stand_Berechnen()
    End Sub

    Private Sub txtdEnddatum_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdEnddatum.TextChanged
        ' Ignored during list loading and while the text is not yet a valid date.
        If bListenLaden OrElse Not IsDate(txtdEnddatum.Text) Then Exit Sub
        ' Fälligkeit = Rückzahlung zum Nominalbetrag
        lblwEndstand.Text = txtwNominalbetrag.Text
    End Sub
#End Region

#Region "Eingaben"
    Private Sub txt_ISIN_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_ISIN.Validating
        Dim oPruefziffer As New Class_Pruefziffern
        ' Empty input is allowed. Only a non-empty ISIN has its check digit tested.
        txt_ISIN.Text = Trim(txt_ISIN.Text)
        If txt_ISIN.Text <> "" Then
            If oPruefziffer.isISINok(txt_ISIN.Text) = False Then
                MessageBox.Show("ungültige ISIN" & vbNewLine & vbNewLine & "Geben Sie eine richtige ISIN ein oder löschen Sie das Feld.", "ISIN", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Cancelling keeps the focus in the field until the ISIN is valid or cleared.
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Bei der Neuanlage werden die Daten eines schon gespeicherten Sparbriefs (WPArt1 4) übernommen.
    ''' </summary>
    Private Sub txt_ISIN_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_ISIN.Validated
        ' Runs only after Validating has passed, only for new entries, and only when an ISIN was
        ' typed.
        If AenderArt <> M_Prog.eAenderArt.Neu OrElse txt_ISIN.Text = "" Then Exit Sub
        If Not oSpBr.WP_Daten_Laden_Bei_Neuanlage(txt_ISIN.Text) Then Exit Sub
        With oSpBr.oWP
            ' Stored data of a non-bond security are refused. The flag is reset and the ISIN
            ' cleared so nothing is taken over.
            If .WPArt1 <> eWPArt1.Sparbrief Then
                MessageBox.Show("Die erfasste ISIN/Nr: " & txt_ISIN.Text & " wurde bereits verwendet, aber nicht als Sparbrief." & vbNewLine &
                                "Die gespeicherten Daten zu diesem Wertpapier werden nicht übernommen.", "Datenübernahme", MessageBoxButtons.OK)
                oSpBr.WPbeiNeuVorhanden = False
                txt_ISIN.Text = ""
                Exit Sub
            End If
            txt_Bezeichnung.Text = .Bezeichnung
            ' The rate shows three or four decimals. Stored dates are copied only when they are
            ' set.
            txtpZinssatz1.Text = VB.Format(.Zinssatz1, "#0.000#")
            If .ZinslaufAb > Date.MinValue Then txtdZinslaufAb.Text = .ZinslaufAb.ToShortDateString
            If .ErsterZinsTermin > Date.MinValue Then txtdAb.Text = .ErsterZinsTermin.ToShortDateString
            If .Ertragsdatum > Date.MinValue Then txtdEnddatum.Text = .Ertragsdatum.ToShortDateString
            ' Set last. If this changes the box, its CheckedChanged handler clears and recomputes
            ' the first interest date filled in just above.
            chk_verlZiSchein.Checked = .JN1
        End With
    End Sub

    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiVerwendung.SelectedIndexChanged
        ' Skipped during list loading so the preselection does not reshape the controls.
        If bListenLaden Then Exit Sub
        Select Case comiVerwendung.SelectedValue
            ' Only code 3 shows the text and the details button, and narrows the list to fit them.
            Case 3 'Sparziel
                lbl_VerwendungText.Visible = True : but_VwzDetails.Visible = True : comiVerwendung.Width = 190
            Case Else
                lbl_VerwendungText.Visible = False : but_VwzDetails.Visible = False : comiVerwendung.Width = 240
        End Select
    End Sub

    Private Sub but_VwzDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_VwzDetails.Click
        Dim FormVwzDetails As New Form_VerwZweckDetails
        Dim WertZurZielK As Double = 0
        With oSpBr.oVermVerb
            ' The current values go in, and the edited ones are written back into oVermVerb, which
            ' is saved with the bond.
            FormVwzDetails.Aufruf(.Bezeichnung, .WertAktuell, oSpBr.oVP.Firma1, WertZurZielK, .VerwendungText, .Verw_ZielBetrag, .Verw_ZielDatum, .Memo)
            .VerwendungText = FormVwzDetails.Verwendung
            .Verw_ZielDatum = FormVwzDetails.ZielDatum
            .Verw_ZielBetrag = FormVwzDetails.ZielBetrag
            .Memo = FormVwzDetails.Memo
            lbl_VerwendungText.Text = .VerwendungText +
                IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") +
                IIf(.Verw_ZielDatum > Date.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
        End With
        ' Disposed only after its values have been read back.
        FormVwzDetails.Dispose()
    End Sub
#End Region

#Region "Speichern"
    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Ende()
    End Sub

    Private Sub but_Speichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_speichern.Click
        ' Same order as Ende: read, derive first date, validate, recompute, save. The difference
        ' is that the window stays open.
        oForm.STEtoTag()
        RechnenStartZinstermin()
        If Validierung(False) = False Then Exit Sub
        RechnenAlles()
        DatenSpeichernInDB()
        Text = " Sparbrief, Sparkassenbrief | ändern"
        ' Nach dem ersten Speichern wird geändert, nicht neu angelegt.
        AenderArt = M_Prog.eAenderArt.Aendern
        ' The tooltip is created once and owned by components. It shows above the button for 1,3
        ' seconds.
        If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
        ttHinweis.ToolTipTitle = "gespeichert" : ttHinweis.ToolTipIcon = ToolTipIcon.Info
        ttHinweis.Show("Daten wurden gespeichert", but_speichern, -20, -50, 1300)
    End Sub

    Private Sub but_KontoAufloesen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_KontoAufloesen.Click
        Dim FormAufloe As New Form_Vertragsaufloesung(2) 'Wertpapier ausbuchen
        ' Set before the dialog, so a cancelled close-out leaves the form in edit mode. This also
        ' applies when Shown starts it in close mode.
        AenderArt = M_Prog.eAenderArt.Aendern
        FormAufloe.ShowDialog()
        ' Read before Dispose, because the picker belongs to the disposed form.
        Dim dtmAuflos As Date = FormAufloe.dtp_aufloesungsdatum.Value
        If FormAufloe.Result = M_Prog.eAenderArt.Abbruch Then
            FormAufloe.Dispose()
            Exit Sub
        End If
        FormAufloe.Dispose()
        oForm.ValiDatum(txtdEnddatum)
        ' Only a close-out on or after the due date is accepted. Without a due date any date
        ' passes.
        If txtdEnddatum.Tag <> Date.MinValue AndAlso dtmAuflos < txtdEnddatum.Tag Then
            MessageBox.Show("Das Auflösungsdatum liegt vor dem Fälligkeitsdatum." & vbNewLine &
                            "Erfassen Sie die Ausbuchung erst nach Fälligkeit des Wertpapiers.", "Wertpapier ausbuchen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Marked as closed before Ende, so the flag is saved with the remaining data.
        chk_KontoAufgeloest.Checked = True
        Ende()
    End Sub

    Private Sub but_loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        ' The default button is No, so pressing Enter does not delete.
        Dim mb As DialogResult = MessageBox.Show("Diesen Sparbrief mit allen Daten unwiderrufbar löschen?" & vbNewLine & vbNewLine &
            "Mit dieser Aktion werden alle Daten, auch die Zinserträge, gelöscht." & vbNewLine &
            "Sollen die Erträge für Auswertungen erhalten bleiben," & vbNewLine &
            "wählen Sie bitte 'Ausbuchen' anstatt 'Löschen'", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        ' Declining falls back to edit mode. This also applies when Shown opened the form in
        ' delete mode.
        If mb = DialogResult.No Then AenderArt = M_Prog.eAenderArt.Aendern : Exit Sub
        AenderArt = M_Prog.eAenderArt.Loeschen
        ' Ende skips validation for Loeschen, so deletion works even on incomplete data.
        Ende()
    End Sub

    ''' <summary>
    ''' Saves and hides. Hiding ends ShowDialog in the caller, which can then read Result.
    ''' </summary>
    Private Sub Ende()
        If AenderArt <> M_Prog.eAenderArt.Loeschen Then
            oForm.STEtoTag()
            RechnenStartZinstermin()
            ' A failed check leaves the form open with nothing saved.
            If Validierung(False) = False Then Exit Sub
            RechnenAlles()
        End If
        ' Delete mode skips copying the form into the object, because only the removal is passed
        ' on.
        DatenSpeichernInDB()
        Result = AenderArt
        Me.Hide()
    End Sub

    Private Sub DatenSpeichernInDB()
        If AenderArt <> M_Prog.eAenderArt.Loeschen Then DatenFromFormToObj()
        oSpBr.Projektdaten_Speichern(AenderArt)
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and the first failure ends the function with False. Each
    ''' Pruefe_* call signals failure with a non-empty string.
    ''' </summary>
    Private Function Validierung(ByVal FuerZahlungsplan As Boolean) As Boolean
        Validierung = False
        Dim Val1 As New Validierung1
        Val1.TabCon = TabControl1
        Val1.TabPageNr = 0
        If Val1.Pruefe_Text(txt_Bezeichnung, True, 1, 50) <> "" Then Exit Function
        If Val1.Pruefe_Text(txt_ISIN, False, 0, 12) <> "" Then Exit Function
        ' Allowed ranges: rate 0,01 to 99, nominal 1 to 100 million, purchase quote 1 to 200.
        If Val1.Pruefe_DoubleZahl(txtpZinssatz1, True, 2, 0.01, 99) <> "" Then Exit Function
        If Val1.Pruefe_Betrag(txtwNominalbetrag, True, 2, 1, 100000000) <> "" Then Exit Function
        If Val1.Pruefe_DoubleZahl(txtpZinssatz2, True, 2, 1, 200) <> "" Then Exit Function
        ' Both date bounds are MinValue, so these four dates are only required, not limited.
        If Val1.Pruefe_Datum(txtdStartdatum, True, Date.MinValue, Date.MinValue) <> "" Then Exit Function
        If Val1.Pruefe_Datum(txtdEnddatum, True, Date.MinValue, Date.MinValue) <> "" Then Exit Function
        If Val1.Pruefe_Datum(txtdZinslaufAb, True, Date.MinValue, Date.MinValue) <> "" Then Exit Function
        If Val1.Pruefe_Datum(txtdAb, True, Date.MinValue, Date.MinValue) <> "" Then Exit Function
        If Val1.Pruefe_comi(comiIntervallAllMon, True) <> "" Then Exit Function
        ' Equal dates fail too. A bond must run at least one day.
        If txtdEnddatum.Tag <= txtdStartdatum.Tag Then
            TabControl1.SelectedIndex = 0
            Class_Fehler.Validierungsfehler(txtdEnddatum, 2, "Fällig am", "Das Fälligkeitsdatum muss nach dem Erwerbsdatum liegen.")
            Exit Function
        End If
        ' Ein Sparbrief bei einer Bank liegt in einem Depot, sonst ist es ein effektives Stück.
        If Not chk_effStuecke.Checked AndAlso (comiDepot.Tag Is Nothing OrElse comiDepot.Tag.ToString = Guid.Empty.ToString OrElse comiDepot.Tag.ToString = "") Then
            TabControl1.SelectedIndex = 0
            Class_Fehler.Validierungsfehler(comiDepot, 1, "Depot", "Bitte wählen Sie ein Depot oder kennzeichnen Sie den Sparbrief als effektives Stück.")
            Exit Function
        End If
        If Val1.Pruefe_comi(comiVerwendung, False) <> "" Then Exit Function
        ' Use code 3 needs a description entered through the details button.
        If comiVerwendung.SelectedValue = 3 AndAlso oSpBr.oVermVerb.VerwendungText = "" Then
            TabControl1.SelectedIndex = 0
            Class_Fehler.Validierungsfehler(but_VwzDetails, 1, "Verwendungszweck", "Bitte erfassen Sie einen Verwendungszweck")
            Exit Function
        End If
        ' The start value is checked only when saving, not for the payment-plan calculation.
        If Not FuerZahlungsplan AndAlso Val1.Pruefe_Betrag(txtwStartwert, False, 2, 0, 0) <> "" Then Exit Function
        Val1 = Nothing
        Validierung = True
    End Function
#End Region

End Class
