Option Strict Off

Partial Class Form_Sonstiges
    Inherits System.Windows.Forms.Form

#Region "Constructor"
    ''' <summary>
    ''' InitializeComponent runs first so the controls exist before the window helper, the data
    ''' object and the gradient on lbl_Uebs are set up; the form is then prepared for small screens.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        oForm = New Class_Fenster(Me)
        oSO = New Class_Sonstiges
        oForm.FormStarten()
        SetGradientToLabel(lbl_Uebs, Color.FromArgb(-329227), Color.FromArgb(-4144984), 90)
        oForm.ForSmallScreens(True)
    End Sub
#End Region

#Region "Neu aufrufen, Aufrufen"
    ''' <summary>
    ''' Neuanlage nach Form_Wahl: Kategorie ist die Vermögens- bzw. Verbindlichkeitskategorie (z.B.
    ''' "Beteiligungen", Dialog 17, sonst Dialog 10), Art die gewählte Art dieser Kategorie.
    ''' </summary>
    Friend Sub AufrufNeu(ByVal Absender_ As eAbsender, ByVal Kategorie As String, ByVal Art As String)
        ' Opens the dialog for a new entry and blocks until Ende or Abbrechen hides it; afterwards
        ' the caller reads GetResult.
        Me.Text = Me.Text & " | " & "Neuanlage"
        AenderArt = eAenderArt.Neu
        Absender = Absender_
        ' Start stays True until just before ShowDialog, so ComiVVKategorie_SelectedIndexChanged
        ' ignores the combo changes made while the form is being filled; Kategorie_geaendert is
        ' therefore called explicitly below.
        Start = True
        ' Every sender except Verbindlichkeiten counts as claim/asset. This must be set before
        ' DatenLesen, because Kategorien_laden picks the "vermoegen" or "verbindlichkeiten" list
        ' from VermFord.
        VermFord = (Absender <> eAbsender.Verbindlichkeiten)
        Beteiligung = (Kategorie = "Beteiligungen")
        ' FormNr is later stored as Dialog. When an entry is read back, DatenLesen treats Dialog
        ' 17 as Beteiligung, so a new Beteiligung reopens in the same mode.
        FormNr = IIf(Beteiligung, 17, 10)
        ListenLaden()
        Vertragseigner_Voreinstellung(comiVertragseigner)
        DatenLesen()
        ' Errors while presetting the category and the kind are ignored, and the dialog still
        ' opens with whatever selection results.
        Try
            If Kategorie <> "" Then ComiVVKategorie.Text = Kategorie
            Kategorie_geaendert()
            If Art <> "" Then comiArt.Text = Art
        Catch ex As Exception
        End Try
        ' A new entry starts with today as its value date.
        txtdWertdatum.Text = Today.ToShortDateString
        Ansicht_setzen()
        ' Deleting and dissolving are hidden because nothing has been stored yet.
        but_loeschen.Visible = False
        but_KontoAufloesen.Visible = False
        TabControl1.SelectedIndex = 0
        Start = False
        ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens an existing contract. AenderArt_ is converted with CType, so it must hold the enum's
    ''' numeric value as text, for example "2" rather than a member name.
    ''' </summary>
    Friend Sub Aufruf(ByVal ID_VermVerb As Guid, ByVal ID_Vertrag_ As Guid, ByVal AenderArt_ As String, ByVal DialogSeite As Byte, ByVal Absender_ As eAbsender)
        ID_Vertrag = ID_Vertrag_
        AenderArt = CType(AenderArt_, eAenderArt)
        Absender = Absender_
        Start = True
        ListenLaden()
        ' DatenLesen sets VermFord, Beteiligung and FormNr from the stored record, so
        ' Ansicht_setzen has to run after it.
        DatenLesen()
        Ansicht_setzen()
        EAsInDGVanzeigen()

        If AenderArt = eAenderArt.Aendern Then Me.Text = Me.Text & " | " & "ändern"
        ' AnzeigenAendern is handled like Anzeigen. The form is locked and AenderArt collapses to
        ' Anzeigen from here on.
        If AenderArt = eAenderArt.Anzeigen Or AenderArt = eAenderArt.AnzeigenAendern Then
            Me.Text = Me.Text & " | " & "anzeigen"
            but_loeschen.Visible = False
            but_ok.Visible = False
            oForm.ControlsSperren(True)
            AenderArt = eAenderArt.Anzeigen
        End If
        ' The checkbox state comes from the stored geloescht flag through TagToSTE in DatenLesen.
        ' A dissolved contract is locked, but the checkbox alone is enabled again.
        If chk_KontoAufgeloest.Checked Then
            but_KontoAufloesen.Visible = False
            lbl_Uebs.ForeColor = Color.DarkRed
            lbl_Uebs.Text = lbl_Uebs.Text & "  | erloschen"
            oForm.ControlsSperren(True)
            chk_KontoAufgeloest.Enabled = True
        End If
        lbl_KreditSicherheit.Visible = oSO.oVermVerb.JN_Kreditsicherheit
        ' DialogSeite counts tabs from 1, and 0 keeps the current tab. For example, DialogSeite 2
        ' selects index 1.
        If DialogSeite > 0 Then TabControl1.SelectedIndex = DialogSeite - 1
        Start = False
        ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs once the dialog is visible. The aufloesen and Loeschen modes start their actions at
    ''' once with Nothing arguments, which the handlers do not read.
    ''' </summary>
    Private Sub Form_Sonstiges_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If Not InformationsseitenAnzeigen Then TabControl1.TabPages.Remove(TabPageInformationen)
        If AenderArt = eAenderArt.aufloesen Then but_KontoAufloesen_Click(Nothing, Nothing)
        If AenderArt = eAenderArt.Loeschen Then but_loeschen_Click(Nothing, Nothing)
    End Sub

    ''' <summary>Überschrift und die nur für Vermögen (Forderungen) geltenden Felder.</summary>
    Private Sub Ansicht_setzen()
        ' Beteiligung overrides the heading chosen by VermFord.
        lbl_Uebs.Text = IIf(VermFord, " Sonstige Forderung / Vermögen", " Sonstige Verbindlichkeit")
        If Beteiligung Then lbl_Uebs.Text = " Beteiligung"
        PanelVermFord.Visible = VermFord
        ' Purpose value 3 is the only one that shows the purpose text and its details button.
        ' Validierung and DatenFromFormToObj test the same value 3.
        lbl_VerwendungText.Visible = VermFord AndAlso comiVerwendung.SelectedValue = 3
        but_VwzDetails.Visible = lbl_VerwendungText.Visible
        Buttons_VP_de_aktivieren()
    End Sub
