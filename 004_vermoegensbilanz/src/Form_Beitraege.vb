''' <summary>
''' A modal dialog that creates, shows, edits or marks for deletion one cEinAus payment record of a
''' contract. Aufruf_Beitraege opens it for outgoing amounts and Aufruf_Ertraege for incoming ones.
''' Each entry method stores its arguments in fields, fills the combos and shapes the layout by kind
''' code 1 to 5. For an existing record it loads the record's values into control Tags and calls
''' oForm.TagToSTE, then blocks in ShowDialog. On OK, oForm.STEtoTag runs first, then Validierung
''' checks the Tags and Daten_Speichern writes them into oEA, and the caller reads Get_Result once
''' the form hides. The start flag mutes the change handlers during setup, and bRechnenFrei stops
''' the start-date, count and end-date handlers from feeding each other endlessly.
''' </summary>
Public Class Form_Beitraege
    ''' <summary>
    ''' Mode of the current call (Neu, Anzeigen, Loeschen or Aendern). It decides the caption
    ''' suffix, whether controls are locked, whether validation runs and which parts of
    ''' Daten_Speichern write.
    ''' </summary>
    Dim AenderArt As eAenderArt = eAenderArt.Leer
    ''' <summary>
    ''' Stays Abbruch unless OK completes validation and saving, so any other way out of the dialog
    ''' reports a cancellation through Get_Result.
    ''' </summary>
    Dim result As eAenderArt = eAenderArt.Abbruch
    ''' <summary>
    ''' Built with this form and used to move values between control text and Tags, to lock controls
    ''' and to start the form.
    ''' </summary>
    Dim oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Record the caller passes in. Daten_Speichern writes into it, and it is also the source of
    ''' the values shown for an existing record.
    ''' </summary>
    Dim oEA As cEinAus
    ''' <summary>
    ''' Only assigned to the record when a new one is created.
    ''' </summary>
    Dim ID_Vertrag As Guid
    ''' <summary>
    ''' Contract start and end dates from the caller. They decide whether the two "set" buttons are
    ''' shown and are the values those buttons copy into the date boxes.
    ''' </summary>
    Dim datum_vAb As DateTime
    Dim datum_vBis As DateTime
    ''' <summary>
    ''' Kind code 1 to 5, in the order spelled by its name. It selects the Art list, the layout, and
    ''' where Bezeichnung, bKat and Art come from when saving.
    ''' </summary>
    Dim Art_1LV_2Fondssparen_3FormSonstige_4BV_5Versg As Byte
    ''' <summary>
    ''' True when opened through Aufruf_Beitraege and False through Aufruf_Ertraege. It is saved
    ''' negated as EinAus and gates the income tax checks.
    ''' </summary>
    Dim jnAufwand As Boolean
    ''' <summary>
    ''' True until setup ends, so the change handlers ignore the combo filling, Tag loading and
    ''' checkbox setting done by the entry methods.
    ''' </summary>
    Dim start As Boolean = True
    ''' <summary>
    ''' Guard shared by the count and end-date handlers. Each clears it while it writes the other's
    ''' box and sets it again afterwards.
    ''' </summary>
    Dim bRechnenFrei As Boolean = True

