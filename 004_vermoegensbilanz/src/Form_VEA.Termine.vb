' Copies what the user entered into the contract, income/expense and appointment objects held by
' oVEA, and drives the rest of the form's interaction. DatenFromFormToObj fills oVEA.oVertrag
' first and then builds oVEA.oEinAus and the four automatic appointments oTermine1 to oTermine4
' from those contract values, so the contract must be filled before the appointments. Button
' handlers choose or edit the contract partner in oVEA.oVP through separate dialogs and move
' through TabControl1. Document and internet forms are embedded as child forms in their tab pages.
' The date handlers at the end keep payment dates and contract dates in step and suggest the
' earliest notice date.
Imports DevExpress.XtraWizard
Imports Vermoegensbilanz.M_Prog
Imports Vermoegensbilanz.DBKomponenten
Imports Vermoegensbilanz.Form_Vertragspartner_Liste
Imports Vermoegensbilanz.Form_Vertragspartner_Dialog
Imports Vermoegensbilanz.Form_Internet_Tab

Partial Public Class Form_VEA
    Inherits System.Windows.Forms.Form

#Region "Class-Private Functions"

    ''' <summary>
    ''' Most values come from the controls' Tag properties, not their Text, so the Tags must hold
    ''' current values before this runs. sT collects one line for each appointment that gets
    ''' re-opened, and the lines are shown together in a single message at the end. If any
    ''' conversion fails, the catch block reports it through Class_Fehler and the assignments after
    ''' the failing line are skipped.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        Dim sT As String = ""
        Try
            'Vertrag speichern
            With oVEA.oVertrag
                ' The contract block runs first because all four appointments below read their
                ' date, owner and text parts back from oVEA.oVertrag.
                .Vertragsbezeichnung = CType(txtsVBezeichnung.Tag, String)
                .VKategorie = CType(comiVKat.Tag, Integer)
                .Vertragsart1 = comiVKat.Text
                .Vertragsnummer = CType(txt_Vertragsnummer.Tag, String)
                .Vertragsbeginn = txtdVertragsbeginn.Tag
                .Vertragsende = txtdVertragsende.Tag
                .autoVerlaengerung = chk_autoVerlg.Tag
                .Memo = txt_Memo.Text
                .Vertragseigner = comiVertragseigner.Tag

                '-----------------------------
                .Dialog = 1
                .DialogSeite = 2
                .KuendFruehestens = txtdKuendFruehestens.Tag
                .KuendigungsfristMon = txtbKuendigungsfristMon.Tag
                .gekuendigtAm = txtdgekuendigtAm.Tag
                .gekuendigtZum = txtdgekuendigtZum.Tag
                .Memo = txt_Memo.Tag
                .KueMoeglZum = com_KueMoeglZum.Tag

                .Vertragseigner = comiVertragseigner.Tag
                .VArt = VNr
            End With


            '-------------------------- EINAUS ---------------------------------
            With oVEA.oEinAus
                .Bezeichnung = txtsEABezeichnung.Text
                ' The customer id is set only for a new record, so editing never moves an existing
                ' income/expense entry to another customer.
                If AenderArt = eAenderArt.Neu Then .idKunde = M_Prog.IDKunde
                .Art = comiEAArt.Tag
                .EinAus = RaB_Einnahme.Checked
                .bKat = comiEAKategorie.Tag
                .Betrag = txtwBetrag.Tag
                ' Scales the amount per interval to a yearly amount. For example, a Betrag of 50
                ' with an interval of 3 months gives 50 * 12 / 3 = 200. jahrNetto keeps this 200,
                ' while jahrBetrag is assigned again from JahrBetrag_setzen at the end of the
                ' block.
                .jahrBetrag = (.Betrag * 12) / comiIntervallAllMon.Tag
                .jahrNetto = .jahrBetrag
                .ArtBerechnung = 0
                .Intervallallmon = comiIntervallAllMon.Tag
                .Faellig = DTP_Faellig.Tag
                .Ab = txtdAb.Tag
                .Bis = txtdBis.Tag
                ' The account Tag must hold a Guid string, or the Guid constructor throws and the
                ' catch block takes over.
                .KontoNr = New Guid(ComiKontoNr.Tag.ToString)
                .Zahlungsart = comiZahlungsart.Tag
                .Dialogseite = 1
                .Variabel = False
                .jahrBetrag = .JahrBetrag_setzen
            End With
            '-------------------------- EINAUS ENDE -------------------------------

            'TERMINE Kündigung frühestens
            With oVEA.oTermine1
                ' Appointment 1 holds the earliest notice date. When no date is set (Nothing, the
                ' minimum Date), its text is blanked instead of being built.
                .Datum = oVEA.oVertrag.KuendFruehestens
                .Betrag = 0
                If .Datum = Nothing Then
                    .sText = ""
                Else
                    .sText = "Kündigungsmöglichkeit für  " & oVEA.oVertrag.Vertragsbezeichnung & " - Nr. " & oVEA.oVertrag.Vertragsnummer & " bei " & oVEA.oVP.Firma1
                    ' The text is cut to 255 characters, which is the most any appointment text
                    ' can hold after this line.
                    .sText = Strings.Left(.sText, 255)
                End If
                .manuell = False
                .idKunde = M_Prog.IDKunde
                .PersNr = oVEA.oVertrag.Vertragseigner
                .lfdNr = 1
                .intern = False
                .Anlass = "Termin autom."
                ' In edit mode, an appointment already marked done is re-opened only when its date
                ' is now set (greater than Nothing) and differs from the stored datVkuefrueh.
                ' Re-saving with the same date leaves the done flag unchanged.
                If .Datum <> datVkuefrueh And .Datum > Nothing And AenderArt = eAenderArt.Aendern Then
                    If .erledigt = True Then
                        .erledigt = False
                        sT &= vbCrLf & "Termin 'Kündigung frühestens' wurde wieder aktiviert"
                    End If
                End If
            End With

            'termin Gekündigt zum----------------------------
            With oVEA.oTermine2
                ' Appointment 2 follows the date the contract was terminated to, with lfdNr 2. It
                ' uses the same blank-text and re-open rules as appointment 1, compared against
                ' datVkueZum.
                .Datum = oVEA.oVertrag.gekuendigtZum
                If .Datum = Nothing Then
                    .sText = ""
                Else
                    .sText = "Vertrag gekündigt:  " & oVEA.oVertrag.Vertragsbezeichnung & " - Nr. " & oVEA.oVertrag.Vertragsnummer & " bei " & oVEA.oVP.Firma1
                    .sText = Strings.Left(.sText, 255)
                End If
                .Betrag = 0
                .manuell = False
                .idKunde = M_Prog.IDKunde
                .PersNr = oVEA.oVertrag.Vertragseigner
                .intern = False
                .Anlass = "Termin autom."
                .lfdNr = 2
                If .Datum <> datVkueZum And .Datum > Nothing And AenderArt = eAenderArt.Aendern Then
                    If .erledigt = True Then
                        .erledigt = False
                        sT &= vbCrLf & "Termin 'Vertrag gekündigt zum' wurde wieder aktiviert"
                    End If
                End If
            End With

            'termin Vertragsende---------
            With oVEA.oTermine3
                .Datum = oVEA.oVertrag.Vertragsende
                If .Datum = Nothing Then
                    .sText = ""
                Else
                    ' The auto-renewal checkbox is read through Checked here, while the contract's
                    ' autoVerlaengerung above was taken from its Tag. The checkbox only chooses
                    ' which of the two text forms is used.
                    If chk_autoVerlg.Checked = True Then
                        .sText = "Vertragsende (autom. Verlängerung):  " & oVEA.oVertrag.Vertragsbezeichnung & " - Nr. " & oVEA.oVertrag.Vertragsnummer & " - mit " & oVEA.oVP.Firma1
                        .sText = Strings.Left(.sText, 255)
                    Else
                        .sText = "Vertragsende:  " & oVEA.oVertrag.Vertragsbezeichnung & " - Nr. " & oVEA.oVertrag.Vertragsnummer & " - mit " & oVEA.oVP.Firma1
                        .sText = Strings.Left(.sText, 255)
                    End If
                End If
                .Betrag = 0
                .manuell = False
                .intern = False
                .Anlass = "Termin autom."
                .idKunde = M_Prog.IDKunde
                .PersNr = oVEA.oVertrag.Vertragseigner
                .lfdNr = 3
                If .Datum <> datVEnde And .Datum > Nothing And AenderArt = eAenderArt.Aendern Then
                    If .erledigt = True Then
                        .erledigt = False
                        sT &= vbCrLf & "Termin 'Vertragsende' wurde wieder aktiviert"
                    End If
                End If
            End With

            'termin Verlängerungsdatum-----------------------------
            With oVEA.oTermine4
                ' The renewal date is not read from a control in this method. It comes from
                ' whatever oVEA.oVertrag.Verlaengerungsdatum already holds.
                .Datum = oVEA.oVertrag.Verlaengerungsdatum
                If .Datum = Nothing Then
                    .sText = ""
                Else
                    .sText = "Vertragsverlängerungsdatum:  " & oVEA.oVertrag.Vertragsbezeichnung & " - Nr. " & oVEA.oVertrag.Vertragsnummer & " - mit " & oVEA.oVP.Firma1
                    .sText = Strings.Left(.sText, 255)
                End If
                .Betrag = 0
                .manuell = False
                .intern = False
                .Anlass = "Termin autom."
                .idKunde = M_Prog.IDKunde
                .PersNr = oVEA.oVertrag.Vertragseigner
                .lfdNr = 4
                ' Re-opening is compared against datVVerl, in the same way as the other three
                ' appointments.
                If .Datum <> datVVerl And .Datum > Nothing And AenderArt = eAenderArt.Aendern Then
                    If .erledigt = True Then
                        .erledigt = False
                        sT &= vbCrLf & "Termin 'Vertrags-Verlängerungsdatum' wurde wieder aktiviert"
                    End If
                End If
            End With
            If sT <> "" Then MessageBox.Show(sT, "Hinweis")
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_VEA > DatenFromFormToObj")
        End Try
    End Sub
