' Dialog for creating, viewing, changing, closing or deleting a savings account held in one
' Class_Sparkonto object (oSp). Callers open it through AufrufNeu for a new record or Aufruf for
' an existing one. Both fill the combo lists, load oSp into the controls with DatenLesen, then
' block in ShowDialog. OK, closing the account and deleting all end in Ende. Except for a
' deletion, Ende copies control values into Tags, validates them, writes the Tags into oSp's
' sub-objects, saves, stores the mode in Result and hides the form, so the caller reads GetResult
' afterwards. The payment-plan tab rebuilds a plan and an embedded chart form on each visit and
' keeps the chart choice CZWahl between visits.
Partial Public Class Form_SparSoVerb
    Inherits System.Windows.Forms.Form

    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' oForm comes from its field initializer, which has already run at this point, so it can
        ' work on the controls InitializeComponent just created.
        oForm.FormStarten()
        SetGradientToLabel(Lbl_Uebs, Color.FromArgb(-329227), Color.FromArgb(-4144984), 90)
        oForm.ForSmallScreens(True)
    End Sub

    ''' <summary>
    ''' Stays Abbruch unless Ende overwrites it, so closing the window any other way reports a
    ''' cancel to the caller.
    ''' </summary>
    Private Shadows Result As eAenderArt = eAenderArt.Abbruch
    Private FormNr As Byte = 24
    ''' <summary>
    ''' True while an entry point is still setting up; both entry points set it to False just before
    ''' ShowDialog.
    ''' </summary>
    Private Start As Boolean = True
    Private oForm As New Class_Fenster(Me)
    Private oSp As New Class_Sparkonto
    ''' <summary>
    ''' Chart selection handed to the chart form; it starts at 1 and survives leaving and
    ''' re-entering the chart tab.
    ''' </summary>
    Private CZWahl As Byte = 1

    Friend Sub AufrufNeu(ByVal Absender_ As eAbsender,
                         ByVal Kategorie As String,
                         ByVal Art As String)

        ' Order matters: the owner combo must be filled by ListenLaden before
        ' Vertragseigner_Voreinstellung presets it. For a new record, DatenLesen only takes the
        ' new ID from oSp.
        Text &= " | Neuanlage"
        AenderArt = eAenderArt.Neu
        Absender = Absender_

        StartValidierung()
        ListenLaden()

        Service.Vertragseigner_Voreinstellung(comiVertragseigner)
        DatenLesen()
        UeberschriftSetzen()

        TabControl1.SelectedIndex = 0

        Buttons_VP_de_aktivieren()

        ' A record not yet saved can be neither deleted nor closed.
        but_loeschen.Visible = False
        but_KontoAufloesen.Visible = False

        Start = False


        ' Blocks until Ende or the cancel button hides the form.
        ShowDialog()
    End Sub

    Friend Sub Aufruf(ByVal ID_ As Guid,
                      ByVal AenderArt_ As String,
                      ByVal DialogSeite As Byte,
                      ByVal Absender_ As eAbsender)

        ID_Vertrag = ID_
        ' The mode arrives as text and is converted with CByte, so it must be a numeric string
        ' that fits the enum.
        AenderArt = CByte(AenderArt_)
        Absender = Absender_

        StartValidierung()
        ListenLaden()
        DatenLesen()

        If AenderArt = eAenderArt.Aendern Then Text &= " | ändern"
        If AenderArt = eAenderArt.Anzeigen Then Text &= " | anzeigen"
        If AenderArt = eAenderArt.AnzeigenAendern Then Text &= " | anzeigen"

        Buttons_VP_de_aktivieren()

        If AenderArt = eAenderArt.Loeschen Then


        End If

        If AenderArt = eAenderArt.Anzeigen Then
            but_loeschen.Visible = False
            but_ok.Visible = False
            oForm.ControlsSperren(True)
            lbl_Vertragspartner.Enabled = False
        End If
        ' AnzeigenAendern locks the dialog like Anzeigen and is then rewritten to Anzeigen, so
        ' later code only ever sees Anzeigen.
        If AenderArt = eAenderArt.AnzeigenAendern Then
            but_loeschen.Visible = False
            but_ok.Visible = False
            oForm.ControlsSperren(True)
            lbl_Vertragspartner.Enabled = False
            AenderArt = eAenderArt.Anzeigen
        End If

        ' For a closed account every control is locked and the heading turns red. The checkbox
        ' alone is enabled again.
        If chk_KontoAufgeloest.Checked Then
            but_KontoAufloesen.Visible = False
            Lbl_Uebs.ForeColor = Color.DarkRed
            oForm.ControlsSperren(True)
            chk_KontoAufgeloest.Enabled = True
        End If

        If oSp.oVermVerb.JN_Kreditsicherheit Then
            lbl_KreditSicherheit.Visible = True
        Else
            lbl_KreditSicherheit.Visible = False
        End If


        ' DialogSeite counts from 1, so a DialogSeite of 2 selects tab index 1.
        TabControl1.SelectedIndex = DialogSeite - 1

        ' Must run after DatenLesen, because the heading depends on the loaded closed-account
        ' checkbox.
        UeberschriftSetzen()
        Start = False
        ShowDialog()
    End Sub

    ''' <summary>
    ''' Shown fires once the dialog is on screen. In the aufloesen and Loeschen modes the matching
    ''' action starts at once, so the caller opens the form straight into the closure dialog or the
    ''' delete prompt.
    ''' </summary>
    Private Sub Form_SparSoVerb_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Not InformationsseitenAnzeigen Then TabControl1.TabPages.Remove(TabPageInformationen)
        If AenderArt = eAenderArt.aufloesen Then but_KontoAufloesen_Click(Nothing, Nothing)
        If AenderArt = eAenderArt.Loeschen Then but_Loeschen_Click(Nothing, Nothing)

    End Sub

    Private Sub StartValidierung()

        ' The balance date cannot lie in the future.
        dtp_DatumKtoStand.MaxDate = Today

    End Sub

    Private Sub ListenLaden()
        ' While this flag is set, comiVerwendung_SelectedIndexChanged returns at once.
        bListenLaden = True
        Dim oList As New cListen
        oList.FuellenAusDB()
        ComboFuellen_Personen(comiVertragseigner, False, False)
        oList.ComboFuellen_Listen(comiVerwendung, "Anlagezweck", True)
        oList.ComboFuellen_Listen(comiSicherheit, "Sicherheit", True)
        bListenLaden = False
    End Sub

    Private Sub DatenLesen()
        oSp.Projektdaten_Laden(AenderArt, ID_Vertrag, Guid.Empty)
        ' For a new record there is nothing to copy into the controls; only the ID created by
        ' Projektdaten_Laden is kept.
        If AenderArt = eAenderArt.Neu Then ID_Vertrag = oSp.ID_Vertrag : Exit Sub
        ' Field by field: the form-wide TagToSTE would also reach the dialog's unnamed controls.
        Try
            With oSp.oVertrag
                comiVertragseigner.Tag = .Vertragseigner
                txt_Vertragsnummer.Text = .Vertragsnummer
                NumlKuendfrist.Value = .KuendigungsfristMon
                ' Date.MinValue means "no date", so the text box stays empty. Kuendigungsdaten
                ' writes the same value back when the field is blank.
                If .gekuendigtAm > Date.MinValue Then txtdKuendAm.Text = .gekuendigtAm.ToShortDateString
                If .gekuendigtZum > Date.MinValue Then txtdKuendZum.Text = .gekuendigtZum.ToShortDateString
                txtsMemo.Text = .Memo
                chk_KontoAufgeloest.Checked = .geloescht
                ' The checkbox is shown only for accounts that are already closed.
                chk_KontoAufgeloest.Visible = .geloescht
            End With
            With oSp.oVermVerb
                lblwWertaktuell.Text = FormatNumber(.WertAktuell)
                comiSicherheit.Tag = .Sicherheit
                comiVerwendung.Tag = .Verwendung
                Txt_VerwendungText.Text = .VerwendungText
            End With
            lbl_Vertragspartner.Text = Strings.Left(oSp.oVP.Firma1, 30)
            With oSp.oDetail
                txtpHabenzinssatz.Text = FormatNumber(.Zinssatz, 3)
                NumbKuendSperrfrist.Value = .Kuendigungssperrfrist
                chk_MonatFrei.Checked = .Monatfrei
                ' A notice amount of 0 leaves the field empty instead of showing 0.
                If .gekuendigt > 0 Then txtwKuendBetrag.Text = FormatNumber(.gekuendigt)
                txtwKontostand.Text = FormatNumber(.Kontostand)
                If .DatumKontostand > Date.MinValue Then dtp_DatumKtoStand.Value = .DatumKontostand
            End With
            ' Turns each combo's Tag into a selection. This needs the lists loaded by ListenLaden
            ' first.
            For Each c As ComboBox In {comiVertragseigner, comiSicherheit, comiVerwendung}
                Class_Fenster.TagToSTE_Com(c)
            Next
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form SparSoVerb, DatenLesen")
        End Try
    End Sub

    Private Sub UeberschriftSetzen()
        If chk_KontoAufgeloest.Checked Then
            ' Appends to the designer heading; each entry point calls this once.
            Lbl_Uebs.Text &= "  | erloschen"
        End If

    End Sub

    Private Sub comiVerwendung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comiVerwendung.SelectedIndexChanged
        If bListenLaden Then Exit Sub
        With comiVerwendung
            ' Only the values 4 and 9 show the free-text field. Since DatenFromFormToObj saves the
            ' text only while the field is visible, choosing another value drops the text on save.
            Select Case .SelectedValue
                Case 4, 9
                    Txt_VerwendungText.Visible = True
                    LabelVerwendungText.Visible = True
                Case Else
                    Txt_VerwendungText.Visible = False
                    LabelVerwendungText.Visible = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Wired to the partner label's click. Once an account is closed, its partner can no longer be
    ''' changed.
    ''' </summary>
    Private Sub but_WahlNeu_Click(sender As Object, e As EventArgs) Handles lbl_Vertragspartner.Click
        If chk_KontoAufgeloest.Checked Then Exit Sub

        Dim oFormV As New Form_Vertragspartner_Liste
        Dim l As Integer
        Dim t As Integer

        oForm.Position(lbl_Vertragspartner, l, t)
        oFormV.StartPosition = FormStartPosition.Manual
        ' The list opens 132 pixels left of the label's screen position returned by
        ' oForm.Position.
        oFormV.SetDesktopLocation(l - 132, t)

        ' A partner ID is passed to the list only when one is set, so the list can preselect it.
        If oSp.oVP.ID.ToString = Guid.Empty.ToString Then
        Else
            oFormV.ID = oSp.oVP.ID
        End If

        oFormV.Create(False, True, True, True, True, False, True)

        ' On OK the partner's data is reread, so the reminder texts built in DatenFromFormToObj
        ' use the new partner's Firma1.
        If oFormV.Result = eAenderArt.OK Then
            lbl_Vertragspartner.Text = Strings.Left(oFormV.ResultName, 30)
            oSp.oVP.ID = oFormV.ID
            oSp.oVP.DatenLesenAusDB()
        End If

        oFormV.Dispose()

        Buttons_VP_de_aktivieren()

    End Sub

    Private Sub but_Details_Click(sender As Object, e As EventArgs) Handles but_Details.Click
        ' The details dialog works on a stored partner, so an empty ID stops here.
        If oSp.oVP.ID = Guid.Empty Then
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK)
            Exit Sub
        End If

        Dim oDiaVP As New Form_Vertragspartner_Dialog
        oDiaVP.Aufruf(oSp.oVP.ID, eAenderArt.Aendern)

        If oDiaVP.Result = eAenderArt.Aendern Then
            lbl_Vertragspartner.Text = oDiaVP.txt_Firma1.Text
        End If

        oDiaVP.Close()
        oDiaVP.Dispose()

        Buttons_VP_de_aktivieren()


    End Sub

    Private Sub Buttons_VP_de_aktivieren()

        ' Details becomes available as soon as a partner name is shown, whether it came from
        ' loading or from the list.
        If lbl_Vertragspartner.Text = "" Then
            but_Details.Enabled = False

        Else
            but_Details.Enabled = True

        End If


    End Sub

    Private Sub txtdKuendAm_Validated(sender As Object, e As EventArgs) Handles txtdKuendAm.Validated
        Kuendigungsdaten()

    End Sub

    Private Sub Num_Kuendfrist_ValueChanged(sender As Object, e As EventArgs) Handles NumlKuendfrist.ValueChanged
        Kuendigungsdaten()

    End Sub

    Private Sub Kuendigungsdaten()

        If IsDate(txtdKuendAm.Text) Then
            ' The notice-to date is the notice date plus the notice period in months. For example,
            ' 15.01. with 3 months gives 15.04. AddMonths clamps to the month's end, so 31.01.
            ' plus 1 month gives the last day of February. The Date goes into the Tag that
            ' DatenFromFormToObj saves.
            txtdKuendZum.Tag = CDate(txtdKuendAm.Text).AddMonths(Convert.ToInt32(NumlKuendfrist.Value))
            txtdKuendZum.Text = CDate(txtdKuendZum.Tag).ToShortDateString

        Else
            txtdKuendZum.Tag = Date.MinValue
            txtdKuendZum.Text = ""
        End If

    End Sub

    ''' <summary>Yearly interest = current value × rate / 100, rounded to cents, as Class_Sparkonto reckons it.</summary>
    Private Sub HabenZinsRechnen()
        Dim wKto As Double = 0, pRate As Double = 0
        If IsNumeric(lblwWertaktuell.Text) Then wKto = CDbl(lblwWertaktuell.Text)
        If IsNumeric(txtpHabenzinssatz.Text) Then pRate = CDbl(txtpHabenzinssatz.Text)
        ' Reads the displayed label and text, not the Tags. For example, 10 000 at 1.25 gives
        ' 125.00. A missing, non-numeric or non-positive value gives 0.
        oSp.oEinAus.Betrag = IIf(wKto > 0 AndAlso pRate > 0, Class_KfmRechnen.KfmRunden(wKto * pRate / 100, 2), 0)
    End Sub

    Private Sub but_OK_Click(sender As Object, e As EventArgs) Handles but_ok.Click
        Ende()

    End Sub

    Private Sub but_KontoAufloesen_Click(sender As Object, e As EventArgs) Handles but_KontoAufloesen.Click
        Dim dlgKa As New Form_Vertragsaufloesung(1)
        ' Switched before the closure dialog opens, so after a cancel the form stays in change
        ' mode and Ende would not delete.
        AenderArt = eAenderArt.Aendern
        dlgKa.ShowDialog()
        ' The chosen date is read before the closure dialog is disposed.
        Dim aufloesungsdat As Date = dlgKa.dtp_aufloesungsdatum.Value
        If dlgKa.result = eAenderArt.Abbruch Then dlgKa.Dispose() : Exit Sub
        dlgKa.Dispose()
        ' With the box ticked, DatenFromFormToObj keeps Vertragsende and saves geloescht as True.
        chk_KontoAufgeloest.Checked = True
        oSp.oVertrag.Vertragsende = aufloesungsdat
        Ende()
    End Sub

    ''' <summary>
    ''' For a deletion, calculation and validation are skipped. The form is hidden, not closed, so
    ''' the caller can still read GetResult.
    ''' </summary>
    Private Sub Ende()
        If AenderArt <> eAenderArt.Loeschen Then
            ' If a step fails, the method returns with the form still open. STEtoTag must come
            ' before Validierung, because the checks and DatenFromFormToObj read the Tags.
            If Not KontoStand_berechnen() Then Exit Sub
            HabenZinsRechnen()
            oForm.STEtoTag()
            If Not Validierung(False) Then Exit Sub
        End If
        DatenSpeichernInDB()
        Result = AenderArt
        ' After saving, the form no longer holds an account object. The caller only reads
        ' GetResult and disposes of the form.
        oSp = Nothing
        Me.Hide()
    End Sub

    Private Sub DatenSpeichernInDB()

        ' A deletion saves the loaded object as it is, without taking values from the controls.
        If AenderArt <> eAenderArt.Loeschen Then DatenFromFormToObj()
        oSp.Projektdaten_Speichern(AenderArt)

    End Sub

    ''' <summary>True only if every check passes; each Exit Function returns the default False.</summary>
    Private Function Validierung(fuerZahlungsplan As Boolean) As Boolean
        Dim oVali As New Validierung1
        oVali.TabCon = TabControl1
        oVali.TabPageNr = 0
        ' Each Pruefe_ call returns an empty string when the check passes.
        If oVali.Pruefe_Text(txt_Vertragsnummer, True, 1, 50) <> "" Then Exit Function
        If lbl_Vertragspartner.Text = "" Then
            TabControl1.SelectedIndex = 0
            Class_Fehler.Validierungsfehler(lbl_Vertragspartner, 1, "Bank, Sparkasse", "Bitte Bank/Sparkasse wählen. Klicken Sie auf den Button [wahl|neu]") : Exit Function
        End If
        If oVali.Pruefe_comi(comiSicherheit, True) <> "" Then Exit Function
        If oVali.Pruefe_comi(comiVerwendung, False) <> "" Then Exit Function
        If oVali.Pruefe_Betrag(txtwKontostand, True, 2, 0, 0) <> "" Then Exit Function
        ' When called for the payment plan, the current value is not checked.
        If Not fuerZahlungsplan Then If oVali.Pruefe_Betrag(lblwWertaktuell, True, 1, 0, 0) <> "" Then Exit Function
        If oVali.Pruefe_DoubleZahl(txtpHabenzinssatz, True, 2, 0.01, 99) <> "" Then Exit Function
        If oVali.Pruefe_Betrag(txtwKuendBetrag, False, 2, 0, 0) <> "" Then Exit Function
        ' The notice date becomes mandatory only when the Tag of the notice amount is above 0.
        If oVali.Pruefe_Datum(txtdKuendAm, txtwKuendBetrag.Tag > 0, Nothing, Date.MaxValue) <> "" Then Exit Function
        If oVali.Pruefe_Text(txtsMemo, False, 0, 30000) <> "" Then Exit Function
        Return True
    End Function

    ''' <summary>Sparen mit Sonderverbindung (Art 102020402): contract, asset, details and the interest as income.</summary>
    Private Sub DatenFromFormToObj()
        Dim sBez As String = "Sparen mit Sonderverbindung"
        Try
            With oSp.oVertrag
                ' Every value comes from a Tag filled by STEtoTag in Ende, not from the control
                ' text.
                .Vertragseigner = CByte(comiVertragseigner.Tag)
                .VArt = 102020402
                .Dialog = FormNr
                .VKategorie = 1
                .Vertragsbezeichnung = sBez
                .Vertragsnummer = CStr(txt_Vertragsnummer.Tag)
                ' Only an open account loses its end date; the closure date stays.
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
                .Art = 102020402
                .Dialog = FormNr
                .Bezeichnung = sBez
                .VermFord = True
                .Vermoegen = False
                .Kategorie = "Bankguthaben"
                .bKategorie = 2
                .Wertdatum = Today
                .WertAktuell = CDbl(lblwWertaktuell.Tag)
                .Liquiditaet = M_Prog.eLiquiditaet.sehrgut
                .Sicherheit = CByte(comiSicherheit.Tag)
                .Rendite = CDbl(txtpHabenzinssatz.Tag)
                .RenditeAktuell = CDbl(txtpHabenzinssatz.Tag)
                .Verwendung = CByte(comiVerwendung.Tag)
                .VerwendungText = IIf(Txt_VerwendungText.Visible, CStr(Txt_VerwendungText.Tag), "")
                .DialogSeite = 1
                ' The account number is cut to 20 characters. Vertragsnummer above keeps the full
                ' text.
                .KontoNr = Strings.Left(CStr(txt_Vertragsnummer.Tag), 20)
                .Zinssatz = CDbl(txtpHabenzinssatz.Tag)
            End With
            With oSp.oEinAus
                ' The customer ID is set only for a new record. An existing income entry keeps its
                ' own.
                If AenderArt = eAenderArt.Neu Then .idKunde = M_Prog.IDKunde
                .EinAus = True
                .Variabel = False
                .Art = 1
                .Bezeichnung = "Zins " & sBez
                .bKat = 3
                .Intervallallmon = 12
                .Faellig = #12/30/2000#
                .Zahlungsart = 2
                .thesaurierend = False
                .Dialogseite = 1
                .ArtBerechnung = 0
                .ZAST = True
                ' Must come after the interval above and after HabenZinsRechnen, which sets
                ' Betrag.
                .jahrBetrag = .JahrBetrag_setzen()
            End With
            With oSp.oDetail
                .Zinssatz = CDbl(txtpHabenzinssatz.Tag)
                .Kuendigungssperrfrist = CByte(NumbKuendSperrfrist.Tag)
                .Monatfrei = chk_MonatFrei.Checked
                .gekuendigt = CDbl(txtwKuendBetrag.Tag)
                .Kontostand = CDbl(txtwKontostand.Tag)
                .DatumKontostand = CDate(dtp_DatumKtoStand.Tag)
            End With
            ' The two reminders as in Form_Sparkonto: 1 the end of the investment, 2 the amount given notice.
            With oSp.oTermine1
                ' Reminder 1 takes the end date of the asset object, which this method does not
                ' set.
                .Datum = oSp.oVermVerb.Enddatum
                .Betrag = oSp.oVermVerb.WertAktuell
                ' Reminder texts are cut to 255 characters, as is the second one below.
                .sText = Strings.Left("Sparkonto vorgem. Ende der Anlage:  " & sBez & " - Konto Nr: " & oSp.oVertrag.Vertragsnummer & " bei " & oSp.oVP.Firma1, 255)
                .lfdNr = 1
            End With
            With oSp.oTermine2
                .Datum = oSp.oVertrag.gekuendigtZum
                .Betrag = oSp.oDetail.gekuendigt
                .sText = Strings.Left("Anlagebetrag gekündigt:  " & sBez & " - Nr. " & oSp.oVertrag.Vertragsnummer & " bei " & oSp.oVP.Firma1, 255)
                .lfdNr = 2
            End With
            ' Fields shared by both automatic reminders.
            For Each t As cTermine In {oSp.oTermine1, oSp.oTermine2}
                t.manuell = False
                t.idKunde = M_Prog.IDKunde
                t.PersNr = oSp.oVertrag.Vertragseigner
                t.intern = False
                t.Anlass = "Termin autom."
            Next
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_SparSoVerb > DatenFromFormToObj")
        End Try
    End Sub

    Private Sub but_Abbrechen_Click(sender As Object, e As EventArgs) Handles but_abbrechen.Click
        ' Nothing is saved; only the result and the form's visibility change.
        Result = eAenderArt.Abbruch
        oSp = Nothing
        Me.Hide()
    End Sub

    Private Sub but_Loeschen_Click(sender As Object, e As EventArgs) Handles but_loeschen.Click
        ' This local Result hides the form's Result field, so the answer to the prompt never
        ' reaches GetResult.
        Dim Result As DialogResult

        ' The default button is the second one (No), so pressing Enter does not delete.
        Result = MessageBox.Show("Dieses Sparkonto mit allen Daten unwiderrufbar löschen?" & vbCrLf & vbCrLf &
                                 "Mit dieser Aktion werden alle Daten, auch die Zinserträge, gelöscht." & vbCrLf &
                                 "Sollen die Erträge für andere Auswertungen erhalten bleiben," & vbCrLf &
                                 "wählen Sie bitte 'Konto auflösen' anstatt 'Löschen'",
                                 "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

        If Result = Windows.Forms.DialogResult.No Then
            ' Declining returns to change mode. A form opened in Loeschen mode then stays open for
            ' editing.
            AenderArt = eAenderArt.Aendern
        Else
            AenderArt = eAenderArt.Loeschen
            ' Ende skips the calculation and validation for a deletion and saves at once.
            Ende()
        End If

    End Sub

    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            ' Still readable after Ende or cancel, because those only hide the form.
            Return Result
        End Get
    End Property

    Private Sub but_InfoSicherheit_Click(sender As Object, e As EventArgs) Handles but_InfoSicherheit.Click

        ' This local variable hides the form's Text property inside this method.
        Dim Text As String = ""

        Text = "Prüfen Sie insbesondere, inwieweit die Anlage durch gesetzliche Regelungen und durch Einlagensicherungsfonds der jeweiligen Banken-/Sparkassenverbände abgesichert ist."

        oForm.FeldInfo("Info", Text, comiSicherheit)

    End Sub

#Region "Zahlungsplan Chart"

    Private Sub TabPageZPChart_Enter(sender As Object, e As EventArgs) Handles TabPageZPChart.Enter
        ' The Tags are filled first, because validation and the plan calculation read them.
        oForm.STEtoTag()

        ' If validation fails, the tab opens without a new chart.
        If Not Validierung(True) Then Exit Sub

        ' Each visit builds a new plan, and the chart is re-embedded so it refers to this plan.
        oSp.oZP = New Class_Zahlungsplan
        ChZP_einbetten()
        Zahlungsplan_berechnen_1(False)

        fDiaZP.Aufruf(CZWahl, False, False, True)

    End Sub

    Private Sub ChZP_einbetten()
        If fDiaZP IsNot Nothing Then
            ' The old chart's handler is removed before it is disposed, so a replaced chart no
            ' longer triggers a recalculation.
            RemoveHandler fDiaZP.SteuerChanged, AddressOf Zahlungsplan_berechnen
            PanelDiaZP.Controls.Remove(fDiaZP)
            fDiaZP.Dispose()
        End If

        fDiaZP = New Form_ChartZP(oSp.oZP)
        AddHandler fDiaZP.SteuerChanged, AddressOf Zahlungsplan_berechnen

        With fDiaZP
            ' A form can only be placed inside a panel once TopLevel is False.
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelDiaZP.Controls.Add(fDiaZP)
            .BringToFront()
            .Show()
            ' Lets the embedded chart paint before the plan is drawn into it.
            Application.DoEvents()
        End With
    End Sub

    Private Sub Zahlungsplan_berechnen(czwahl1 As Byte, mitSteuer As Boolean)
        ' Called through the chart's SteuerChanged event. It keeps the chart's selection,
        ' recalculates with or without tax and redraws.
        CZWahl = czwahl1
        Zahlungsplan_berechnen_1(mitSteuer)
        fDiaZP.Aufruf(CZWahl, False, False, True)
    End Sub

    ''' <summary>The plan runs from the balance and its date at the entered rate; the Tags must be filled first.</summary>
    Private Sub Zahlungsplan_berechnen_1(mitSteuer As Boolean)
        Dim StFrei As Boolean, BezugKiSt As Boolean, KiSt As Double
        ' The owner comes from the Tag of the owner combo, and the church-tax values go into the
        ' plan defaults.
        M_Prog.oPersonen.SteuerZastKirche(CByte(comiVertragseigner.Tag), StFrei, BezugKiSt, KiSt)
        oSp.oZP.Vorgaben_Setzen(mitSteuer, True, BezugKiSt, False, KiSt, 0, 2000, 0)
        ' Uses the same 12-month interval and 30 December due date as the interest income entry in
        ' DatenFromFormToObj.
        oSp.Zahlungsplan_Fuellen(CDbl(txtwKontostand.Tag), dtp_DatumKtoStand.Value, Date.MinValue, Date.MinValue,
                                 CDbl(txtpHabenzinssatz.Tag), 12, DateSerial(2000, 12, 30), False, 0, 12, Date.MinValue, Date.MinValue)
    End Sub

    Private Sub TabPageZPChart_Leave(sender As Object, e As EventArgs) Handles TabPageZPChart.Leave

        Try
            If fDiaZP IsNot Nothing Then
                ' Keeps the chart's last selection for the next visit. Any exception raised here
                ' is ignored.
                CZWahl = fDiaZP.CZWahl
            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region


End Class