#Region "Args direkt übergeben"
    ''' <summary>
    ''' Must be set before the entry method is called, because that method blocks in ShowDialog.
    ''' Kinds 3 and 5 replace this caption, and every mode appends its suffix to it.
    ''' </summary>
    Friend WriteOnly Property Ueberschrift() As String
        Set(ByVal value As String)
            Me.Text = value
        End Set
    End Property

    'Beiträge: 
    Friend Sub Aufruf_Beitraege(ByVal AenderArt1 As eAenderArt, ByRef oEA1 As cEinAus, ByVal ID_Vertrag1 As Guid, _
    ByVal dvAb As DateTime, ByVal dvBis As DateTime, ByVal Art1LV2Fondssparen3FormSonstige4BV5Versg As Byte, Optional ByVal EAKategorie As String = "")
        'dynamische Rate als allg.Beitrag, da EA.Art des Beitrages dynamisch sein kann. Der StpfAnteil über Quotenrechnung.
        jnAufwand = True
        AenderArt = AenderArt1
        oEA = oEA1
        ID_Vertrag = ID_Vertrag1
        datum_vAb = dvAb
        datum_vBis = dvBis
        Art_1LV_2Fondssparen_3FormSonstige_4BV_5Versg = Art1LV2Fondssparen3FormSonstige4BV5Versg

        ' Panel1 sits just below the end-date box. The Shown handler derives the form height from
        ' its Top.
        Panel1.Left = 0
        Panel1.Top = txtdBis.Top + txtdBis.Height + 10
        ' A new record defaults to a monthly interval. An existing one gets its interval through
        ' the Tags further down.
        Call ComboFuellen_Listen(comiIntervallAllMon, "Intervallow", True)
        If AenderArt = eAenderArt.Neu Then comiIntervallAllMon.Text = "monatlich"
        Call ComboFuellen_Listen(comiDynIntervall, "Intervallow", True)
        Call ComboFuellen_KontoNr(comiKontoNR, True)
        Call ComboFuellen_Listen(comiZahlungsart, "ZahlungsartoKarten", True)

        ' Kinds 1, 2 and 4 fill comiArt from their own list. Kinds 3 and 5 hide comiArt and show
        ' PanelFormSonstiges in its place with the expense categories. Any other code matches no
        ' case and leaves the default layout.
        Select Case Art_1LV_2Fondssparen_3FormSonstige_4BV_5Versg
            Case 1 'LV
                Call ComboFuellen_Listen(comiArt, "ArtAusgabeLV", False)
                ' Presetting the category only happens for a new record with a non-empty
                ' EAKategorie. An error while setting the text is swallowed, so the combo stays as
                ' filled and the dialog still opens.
                Try
                    If AenderArt = eAenderArt.Neu AndAlso EAKategorie <> "" Then comiArt.Text = EAKategorie
                Catch ex As Exception
                End Try

            Case 2 'Fondssparen:
                Call ComboFuellen_Listen(comiArt, "ArtAusgabeFondssparen", False)
                Try
                    If AenderArt = eAenderArt.Neu AndAlso EAKategorie <> "" Then comiArt.Text = EAKategorie
                Catch ex As Exception
                End Try

            Case 3 'Sonstige Ausgabe Ertrag: 
                comiArt.Visible = False
                LabelArtRate.Visible = False
                PanelFormSonstiges.Visible = True
                PanelFormSonstiges.Location = LabelArtRate.Location
                Call ComboFuellen_ListenKategorie(comiAufwandKategorie, "Ausgaben", True)
                Me.Text = "Aufwand / Ausgabe"
                LabelRate.Text = "" : LabelBetrag.Text = "Betrag"
                Try
                    If AenderArt = eAenderArt.Neu AndAlso EAKategorie <> "" Then comiAufwandKategorie.Text = EAKategorie
                Catch ex As Exception
                End Try

            Case 4 ' Beitrag Baustein:  
                Call ComboFuellen_Listen(comiArt, "ArtAusgabeBV", False)
                Try
                    If AenderArt = eAenderArt.Neu AndAlso EAKategorie <> "" Then comiArt.Text = EAKategorie
                Catch ex As Exception
                End Try

            Case 5 ' Versg: 
                comiArt.Visible = False
                LabelArtRate.Visible = False
                PanelFormSonstiges.Visible = True
                PanelFormSonstiges.Location = LabelArtRate.Location
                Call ComboFuellen_ListenKategorie(comiAufwandKategorie, "Ausgaben", True)
                Me.Text = "Aufwand / Ausgabe"
                LabelRate.Text = "" : LabelBetrag.Text = "Vers.Prämie"
                ' Both buttons are shown here, but the two date checks just below set their
                ' visibility again from the contract dates.
                but_VertragsbeginnSetzen.Visible = True
                but_VertragsendeSetzen.Visible = True
                Try
                    If AenderArt = eAenderArt.Neu AndAlso EAKategorie <> "" Then comiAufwandKategorie.Text = EAKategorie
                Catch ex As Exception
                End Try
        End Select

        ' A DateTime compared with Nothing is compared with its default, MinValue, so a contract
        ' start of MinValue hides the button.
        If datum_vAb <> Nothing AndAlso datum_vAb <> System.DateTime.MinValue Then
            but_VertragsbeginnSetzen.Visible = True
        Else : but_VertragsbeginnSetzen.Visible = False
        End If
        If datum_vBis <> Nothing AndAlso datum_vBis <> System.DateTime.MinValue Then
            but_VertragsendeSetzen.Visible = True
        Else : but_VertragsendeSetzen.Visible = False
        End If

        ' The account label reads "from account" here and "to account" in Aufruf_Ertraege.
        LabelKonto.Text = "vom Konto Nr."

        ' Values go into the Tags first and reach the visible controls through oForm.TagToSTE.
        ' ArtBerechnung 1 means dynamic and 3 means one-off, the same codes Daten_Speichern
        ' writes. Setting the two checkboxes here fires their CheckedChanged handlers, which do
        ' not check start.
        If AenderArt <> eAenderArt.Neu Then
            With oEA
                comiIntervallAllMon.Tag = .Intervallallmon
                txtdAb.Tag = .Faellig : txtdAb.Tag = .Ab
                txtdBis.Tag = .Bis
                comiKontoNR.Tag = .KontoNr
                comiZahlungsart.Tag = .Zahlungsart
                If .ArtBerechnung = 1 Then chk_Dyn.Checked = True Else chk_Dyn.Checked = False
                txtwBetrag.Tag = .Betrag
                txtdDynStart.Tag = .Dynstart
                comiDynIntervall.Tag = .DynIntervall
                txtwDynStartBetrag.Tag = .DynStartBetrag
                txtpDynProz.Tag = .DynProz
                comiArt.Tag = .Art
                ' Bezeichnung and bKat only come from the form's own fields for kinds 3 and 5,
                ' matching the kinds where Daten_Speichern reads them from there.
                If Art_1LV_2Fondssparen_3FormSonstige_4BV_5Versg = 3 OrElse Art_1LV_2Fondssparen_3FormSonstige_4BV_5Versg = 5 Then
                    txt_AufwandBezeichnung.Tag = .Bezeichnung : comiAufwandKategorie.Tag = .bKat
                End If
                If .ArtBerechnung = 3 Then chk_Einmalzahlung.Checked = True Else chk_Einmalzahlung.Checked = False
            End With
            Call oForm.TagToSTE()
        End If


        ' Anzeigen and Loeschen lock the controls through oForm. Loeschen also shows the delete
        ' question, and OK then only marks the record.
        Select Case AenderArt
            Case eAenderArt.Neu : Me.Text = Me.Text & " | Neuanlage"
            Case eAenderArt.Anzeigen : Me.Text = Me.Text & " | anzeigen" : Call oForm.ControlsSperren(True)
            Case eAenderArt.Loeschen : lbl_Loeschfrage.Visible = True : Call oForm.ControlsSperren(True) : Me.Text = Me.Text & " | löschen"
            Case eAenderArt.Aendern : Me.Text = Me.Text & " | ändern"
        End Select
        Call oForm.FormStarten()
        ' From here on the change handlers react to input.
        start = False

        ' Called directly with Nothing arguments now that start is False, so the count box is
        ' filled from the start and end dates that were loaded.
        Call txtdBis_TextChanged(Nothing, Nothing) 'falls anz. Monate eingetragen, rechne Bis-Datum aus

        ' Blocks until OK or Cancel hides the form. The caller then reads Get_Result.
        Me.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same flow as Aufruf_Beitraege for incoming amounts, but without a category preset and with
    ''' tax fields for kind 3. Only kinds 3 and 5 get a layout; any other kind shows a message and
    ''' the dialog still opens.
    ''' </summary>
    Friend Sub Aufruf_Ertraege(ByVal AenderArt1 As eAenderArt, ByRef oEA1 As cEinAus, ByVal ID_Vertrag1 As Guid, _
    ByVal dvAb As DateTime, ByVal dvBis As DateTime, ByVal Art1LV2Fondssparen3FormSonstige4BV5Versg As Byte)
        'dynamische Rate als allg.Beitrag, da EA.Art des Beitrages dynamisch sein kann. Der StpfAnteil über Quotenrechnung.
        jnAufwand = False
        AenderArt = AenderArt1
        oEA = oEA1
        ID_Vertrag = ID_Vertrag1
        Art_1LV_2Fondssparen_3FormSonstige_4BV_5Versg = Art1LV2Fondssparen3FormSonstige4BV5Versg
        datum_vAb = dvAb
        datum_vBis = dvBis
        Panel1.Left = 0
        Panel1.Top = txtdBis.Top + txtdBis.Height + 10

        Call ComboFuellen_Listen(comiIntervallAllMon, "Intervallow", True)
        If AenderArt = eAenderArt.Neu Then comiIntervallAllMon.Text = "monatlich"
        Call ComboFuellen_Listen(comiDynIntervall, "Intervallow", True)
        Call ComboFuellen_KontoNr(comiKontoNR, True)
        Call ComboFuellen_Listen(comiZahlungsart, "ZahlungsartoKarten", True)

        Select Case Art_1LV_2Fondssparen_3FormSonstige_4BV_5Versg
            Case 3 'Sonstige Einnahme: 
                ' The tax-type combo is bound to codes 90 to 93. Panel1 moves below the
                ' withholding rate box so the extra tax fields stay above it.
                CombofuellenSteuer(comiErtragArt)
                comiArt.Visible = False
                LabelArtRate.Visible = False
                PanelFormSonstiges.Visible = True
                PanelFormSonstiges.Location = LabelArtRate.Location
                Call ComboFuellen_ListenKategorie(comiAufwandKategorie, "Einnahmen", True)
                Me.Text = "Ertrag / Entnahme"
                LabelRate.Text = "" : LabelBetrag.Text = "Betrag"
                Panel1.Left = 0
                Panel1.Top = txtpQuellensteuersatz.Top + txtpQuellensteuersatz.Height + 10
                Rad_ausschuettend.Visible = True : Rad_thesaurierend.Visible = True : comiErtragArt.Visible = True
                txtwSteuerpflAnteil.Visible = True : txtpQuellensteuersatz.Visible = True
            Case 5 ' Versg: = Entnahme: 
                comiArt.Visible = False
                LabelArtRate.Visible = False
                PanelFormSonstiges.Visible = True
                PanelFormSonstiges.Location = LabelArtRate.Location
                Call ComboFuellen_ListenKategorie(comiAufwandKategorie, "Einnahmen", True)
                Me.Text = "Ertrag / Entnahme"
                LabelRate.Text = "" : LabelBetrag.Text = "Betrag"
            Case Else
                MessageBox.Show("Art ist noch nicht unterstützt!", "Fehler", MessageBoxButtons.OK)
        End Select

        If datum_vAb <> Nothing AndAlso datum_vAb <> System.DateTime.MinValue Then
            but_VertragsbeginnSetzen.Visible = True
        Else : but_VertragsbeginnSetzen.Visible = False
        End If
        If datum_vBis <> Nothing AndAlso datum_vBis <> System.DateTime.MinValue Then
            but_VertragsendeSetzen.Visible = True
        Else : but_VertragsendeSetzen.Visible = False
        End If

        LabelKonto.Text = "auf Konto Nr."

        If AenderArt <> eAenderArt.Neu Then
            With oEA
                comiIntervallAllMon.Tag = .Intervallallmon
                txtdAb.Tag = .Faellig : txtdAb.Tag = .Ab
                txtdBis.Tag = .Bis
                comiKontoNR.Tag = .KontoNr
                comiZahlungsart.Tag = .Zahlungsart
                If .ArtBerechnung = 1 Then chk_Dyn.Checked = True Else chk_Dyn.Checked = False
                txtwBetrag.Tag = .Betrag
                txtdDynStart.Tag = .Dynstart
                comiDynIntervall.Tag = .DynIntervall
                txtwDynStartBetrag.Tag = .DynStartBetrag
                txtpDynProz.Tag = .DynProz
                comiArt.Tag = .Art
                If Art_1LV_2Fondssparen_3FormSonstige_4BV_5Versg = 3 OrElse Art_1LV_2Fondssparen_3FormSonstige_4BV_5Versg = 5 Then
                    txt_AufwandBezeichnung.Tag = .Bezeichnung : comiAufwandKategorie.Tag = .bKat
                End If

                If .ArtBerechnung = 3 Then chk_Einmalzahlung.Checked = True Else chk_Einmalzahlung.Checked = False

                ' For income of kind 3, Art holds the tax-type code, so it goes into
                ' comiErtragArt's Tag as well as comiArt's. The stored thesaurierend flag picks
                ' which radio button is checked.
                If Art_1LV_2Fondssparen_3FormSonstige_4BV_5Versg = 3 Then
                    comiErtragArt.Tag = .Art
                    txtwSteuerpflAnteil.Tag = .Steuerbrutto
                    txtpQuellensteuersatz.Tag = .Quellensteuersatz
                    If .thesaurierend Then Rad_thesaurierend.Checked = True Else Rad_ausschuettend.Checked = True
                End If
            End With
            Call oForm.TagToSTE()
        End If


        Select Case AenderArt
            Case eAenderArt.Neu : Me.Text = Me.Text & " | Neuanlage"
            Case eAenderArt.Anzeigen : Me.Text = Me.Text & " | anzeigen" : Call oForm.ControlsSperren(True)
            Case eAenderArt.Loeschen : lbl_Loeschfrage.Visible = True : Call oForm.ControlsSperren(True) : Me.Text = Me.Text & " | löschen"
            Case eAenderArt.Aendern : Me.Text = Me.Text & " | ändern"
        End Select

        ' Runs after the Tags reach the controls, so the tax fields match the loaded tax type. The
        ' combo's own change handler stays silent while start is True.
        Call Felder_setzen()

        Call oForm.FormStarten()
        start = False

        Call txtdBis_TextChanged(Nothing, Nothing) 'falls anz. Monate eingetragen, rechne Bis-Datum aus

        Me.ShowDialog()
    End Sub
#End Region

    Private Sub Form_Beitraege_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The height is Panel1.Top plus the OK button's Top and Height plus a 40 margin, so the
        ' dialog grows when Panel1 was moved lower for kind 3 income.
        Me.Height = Panel1.Top + but_ok.Top + but_ok.Height + 40
    End Sub

#Region "Quellensteuer"
    ''' <summary>
    ''' Binds four cSSI entries with codes 90 to 93 through DataSource. DisplayMember Text1 shows
    ''' the label and ValueMember iZahl makes SelectedValue return the code, which Felder_setzen,
    ''' Validierung and Daten_Speichern compare against.
    ''' </summary>
    Private Sub CombofuellenSteuer(ByVal com As ComboBox)
        If com.Items.Count > 0 Then com.Items.Clear()
        Try
            Dim li As New ArrayList
            li.Add(New cSSI("kein direkter Steuerabzug", "", 90))
            li.Add(New cSSI("Abgeltungssteuer, Soli, KiSt.", "", 91))
            li.Add(New cSSI("nur Quellensteuer", "", 92))
            li.Add(New cSSI("QuellenSt., Abgeltungssteuer, Soli, KiSt.", "", 93))
            Try
                If com.Items.Count > 0 Then com.SelectedIndex = 0
            Catch ex As Exception
            End Try

            com.DataSource = li
            com.DisplayMember = "Text1"
            com.ValueMember = "iZahl"

        Catch ex As Exception
            ' Errors are reported through Fehler, and the shared connection is closed if it is
            ' open.
            Fehler(ex, "Form_Sonstiges > CombofuellenSteuer")
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try
    End Sub
    Private Sub comiErtragArt_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiErtragArt.SelectedIndexChanged
        ' Setup calls Felder_setzen itself, so changes are ignored until start is cleared.
        If start = True Then Exit Sub
        Call Felder_setzen()
    End Sub
    Private Sub Felder_setzen()
        ' Code 90 hides both tax fields, 91 shows only the taxable portion, and 92 and 93 show
        ' both. Any other value leaves visibility unchanged. Validierung requires exactly the
        ' fields that are shown here.
        Select Case comiErtragArt.SelectedValue
            Case 90 'kein direkter Steuerabzug
                txtpQuellensteuersatz.Visible = False : LabelQuellensteuersatz.Visible = False : txtwSteuerpflAnteil.Visible = False : Label_stpflAnt.Visible = False
            Case 91 'Abgeltungssteuer, Soli, KiSt.
                txtpQuellensteuersatz.Visible = False : LabelQuellensteuersatz.Visible = False : txtwSteuerpflAnteil.Visible = True : Label_stpflAnt.Visible = True
            Case 92 'nur Quellensteuer
                txtpQuellensteuersatz.Visible = True : LabelQuellensteuersatz.Visible = True : txtwSteuerpflAnteil.Visible = True : Label_stpflAnt.Visible = True
            Case 93 'QuellenSt., Abgeltungssteuer, Soli, KiSt.
                txtpQuellensteuersatz.Visible = True : LabelQuellensteuersatz.Visible = True : txtwSteuerpflAnteil.Visible = True : Label_stpflAnt.Visible = True
        End Select
    End Sub