#End Region

#Region "ListenLaden, DatenLesen"
    Private Sub ListenLaden()
        ' While bListenLaden is True, the category SelectedIndexChanged handler returns without
        ' reloading the kinds.
        bListenLaden = True
        Dim oList As New cListen
        oList.FuellenAusDB()
        ComboFuellen_Personen(comiVertragseigner, False, False)
        oList.ComboFuellen_Listen(comiSicherheit, "Sicherheit", True)
        oList.ComboFuellen_Listen(ComiLiquiditaet, "Liquiditaet", True)
        oList.ComboFuellen_Listen(comiVerwendung, "Anlagezweck", True)
        oList = Nothing
        Service.ComboFuellen_Vertragskategorie_EAAuswahl(comiVKategorie, True, True)
        bListenLaden = False
    End Sub

    ''' <summary>
    ''' Die Vermögens- bzw. Verbindlichkeitskategorien aus ListenKategorie; die Kategorie hat ihre
    ''' Nummer (bKategorie) in lon_IdentNr.
    ''' </summary>
    Private Sub Kategorien_laden()
        bListenLaden = True
        Dim oLK As New cListenKategorie
        oLK.FuellenAusDB()
        ' The list name depends on VermFord, so VermFord has to be final before this runs.
        oLK.ComboFuellen_Listen(ComiVVKategorie, IIf(VermFord, "vermoegen", "verbindlichkeiten"), "", False)
        bListenLaden = False
    End Sub

    ''' <summary>
    ''' Die Arten der gewählten Kategorie; Wert ist die Vertragsnummer lon_VNr (VermVerb.lon_Art).
    ''' Beteiligungen haben ihre Arten in der Liste "Beteiligungen" (lon_IdentNr = lon_VNr).
    ''' </summary>
    Private Sub Kategorie_geaendert()
        bListenLaden = True
        ' DataSource is cleared first because a WinForms ComboBox throws when Items is changed
        ' while it is data-bound.
        comiArt.DataSource = Nothing
        comiArt.Items.Clear()
        ' The text test also covers a new entry in which the user picks "Beteiligungen" after
        ' opening the dialog with another category.
        If Beteiligung Or ComiVVKategorie.Text = "Beteiligungen" Then
            Dim oList As New cListen
            oList.FuellenAusDB()
            oList.ComboFuellen_Listen(comiArt, "Beteiligungen", True)
        Else
            Dim oLK As New cListenKategorie
            oLK.FuellenAusDB()
            oLK.ComboFuellen_Listen(comiArt, ComiVVKategorie.Text, "", True)
            ' ValueMember is only set when the category list returned kinds.
            If comiArt.Items.Count > 0 Then comiArt.ValueMember = "Text2"
        End If
        bListenLaden = False
    End Sub

    Private Sub ComiVVKategorie_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComiVVKategorie.SelectedIndexChanged
        ' Skips reloading during list filling and during the initial setup, where the callers run
        ' Kategorie_geaendert themselves.
        If bListenLaden Or Start Then Exit Sub
        Kategorie_geaendert()
    End Sub

    Private Sub DatenLesen()
        oSO.Projektdaten_Laden(AenderArt, ID_Vertrag, Guid.Empty)
        ' A new entry has no stored fields. Only the new contract ID is taken over and the
        ' category list is filled.
        If AenderArt = eAenderArt.Neu Then
            ID_Vertrag = oSO.ID_Vertrag
            Kategorien_laden()
            Exit Sub
        End If
        Try
            With oSO.oVermVerb
                VermFord = .VermFord
                Beteiligung = (.Dialog = 17)
                FormNr = .Dialog
                Kategorien_laden()
                ' The category text is set before Kategorie_geaendert so that the kinds list
                ' matches the stored category.
                ComiVVKategorie.Text = .Kategorie
                Kategorie_geaendert()
                ' Values go into the Tag properties. TagToSTE at the end copies them into the
                ' controls, and Ende reverses the copy with STEtoTag.
                comiArt.Tag = .Art.ToString
                txt_Bezeichnung.Tag = .Bezeichnung
                txtwNominalbetrag.Tag = .Nominalbetrag
                txtwWertAktuell.Tag = .WertAktuell
                txtdWertdatum.Tag = .Wertdatum
                TxtdAb.Tag = .Startdatum
                TxtdBis.Tag = .Enddatum
                txtpRendite.Tag = .Rendite
                comiSicherheit.Tag = .Sicherheit
                ComiLiquiditaet.Tag = .Liquiditaet
                comiVerwendung.Tag = .Verwendung
                ' MinValue marks an unset target amount or date. For example, text "Auto" with
                ' target amount 5000 and no date gives "Auto | " followed by 5000 in the number
                ' format, and no date part.
                lbl_VerwendungText.Tag = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") + IIf(.Verw_ZielDatum > DateTime.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
            End With
            With oSO.oVertrag
                comiVertragseigner.Tag = .Vertragseigner
                txt_VBezeichnung.Tag = .Vertragsbezeichnung
                comiVKategorie.Tag = .VKategorie
                txtsVertragsnummer.Tag = .Vertragsnummer
                txtdVertragsbeginn.Tag = .Vertragsbeginn
                txtdVertragsende.Tag = .Vertragsende
                txtsMemo.Tag = .Memo
                chk_KontoAufgeloest.Tag = .geloescht
                chk_KontoAufgeloest.Visible = .geloescht
            End With
            ' The partner's company name is cut to 30 characters for the label.
            lbl_Vertragspartner.Text = Strings.Left(oSO.oVP.Firma1, 30)
            With oSO.oTermine1
                txt_Termin.Tag = .sText
                txtdTermin.Tag = .Datum
            End With
            oForm.TagToSTE()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form Sonstiges, DatenLesen")
        End Try
    End Sub
