''' <summary>
''' The salary contract (dialog 22): the employment contract with employer and employee, and the
''' monthly gross salary as an income of its category ("Lohn, Gehalt"), stored through c_V_EA as
''' its sibling Form_VEA stores a contract with income or expense.
''' </summary>
Partial Public Class Form_Gehalt
    Inherits System.Windows.Forms.Form

    Private AenderArt As eAenderArt
    ''' <summary>
    ''' Result starts as Abbruch, so closing the window by any route other than a completed save
    ''' reports a cancel through GetResult.
    ''' </summary>
    Private Result As eAenderArt = eAenderArt.Abbruch
    Private Absender As eAbsender
    Private DialogSeite As Byte
    Private VNr As Long
    ''' <summary>
    ''' Kategorie is used only for new records, to look up the income category by its text among the
    ''' 'Einnahmen' rows of oLiKat.
    ''' </summary>
    Private Kategorie As String = ""
    Private oForm As Class_Fenster
    Private oVEA As New c_V_EA
    Private oLiKat As New cListenKategorie
    ''' <summary>
    ''' For an existing contract Aufruf assigns this ID; for a new one DatenLesen takes the ID that
    ''' oVEA generates while loading.
    ''' </summary>
    Public ID_Vertrag As Guid

    ''' <summary>
    ''' The category list and both combos are filled here, before any Aufruf call, so DatenLesen can
    ''' select stored values and DatenFromFormToObj can search oLiKat.
    ''' </summary>
    Sub New()
        InitializeComponent()
        oForm = New Class_Fenster(Me)
        oForm.FormStarten()
        M_Prog.SetGradientToLabel(lbl_Uebs, Color.FromArgb(255, 245, 245, 245), Color.FromArgb(255, 213, 213, 213), 90)
        oLiKat.FuellenAusDB()
        Service.ComboFuellen_Vertragskategorie_EAAuswahl(comiVKat, True, True)
        Service.ComboFuellen_Personen(comiVertragseigner, False, False)
    End Sub

    Friend Sub AufrufNeu(ByVal Absender_ As eAbsender, ByVal Kategorie_ As String, ByVal Art As String, ByVal VNr_ As Long)
        ' The mode is set before DatenLesen, which only fetches a fresh ID for Neu; ShowDialog
        ' blocks until the window closes, so the caller reads GetResult afterwards.
        Text &= " | Neuanlage"
        AenderArt = eAenderArt.Neu
        Absender = Absender_
        Kategorie = Kategorie_
        VNr = VNr_
        DatenLesen()
        Service.Vertragseigner_Voreinstellung(comiVertragseigner)
        ' The delete and change-mode buttons are hidden because nothing is stored yet.
        but_loeschen.Visible = False
        but_Aenderungsmodus.Visible = False
        ShowDialog()
    End Sub

    Friend Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As eAenderArt, ByVal DialogSeite_ As Byte, ByVal Absender_ As eAbsender)
        ' The ID must be set before DatenLesen, which loads the contract by it.
        ID_Vertrag = ID_
        AenderArt = AenderArt_
        DialogSeite = DialogSeite_
        Absender = Absender_
        DatenLesen()
        but_Aenderungsmodus.Visible = False
        If AenderArt = eAenderArt.Aendern Then Text &= " | ändern"
        If AenderArt = eAenderArt.Loeschen Then
            Text &= " | LÖSCHEN"
            but_loeschen.Visible = False
            lbl_LoeschFrage.Visible = True
            ' The inputs are locked so the record is only shown for confirmation, and focus starts
            ' on the cancel button rather than OK.
            oForm.ControlsSperren(True)
            ActiveControl = but_Abbrechen
        End If
        If AenderArt = eAenderArt.Anzeigen Or AenderArt = eAenderArt.AnzeigenAendern Then
            Text &= " | anzeigen"
            but_loeschen.Visible = False
            but_OK.Visible = False
            oForm.ControlsSperren(True)
            ' AnzeigenAendern is narrowed to Anzeigen, so both open read-only with OK hidden and
            ' nothing can be saved.
            AenderArt = eAenderArt.Anzeigen
        End If
        ' This header is built after DatenLesen because it reads the name and employer that
        ' DatenLesen filled in.
        lbl_Uebs.Text = " " & txtsVBezeichnung.Text & " bei " & lbl_Vertragspartner.Text
        ShowDialog()
    End Sub

    Private Sub DatenLesen()
        ' For Neu only the generated ID is kept and every field stays empty; otherwise the stored
        ' values fill the form.
        oVEA.Projektdaten_Laden(AenderArt, ID_Vertrag)
        If AenderArt = eAenderArt.Neu Then
            ID_Vertrag = oVEA.ID_Vertrag
            Exit Sub
        End If
        With oVEA.oVertrag
            txtsVBezeichnung.Text = .Vertragsbezeichnung
            comiVKat.Tag = .VKategorie
            Class_Fenster.TagToSTE_Comi(comiVKat)
            txt_Vertragsnummer.Text = .Vertragsnummer
            ' Date.MinValue stands for no date, so such dates leave the box empty instead of
            ' showing the minimum date.
            If .Vertragsbeginn > Date.MinValue Then txtdVertragsbeginn.Text = .Vertragsbeginn.ToShortDateString
            If .Vertragsende > Date.MinValue Then txtdVertragsende.Text = .Vertragsende.ToShortDateString
            txt_Memo.Text = .Memo
            comiVertragseigner.Tag = .Vertragseigner
            Class_Fenster.TagToSTE_Comi(comiVertragseigner)
            VNr = .VArt
        End With
        txtwBrutto.Text = FormatNumber(oVEA.oEinAus.Betrag)
        ' The employer name is cut to 30 characters, the same limit used when a new employer is
        ' chosen.
        lbl_Vertragspartner.Text = Strings.Left(oVEA.oVP.Firma1, 30)
    End Sub

    ''' <summary>The checks of Form_VEA's contract page, and the monthly gross salary as a required amount.</summary>
    Private Function Validierung() As Boolean
        For Each t As TextBox In {txtdVertragsbeginn, txtdVertragsende}
            oForm.ValiDatum(t)
            ' ValiDatum leaves Date.MinValue in Tag when the text is not a valid date; this
            ' function shows no message of its own for that case and stops.
            If t.Text <> "" And CDate(t.Tag) = Date.MinValue Then Return False
        Next
        ' Later checks and the save read the amount from Tag, so it must be validated here first.
        oForm.ValiBetrag(txtwBrutto)
        Dim Fehler As Control = Nothing, sText As String = ""
        If lbl_Vertragspartner.Text.Trim = "" Then
            Fehler = lbl_Vertragspartner : sText = "Bitte den Arbeitgeber wählen."
        ElseIf comiVKat.SelectedIndex < 1 Then
            Fehler = comiVKat : sText = "Bitte die Vertragskategorie wählen."
        ElseIf txtsVBezeichnung.Text.Trim = "" Then
            Fehler = txtsVBezeichnung : sText = "Bitte eine Vertragsbezeichnung eingeben."
        ElseIf CDate(txtdVertragsende.Tag) > Date.MinValue AndAlso CDate(txtdVertragsende.Tag) < CDate(txtdVertragsbeginn.Tag) Then
            Fehler = txtdVertragsende : sText = "Vertragsende liegt vor dem Vertragsbeginn"
        ElseIf Not IsNumeric(txtwBrutto.Text) Then
            Fehler = txtwBrutto : sText = "Bitte das monatliche Bruttogehalt eingeben."
        End If
        ' Only the first failing check is reported; its tab is brought to front so the faulty
        ' control is visible.
        If Fehler Is Nothing Then Return True
        TabControl1.SelectedTab = If(Fehler Is txtwBrutto, TabPage_EinAus, TabPageVertrag)
        Class_Fehler.Validierungsfehler(Fehler, 1, "Arbeitsvertrag", sText)
        Return False
    End Function

    ''' <summary>
    ''' DatenFromFormToObj relies on Validierung having run, because it converts the parsed values
    ''' in the Tag properties with CDate and CDbl.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        With oVEA.oVertrag
            .Vertragsbezeichnung = txtsVBezeichnung.Text.Trim
            .VKategorie = CInt(comiVKat.SelectedValue)
            .Vertragsart1 = comiVKat.Text
            .Vertragsnummer = txt_Vertragsnummer.Text
            .Vertragsbeginn = CDate(txtdVertragsbeginn.Tag)
            .Vertragsende = CDate(txtdVertragsende.Tag)
            .Memo = txt_Memo.Text
            .Vertragseigner = CByte(comiVertragseigner.SelectedValue)
            .Dialog = 22
            .DialogSeite = 1
            .VArt = VNr
        End With
        With oVEA.oEinAus
            If AenderArt = eAenderArt.Neu Then
                .idKunde = M_Prog.IDKunde
                ' Quotes in Kategorie are doubled for the Select filter; when no row matches, bKat
                ' keeps its current value. Customer and category are set only for new records, so
                ' a change keeps the stored ones.
                Dim Kat As DataRow() = oLiKat.Get_DT.Select("txt_Kategorie = 'Einnahmen' AND txt_Text = '" & Replace(Kategorie, "'", "''") & "'")
                If Kat.Length > 0 Then .bKat = CByte(Kat(0)("lon_identNr"))
            End If
            .Bezeichnung = txtsVBezeichnung.Text.Trim
            .EinAus = True
            .Betrag = CDbl(txtwBrutto.Tag)
            .Intervallallmon = 1
            .Ab = CDate(txtdVertragsbeginn.Tag)
            .Bis = CDate(txtdVertragsende.Tag)
            ' The due date is the contract start, for example 01.03. for a start of 01.03.;
            ' without a start it falls back to today.
            .Faellig = If(.Ab > Date.MinValue, .Ab, Today)
            .Dialogseite = 1
            .Art = 0 'kein Kapitalertrag, also kein Steuerabzug
            .ArtBerechnung = 0
            .Zahlungsart = 2 'Überweisung
            ' The yearly amount is computed only after Betrag and the interval are set, and the
            ' net figure is taken to be equal to it.
            .jahrBetrag = .JahrBetrag_setzen
            .jahrNetto = .jahrBetrag
        End With
        ' The four reminders as Form_VEA numbers them: earliest notice, given notice to, contract end, renewal.
        Dim Termine As cTermine() = {oVEA.oTermine1, oVEA.oTermine2, oVEA.oTermine3, oVEA.oTermine4}
        ' Apart from Vertragsende, which was just set, these dates are not edited in this form and
        ' keep the values loaded into oVertrag.
        Dim Daten As Date() = {oVEA.oVertrag.KuendFruehestens, oVEA.oVertrag.gekuendigtZum, oVEA.oVertrag.Vertragsende, oVEA.oVertrag.Verlaengerungsdatum}
        Dim Texte As String() = {"Kündigungsmöglichkeit für  ", "Vertrag gekündigt:  ", "Vertragsende:  ", "Vertragsverlängerungsdatum:  "}
        For i As Integer = 0 To 3
            With Termine(i)
                .Datum = Daten(i)
                ' An empty date (Date.MinValue) gets an empty text; otherwise the text is capped
                ' at 255 characters.
                .sText = If(.Datum = Nothing, "", Strings.Left(Texte(i) & oVEA.oVertrag.Vertragsbezeichnung & " - Nr. " & oVEA.oVertrag.Vertragsnummer & " bei " & oVEA.oVP.Firma1, 255))
                .Betrag = 0
                .manuell = False
                .intern = False
                .Anlass = "Termin autom."
                .idKunde = M_Prog.IDKunde
                .PersNr = oVEA.oVertrag.Vertragseigner
                ' The running numbers 1 to 4 follow the array order above.
                .lfdNr = CByte(i + 1)
            End With
        Next
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ' Deleting skips validation and copying, and saves the loaded objects with the mode
        ' Loeschen.
        If AenderArt <> eAenderArt.Loeschen Then
            If Not Validierung() Then Exit Sub
            DatenFromFormToObj()
        End If
        oVEA.Projektdaten_Speichern(AenderArt)
        ' Result is set only after the save has run, so a failed validation leaves the cancel
        ' result in place.
        Result = AenderArt
        Close()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = eAenderArt.Abbruch
        Close()
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        ' No is the default button; only Yes switches the mode to Loeschen and reuses the OK path.
        If MessageBox.Show("Wirklich alle Daten dieses Arbeitsvertrages unwiderrufbar löschen?", "Löschen", MessageBoxButtons.YesNo,
                           MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            AenderArt = eAenderArt.Loeschen
            but_OK_Click(sender, e)
        End If
    End Sub

    ''' <summary>The employer, chosen from the contract partners as in Form_VEA.</summary>
    Private Sub but_WahlNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WahlNeu.Click, lbl_Vertragspartner.Click
        Dim Dia As New Form_Vertragspartner_Liste()
        ' The current employer is preselected; only on OK are its ID and data taken over,
        ' otherwise the old employer stays.
        If oVEA.oVP.ID <> Guid.Empty Then Dia.ID = oVEA.oVP.ID
        Dia.Create(False, True, True, True, True, False, False)
        If Dia.Result = eAenderArt.OK Then
            lbl_Vertragspartner.Text = Strings.Left(Dia.ResultName, 30)
            oVEA.oVP.ID = Dia.ID
            oVEA.oVP.DatenLesenAusDB()
        End If
        Dia.Dispose()
    End Sub

    ''' <summary>
    ''' Callers read this after ShowDialog returns: it holds the mode that was saved, or Abbruch.
    ''' </summary>
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property

End Class