#End Region
    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_ok.Click
        ' The Tags must be refreshed first, because Validierung and Daten_Speichern read Tag, not
        ' Text. Deletion skips validation; a failed copy keeps the dialog open. Hide instead of
        ' Close keeps the form and Get_Result usable after ShowDialog returns.
        Call oForm.STEtoTag()
        If AenderArt <> eAenderArt.Loeschen Then If Not Validierung() Then Exit Sub
        If Not Daten_Speichern() Then Exit Sub
        ' Set only after saving succeeded, so a failed save never reports the mode back to the
        ' caller.
        result = AenderArt
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Each failing check either reports through its Pruefe helper, which returns a non-empty
    ''' string, or through Validierungsfehler. It then leaves with Exit Function, which returns the
    ''' Boolean default False. Only reaching the end returns True. Some checks also change Tags that
    ''' Daten_Speichern later reads.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim ok As Boolean = False
        Dim x As New Validierung1
        ' b is True for a fixed rate. The dynamic fields pass Not b as their "required" flag, so
        ' they are mandatory only for a dynamic rate.
        Dim b As Boolean = Not chk_Dyn.Checked

        If Not chk_Dyn.Checked Then
            ' A dynamic rate has no fixed amount, so the amount is forced to 0 in both Text and
            ' Tag instead of being checked.
            If x.Pruefe_Betrag(txtwBetrag, True, 2, 0, 0) <> "" Then Exit Function
        Else : txtwBetrag.Text = "0" : txtwBetrag.Tag = 0
        End If

        If Not chk_Einmalzahlung.Checked Then
            ' A one-off payment has no interval, so the interval is only required when
            ' Einmalzahlung is unchecked.
            If Trim(comiIntervallAllMon.Text) = "" Then Validierungsfehler(comiIntervallAllMon, 1, "Intervall", "Bitte Intervall auswählen") : Exit Function
        End If

        If x.Pruefe_Datum(txtdAb, True, System.DateTime.MinValue, System.DateTime.MaxValue) <> "" Then Exit Function
        Dim datAb As DateTime = txtdAb.Tag
        ' A start date on day 31 is stored as day 30 of the same month; for example, 31.01.2025
        ' becomes 30.01.2025. This matches what txtdAb_TextChanged does while typing.
        If datAb.Day = 31 Then txtdAb.Tag = DateSerial(txtdAb.Tag.year, txtdAb.Tag.month, 30)
        ' The end date is optional. When it is set, it is checked again with the start date as its
        ' lower bound, so it cannot lie before the start.
        If x.Pruefe_Datum(txtdBis, False, System.DateTime.MinValue, System.DateTime.MaxValue) <> "" Then Exit Function
        If Not IsDBNull(txtdBis.Tag) And txtdBis.Tag > System.DateTime.MinValue Then
            If x.Pruefe_Datum(txtdBis, True, txtdAb.Tag, System.DateTime.MaxValue) <> "" Then Exit Function
        End If

        If x.Pruefe_Betrag(txtwDynStartBetrag, Not b, 2, 0, 0) <> "" Then Exit Function
        If x.Pruefe_DoubleZahl(txtpDynProz, Not b, 2, 0, 0) <> "" Then Exit Function
        ' When the rate is dynamic, the first increase must lie between 1900 and 2100.
        If x.Pruefe_Datum(txtdDynStart, Not b, #1/1/1900#, #1/1/2100#) <> "" Then Exit Function

        If b = False And comiDynIntervall.Text = "" Then Validierungsfehler(comiDynIntervall, 1, "Intervall", "Bitte Intervall auswählen.") : Exit Function

        ' Validierung:
        ' Bei DynRate: Datum1 < DynDatum1 < DatumE; AnzahlInMonaten muss < sein als Intervall
        If b = False Then
            If txtdDynStart.Tag <= txtdAb.Tag Then _
            Validierungsfehler(txtdDynStart, 1, "Erste Erhöhung am", "Erste Erhöhung muss nach dem Datum der ersten Rate liegen.") : Exit Function
            If txtdBis.Tag = System.DateTime.MinValue Then _
            Validierungsfehler(txtdBis, 1, "Bis", "Bei dynamisierter Rate müssen Sie ein Enddatum erfassen.") : Exit Function
            If txtdDynStart.Tag > txtdBis.Tag Then _
            Validierungsfehler(txtdDynStart, 1, "Erste Erhöhung am", "Erste Erhöhung kann nicht nach dem Datum der letzten Rate liegen.") : Exit Function
        End If

        ' For Art codes 183, 177 and 178, payment type and account are reset to their first entry,
        ' with Tag 0 and an empty Guid, before the payment-type checks below. Daten_Speichern also
        ' forces thesaurierend for these codes.
        If comiArt.Tag = 183 Or comiArt.Tag = 177 Or comiArt.Tag = 178 Then
            comiZahlungsart.SelectedIndex = 0 : comiZahlungsart.Tag = 0
            comiKontoNR.SelectedIndex = 0 : comiKontoNR.Tag = System.Guid.Empty
        End If

        If x.Pruefe_comi(comiZahlungsart, False) <> "" Then Exit Function
        ' Payment types 2, 3, 4 and 6 require an account, and 1 and 8 forbid one. Any other type
        ' accepts either.
        If comiZahlungsart.Tag = 2 Or comiZahlungsart.Tag = 3 Or comiZahlungsart.Tag = 4 Or comiZahlungsart.Tag = 6 Then
            If comiKontoNR.Text = "" Then Validierungsfehler(comiKontoNR, 1, "KontoNr", "Bei dieser Zahlungsart bitte ein Konto wählen.") : Exit Function
        End If
        If comiZahlungsart.Tag = 1 Or comiZahlungsart.Tag = 8 Then
            If comiKontoNR.Text <> "" Then Validierungsfehler(comiKontoNR, 1, "KontoNr", "Bei Barzahlung oder Gehaltsabzug KEINE KontoNr wählen.") : Exit Function
        End If

        ' Kinds 3 and 5 take their name and category from the form, so a name of 1 to 50
        ' characters and a category are required.
        If Art_1LV_2Fondssparen_3FormSonstige_4BV_5Versg = 3 Or Art_1LV_2Fondssparen_3FormSonstige_4BV_5Versg = 5 Then
            If x.Pruefe_Text(txt_AufwandBezeichnung, True, 1, 50) <> "" Then Exit Function
            If x.Pruefe_comi(comiAufwandKategorie, True) <> "" Then Exit Function
        End If

        ' Only income of kind 3 has tax fields. Any tax type but 90 needs a taxable amount, and
        ' types 92 and 93 also need a withholding rate, the same split Felder_setzen uses for
        ' visibility.
        If Art_1LV_2Fondssparen_3FormSonstige_4BV_5Versg = 3 And jnAufwand = False Then
            If x.Pruefe_comi(comiErtragArt, True) <> "" Then Exit Function
            If comiErtragArt.SelectedValue <> 90 Then If x.Pruefe_Betrag(txtwSteuerpflAnteil, True, 1, 0, 0) <> "" Then Exit Function
            If comiErtragArt.SelectedValue >= 92 Then If x.Pruefe_DoubleZahl(txtpQuellensteuersatz, True, 1, 0, 0) <> "" Then Exit Function
        End If

        x = Nothing
        ok = True
        Return ok
    End Function

    ''' <summary>
    ''' Writes into the caller's oEA. An exception is reported through Fehler and not rethrown; it
    ''' returns False, so the OK handler neither sets result nor hides.
    ''' </summary>
    Private Function Daten_Speichern() As Boolean
        Try
            With oEA
                ' Only a new record gets a fresh ID, the contract ID and the customer ID. An
                ' edited record keeps its own.
                If AenderArt = eAenderArt.Neu Then
                    .ID_EA = System.Guid.NewGuid()
                    .ID_Vertrag = ID_Vertrag 'das gehört schon zur AA
                    .idKunde = IDKunde
                End If
                ' Neu and Aendern rewrite every field from the Tags. Loeschen only sets
                ' Aenderart_EA below, and the other fields stay as they were.
                If AenderArt = eAenderArt.Neu Or AenderArt = eAenderArt.Aendern Then
                    .Aenderart_EA = AenderArt
                    ' True for income, because jnAufwand is False only when opened through
                    ' Aufruf_Ertraege.
                    .EinAus = Not jnAufwand
                    .Intervallallmon = comiIntervallAllMon.Tag
                    .Faellig = txtdAb.Tag : .Ab = txtdAb.Tag
                    .Bis = txtdBis.Tag
                    ' The account Tag is turned into a Guid through its string form. If that
                    ' fails, the exception lands in the Catch, the method returns False and the
                    ' dialog stays open.
                    .KontoNr = New Guid(comiKontoNR.Tag.ToString)
                    .Zahlungsart = comiZahlungsart.Tag
                    ' Page 1 is the default. Kinds 3 and 5 overwrite it with 2 in the Select
                    ' below.
                    .Dialogseite = 1 ' Beiträge/Entnahmen 
                    .Variabel = False
                    ' A fixed rate stores ArtBerechnung 3 for a one-off or 0 otherwise, and marks
                    ' the dynamic fields as unused with Nothing and Double.MinValue. A dynamic
                    ' rate stores ArtBerechnung 1 and its parameters, and only then asks oEA for
                    ' the current amount as of Today, so that call sees the new values.
                    If Not chk_Dyn.Checked Then      'Rate
                        If chk_Einmalzahlung.Checked Then
                            .ArtBerechnung = 3
                        Else
                            .ArtBerechnung = 0
                        End If
                        .Betrag = txtwBetrag.Tag
                        .Dynstart = Nothing : .DynStartBetrag = Double.MinValue : .DynProz = Double.MinValue
                        .DynIntervall = Nothing
                    Else                            'Dynrate
                        .ArtBerechnung = 1
                        .Dynstart = txtdDynStart.Tag
                        .DynIntervall = comiDynIntervall.Tag
                        .DynStartBetrag = txtwDynStartBetrag.Tag
                        .DynProz = txtpDynProz.Tag

                        Call oEA.AktuellenBeitrag_setzen_beiDynamisierung(Today)
                    End If

                    .ZAST = False
                    .thesaurierend = False

                    ' Kinds 1, 2 and 4 take the name from the chosen Art text, with bKat 24. Kinds
                    ' 3 and 5 take the typed name and chosen category, with Art 199.
                    Select Case Art_1LV_2Fondssparen_3FormSonstige_4BV_5Versg
                        Case 1 ' ''** LV:  
                            .Bezeichnung = comiArt.Text : .bKat = 24
                            .Art = comiArt.Tag
                        Case 2 ' ''Fondssparen:
                            .Bezeichnung = comiArt.Text : .bKat = 24
                            .Art = comiArt.Tag
                            '-------------------------------------------------------------------------
                        Case 3 ' ''Sonstige Einnahme / Ausgabe: 
                            .Bezeichnung = txt_AufwandBezeichnung.Tag : .bKat = comiAufwandKategorie.Tag : .Art = 199
                            .Dialogseite = 2

                            ' For income, Art 199 is replaced by the tax-type code 90 to 93. A
                            ' withholding rate is kept only for 92 and 93 and is 0 otherwise.
                            If jnAufwand = False Then 'Ertrag
                                'Ertragsart wird in Tag der Art abgelegt.
                                .Art = comiErtragArt.Tag
                                .Steuerbrutto = txtwSteuerpflAnteil.Tag
                                .thesaurierend = Rad_thesaurierend.Checked

                                If .Art = 92 Or .Art = 93 Then .Quellensteuersatz = txtpQuellensteuersatz.Tag Else .Quellensteuersatz = 0
                            End If
                        Case 4 ' *** Beitrag Baustein:  
                            .Bezeichnung = comiArt.Text : .bKat = 24
                            .Art = comiArt.Tag


                        Case 5  ' ''Versg:  
                            .Bezeichnung = txt_AufwandBezeichnung.Tag : .bKat = comiAufwandKategorie.Tag : .Art = 199
                            .Dialogseite = 2
                    End Select

                    ' Runs after the Select, so for these three Art codes it overrides the
                    ' radio-button value saved for income.
                    If .Art = 183 Or .Art = 177 Or .Art = 178 Then .thesaurierend = True
                    ' A one-off payment always ends up with no end date, interval 99,
                    ' ArtBerechnung 3 and cleared dynamic fields, whatever the branches above
                    ' wrote.
                    If chk_Einmalzahlung.Checked Then
                        .Bis = System.DateTime.MinValue : .Intervallallmon = 99 : .ArtBerechnung = 3
                        .Dynstart = Nothing : .DynStartBetrag = Double.MinValue : .DynProz = Double.MinValue
                    End If

                    ' Computed last, after every field that feeds it has been written.
                    oEA.jahrBetrag = oEA.JahrBetrag_setzen()
                End If
                If AenderArt = eAenderArt.Loeschen Then
                    .Aenderart_EA = AenderArt
                End If
            End With

        Catch ex As Exception
            Fehler(ex, "Form_Beiträge > Daten_Speichern")
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Daten_Speichern is not called here, so Cancel itself writes nothing into oEA.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        result = eAenderArt.Abbruch
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Read by the caller after ShowDialog returns. It is Abbruch unless OK succeeded.
    ''' </summary>
    Friend ReadOnly Property Get_Result() As eAenderArt
        Get
            Return Me.result
        End Get
    End Property

