' Moves the entries of a loan dialog into the data objects held in oDR, and handles the dialog's
' buttons and tab pages. DatenFromFormToObj fills five sections in order: the contract, the
' liability record, the loan details, the recurring payment and two automatic appointments. The
' order matters because later sections read values that earlier ones set. Partner selection goes
' through VP_Aufruf, which reloads oDR.oVP and then updates the Details button. The documents and
' credit-security tabs embed a child form on Enter and remove and dispose it on Leave, while the
' information tab is built once and kept; Cancel sets Result, drops oDR and hides the form, so the
' caller reads GetResult afterwards.
Imports System.Windows
Partial Public Class Form_ImmoAnnuDarlehen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Byte-backed kinds that Darlehensart is compared against; only the fixed-term kind writes an
    ''' end date into the contract and the liability record.
    ''' </summary>
    Private Enum DarlArt As Byte
        Annuitaetendarlehen
        Festdarlehen
    End Enum


    ''' <summary>
    ''' Values are read from the controls' Tag properties, not their displayed Text, and converted
    ''' with CByte, CDbl or CDate; a Tag that cannot be converted throws, which ends the method in
    ''' the Catch block with the objects only partly filled.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        Try
            With oDR.oVertrag
                .Vertragseigner = CByte(comiVertragseigner.Tag)
                .VArt = comiDarlTyp.SelectedValue
                .Dialog = FormNr
                .VKategorie = 3
                .Vertragsbezeichnung = "Darlehensvertrag"

                .Vertragsart1 = comiDarlTyp.Text
                .Vertragsnummer = CStr(txt_Vertragsnummer.Tag)
                .Vertragsbeginn = CDate(txtdVertragsbeginn.Tag)
                If Darlehensart = DarlArt.Festdarlehen Then
                    ' When the fixed-term end date changes, the first appointment is marked not
                    ' done so the reminder for the new date is active again; the comparison has to
                    ' run before the new date is assigned.
                    If .Vertragsende <> lbldVertragsende.Tag Then
                        oDR.oTermine1.erledigt = False
                    End If
                    .Vertragsende = CDate(lbldVertragsende.Tag)
                End If
                .Memo = CStr(txt_Memo.Tag)
                .DialogSeite = 1
                .geloescht = chk_KontoAufgeloest.Checked
            End With

            With oDR.oVermVerb
                .Eigentuemer = CByte(comiVertragseigner.Tag)
                .Art = comiDarlTyp.SelectedValue
                .Dialog = FormNr
                ' The user's name is cut to 42 characters so the 8-character suffix " (FestD)" or
                ' " (AnnuD)" still fits in 50; the combo-box fallback text can be longer, which is
                ' why the final cut to 50 follows.
                .Bezeichnung = Strings.Left(CStr(txt_Bezeichnung.Tag), 42)
                If .Bezeichnung = "" Then .Bezeichnung = comiDarlTyp.Text
                If Darlehensart = DarlArt.Festdarlehen Then .Bezeichnung &= " (FestD)"
                If Darlehensart = DarlArt.Annuitaetendarlehen Then .Bezeichnung &= " (AnnuD)"
                .Bezeichnung = Strings.Left(.Bezeichnung, 50)
                .VermFord = False
                .Vermoegen = False
                .Kategorie = "Immobiliendarlehen"
                .bKategorie = 21
                .Startwert = CDbl(lblwStartwert.Tag)
                .Wertdatum = lbldWertDatum.Tag
                .WertAktuell = CDbl(lblwWertAktuell.Tag)
                If Darlehensart = DarlArt.Festdarlehen Then
                    .Enddatum = CDate(lbldVertragsende.Tag)
                    ' For a fixed-term loan the end value is set equal to the start value.
                    .Endwert = CDbl(lblwStartwert.Tag)
                End If

                .DialogSeite = 1
                .Zinssatz = CDbl(lblpZinssatz.Tag)
            End With

            With oDR.oDetail
                .Disagio = CDbl(lblwDisagio.Tag)
                .gebuehr1 = CDbl(lblwGebuehr1A.Tag)            'AuslösungsGebühr
                .gebuehr2 = CDbl(lblwGebuehr1B.Tag)
                .StartZinssatz = CDbl(lblpStartzinssatz.Tag)
                .StartAnnuitaet = CDbl(lblwStartAnnuitaet.Tag)
                .StartIntervall = CByte(comiStartIntervall.Tag) 'hier ist das (bei AnnuDarl.) oder Tilgung pro Jahr (bei FestDarl. )
                .StartZinsfestBis = CDate(lbldStartZinsFestBis.Tag)

                .Ausbezahlt = Ausbezahlt
                .Zinssatz = CDbl(lblpZinssatz.Tag)
                .ZinsFestBis = CDate(lbldZinsFestBis.Tag)
                .vorDarlEnde = CDate(lbldvoraussDarlEnde.Tag)

                .Zinsberechnungsart = CByte(comiZinsberechnungsart.Tag)
                .StartEffektivZins = CDbl(lblpStartEffektivzins.Tag)
            End With

            With oDR.oEinAus
                ' The customer ID is only set for new records; existing records keep theirs.
                If AenderArt = M_Prog.eAenderArt.Neu Then .idKunde = M_Prog.IDKunde
                .EinAus = False
                .Variabel = False
                ' The two type tags choose the label text and Art: 301010000 gives a
                ' "Darlehensrate" label with Art 151 and the amount from lblwBetrag, and 301020000
                ' gives a "Darlehenszinsen" label with Art 152 and a computed amount; the name is
                ' shortened before the whole text is capped at 50 characters.
                If comiDarlTyp.Tag = 301010000 Then .Bezeichnung = Strings.Left("Darlehensrate (" & Strings.Left(oDR.oVermVerb.Bezeichnung, 18) & " " & oDR.oVertrag.Vertragsnummer & ")", 50) : .Art = 151
                If comiDarlTyp.Tag = 301020000 Then .Bezeichnung = Strings.Left("Darlehenszinsen (" & Strings.Left(oDR.oVermVerb.Bezeichnung, 19) & " " & oDR.oVertrag.Vertragsnummer & ")", 50) : .Art = 152
                .bKat = CByte(comiAusgKategorie.Tag)
                .Intervallallmon = M_EinAus.GetIntervallNr(lbl_IntervallAllMon.Text)
                If comiDarlTyp.Tag = 301010000 Then .Betrag = CDbl(lblwBetrag.Tag)
                'Bei Zinsen: Betrag nach Laufzeit und Wertaktuell berechnen
                If comiDarlTyp.Tag = 301020000 Then
                    ' Interest is only computed when a rate was entered (Tag above
                    ' Double.MinValue) and the current balance is positive; otherwise Betrag keeps
                    ' its previous value.
                    If lblpZinssatz.Tag > Double.MinValue And lblwWertAktuell.Tag > 0 Then
                        ' Zins is called with the method in ZBM over two fixed year-end dates one
                        ' year apart, so its result is used as a year's interest. The next line
                        ' turns it into the amount per payment interval: for example, 1200 per
                        ' year at a 3-month interval gives 1200 / 12 * 3 = 300, rounded to two
                        ' places.
                        .Betrag = Class_KfmRechnen.Zins(ZBM, CDbl(lblwWertAktuell.Tag), CDbl(lblpZinssatz.Tag), #12/31/2001#, #12/31/2002#)
                        .Betrag = Class_KfmRechnen.KfmRunden(.Betrag / 12 * .Intervallallmon, 2)
                    End If
                End If
                ' Rate and interval are copied back into the liability record only once they are
                ' known, so both records carry the same values.
                oDR.oVermVerb.Rate = .Betrag
                oDR.oVermVerb.Intervall = .Intervallallmon
                .Steuerfreibetrag = 0
                .Faellig = CDate(lbldfaellig1.Tag)
                .Bis = CDate(lbldvoraussDarlEnde.Tag)
                .Zahlungsart = CByte(comiZahlungsart.Tag)
                .KontoNr = New System.Guid(comiKontoNR.Tag.ToString)
                .Dialogseite = 1
                .ArtBerechnung = 2
                ' Must run after Betrag and Intervallallmon are set, because the yearly amount is
                ' derived from them.
                .jahrBetrag = .JahrBetrag_setzen()
            End With


            With oDR.oTermine1
                ' Only these two type values fill the first appointment, and any other value
                ' leaves its fields as they were. The first uses the expected loan end from the
                ' details with a zero amount; the second uses the contract end date with the end
                ' value as the amount.
                If oDR.oVertrag.VArt = 301010000 Then
                    .Datum = oDR.oDetail.vorDarlEnde
                    .Betrag = 0
                    .sText = "vorauss. Darlehensende:  " & oDR.oVermVerb.Bezeichnung & " - Nr. " & oDR.oVertrag.Vertragsnummer & " - mit " & oDR.oVP.Firma1
                    .sText = Strings.Left(.sText, 255)
                    .manuell = False
                    .intern = False
                    .Anlass = "Termin autom."
                    .idKunde = M_Prog.IDKunde
                    .PersNr = oDR.oVertrag.Vertragseigner
                    .lfdNr = 1
                End If
                If oDR.oVertrag.VArt = 301020000 Then
                    .Datum = oDR.oVertrag.Vertragsende
                    .Betrag = oDR.oVermVerb.Endwert
                    .sText = "Darlehen ist fällig:  " & oDR.oVermVerb.Bezeichnung & " - Nr. " & oDR.oVertrag.Vertragsnummer & " - mit " & oDR.oVP.Firma1
                    .sText = Strings.Left(.sText, 255)
                    .manuell = False
                    .intern = False
                    .Anlass = "Termin autom."
                    .idKunde = M_Prog.IDKunde
                    .PersNr = oDR.oVertrag.Vertragseigner
                    .lfdNr = 1
                End If
            End With

            With oDR.oTermine2
                .Datum = oDR.oDetail.ZinsFestBis
                ' A date at or before the fixed early cut-off counts as no fixed-interest end, so
                ' the date is cleared and no text is written, while the remaining fields are still
                ' set.
                If .Datum > #1/1/1910# Then
                    .Betrag = 0
                    .sText = "Festzinsablauf bei Darlehen:  " & oDR.oVermVerb.Bezeichnung & " - Nr: " & oDR.oVertrag.Vertragsnummer & " bei " & oDR.oVP.Firma1
                    .sText = Strings.Left(.sText, 255)
                Else
                    .Datum = Nothing
                End If
                .manuell = False
                .intern = False
                .Anlass = "Termin autom."
                .idKunde = M_Prog.IDKunde
                .PersNr = oDR.oVertrag.Vertragseigner
                ' lfdNr 1 and 2 tell the two automatic appointments of the same contract apart.
                .lfdNr = 2
            End With

        Catch ex As System.Exception
            ' Errors are reported together with the method's location; the caller gets no signal
            ' other than this report.
            Class_Fehler.Fehler(ex, "Form_ImmoAnnuDarlehen > DatenFromFormToObj")
        End Try

    End Sub

    ''' <summary>
    ''' Untyped, so it returns Object; it gives back the action stored in Result, for example
    ''' Abbruch after Cancel.
    ''' </summary>
    Public ReadOnly Property GetResult()
        Get
            Return Result
        End Get
    End Property


    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        '--Übergabe Abbruch nicht notwendig(kein DataBinding)
        Result = M_Prog.eAenderArt.Abbruch
        ' The references are released and the form is only hidden, not closed, so the caller can
        ' still read GetResult; oDR cannot be used afterwards.
        oDR.oVertrag = Nothing
        oDR.oVP = Nothing
        oDR.oDetail = Nothing
        oDR.oEinAus = Nothing
        oDR.oTP = Nothing
        oDR = Nothing
        Me.Hide()
    End Sub


    Private Sub com_Zinsberechnungsart_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Index 1 maps to ZBM 0; index 0 would give -1, which CByte rejects, and the caught
            ' exception leaves ZBM unchanged.
            ZBM = CByte(comiZinsberechnungsart.SelectedIndex - 1)
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub but_WahlNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_wahlNeu.Click
        'Auswahl Vertragspartner
        VP_Aufruf()
    End Sub


    Private Sub lbl_Vertragspartner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Vertragspartner.Click
        'Auswahl Vertragspartner
        VP_Aufruf()
    End Sub

    Private Sub VP_Aufruf()
        'Aufruf der Vertragspartnerliste
        If chk_KontoAufgeloest.Checked = True Then Exit Sub
        Dim oVp As New Form_Vertragspartner_Liste
        Dim xX, yY As Integer
        oForm.Position(lbl_Vertragspartner, xX, yY)
        oVp.StartPosition = FormStartPosition.Manual
        ' The list opens at the label's screen position, moved 132 pixels to the left.
        oVp.SetDesktopLocation(xX - 132, yY)
        ' The current partner is preselected only when one is set, that is, when its ID is not
        ' empty.
        If oDR.oVP.ID.ToString <> System.Guid.Empty.ToString Then oVp.ID = oDR.oVP.ID
        oVp.Create(False, True, True, True, True, False, True)
        ' Only on OK is the new partner taken over and its data reloaded from the database; a
        ' cancelled list leaves oDR.oVP as it was.
        If oVp.Result = M_Prog.eAenderArt.OK Then
            lbl_Vertragspartner.Text = Strings.Left(oVp.ResultName, 30)
            '--Startdaten aus DB ermitteln
            oDR.oVP.ID = oVp.ID
            oDR.oVP.DatenLesenAusDB()
        End If
        oVp.Dispose()
        ' Runs in both cases, so the Details button always matches the label.
        Buttons_VP_de_aktivieren()
    End Sub

    Private Sub Buttons_VP_de_aktivieren()
        If lbl_Vertragspartner.Text = "" Then
            but_Details.Enabled = False
        Else
            but_Details.Enabled = True
        End If
    End Sub

    Private Sub but_Details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Details.Click
        'Detailformular anzeigen(ggf.partnerspezif. Zusatzdaten)
        If oDR.oVP.ID = System.Guid.Empty Then MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK) : Exit Sub
        Dim oDia As New Form_Vertragspartner_Dialog
        Dim oPartner As New Class_DBTabelle2("Vertragspartner", M_Prog.oDB.Conn)
        oPartner.DT_aus_DB_fuellen("")
        oDia.Aufruf(oDR.oVP.ID, M_Prog.eAenderArt.Anzeigen)
        If oDia.Result = M_Prog.eAenderArt.Aendern Then lbl_Vertragspartner.Text = oDia.txt_Firma1.Text
        oDia.Close()
        oDia.Dispose()
        oPartner = Nothing
    End Sub

    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter
        'Enter-Prozedur 
        If ID_Vertrag = Nothing Then
            Class_Fehler.Fehler("Die zu übergebene ID_Vertrag an Dokumente ist leer bei Aenderart = " & AenderArt.ToString)
            Exit Sub
        End If

        ' A new embedded documents form is created on each entry; the Leave handler removes and
        ' disposes it again.
        FDoc = New Form_Dokumente(ID_Vertrag)
        With FDoc
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = Windows.Forms.DockStyle.Fill
            Me.TabPageDokumente.Controls.Add(FDoc)
            FDoc.BringToFront()
            FDoc.Show()
        End With
        Me.Activate()

    End Sub

    Private Sub TabPageDokumente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave
        ' Failures while removing the page are caught and ignored, for example when FDoc was never
        ' created.
        Try
            Me.TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As System.Exception

        End Try

    End Sub

    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter
        'Enter-Prozedur
        If FInfo Is Nothing Then
            Try
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(FormNr))
                With FInfo
                    .TopLevel = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .Dock = Windows.Forms.DockStyle.Fill
                    Me.TabPageInformationen.Controls.Add(FInfo)
                    FInfo.BringToFront()
                    FInfo.Show()
                End With
                Me.Activate()
            Catch ex As System.Exception
                Class_Fehler.Fehler(ex)
            End Try
        End If
    End Sub

    Private Sub TabPage_Kreditsicherheiten_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageKreditsicherheiten.Enter
        ' Credit securities are keyed to the liability record's ID, which only exists after
        ' saving, so a new loan is sent back to the first tab.
        If AenderArt = M_Prog.eAenderArt.Neu Then
            MessageBox.Show("Bitte speichern Sie zuerst den Kredit (Button 'Speichern')." & vbCrLf & _
                            "Sie können anschließend die Kreditsicherheiten erfassen.", "Kreditsicherheiten", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            TabControl1.SelectedIndex = 0
        Else
            SDoc = New Form_Kreditsicherheiten(oDR.oVermVerb.ID, AenderArt)
            With SDoc
                .TopLevel = False
                .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                .Dock = Windows.Forms.DockStyle.Fill
                Me.TabPageKreditsicherheiten.Controls.Add(SDoc)
                .BringToFront()
                .Show()
            End With
            Me.Activate()
        End If
    End Sub

    Private Sub TabPageKreditsicherheiten_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageKreditsicherheiten.Leave
        Try
            ' Works like the documents tab: failures are ignored, including the case where no page
            ' was created for a new loan.
            Me.TabPageKreditsicherheiten.Controls.Remove(SDoc)
            SDoc.Close()
            SDoc.Dispose()
            SDoc = Nothing
        Catch ex As System.Exception

        End Try

    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the topic hd.htm from the help file at HilfePfad.
        Help.ShowHelp(Me, HilfePfad, "hd.htm")
    End Sub

    Private Sub but_ExcelExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_ExcelExport_TP.Click
        Report_Darlehen_TP_EXCEL()
    End Sub

End Class