#End Region

#Region "OK, Abbrechen, Löschen, Auflösen"
    Private Sub but_ok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_ok.Click
        Ende()
    End Sub

    Private Sub but_abbrechen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_abbrechen.Click
        ' The form is hidden rather than closed, so the caller can still read GetResult after
        ' ShowDialog returns.
        Result = eAenderArt.Abbruch
        oSO = Nothing
        Hide()
    End Sub

    Private Sub but_loeschen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_loeschen.Click
        ' No is the default button. Answering No switches to editing mode, so when deletion was
        ' requested from Shown the dialog stays open for changes.
        If MessageBox.Show("Diesen Eintrag mit allen Einnahmen und Ausgaben unwiderrufbar löschen?", "Löschen", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            AenderArt = eAenderArt.Aendern
            Exit Sub
        End If
        AenderArt = eAenderArt.Loeschen
        Ende()
    End Sub

    ''' <summary>
    ''' AenderArt is set to Aendern first, so dissolving is saved as an update even when it was
    ''' started in aufloesen mode. The date is read before the dialog is disposed, and cancelling
    ''' leaves this form open.
    ''' </summary>
    Private Sub but_KontoAufloesen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_KontoAufloesen.Click
        AenderArt = eAenderArt.Aendern
        Dim dlgKa As New Form_Vertragsaufloesung(1)
        dlgKa.ShowDialog()
        Dim dat As Date = dlgKa.dtp_aufloesungsdatum.Value
        Dim Erg As eAenderArt = dlgKa.result
        dlgKa.Dispose()
        If Erg = eAenderArt.Abbruch Then Exit Sub
        chk_KontoAufgeloest.Checked = True
        txtdVertragsende.Text = dat.ToShortDateString
        Ende()
    End Sub

    ''' <summary>
    ''' Deletion skips validation and the copy into the data objects. If validation fails, the
    ''' method returns and the dialog stays open. Otherwise the saved mode becomes Result.
    ''' </summary>
    Private Sub Ende()
        If AenderArt <> eAenderArt.Loeschen Then
            oForm.STEtoTag()
            ' STEtoTag must come before Validierung, because the checks read Tag values such as
            ' TxtdAb.Tag and txtdVertragsbeginn.Tag.
            If Not Validierung() Then Exit Sub
            DatenFromFormToObj()
        End If
        oSO.Projektdaten_Speichern(AenderArt)
        Result = AenderArt
        oSO = Nothing
        Hide()
    End Sub

    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property

    ''' <summary>
    ''' Each check returns an empty string on success, and the first failure ends validation with
    ''' False. The lower bounds make the end dates no earlier than their start dates.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim oVali As New Validierung1
        oVali.TabCon = TabControl1
        oVali.TabPageNr = 0
        If oVali.Pruefe_Text(txt_Bezeichnung, True, 1, 50) <> "" Then Return False
        If oVali.Pruefe_comi(comiVertragseigner, True) <> "" Then Return False
        If oVali.Pruefe_Betrag(txtwWertAktuell, True, 1, 0, 0) <> "" Then Return False
        If oVali.Pruefe_Datum(txtdWertdatum, False, Nothing, Date.MaxValue) <> "" Then Return False
        If oVali.Pruefe_Betrag(txtwNominalbetrag, False, 1, 0, 0) <> "" Then Return False
        If oVali.Pruefe_Datum(TxtdAb, False, Nothing, Date.MaxValue) <> "" Then Return False
        If oVali.Pruefe_Datum(TxtdBis, False, CDate(TxtdAb.Tag), Date.MaxValue) <> "" Then Return False
        If oVali.Pruefe_DoubleZahl(txtpRendite, False, 0, 0, 0) <> "" Then Return False
        If VermFord Then
            If oVali.Pruefe_comi(comiSicherheit, True) <> "" Then Return False
            ' The purpose text is not a field on the form. For purpose 3 it must already be
            ' present in oSO.oVermVerb.
            If comiVerwendung.SelectedValue = 3 AndAlso oSO.oVermVerb.VerwendungText = "" Then
                TabControl1.SelectedIndex = 0
                Class_Fehler.Validierungsfehler(but_VwzDetails, 1, "Verwendungszweck", "Bitte erfassen Sie einen Verwendungszweck") : Return False
            End If
        End If
        If oVali.Pruefe_Text(txt_VBezeichnung, False, 0, 50) <> "" Then Return False
        If oVali.Pruefe_Datum(txtdVertragsbeginn, False, Nothing, Date.MaxValue) <> "" Then Return False
        If oVali.Pruefe_Datum(txtdVertragsende, False, CDate(txtdVertragsbeginn.Tag), Date.MaxValue) <> "" Then Return False
        If oVali.Pruefe_Datum(txtdTermin, False, Nothing, Date.MaxValue) <> "" Then Return False
        If oVali.Pruefe_Text(txtsMemo, False, 0, 30000) <> "" Then Return False
        Return True
    End Function

    ''' <summary>
    ''' VermVerb trägt Kategorie und Art der Wahl; eine Forderung (VermFord) zählt zum Vermögen, eine
    ''' Verbindlichkeit nicht. Ohne eigene Vertragsbezeichnung gilt die Bezeichnung.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        ' The kind stays 0 when the kind combo's Tag is not numeric.
        Dim lArt As Long = 0
        If IsNumeric(comiArt.Tag) Then lArt = CLng(comiArt.Tag)
        ' A new entry whose chosen category is "Beteiligungen" is stored with Dialog 17, even when
        ' it was opened as Dialog 10.
        If AenderArt = eAenderArt.Neu AndAlso ComiVVKategorie.Text = "Beteiligungen" Then Beteiligung = True : FormNr = 17
        Try
            With oSO.oVermVerb
                .Eigentuemer = CByte(comiVertragseigner.Tag)
                .Art = lArt
                .Dialog = CByte(FormNr)
                .Bezeichnung = CStr(txt_Bezeichnung.Tag)
                .VermFord = VermFord
                .Vermoegen = False
                .Kategorie = IIf(Beteiligung AndAlso ComiVVKategorie.Text = "", "Beteiligungen", ComiVVKategorie.Text)
                .bKategorie = CByte(Val(ComiVVKategorie.SelectedValue))
                .Art1 = comiArt.Text
                .Nominalbetrag = CDbl(txtwNominalbetrag.Tag)
                .WertAktuell = CDbl(txtwWertAktuell.Tag)
                ' An empty value date, held as Date.MinValue, is saved as today.
                .Wertdatum = IIf(CDate(txtdWertdatum.Tag) = Date.MinValue, Today, CDate(txtdWertdatum.Tag))
                .Startdatum = CDate(TxtdAb.Tag)
                .Enddatum = CDate(TxtdBis.Tag)
                .Rendite = CDbl(txtpRendite.Tag)
                .RenditeAktuell = .Rendite
                .Liquiditaet = CByte(Val(ComiLiquiditaet.Tag))
                .Sicherheit = CByte(Val(comiSicherheit.Tag))
                ' Only claims keep a purpose. For every other purpose value, the next line clears
                ' the purpose text, the target amount and the target date.
                .Verwendung = IIf(VermFord, CByte(Val(comiVerwendung.Tag)), 0)
                If .Verwendung <> 3 Then .VerwendungText = "" : .Verw_ZielBetrag = Double.MinValue : .Verw_ZielDatum = Nothing
                .DialogSeite = 1
                .KontoNr = Strings.Left(CStr(txtsVertragsnummer.Tag), 20)
            End With
            With oSO.oVertrag
                .Vertragseigner = CByte(comiVertragseigner.Tag)
                .VArt = lArt
                .Dialog = CByte(FormNr)
                .VKategorie = CInt(Val(comiVKategorie.Tag))
                ' Without its own contract name, the contract takes the entry's name.
                .Vertragsbezeichnung = IIf(CStr(txt_VBezeichnung.Tag) = "", CStr(txt_Bezeichnung.Tag), CStr(txt_VBezeichnung.Tag))
                .Vertragsart1 = ComiVVKategorie.Text
                .Vertragsart2 = comiArt.Text
                .Vertragsnummer = CStr(txtsVertragsnummer.Tag)
                .Vertragsbeginn = CDate(txtdVertragsbeginn.Tag)
                .Vertragsende = CDate(txtdVertragsende.Tag)
                .Memo = CStr(txtsMemo.Tag)
                .DialogSeite = 1
                ' The customer ID is only assigned to a new contract.
                If AenderArt = eAenderArt.Neu Then .idKunde = IDKunde
                .geloescht = chk_KontoAufgeloest.Checked
            End With
            ' 1. Termin: der eigene Termin, 2. Termin: Ende der Laufzeit.
            With oSO.oTermine1
                .Datum = CDate(txtdTermin.Tag)
                ' Without its own appointment text, the first appointment uses the entry's name,
                ' cut to 255 characters.
                .sText = Strings.Left(IIf(CStr(txt_Termin.Tag) = "", oSO.oVermVerb.Bezeichnung, CStr(txt_Termin.Tag)), 255)
                .Betrag = oSO.oVermVerb.WertAktuell
                .manuell = False
                .idKunde = IDKunde
                .PersNr = oSO.oVertrag.Vertragseigner
                .intern = False
                .Anlass = "Termin autom."
                .lfdNr = 1
            End With
            With oSO.oTermine2
                .Datum = oSO.oVermVerb.Enddatum
                ' For example, name "Darlehen", number "123" and partner "Bank" give "Ende der
                ' Laufzeit:  Darlehen - Nr. 123 bei Bank". Parts with an empty number or partner
                ' are left out.
                .sText = Strings.Left("Ende der Laufzeit:  " & oSO.oVermVerb.Bezeichnung & IIf(oSO.oVertrag.Vertragsnummer <> "", " - Nr. " & oSO.oVertrag.Vertragsnummer, "") & IIf(oSO.oVP.Firma1 <> "", " bei " & oSO.oVP.Firma1, ""), 255)
                .Betrag = oSO.oVermVerb.WertAktuell
                .manuell = False
                .idKunde = IDKunde
                .PersNr = oSO.oVertrag.Vertragseigner
                .intern = False
                .Anlass = "Termin autom."
                .lfdNr = 2
            End With
            ' This runs only after all four objects are filled. Errors are reported here and do
            ' not reach Ende, so Ende still goes on to Projektdaten_Speichern.
            oSO.Daten_Aktualisieren()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Sonstiges > DatenFromFormToObj")
        End Try
    End Sub
#End Region

End Class