#Region "Mehrerer Textchangeds etc."
    ''' <summary>
    ''' Switching between fixed and dynamic moves the amount between the fixed box and the dynamic
    ''' start-amount box, so a typed value is kept. A new dynamic rate defaults to a yearly
    ''' increase.
    ''' </summary>
    Private Sub chk_Dyn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Dyn.CheckedChanged
        Panel_Dyn.Visible = chk_Dyn.Checked
        txtwBetrag.Visible = Not chk_Dyn.Checked
        LabelBetrag.Visible = Not chk_Dyn.Checked
        If chk_Dyn.Checked Then
            If txtwDynStartBetrag.Text = "" And txtwBetrag.Text <> "" Then txtwDynStartBetrag.Text = txtwBetrag.Text
            txtwBetrag.Text = ""
            If comiDynIntervall.Text = "" Then comiDynIntervall.Text = "jährlich"
        Else
            If txtwBetrag.Text = "" And txtwDynStartBetrag.Text <> "" Then txtwBetrag.Text = txtwDynStartBetrag.Text
            txtwDynStartBetrag.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Copies the contract end into the end-date box and asks before replacing non-empty text.
    ''' Without a contract end date it does nothing.
    ''' </summary>
    Private Sub but_VertragsendeSetzen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_VertragsendeSetzen.Click
        If txtdBis.Text = "" Then
            If datum_vBis <> Nothing And datum_vBis <> System.DateTime.MinValue Then txtdBis.Text = datum_vBis.ToShortDateString()
        Else
            If datum_vBis <> Nothing And datum_vBis <> System.DateTime.MinValue Then
                Dim result1 = MessageBox.Show("Feld ist nicht leer. Überschreiben?", "", MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question)
                If result1 = Windows.Forms.DialogResult.No Then Exit Sub
                txtdBis.Text = datum_vBis.ToShortDateString()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Suggests the first increase one year after the start date, asking before replacing non-empty
    ''' text. DateSerial rolls an invalid day into the next month, so a start of 29.02.2024 gives
    ''' 01.03.2025. Any error is swallowed.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Try
            oForm.ValiDatum(txtdAb)
            If txtdDynStart.Text = "" Then
                If txtdAb.Tag <> System.DateTime.MinValue Then
                    Dim d As DateTime = txtdAb.Tag
                    d = DateSerial(d.Year + 1, d.Month, d.Day)
                    txtdDynStart.Text = d.ToShortDateString()
                    txtdDynStart.Tag = d
                End If
            Else
                If txtdAb.Tag <> System.DateTime.MinValue Then
                    Dim result1 = MessageBox.Show("Feld ist nicht leer. Überschreiben?", "", MessageBoxButtons.YesNo, _
                                     MessageBoxIcon.Question)
                    If result1 = Windows.Forms.DialogResult.No Then Exit Sub
                    Dim d As DateTime = txtdAb.Tag
                    d = DateSerial(d.Year + 1, d.Month, d.Day)
                    txtdDynStart.Text = d.ToShortDateString()
                    txtdDynStart.Tag = d
                End If
            End If


        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same as the contract-end button, but copies the contract start into the start-date box.
    ''' </summary>
    Private Sub but_VertragsbeginnSetzen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_VertragsbeginnSetzen.Click
        If txtdAb.Text = "" Then
            If datum_vAb <> Nothing And datum_vAb <> System.DateTime.MinValue Then txtdAb.Text = datum_vAb.ToShortDateString()
        Else
            If datum_vAb <> Nothing And datum_vAb <> System.DateTime.MinValue Then

                Dim result1 = MessageBox.Show("Feld ist nicht leer. Überschreiben?", "", MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question)
                If result1 = Windows.Forms.DialogResult.No Then Exit Sub
                txtdAb.Text = datum_vAb.ToShortDateString()
            End If
        End If
    End Sub
