' Handles saving, closing, deleting and cancelling on the insurance form, and recalculates the
' earliest cancellation date. Every save path first calls oForm.STEtoTag, and from then on the
' code reads the controls' Tag values rather than their Text. Validierung checks those values tab
' by tab and stops at the first failure. DatenFromFormToObj copies them into the contract, detail,
' insurance and four appointment objects held by oVers, and oVers.Projektdaten_Speichern then
' writes them using the current AenderArt. Speichern keeps the form open and switches to change
' mode, while OK and delete both run through Ende, which saves, sets Result, releases oVers and
' closes the form.
Option Explicit On 
Imports DevExpress.XtraTab

Partial Public Class Form_Versicherung
    Inherits System.Windows.Forms.Form

    Private ttHinweis As ToolTip

    ''' <summary>
    ''' Checks only the two text columns and accepts every other column unchanged. An empty value
    ''' clears the row's error text and is accepted. Anything longer than 20 characters cancels the
    ''' edit, so focus stays in the cell until the text is shortened: 20 characters pass, 21 are
    ''' rejected with a message.
    ''' </summary>
    Private Sub grid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV_R.CellValidating

        Dim sZ As String
        Dim z As DataGridViewRow

        z = DGV_R.Rows(e.RowIndex)

        ' The uncommitted new-row placeholder is skipped, so the user can leave it without
        ' triggering the length check.
        If z.IsNewRow = True Then Exit Sub

        If e.ColumnIndex = DGV_R.Columns("txt_EText1").Index Or e.ColumnIndex = DGV_R.Columns("txt_EText2").Index Then
            sZ = ""
            If e.FormattedValue = "" Then
                DGV_R.Rows(e.RowIndex).ErrorText = ""
                Exit Sub
            End If

            sZ = e.FormattedValue.ToString

            If sZ.Length > 20 Then
                e.Cancel = True
                MessageBox.Show("Maximal 20 Stellen erlaubt." & vbNewLine & "Bitte kürzen Sie die Eingabe.", "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
        

    End Sub

    Private Sub com_KueMoeglZum_SelectedIndexChanged(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles comsKueMoeglZum.SelectedIndexChanged

        ' While the Start flag is True a selection change is ignored and txtdKuendFruehestens is
        ' left untouched.
        If Start = True Then
            Exit Sub
        End If

        KuendMoeglBis()

    End Sub


    ''' <summary>
    ''' Leaving the notice-period field, changing the combo and clicking the button all recalculate
    ''' through the same KuendMoeglBis.
    ''' </summary>
    Private Sub txtiKuendigungsfristMon_Leave(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles txtbKuendigungsfristMon.Leave
        KuendMoeglBis()
    End Sub


    Private Sub but_KuendMoeglBis_Click(ByVal sender As Object, _
					 ByVal e As System.EventArgs) Handles but_KuendMoeglBis.Click

        KuendMoeglBis()

    End Sub


    ''' <summary>
    ''' Builds a temporary Class_Vertrag from the contract end, the auto-renewal flag, the trimmed
    ''' combo text, the notice months and three date Tags. It reads NaechsteKuendigungMoeglichBis
    ''' and writes that date into the text field only; the field's Tag is not set here.
    ''' </summary>
    Private Sub KuendMoeglBis()

        Dim oZ As Class_Vertrag
        Dim dZ As Date

        oZ = New Class_Vertrag

        ' Must run before the call below, because all arguments are taken from Tag values.
        oForm.STEtoTag()

        oZ.Kuendigungsdaten_setzen(CDate(txtdVertragsende.Tag), chk_autoVerlg.Checked, comsKueMoeglZum.Text.Trim, _
                   CInt(txtbKuendigungsfristMon.Tag), CDate(txtdKuendFruehestens.Tag), CDate(txtdgekuendigtAm.Tag), _
                   CDate(txtdgekuendigtZum.Tag))


        dZ = oZ.NaechsteKuendigungMoeglichBis

        ' Nothing for a Date is Date.MinValue, so any real result is shown as a short date and a
        ' MinValue result empties the field.
        If dZ > Nothing Then
            txtdKuendFruehestens.Text = dZ.ToShortDateString
        Else
            txtdKuendFruehestens.Text = ""
        End If

        oZ = Nothing

    End Sub

    ''' <summary>
    ''' The comparison is strict: a contract end before today turns dark red, while an end date of
    ''' today, or text that is not a date, keeps the normal window text colour.
    ''' </summary>
    Private Sub txtdVertragsende_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdVertragsende.TextChanged

        If IsDate(txtdVertragsende.Text) AndAlso CDate(txtdVertragsende.Text) < Today Then
            txtdVertragsende.ForeColor = Color.DarkRed
        Else
            txtdVertragsende.ForeColor = SystemColors.WindowText
        End If

    End Sub


    ''' <summary>
    ''' No is the default button. On Yes the mode becomes Loeschen and the OK handler runs, so
    ''' deletion goes through Ende. There validation and the missing-contribution prompt are
    ''' skipped, and DatenSpeichernInDB persists with mode Loeschen before the form closes.
    ''' </summary>
    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click

        Dim enumDialog As DialogResult
        Dim sText As String

        sText = "Wirklich alle Daten dieses Vertrages mit Einnahme / Ausgabe unwiderrufbar löschen?"

        enumDialog = MessageBox.Show(sText, "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

        If enumDialog = DialogResult.Yes Then
            AenderArt = M_Prog.eAenderArt.Loeschen
            but_OK_Click(sender, e)
        End If

    End Sub
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Closes without writing anything; Result tells the caller the dialog was cancelled.
        Result = M_Prog.eAenderArt.Abbruch
        Me.Close()
    End Sub
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Ende()
    End Sub

    ''' <summary>
    ''' Saves without closing. After a successful write the form switches to change mode, so later
    ''' saves and OK run with Aendern. The title and delete button are updated to match.
    ''' </summary>
    Private Sub but_Speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Speichern.Click

        oForm.STEtoTag()

        ' Nothing is written if any field fails; Validierung has already shown the error and
        ' selected the tab.
        If Validierung() = False Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Call DatenSpeichernInDB()
        Me.Cursor = Cursors.Default

        Call Risiken_Speichern()
        AenderArt = M_Prog.eAenderArt.Aendern

        Me.Text = "Versicherung | ändern"
        but_loeschen.Visible = True

        ' Every contribution entry's change mark is reset to Leer once the data has been written.
        For Each z As cEinAus In oVers.ListEinAus
            z.Aenderart_EA = M_Prog.eAenderArt.Leer
        Next

        ' The tooltip is created once and reused; it appears 10 px left of and 60 px above the
        ' button for 2000 ms.
        If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
        ttHinweis.ToolTipTitle = "gespeichert"
        ttHinweis.ToolTipIcon = ToolTipIcon.Info
        ttHinweis.Show("Versicherung", but_Speichern, -10, -60, 2000)

    End Sub


    ''' <summary>
    ''' Runs the close path: tags and validation, unless deleting; an optional prompt for a missing
    ''' contribution; the write; the risks; Result; releasing oVers; then Close.
    ''' </summary>
    Private Sub Ende()

        If AenderArt <> M_Prog.eAenderArt.Loeschen Then
            oForm.STEtoTag()
            If Validierung() = False Then
                Exit Sub
            End If
        End If

        ' Only when there are no contribution entries and this is not a delete. Yes switches to
        ' the third tab (index 2) and starts a new entry without saving, leaving the form open. No
        ' continues with the save.
        If oVers.ListEinAus.Count = 0 And AenderArt <> M_Prog.eAenderArt.Loeschen Then

            If MessageBox.Show("Es wurde noch kein Beitrag erfasst." & vbNewLine & _
                               "Jetzt noch erfassen?", "Hinweis", MessageBoxButtons.YesNo, MessageBoxIcon.Information) _
                = Windows.Forms.DialogResult.Yes Then
                TabControl1.SelectedIndex = 2
                but_Neu_Click(Nothing, Nothing)
                Exit Sub
            Else
            End If

        End If

        Me.Cursor = Cursors.WaitCursor
        Call DatenSpeichernInDB()
        Me.Cursor = Cursors.Default
        Call Risiken_Speichern()
        ' Result carries the mode used for this write, for example Loeschen after a delete.
        Result = AenderArt

        ' From here oVers is Nothing, so any later access to its members in this form would throw
        ' a NullReferenceException.
        oVers.oVertrag = Nothing
        oVers.oVP = Nothing
        oVers.oEinAus = Nothing
        oVers = Nothing

        Me.Close()

    End Sub

    ''' <summary>
    ''' The form values must be copied into the objects before Projektdaten_Speichern writes them
    ''' with the current mode.
    ''' </summary>
    Private Sub DatenSpeichernInDB()
        Call DatenFromFormToObj()
        oVers.Projektdaten_Speichern(AenderArt)
    End Sub

    ''' <summary>
    ''' Returns False at the first failing check; an Exit Function leaves the Boolean function
    ''' result at its default, False. Every Pruefe_* call signals failure by returning a non-empty
    ''' string. TabPageNr tells the validator which tab page the following controls belong to.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim retVal As Boolean = False

        Dim oVal1 As New Validierung1
        oVal1.TabCon = TabControl1
        oVal1.TabPageNr = 0

        If oVal1.Pruefe_Text(lbl_Vertragspartner, True, 1, 50) <> "" Then Exit Function
        If oVal1.Pruefe_Text(txtsVBezeichnung, True, 1, 50) <> "" Then Exit Function
        If oVal1.Pruefe_Text(txt_Vertragsnummer, False, 1, 50) <> "" Then Exit Function
        If oVal1.Pruefe_Datum(txtdVertragsbeginn, False, #1/1/1899#, #12/31/2200#) <> "" Then Exit Function

        If oVal1.Pruefe_Datum(txtdVertragsende, False, #1/2/1900#, #12/31/2200#) <> "" Then
            Exit Function
        End If

        ' Tags above Date.MinValue mean both dates are filled. A begin date later than the end
        ' date selects tab 0 and reports the error on the end-date field.
        If txtdVertragsbeginn.Tag > Date.MinValue And txtdVertragsende.Tag > Date.MinValue Then
            If txtdVertragsbeginn.Tag > txtdVertragsende.Tag Then
                TabControl1.SelectedIndex = 0
                Class_Fehler.Validierungsfehler(txtdVertragsende, 1, "Vertragsende", "Vertragsende liegt vor dem Vertragsbeginn")
                Exit Function
            End If
        End If

        ' With auto-renewal checked, an empty contract end (a Tag equal to MinValue) is rejected.
        If chk_autoVerlg.Checked = True AndAlso CDate(txtdVertragsende.Tag) = Nothing Then
            TabControl1.SelectedIndex = 0
            Class_Fehler.Validierungsfehler(txtdVertragsende, 1, "Vertragsende", "Bei autom. Vertragsverlängerung muss Vertragsende erfasst werden.")
            Exit Function
        End If

        ' Beneficiary rules apply only while the group is visible.
        If GroupBox_Beguenstigte.Visible = True Then

            ' For a family beneficiary, choosing the same entry as the policyholder is allowed
            ' only when the policyholder Tag is 3. A beneficiary Tag of 3 is allowed only when the
            ' policyholder Tag is also 3.
            If Rad_Fam.Checked = True Then
                If comiVertragseigner.Text = comiBeguenstigter.Text AndAlso _
                                                        comiVertragseigner.Tag <> 3 Then
                    Class_Fehler.Validierungsfehler(comiBeguenstigter, 1, "Begünstigter", _
                    "Begünstigter darf nicht der Versicherungsnehmer sein!")
                    Exit Function
                End If
                If comiBeguenstigter.Tag = 3 AndAlso comiVertragseigner.Tag <> 3 Then
                    Class_Fehler.Validierungsfehler(comiBeguenstigter, 1, "Begünstigter", _
                    "2 Begünstigte nur möglich bei 2 Versicherungsnehmer (gegenseitige Begünstigung)")
                    Exit Function
                End If

            Else
                ' Otherwise the free-text beneficiary must be filled.
                If oVal1.Pruefe_Text(Txt_Beguenstigter, True, 0, 0) <> "" Then Exit Function
            End If

        End If

        If oVal1.Pruefe_Datum(txtdKuendFruehestens, False, #1/2/1900#, #12/31/2200#) <> "" Then Exit Function

        If oVal1.Pruefe_GanzZahl(txtbKuendigungsfristMon, False, 1, 0, 250) _
                                    <> "" Then Exit Function
        If oVal1.Pruefe_Datum(txtdgekuendigtZum, False, #1/2/1900#, #12/31/2200#) <> "" Then Exit Function

        If oVal1.Pruefe_Text(comsKueMoeglZum, False, 1, 50) <> "" Then Exit Function

        If oVal1.Pruefe_Datum(txtdgekuendigtAm, False, #1/2/1900#, #12/30/2200#) <> "" Then Exit Function
        If oVal1.Pruefe_Text(TxtsMemo, False, 0, 255) <> "" Then Exit Function

        oVal1.TabPageNr = 1

        If oVal1.Pruefe_Betrag(txtwVersSumme1, False, 1, 0, 0) <> "" Then Exit Function
        If oVal1.Pruefe_Betrag(txtwVersSumme2, False, 1, 0, 0) <> "" Then Exit Function
        If oVal1.Pruefe_Betrag(txtwVersSumme3, False, 1, 0, 0) <> "" Then Exit Function
        If oVal1.Pruefe_DoubleZahl(txtpdynamik, False, 1, 0, 0) <> "" Then Exit Function
        ' The benefit amount is mandatory only while visible and when VNr is not 699990000. If a
        ' numeric amount is present under those same conditions, the interval must also be chosen.
        If oVal1.Pruefe_Betrag(txtwLeistung, _
           (txtwLeistung.Visible = True AndAlso VNr <> 699990000), 1, 0, 0) <> "" Then Exit Function
        If txtwLeistung.Visible = True AndAlso IsNumeric(txtwLeistung.Tag) = True AndAlso _
            VNr <> 699990000 AndAlso comsIntervall.Tag.ToString = "" Then
            TabControl1.SelectedIndex = 1
            Class_Fehler.Validierungsfehler(comsIntervall, 1, "Intervall", "Eintrag erforderlich")
            Exit Function
        End If
        ' Nothing as the lower bound is Date.MinValue, so any parseable date up to Date.MaxValue
        ' passes.
        If oVal1.Pruefe_Datum(TxtdLeistungBis, False, Nothing, Date.MaxValue) <> "" Then Exit Function
        If oVal1.Pruefe_Text(txt_Selbstbeteiligung, False, 0, 20) <> "" Then Exit Function
        If oVal1.Pruefe_Text(txt_Tarif, False, 0, 50) <> "" Then Exit Function
        ' The progression value is required only while its field is visible.
        If oVal1.Pruefe_GanzZahl(txtlprogression, txtlprogression.Visible, 2, 100, 10000) <> "" Then Exit Function
        If oVal1.Pruefe_Betrag(txtwBeitrag, False, 1, 0, 0) <> "" Then Exit Function
        If oVal1.Pruefe_Text(txt_VMerkmale, False, 0, 255) <> "" Then Exit Function

        If oVal1.Pruefe_Betrag(txtwRI_RenteErwMindg, False, 1, 0, 0) <> "" Then Exit Function
        If oVal1.Pruefe_Betrag(txtwRI_RenteOhneWE, False, 1, 0, 0) <> "" Then Exit Function
        If oVal1.Pruefe_Betrag(txtwRI_RenteMitWE, False, 1, 0, 0) <> "" Then Exit Function
        If oVal1.Pruefe_Datum(txtdRegelaltersgrenze, False, Nothing, Date.MaxValue) <> "" Then Exit Function

        oVal1 = Nothing

        retVal = True

        Return retVal

    End Function


    ''' <summary>
    ''' Copies Tag values into the objects held by oVers in a fixed order: contract, detail,
    ''' insurance, then appointments. The appointment blocks read their dates from oVers.oVertrag,
    ''' so the contract block must come first. Any exception is passed to Class_Fehler.Fehler and
    ''' the method returns normally, so DatenSpeichernInDB still calls Projektdaten_Speichern
    ''' afterwards. Reactivation notices are collected in sM.
    ''' </summary>
    Private Sub DatenFromFormToObj()

        Dim sM As String
        Dim c As cVertrag
        Dim d As cDetailVersicherung
        Dim va As cVersicherung
        Dim ea As cEinAus
        Dim t1 As cTermine
        Dim t2 As cTermine
        Dim t3 As cTermine
        Dim t4 As cTermine

        sM = ""

        Try
            '----------------------  cVertrag ----------------------------------
            c = oVers.oVertrag
            c.Vertragseigner = CByte(comiVertragseigner.Tag)
            c.VArt = VNr
            c.Vertragsbezeichnung = CStr(txtsVBezeichnung.Tag)
            c.Vertragsnummer = CStr(txt_Vertragsnummer.Tag)
            c.Vertragsbeginn = CDate(txtdVertragsbeginn.Tag)
            c.Vertragsende = CDate(txtdVertragsende.Tag)
            c.autoVerlaengerung = CBool(chk_autoVerlg.Tag)
            c.KuendFruehestens = CDate(txtdKuendFruehestens.Tag)
            c.KuendigungsfristMon = CByte(txtbKuendigungsfristMon.Tag)
            c.gekuendigtAm = CDate(txtdgekuendigtAm.Tag)
            c.gekuendigtZum = CDate(txtdgekuendigtZum.Tag)
            c.KueMoeglZum = CStr(comsKueMoeglZum.Tag)
            c.Dialog = 23
            c.DialogSeite = 1

            c.VKategorie = 6
            c.Vertragsart1 = lbl_VertragsArt.Tag.ToString.Trim
            c.Memo = CStr(TxtsMemo.Tag)
            c = Nothing

            '----------------------  cDetailVersicherung ----------------------------------
            d = oVers.oDetail
            With d
                ' Family beneficiary: store the combo's byte Tag with empty text. Free-text
                ' beneficiary: store 0 plus the text. Hidden group: both cleared.
                If GroupBox_Beguenstigte.Visible Then
                    If Rad_Fam.Checked Then
                        .bBeguenstigter = CByte(comiBeguenstigter.Tag)
                        .Beguenstigter = ""
                    Else
                        .bBeguenstigter = 0
                        .Beguenstigter = CStr(Txt_Beguenstigter.Tag)
                    End If
                Else
                    .bBeguenstigter = 0
                    .Beguenstigter = ""
                End If

                ' Visible and enabled: use the insured-person combo. Visible but disabled: use the
                ' policyholder. Hidden: 0.
                If ComiVersPerson.Visible Then
                    If ComiVersPerson.Enabled Then
                        .bVersichertePersonen = CByte(ComiVersPerson.Tag)
                    Else
                        .bVersichertePersonen = CByte(comiVertragseigner.Tag)
                    End If
                Else
                    .bVersichertePersonen = 0
                End If

                ' The pension fields are written only for VNr from 603010000 to 603010999; for
                ' other types the existing values are left as they are.
                If VNr >= 603010000 And VNr <= 603010999 Then
                    .RenteMitWE = CDbl(txtwRI_RenteMitWE.Tag)
                    .RenteOhneWE = CDbl(txtwRI_RenteOhneWE.Tag)
                    .RenteErwMindg = CDbl(txtwRI_RenteErwMindg.Tag)
                    .RegelAltersGrenze = CDate(txtdRegelaltersgrenze.Tag)
                End If

            End With

            '----------------------  cVersicherung ----------------------------------
            va = oVers.oVersicherung
            With va
                .idVertrag = ID_Vertrag
                .Versicherungsart = VNr
                .Deckung = CStr(txtsVBezeichnung.Tag)
                .VersSumme1 = CDbl(txtwVersSumme1.Tag)
                .VersSumme2 = CDbl(txtwVersSumme2.Tag)
                .VersSumme3 = CDbl(txtwVersSumme3.Tag)
                .Pauschal = CBool(chk_Pauschal.Tag)
                .Dynamik = CDbl(txtpdynamik.Tag)
                .Leistung = CDbl(txtwLeistung.Tag)
                .Leistungsintervall = CStr(comsIntervall.Tag)
                .LeistungBis = CDate(TxtdLeistungBis.Tag)
                .BeitragsfreiBeiLeistung = CBool(Chk_BeitragsfreiBeiLeistung.Tag)
                .Selbstbeteiligung = CStr(txt_Selbstbeteiligung.Tag)
                .Tarif = CStr(txt_Tarif.Tag)
                .Progression = CLng(txtlprogression.Tag)
                .Beitrag = CDbl(txtwBeitrag.Tag)
                .Bemerkung = CStr(txt_VMerkmale.Tag)
                .lfdNr = 1

            End With

            '----------------------  cEinAus ----------------------------------
            ea = oVers.oEinAus
            ' oEinAus is fetched and released again without being changed here.
            ea = Nothing

            '----------------------  cTermine1 ----------------------------------
            t1 = oVers.oTermine1

            ' When VNr's decimal text does not begin with 60301, appointment 1 holds the earliest
            ' cancellation date. For example, with VNr 603010500 the else branch instead stores
            ' the standard retirement date.
            If Not VNr.ToString.StartsWith("60301") Then
                t1.Datum = oVers.oVertrag.KuendFruehestens
                t1.Betrag = 0
                If t1.Datum = Nothing Then
                    t1.sText = ""
                Else
                    t1.sText = "Kündigungsmöglichkeit für  " & oVers.oVertrag.Vertragsbezeichnung & _
                            " - Nr. " & oVers.oVertrag.Vertragsnummer & " bei " & oVers.oVP.Firma1
                    ' Cut to 255 characters, as in the other appointment texts.
                    t1.sText = Strings.Left(t1.sText, 255)
                End If
                t1.manuell = False
                t1.idKunde = M_Prog.IDKunde
                t1.lfdNr = 1

                ' Reopens a completed appointment in change mode when its date is set and differs
                ' from datVkuefrueh. The same rule is applied to appointments 2–4 against
                ' datVkueZum, datVEnde and datVVerl.
                If t1.Datum <> datVkuefrueh And t1.Datum > Nothing And AenderArt = M_Prog.eAenderArt.Aendern _
                        And t1.erledigt = True Then
                    t1.erledigt = False
                    sM &= vbNewLine & "Termin 'Kündigung frühestens' wurde wieder aktiviert"
                End If

            Else
                ' The retirement-date branch sets no reactivation; erledigt keeps whatever value
                ' it had.
                t1.Datum = CDate(txtdRegelaltersgrenze.Tag)
                t1.Betrag = 0
                t1.sText = "Regulärer Rentenbeginn (gesetzliche Rentenversicherung)"
                t1.manuell = False
                t1.intern = False
                t1.Anlass = "Termin autom."
                t1.idKunde = M_Prog.IDKunde
                t1.PersNr = oVers.oVertrag.Vertragseigner
                t1.lfdNr = 1
            End If

            t1 = Nothing

            '----------------------  cTermine2 gekuendigtZum ----------------------------------
            t2 = oVers.oTermine2
            t2.Datum = oVers.oVertrag.gekuendigtZum
            If t2.Datum = Nothing Then
                t2.sText = ""
            Else
                t2.sText = "Vertrag gekündigt:  " & oVers.oVertrag.Vertragsbezeichnung & _
                " - Nr. " & oVers.oVertrag.Vertragsnummer & " bei " & oVers.oVP.Firma1
                t2.sText = Strings.Left(t2.sText, 255)
            End If
            t2.Betrag = 0
            t2.manuell = False
            t2.intern = False
            t2.Anlass = "Termin autom."
            t2.idKunde = M_Prog.IDKunde
            t2.PersNr = oVers.oVertrag.Vertragseigner
            ' lfdNr 1 to 4 tells the four automatic appointments of a contract apart.
            t2.lfdNr = 2

            If t2.Datum <> datVkueZum And t2.Datum > Nothing And AenderArt = M_Prog.eAenderArt.Aendern _
                And t2.erledigt = True Then
                t2.erledigt = False
                sM &= vbNewLine & "Termin 'Vertrag gekündigt zum' wurde wieder aktiviert"
            End If

            t2 = Nothing

            '----------------------  cTermine3  ----------------------------------
            t3 = oVers.oTermine3
            t3.Datum = oVers.oVertrag.Vertragsende
            If t3.Datum = Nothing Then
                t3.sText = ""
            Else
                ' The wording depends on the auto-renewal checkbox: text with or without the
                ' "(autom. Verlängerung)" marker.
                If Not chk_autoVerlg.Checked Then
                    t3.sText = "Vertragsende:  " & oVers.oVertrag.Vertragsbezeichnung & _
                    " - Nr. " & oVers.oVertrag.Vertragsnummer & " - mit " & oVers.oVP.Firma1
                    t3.sText = Strings.Left(t3.sText, 255)
                Else
                    t3.sText = "Vertragsende (autom. Verlängerung):  " & oVers.oVertrag.Vertragsbezeichnung & _
                    " - Nr. " & oVers.oVertrag.Vertragsnummer & " - mit " & oVers.oVP.Firma1
                    t3.sText = Strings.Left(t3.sText, 255)
                End If

            End If
            t3.Betrag = 0
            t3.manuell = False
            t3.intern = False
            t3.Anlass = "Termin autom."
            t3.idKunde = M_Prog.IDKunde
            t3.PersNr = oVers.oVertrag.Vertragseigner
            t3.lfdNr = 3

            If t3.Datum <> datVEnde And t3.Datum > Nothing And AenderArt = M_Prog.eAenderArt.Aendern _
                        And t3.erledigt = True Then
                t3.erledigt = False
                sM &= vbNewLine & "Termin 'Vertragsende' wurde wieder aktiviert"
            End If

            t3 = Nothing

            '----------------------  cTermine4 Verlängerungsdatum ----------------------------------

            t4 = oVers.oTermine4
            ' The date is read from oVers.oVertrag.Verlaengerungsdatum, which this method itself
            ' never assigns.
            t4.Datum = oVers.oVertrag.Verlaengerungsdatum

            If t4.Datum = Nothing Then
                t4.sText = ""
            Else
                t4.sText = "Vertragsverlängerungsdatum:  " & oVers.oVertrag.Vertragsbezeichnung & _
                    " - Nr. " & oVers.oVertrag.Vertragsnummer & " - mit " & oVers.oVP.Firma1
                t4.sText = Strings.Left(t4.sText, 255)
            End If
            t4.Betrag = 0
            t4.manuell = False
            t4.idKunde = M_Prog.IDKunde
            t4.PersNr = oVers.oVertrag.Vertragseigner
            t4.intern = False
            t4.Anlass = "Termin autom."
            t4.lfdNr = 4

            If t4.Datum <> datVVerl And t4.Datum > Nothing And AenderArt = M_Prog.eAenderArt.Aendern _
                        And t4.erledigt = True Then
                t4.erledigt = False
                sM &= vbNewLine & "Termin 'Vertrags-Verlängerungsdatum' wurde wieder aktiviert"
            End If

            t4 = Nothing

            ' For VNr beginning with 60301, the dates of appointments 2–4 are cleared after their
            ' texts and reactivation checks. Only appointment 1 then keeps a date.
            If VNr.ToString.StartsWith("60301") Then
                oVers.oTermine2.Datum = Nothing
                oVers.oTermine3.Datum = Nothing
                oVers.oTermine4.Datum = Nothing
            End If

            ' Each notice starts with a line break, so all reactivations appear in one message,
            ' one per line.
            If sM <> "" Then
                MessageBox.Show(sM, "Hinweis")
            End If

        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "Form_VEA > DatenFromFormToObj")
        End Try

    End Sub


End Class