#End Region

#Region "ClassPublicFunctions"

    ''' <summary>
    ''' Exposes the form's Result field so that callers can read how the dialog ended after it
    ''' closes.
    ''' </summary>
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property

#End Region


    ''' <summary>
    ''' The label click and the button share this handler. The partner list opens with its left edge
    ''' 132 pixels left of the label's position as reported by oForm.Position. The current partner
    ''' is preselected only when its ID is not empty.
    ''' </summary>
    Private Sub but_WahlNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WahlNeu.Click, lbl_Vertragspartner.Click

        Dim Dia As New Form_Vertragspartner_Liste()
        Dim x, y As Int32
        oForm.Position(lbl_Vertragspartner, x, y)
        Dia.StartPosition = FormStartPosition.Manual
        Dia.SetDesktopLocation(x - 132, y)
        If oVEA.oVP.ID.ToString <> Guid.Empty.ToString Then Dia.ID = oVEA.oVP.ID
        Dia.Create(False, True, True, True, True, False, False)
        ' Only an OK result changes anything. The label shows at most 30 characters of the chosen
        ' name, and oVP is reloaded from the database under the new ID, so all of its fields match
        ' the selection.
        If Dia.Result = eAenderArt.OK Then
            lbl_Vertragspartner.Text = Strings.Left(Dia.ResultName, 30)
            oVEA.oVP.ID = Dia.ID
            oVEA.oVP.DatenLesenAusDB()
        End If

        Dia.Dispose()
    End Sub

    Private Sub but_Details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Details.Click
        ' Details need a partner that has an ID. For an empty Guid, only a message is shown.
        If oVEA.oVP.ID = Guid.Empty Then
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK)
        Else
            Dim Dia As New Form_Vertragspartner_Dialog
            Dia.Aufruf(oVEA.oVP.ID, eAenderArt.Aendern)

            Dim ret As M_Prog.eAenderArt
            ret = Dia.Result
            ' The label is updated from the dialog's company text box only when the dialog returns
            ' Aendern. The dialog's controls are read before Close and Dispose, because they are
            ' not available after that.
            If ret = eAenderArt.Aendern Then lbl_Vertragspartner.Text = Dia.txt_Firma1.Text
            Dia.Close()
            Dia.Dispose()
        End If
    End Sub

    Private Sub but_VP_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_VP_loeschen.Click
        ' The ID, the company name and the label are cleared. The other data already loaded in
        ' oVP stays as it is.
        oVEA.oVP.ID = Guid.Empty
        oVEA.oVP.Firma1 = ""
        lbl_Vertragspartner.Text = ""
        lbl_Vertragspartner.Tag = ""
    End Sub

    Private Sub but_InfoFaellig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoFaellig.Click
        oForm.FeldInfo("Info Fälligkeitsdatum", "Tag und Monat wird in Verbindung mit dem 'Intervall'" & vbCrLf & _
        "zur Berechnung der Fälligkeitstermine verwendet." & vbCrLf & "Das Jahr ist unbedeutend.", DTP_Faellig)
    End Sub

    Private Sub but_InfoBezeichnung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        oForm.FeldInfo("Info Bezeichnung", "Aufgrund der Kategorie werden entspr. Arten in das " & _
                       "Listenfeld gesetzt. " & vbCrLf & vbCrLf & _
                       "Wählen Sie einen Vorschlag ODER wählen Sie ""sonstiges .."" " & vbCrLf & vbCrLf & _
                       "(nur wenn kein entspr. Vorschlag in Liste ist; ggf. in anderer Kategorie suchen)", comiEAArt)
    End Sub

    Private Sub but_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_zurueck.Click
        Blaettern()
    End Sub

    Private Sub but_weiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_weiter.Click
        Blaettern(True)
    End Sub

    ''' <summary>
    ''' The two button names are crossed over: but_Seite2 selects the first tab (index 0) and
    ''' but_Seite1 selects the second (index 1).
    ''' </summary>
    Private Sub but_Seite2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Seite2.Click
        TabControl1.SelectedIndex = 0
    End Sub

    Private Sub but_Seite1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Seite1.Click
        TabControl1.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Moves one tab forward when weiter is True, otherwise one tab back, and stops at both ends
    ''' without wrapping. For example, with 4 tabs, going forward from index 3 stays on 3 and
    ''' disables but_weiter.
    ''' </summary>
    Private Sub Blaettern(Optional ByVal weiter As Boolean = False)
        With TabControl1
            If weiter Then
                If .SelectedIndex < (.TabCount - 1) Then .SelectedIndex = .SelectedIndex + 1
            Else
                If .SelectedIndex > 0 Then .SelectedIndex = .SelectedIndex - 1
            End If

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
    ''' Uses the same enabling rule as Blaettern, so the back and forward buttons stay correct when
    ''' the user clicks a tab header directly. Changing SelectedIndex in code also raises this
    ''' event.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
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

#Region "Dokumente"
    ''' <summary>
    ''' A fresh document form is built on every entry to the tab. A new contract without an ID gets
    ''' a newly generated Guid here, so documents can be linked to it before it is saved. If the ID
    ''' is still empty, the error is reported and nothing is embedded.
    ''' </summary>
    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter
        If ID_Vertrag = Guid.Empty And AenderArt = eAenderArt.Neu Then ID_Vertrag = Guid.NewGuid
        If ID_Vertrag = Guid.Empty Then Class_Fehler.Fehler("Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString) : Exit Sub
        FDoc = New Form_Dokumente(ID_Vertrag)
        With FDoc
            ' A form can only be added to another control's Controls collection when TopLevel is
            ' False. Without a border and docked to Fill, it looks like part of the tab page.
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill
            Me.TabPageDokumente.Controls.Add(FDoc)
            FDoc.BringToFront()
            FDoc.Show()
        End With
        ' Gives focus back to this form after the child form is shown.
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Removes and disposes the document form on every exit, so that the next Enter builds a new
    ''' one. Any exception here is caught and ignored, for example when Enter returned early and
    ''' FDoc was never created.
    ''' </summary>
    Private Sub TabPageDokumente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave
        Try
            Me.TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Info"
    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter
        ' Unlike the documents tab, the internet form is created once and then kept, because FInfo
        ' is only built while it is Nothing.
        If FInfo Is Nothing Then
            Try
                'Link herausfinden
                Select Case VNr
                    Case 102010200 'Komunal
                        AufrufNr = 299
                    Case 102010100 'Strom
                        AufrufNr = 299
                    Case 102010300 'Wasser
                        AufrufNr = 299
                    Case Else 'wenn keiner hinterlegt, Suchmaschine aufrufen
                        AufrufNr = 299
                End Select
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(AufrufNr))
                With FInfo
                    .TopLevel = False
                    .FormBorderStyle = FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    Me.TabPageInformationen.Controls.Add(FInfo)
                    FInfo.BringToFront()
                    FInfo.Show()
                End With
                Me.Activate()
            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            End Try
        End If
    End Sub
#End Region

    Private Sub But_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Hilfe.Click
        ' Opens the topic einausvertrag.htm in the help file found at M_Prog.HilfePfad.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "einausvertrag.htm")
    End Sub

    Private Sub TabPage_EinAus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage_EinAus.Click

    End Sub

#Region "Datum Vorschläge"
    Private Sub com_KueMoeglZum_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_KueMoeglZum.SelectedIndexChanged
        ' While the Start flag is True, selection changes in this list do not trigger a new
        ' calculation.
        If Start = True Then Exit Sub
        KuendMoeglBis()
    End Sub

    Private Sub txtiKuendigungsfristMon_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtbKuendigungsfristMon.Leave
        KuendMoeglBis()
    End Sub

    Private Sub but_KuendMoeglBis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KuendMoeglBis.Click
        KuendMoeglBis()
    End Sub


    ''' <summary>
    ''' Uses a temporary Class_Vertrag only to calculate the earliest notice date. It calls
    ''' oForm.STEtoTag before reading the Tags. The result goes only into the text of
    ''' txtdKuendFruehestens; oVEA.oVertrag is not changed here.
    ''' </summary>
    Private Sub KuendMoeglBis()
        Dim datTag As Date
        Dim oVertrag As New Class_Vertrag

        oForm.STEtoTag()
        oVertrag.Kuendigungsdaten_setzen(txtdVertragsende.Tag, chk_autoVerlg.Checked, com_KueMoeglZum.Text.Trim, _
               txtbKuendigungsfristMon.Tag, txtdKuendFruehestens.Tag, txtdgekuendigtAm.Tag, txtdgekuendigtZum.Tag)

        datTag = oVertrag.NaechsteKuendigungMoeglichBis

        ' A result greater than Nothing means a date was found. Otherwise the field is cleared, so
        ' no earlier suggestion is left in it.
        If datTag > Nothing Then
            txtdKuendFruehestens.Text = datTag.ToShortDateString
        Else
            txtdKuendFruehestens.Text = ""
        End If
        oVertrag = Nothing

    End Sub

    ''' <summary>
    ''' The four Validated handlers below mirror each other, linking payment start with contract
    ''' start and payment end with contract end. Text that is not a date is ignored. If the linked
    ''' box is empty, the date is copied into it and a tooltip reports this. If both boxes hold
    ''' different dates, only a reminder tooltip appears and nothing is changed.
    ''' </summary>
    Private Sub txtdAb_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdAb.Validated
        If IsDate(txtdAb.Text) = False Then Return
        If txtdVertragsbeginn.Text = "" Then
            ' Setting Text from code does not raise Validated on the other box, so the two
            ' handlers cannot trigger each other in a loop.
            txtdVertragsbeginn.Text = txtdAb.Text
            Dim toolTip1 As New ToolTip()
            toolTip1.ToolTipTitle = "Datum wurde auch als Vertragsbeginn gesetzt."
            toolTip1.ToolTipIcon = ToolTipIcon.Info
            Dim Pos As System.Drawing.Point
            ' The tooltip appears 110 pixels to the right of the box's top-left corner and stays
            ' for 4000 ms.
            Pos = New System.Drawing.Point(110, 0)
            toolTip1.Show("(siehe Vertragsdaten)", txtdAb, Pos, 4000)
        ElseIf IsDate(txtdVertragsbeginn.Text) AndAlso CDate(txtdAb.Text) <> CDate(txtdVertragsbeginn.Text) Then
            Dim toolTip1 As New ToolTip()
            toolTip1.ToolTipTitle = "Bitte überprüfen Sie auch den Vertragsbeginn."
            toolTip1.ToolTipIcon = ToolTipIcon.Info
            Dim Pos As System.Drawing.Point
            Pos = New System.Drawing.Point(110, 0)
            toolTip1.Show("(siehe Vertragsdaten)", txtdAb, Pos, 4000)
        End If
    End Sub

    Private Sub txtdBis_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdBis.Validated
        If IsDate(txtdBis.Text) = False Then Return
        If txtdVertragsende.Text = "" Then
            txtdVertragsende.Text = txtdBis.Text
            Dim toolTip1 As New ToolTip()
            toolTip1.ToolTipTitle = "Datum wurde auch als Vertragsende gesetzt."
            toolTip1.ToolTipIcon = ToolTipIcon.Info
            Dim Pos As System.Drawing.Point
            Pos = New System.Drawing.Point(110, 0)
            toolTip1.Show("(siehe Vertragsdaten)", txtdBis, Pos, 4000)
        ElseIf IsDate(txtdVertragsende.Text) AndAlso CDate(txtdBis.Text) <> CDate(txtdVertragsende.Text) Then
            Dim toolTip1 As New ToolTip()
            toolTip1.ToolTipTitle = "Bitte überprüfen Sie auch das Vertragsende."
            toolTip1.ToolTipIcon = ToolTipIcon.Info
            Dim Pos As System.Drawing.Point
            Pos = New System.Drawing.Point(110, 0)
            toolTip1.Show("(siehe Vertragsdaten)", txtdBis, Pos, 4000)
        End If
    End Sub
    Private Sub txtdVertragsbeginn_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdVertragsbeginn.Validated
        If IsDate(txtdVertragsbeginn.Text) = False Then Return
        If txtdAb.Text = "" Then
            txtdAb.Text = txtdVertragsbeginn.Text
            Dim toolTip1 As New ToolTip()
            toolTip1.ToolTipTitle = "Datum wurde auch als Zahlungsbeginn (ab) gesetzt."
            toolTip1.ToolTipIcon = ToolTipIcon.Info
            Dim Pos As System.Drawing.Point
            Pos = New System.Drawing.Point(110, 0)
            toolTip1.Show("(siehe Einnahmen / Ausgaben)", txtdVertragsbeginn, Pos, 4000)
        ElseIf IsDate(txtdAb.Text) AndAlso CDate(txtdAb.Text) <> CDate(txtdVertragsbeginn.Text) Then
            Dim toolTip1 As New ToolTip()
            toolTip1.ToolTipTitle = "Bitte überprüfen Sie auch den Zahlungsbeginn (ab)."
            toolTip1.ToolTipIcon = ToolTipIcon.Info
            Dim Pos As System.Drawing.Point
            Pos = New System.Drawing.Point(110, 0)
            toolTip1.Show("(siehe Einnahmen / Ausgaben)", txtdVertragsbeginn, Pos, 4000)
        End If
    End Sub
    Private Sub txtdVertragsende_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdVertragsende.Validated
        If IsDate(txtdVertragsende.Text) = False Then Return
        If txtdBis.Text = "" Then
            txtdBis.Text = txtdVertragsende.Text
            Dim toolTip1 As New ToolTip()
            toolTip1.ToolTipTitle = "Datum wurde auch als Zahlungsende (bis) gesetzt."
            toolTip1.ToolTipIcon = ToolTipIcon.Info
            Dim Pos As System.Drawing.Point
            Pos = New System.Drawing.Point(110, 0)
            toolTip1.Show("(siehe Einnahmen / Ausgaben)", txtdVertragsende, Pos, 4000)
        ElseIf IsDate(txtdBis.Text) AndAlso CDate(txtdBis.Text) <> CDate(txtdVertragsende.Text) Then
            Dim toolTip1 As New ToolTip()
            toolTip1.ToolTipTitle = "Bitte überprüfen Sie auch das Zahlungsende (bis)."
            toolTip1.ToolTipIcon = ToolTipIcon.Info
            Dim Pos As System.Drawing.Point
            Pos = New System.Drawing.Point(110, 0)
            toolTip1.Show("(siehe Einnahmen / Ausgaben)", txtdVertragsende, Pos, 4000)
        End If
    End Sub

#End Region
End Class