#End Region

#Region "Einmalzahlung"
    Private Sub chk_Einmalzahlung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Einmalzahlung.CheckedChanged
        ' A one-off payment unchecks the dynamic option first, which fires its handler, and hides
        ' the end date, interval, count and contract-date buttons. Unchecking shows all of them
        ' again, including both buttons, whatever the contract dates are.
        If CType(sender, CheckBox).Checked Then
            chk_Dyn.Checked = False
            chk_Dyn.Visible = False
            Label6.Text = "am"
            Label1.Visible = False
            Label2.Visible = False
            txtdBis.Visible = False
            but_VertragsbeginnSetzen.Visible = False
            but_VertragsendeSetzen.Visible = False
            Label11.Visible = False
            Label15.Visible = False
            comiIntervallAllMon.Visible = False
            txtiAnzahl.Visible = False
        Else
            chk_Dyn.Visible = True
            Label6.Text = "ab"
            Label1.Visible = True
            Label2.Visible = True
            txtdBis.Visible = True
            but_VertragsbeginnSetzen.Visible = True
            but_VertragsendeSetzen.Visible = True
            Label11.Visible = True
            Label15.Visible = True
            comiIntervallAllMon.Visible = True
            txtiAnzahl.Visible = True
        End If
    End Sub
    Private Sub txtdAb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdAb.TextChanged
        If start = True Then Exit Sub
        ' A whole start date on day 31, as typed in full or as the field's check writes it,
        ' becomes day 30; for example, 31.03.2024 becomes 30.03.2024. A date still being typed,
        ' such as 31.03, is left alone. Setting Text re-enters this handler once, and day 30
        ' stays unchanged.
        If IsDate(txtdAb.Text) AndAlso CDate(txtdAb.Text).Day = 31 AndAlso CDate(txtdAb.Text).ToShortDateString = txtdAb.Text Then
            txtdAb.Text = CDate(txtdAb.Text).AddDays(-1).ToShortDateString
        End If
        ' Count and end date are derived from the start date, so a valid new start clears both.
        ' Clearing the end date fires its handler, which empties the count.
        If IsDate(txtdAb.Text) Then txtiAnzahl.Text = "" : txtdBis.Text = ""
    End Sub
    Private Sub txtiAnzahl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtiAnzahl.TextChanged
        If start = True Then Exit Sub
        Try
            ' Writing txtdBis.Text below fires txtdBis_TextChanged, which would write txtiAnzahl
            ' back; bRechnenFrei stops that loop. An early exit here leaves the reset to the outer call.
            If bRechnenFrei = False Then Exit Sub
            bRechnenFrei = False
            If IsDate(txtdAb.Text) AndAlso IsNumeric(txtiAnzahl.Text) Then
                ' End date = start + count × interval months, minus one day. If GetIntervallNr
                ' gives 1 for the chosen interval, then 01.01.2025 with 12 payments gives
                ' 01.01.2026 − 1 day = 31.12.2025.
                txtdBis.Tag = CDate(txtdAb.Text).AddMonths(CInt(txtiAnzahl.Text) * GetIntervallNr(comiIntervallAllMon.Text))
                txtdBis.Tag = CDate(txtdBis.Tag).AddDays(-1)
                If IsDate(txtdBis.Tag) Then txtdBis.Text = CDate(txtdBis.Tag).ToShortDateString
            End If
        Catch ex As Exception
        End Try
        bRechnenFrei = True
    End Sub
    ''' <summary>
    ''' Counts the payments from the start through the end date, with the payment on the start date
    ''' counted as 1. With an interval of 1 month, 01.01.2025 to 31.12.2025 gives 12. With 3 months
    ''' it gives 4 (01.01, 01.04, 01.07, 01.10). This matches the count that txtiAnzahl_TextChanged
    ''' turns back into the same end date.
    ''' </summary>
    Private Sub txtdBis_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdBis.TextChanged
        If start = True Then Exit Sub
        Dim Anzahl As Integer = 0, Intervall As Integer = GetIntervallNr(comiIntervallAllMon.Text)

        ' Nothing here is 0. An interval of 0 would never advance the date in the loop below, so
        ' the count is not computed.
        If Intervall = Nothing Then Exit Sub
        If bRechnenFrei = False Then Exit Sub
        bRechnenFrei = False
        Try
            If IsDate(txtdAb.Text) AndAlso IsDate(txtdBis.Text) Then
                ' If Ab is after Bis, the count is 0; bRechnenFrei is reset before leaving.
                If CDate(txtdAb.Text) > CDate(txtdBis.Text) Then txtiAnzahl.Text = "0" : bRechnenFrei = True : Exit Sub
                Dim datum As DateTime = txtdAb.Text : Anzahl = 1
                datum = datum.AddMonths(Intervall)
                Do While datum <= CDate(txtdBis.Text)
                    Anzahl = Anzahl + 1
                    datum = datum.AddMonths(Intervall)
                Loop
                txtiAnzahl.Text = Anzahl.ToString
            End If
            ' An emptied end date also empties the count.
            If txtdBis.Text = "" Then txtiAnzahl.Text = ""
        Catch ex As Exception
            ' Dates that cannot be parsed leave the count empty rather than showing a stale value.
            txtiAnzahl.Text = ""
        End Try
        bRechnenFrei = True
    End Sub
    Private Sub comiIntervallAllMon_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiIntervallAllMon.SelectedIndexChanged
        If start = True Then Exit Sub
        ' A new interval invalidates the count and end date, which were computed with the old one,
        ' so both are cleared.
        txtiAnzahl.Text = "" : txtdBis.Text = ""
    End Sub
#End Region

    Private Sub Form_Beitraege_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

End Class
