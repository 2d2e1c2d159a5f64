' Sets up the insurance form for one contract type and loads a stored contract into it. VNr, taken
' from the contract's VArt, drives the layout. DatenLesen loads the project data through oVers
' and, for an existing contract, stages each stored value in its control's Tag before calling
' oForm.TagToSTE. Je_nach_Art_einrichten then picks one Select Case branch on VNr to show, hide,
' relabel and move the input controls. ListenLaden fills the person and interval combos,
' StartValidierung caps text lengths, and the Shown handler shows the extension hint and applies
' the jnPauschal flag that some branches set.
Partial Public Class Form_Versicherung
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shows, hides, relabels and moves controls for the contract type in VNr. Each branch only
    ''' changes the controls it names and never resets the rest, so an untouched control keeps the
    ''' visibility it already had. Select Case runs only the first matching branch, so where ranges
    ''' meet the earlier branch wins.
    ''' </summary>
    Private Sub Je_nach_Art_einrichten()
        ' For an existing contract, VNr is re-read from the loaded contract, so oVers must already
        ' hold it. For a new contract, VNr must already be set before this call.
        If AenderArt <> eAenderArt.Neu Then
            VNr = oVers.oVertrag.VArt
        End If
        With Me
            ' Worked example: 602070000 lies in the 602060000 To 602070000 range and gets the
            ' Gruppenunfall layout. 602070100 falls outside that range and reaches its own branch.
            Select Case VNr
                Case 601000000 To 601999999
                    LabelVersSu1.Visible = True
                    LabelVersSu2.Visible = True
                    LabelVersSu3.Visible = True
                    txtwVersSumme1.Visible = True
                    txtwVersSumme2.Visible = True
                    txtwVersSumme3.Visible = True
                    ' This flag is only ever set to True here. The Shown handler later copies it
                    ' into chk_Pauschal.Visible.
                    jnPauschal = True
                    LabelDynamik.Visible = True
                    txtpdynamik.Visible = True
                    LabelVSErhProz.Visible = True
                    LabelSB.Visible = True
                    txt_Selbstbeteiligung.Visible = True
                    LabelTarif.Visible = True
                    txt_Tarif.Visible = True
                    ' The Pauschal checkbox moves onto labelLeistung's spot, because the Leistung
                    ' row stays hidden in this branch.
                    chk_Pauschal.Top = labelLeistung.Top
                    chk_Pauschal.Left = labelLeistung.Left
                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True
                    ' Both inner checks run in order. For 601070000 the first hides the
                    ' deductible, and the second also applies because 601070000 > 601060000, so
                    ' the person combo is hidden too.
                    If VNr = 601070000 Then   'In GruppenUnfall Stammtarif kein SB
                        txt_Selbstbeteiligung.Visible = False
                        LabelSB.Visible = False
                    End If
                    ' Any number above 601060000 up to 601999999 loses the insured-person combo,
                    ' including 601070000.
                    If VNr > 601060000 Then   'In Gruppen Versicherte eintragen
                        ComiVersPerson.Visible = False
                        LabelVersPerson.Visible = False
                    End If

                Case 602010000

                    chk_autoVerlg.Visible = False

                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True

                Case 602020000 To 602039999 'Unfälle
                    LabelSB.Visible = True
                    LabelTarif.Visible = True
                    txt_Selbstbeteiligung.Visible = True
                    txt_Tarif.Visible = True
                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True

                Case 602040000 To 602059999 'Tagegeld
                    labelLeistung.Visible = True
                    labelLeistung.Text = "Tagegeld"
                    LabelIntervall.Visible = True
                    txtwLeistung.Visible = True
                    comsIntervall.Visible = True
                    ' SelectedValue is compared against Text1 of the cSSI items that
                    ' ComboFuellen_Intervall binds. It can only select "täglich" if that list is
                    ' already bound, which ListenLaden does.
                    comsIntervall.SelectedValue = "täglich"
                    comsIntervall.Enabled = False
                    LabelTarif.Visible = True
                    txt_Tarif.Visible = True
                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True


                Case 602060000 To 602070000 'Gruppenunfall
                    ComiVersPerson.Visible = True
                    ' The combo stays visible so the person can be read, but it is locked against
                    ' changes.
                    ComiVersPerson.Enabled = False
                    LabelVersPerson.Visible = True

                Case 602070100 '  LA
                    labelLeistung.Visible = True
                    LabelIntervall.Visible = True
                    txtwLeistung.Visible = True
                    comsIntervall.Visible = True
                    comsIntervall.Enabled = True
                    LabelTarif.Visible = True
                    txt_Tarif.Visible = True
                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True

                Case 602080000 'Arbeitgeber Beiträge
                    LabelVersSu1.Visible = True
                    LabelVersSu1.Text = "Vers.Summe"
                    txtwVersSumme1.Visible = True
                    LabelDynamik.Visible = True
                    txtpdynamik.Visible = True
                    LabelVSErhProz.Visible = True
                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True

                Case 603010000 To 603010999 'Gesetzliche Rentenvers.

                    chk_autoVerlg.Visible = False

                    ' The group box is placed at the top left, with its height taken from
                    ' txt_VMerkmale.
                    GroupBoxGesRVDaten.Visible = True
                    With GroupBoxGesRVDaten
                        .Visible = True
                        .Top = 5
                        .Left = 5
                        .Height = txt_VMerkmale.Height
                    End With
                    DGV_Deckung.Visible = False
                    Panel2.Visible = False
                    ' For 603010200 to 603010900 the contributions tab is removed from TabControl1
                    ' and the pension data box is hidden again. Lower and higher numbers in the
                    ' outer range keep both.
                    If VNr >= 603010200 And VNr <= 603010900 Then
                        TabControl1.TabPages.Remove(TabControl1.TabPages("TabPage_Beitraege"))
                        GroupBoxGesRVDaten.Visible = False
                    End If

                    ComiVersPerson.Visible = True
                    ComiVersPerson.Enabled = False
                    LabelVersPerson.Visible = True
                    GroupControlDetailRisiken.Visible = False
                    ' Runs after the branch's own hiding. It hides the grid and Panel2 again, then
                    ' resizes GroupControlVersicherung to its fixed bounds.
                    OhneZusatzVersicherungen()

                Case 603020000  'Aufwandsersetzung AHV
                    chk_autoVerlg.Visible = False
                    ComiVersPerson.Visible = True
                    ComiVersPerson.Enabled = False
                    LabelVersPerson.Visible = True
                    OhneZusatzVersicherungen()
                    GroupControlDetailRisiken.Visible = False


                Case 603030000 'LV Rentenversich.
                    LabelDynamik.Visible = True
                    txtpdynamik.Visible = True
                    LabelVSErhProz.Visible = True

                    labelLeistung.Visible = True
                    labelLeistung.Text = "Rente"
                    LabelIntervall.Visible = True
                    LabelLeistungBis.Visible = True
                    txtwLeistung.Visible = True
                    comsIntervall.Visible = True
                    ' Here the interval is set through Text, not SelectedValue, and the combo is
                    ' then locked so the user cannot change it.
                    comsIntervall.Text = "monatlich"
                    comsIntervall.Enabled = False

                    TxtdLeistungBis.Visible = True
                    Chk_BeitragsfreiBeiLeistung.Visible = True

                    LabelTarif.Visible = True
                    txt_Tarif.Visible = True

                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True

                Case 603040000 To 603049999 'LV Risikoversicherung
                    LabelVersSu1.Visible = True
                    LabelVersSu1.Text = "Vers.Summe"
                    txtwVersSumme1.Visible = True
                    LabelDynamik.Visible = True
                    txtpdynamik.Visible = True
                    LabelVSErhProz.Visible = True

                    LabelTarif.Visible = True
                    txt_Tarif.Visible = True

                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True
                    ' Only this exact number shows the beneficiary box. The other numbers in the
                    ' range hide it explicitly. DatenLesen applies the same rule when it fills the
                    ' beneficiary fields.
                    If VNr = 603040000 Then  'BWL Todesfall Risiko
                        GroupBox_Beguenstigte.Visible = True
                    Else
                        GroupBox_Beguenstigte.Visible = False
                    End If

                Case 603050000 'LV-BUZ
                    LabelVersSu1.Visible = True
                    LabelVersSu1.Text = "Invaliditätsgrundsumme"
                    LabelVersSu1.Width = 200
                    txtwVersSumme1.Visible = True
                    ' The sum textbox moves to labelLeistung's left edge so it sits beside the
                    ' widened 200-pixel label.
                    txtwVersSumme1.Left = labelLeistung.Left

                    LabelTarif.Visible = True
                    txt_Tarif.Visible = True

                    LabelProgression.Visible = True
                    txtlprogression.Visible = True
                    ' Progression takes over the second sum row: the label moves to LabelVersSu2's
                    ' position and the textbox to txtwVersSumme2's top. Neither of those is shown
                    ' in this branch.
                    LabelProgression.Left = LabelVersSu2.Left
                    LabelProgression.Top = LabelVersSu2.Top
                    LabelProgression.Text = "Progression in %"
                    LabelProgression.Width = 200
                    txtlprogression.Left = labelLeistung.Left
                    txtlprogression.Top = txtwVersSumme2.Top

                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True
                Case 603060000

                    labelLeistung.Visible = True
                    labelLeistung.Text = "Leistung"
                    LabelIntervall.Visible = True
                    txtwLeistung.Visible = True
                    comsIntervall.Visible = True
                    comsIntervall.Text = "monatlich"
                    comsIntervall.Enabled = False
                    DGV_Deckung.Visible = False
                    LabelTrennstrich.Visible = False
                    Panel2.Visible = False
                    GroupControlDetailRisiken.Visible = False
                    ' OhneZusatzVersicherungen below sets the same height of 136 again through
                    ' SetBounds, together with a fixed position and width.
                    GroupControlVersicherung.Height = 136
                    ComiVersPerson.Visible = True
                    ComiVersPerson.Enabled = False
                    LabelVersPerson.Visible = True
                    OhneZusatzVersicherungen()
                    DGV_Deckung.Visible = False

                Case 603070000 'tkm Sterbegeldversich.
                    LabelVersSu1.Visible = True
                    LabelVersSu1.Text = "Versich.Summe"
                    txtwVersSumme1.Visible = True
                    LabelTarif.Visible = True
                    txt_Tarif.Visible = True
                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True

                Case 603080000 'tkm RiskantraegerUnfall
                    LabelDynamik.Visible = True
                    txtpdynamik.Visible = True
                    LabelVSErhProz.Visible = True

                    labelLeistung.Visible = True
                    labelLeistung.Text = "Rente"
                    LabelIntervall.Visible = True
                    LabelLeistungBis.Visible = True
                    txtwLeistung.Visible = True
                    comsIntervall.Visible = True
                    comsIntervall.Text = "monatlich"
                    comsIntervall.Enabled = False

                    TxtdLeistungBis.Visible = True
                    Chk_BeitragsfreiBeiLeistung.Visible = True

                    LabelTarif.Visible = True
                    txt_Tarif.Visible = True

                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True

                Case 603090000 ' BWL Risikoversicherung
                    labelLeistung.Visible = True
                    labelLeistung.Text = "Rente"
                    LabelIntervall.Visible = True
                    LabelLeistungBis.Visible = True
                    txtwLeistung.Visible = True
                    comsIntervall.Visible = True
                    comsIntervall.Text = "monatlich"
                    comsIntervall.Enabled = False

                    TxtdLeistungBis.Visible = True
                    Chk_BeitragsfreiBeiLeistung.Visible = True

                    LabelTarif.Visible = True
                    txt_Tarif.Visible = True

                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True


                Case 603100000 'BWL Erlebensrente
                    LabelVersSu1.Visible = True
                    LabelVersSu1.Text = "Vers.Summe"
                    txtwVersSumme1.Visible = True

                    labelLeistung.Visible = True
                    labelLeistung.Text = "Rente"

                    LabelIntervall.Visible = True
                    comsIntervall.Visible = True
                    comsIntervall.Text = "monatlich"

                    LabelTarif.Visible = True
                    txt_Tarif.Visible = True

                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True


                Case 603110000 'BBB Invaliditätskapitalversicherung
                    LabelVersSu1.Visible = True
                    LabelVersSu1.Text = "Invalidität VS"
                    LabelVersSu1.Width = 200
                    txtwVersSumme1.Visible = True
                    txtwVersSumme1.Left = labelLeistung.Left

                    LabelVersSu2.Visible = True
                    LabelVersSu2.Text = "Todesfall VS"
                    LabelVersSu2.Width = 200
                    txtwVersSumme2.Visible = True
                    txtwVersSumme2.Left = labelLeistung.Left

                    LabelTarif.Visible = True
                    txt_Tarif.Visible = True

                    LabelProgression.Visible = True
                    txtlprogression.Visible = True
                    LabelProgression.Left = LabelVersSu2.Left
                    ' Rows one and two hold the two sums here, so progression moves to the third
                    ' row, at LabelVersSu3's top and txtwVersSumme3's top.
                    LabelProgression.Top = LabelVersSu3.Top
                    LabelProgression.Text = "Progression in %"
                    LabelProgression.Width = 200
                    txtlprogression.Left = labelLeistung.Left
                    txtlprogression.Top = txtwVersSumme3.Top

                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True

                Case 603120000 'BWL Progressionsversich.
                    txtlprogression.Visible = True
                    LabelVersSu1.Visible = True
                    txtwVersSumme1.Visible = True
                    labelLeistung.Visible = True
                    LabelIntervall.Visible = True

                    txtwLeistung.Visible = True
                    comsIntervall.Visible = True
                    comsIntervall.Enabled = True

                    LabelProgression.Visible = True
                    txtlprogression.Visible = True
                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True


                Case 603130000 'BWL Einzelunfall EU
                Case 604020000 To 605999999

                    LabelVersSu1.Visible = True
                    LabelVersSu1.Text = "Versich.Summe"
                    txtwVersSumme1.Visible = True
                    LabelDynamik.Visible = True
                    txtpdynamik.Visible = True
                    LabelVSErhProz.Visible = True
                    LabelTarif.Visible = True
                    txt_Tarif.Visible = True

                    LabelSB.Visible = True
                    txt_Selbstbeteiligung.Visible = True

                    ' This branch hides both the insured-person combo and its label, unlike the
                    ' 606 range that follows.
                    ComiVersPerson.Visible = False
                    LabelVersPerson.Visible = False

                Case 606010000 To 606099999

                    LabelVersSu1.Visible = True
                    LabelVersSu1.Text = "Versich.Summe"
                    txtwVersSumme1.Visible = True
                    LabelTarif.Visible = True
                    txt_Tarif.Visible = True

                    LabelSB.Visible = True
                    txt_Selbstbeteiligung.Visible = True

                    ComiVersPerson.Visible = True
                    LabelVersPerson.Visible = True

                Case 607010000
                    LabelTarif.Visible = True
                    txt_Tarif.Visible = True

                Case 607020000
                    LabelTarif.Visible = True
                    txt_Tarif.Visible = True
                Case 607030000
                    LabelSB.Visible = True
                    txt_Selbstbeteiligung.Visible = True
                Case 607040000
                Case 607050000

                Case 608000000 To 608060000 'Krankenversicherungen

                    LabelVersSu1.Visible = True
                    LabelVersSu2.Visible = True
                    LabelVersSu3.Visible = True
                    txtwVersSumme1.Visible = True
                    txtwVersSumme2.Visible = True
                    txtwVersSumme3.Visible = True
                    jnPauschal = True
                    LabelDynamik.Visible = True
                    txtpdynamik.Visible = True
                    LabelVSErhProz.Visible = True
                    labelLeistung.Visible = True
                    LabelIntervall.Visible = True
                    LabelLeistungBis.Visible = True
                    txtwLeistung.Visible = True
                    comsIntervall.Visible = True
                    comsIntervall.Enabled = True
                    TxtdLeistungBis.Visible = True
                    Chk_BeitragsfreiBeiLeistung.Visible = True
                    LabelTarif.Visible = True
                    LabelSB.Visible = True
                    txt_Tarif.Visible = True
                    txt_Selbstbeteiligung.Visible = True

                    ComiVersPerson.Visible = False

                Case 699990000 'VersSonstige
                    LabelVersSu1.Visible = True
                    LabelVersSu2.Visible = True
                    LabelVersSu3.Visible = True
                    txtwVersSumme1.Visible = True
                    txtwVersSumme2.Visible = True
                    txtwVersSumme3.Visible = True
                    jnPauschal = True
                    LabelDynamik.Visible = True
                    txtpdynamik.Visible = True
                    LabelVSErhProz.Visible = True
                    labelLeistung.Visible = True
                    LabelIntervall.Visible = True
                    LabelLeistungBis.Visible = True
                    txtwLeistung.Visible = True
                    comsIntervall.Visible = True
                    comsIntervall.Enabled = True
                    TxtdLeistungBis.Visible = True
                    Chk_BeitragsfreiBeiLeistung.Visible = True
                    LabelTarif.Visible = True
                    LabelSB.Visible = True
                    ' The contribution label and textbox appear in this branch and in no other.
                    LabelBeitrag.Visible = True
                    txt_Tarif.Visible = True
                    txt_Selbstbeteiligung.Visible = True
                    txtwBeitrag.Visible = True

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Used by contract types that have no additional coverages. It removes the coverage grid,
    ''' Panel2 and the separator line, then fixes the insurance group box at (10, 10), 833 wide and
    ''' 136 high.
    ''' </summary>
    Private Sub OhneZusatzVersicherungen()
        DGV_Deckung.Visible = False
        Panel2.Visible = False
        GroupControlVersicherung.SetBounds(10, 10, 833, 136)
        LabelTrennstrich.Visible = False
    End Sub

    ''' <summary>
    ''' Limits how many characters each input accepts. The date boxes take 11 characters and the
    ''' notice period in months takes 3.
    ''' </summary>
    Private Sub StartValidierung()

        txtsVBezeichnung.MaxLength = 50
        txt_Vertragsnummer.MaxLength = 50
        txtdVertragsbeginn.MaxLength = 11
        txtdKuendFruehestens.MaxLength = 11
        txtbKuendigungsfristMon.MaxLength = 3
        txtdgekuendigtZum.MaxLength = 11
        comsKueMoeglZum.MaxLength = 50
        txtdgekuendigtAm.MaxLength = 11
        txtdVertragsende.MaxLength = 11

    End Sub


    ''' <summary>
    ''' Fills the three person combos and the interval combo. It must run before
    ''' Je_nach_Art_einrichten, because some branches select interval values by text.
    ''' </summary>
    Private Sub ListenLaden()
        Service.ComboFuellen_Personen(Me.comiVertragseigner, False, False)
        Service.ComboFuellen_Personen(Me.comiBeguenstigter, False, False)
        ' Same call as for the two combos above, but with True as the last argument.
        Service.ComboFuellen_Personen(Me.ComiVersPerson, False, True)
        Me.ComboFuellen_Intervall()


    End Sub

    ''' <summary>
    ''' Binds a fixed list of four interval entries to comsIntervall. Any exception is reported
    ''' through Fehler and does not propagate.
    ''' </summary>
    Private Sub ComboFuellen_Intervall()

        Try

            '------------------cbo Intervall -----------------
            Dim oList As New ArrayList

            ' The empty first entry has index 0 and is selected below, so a fresh form starts with
            ' no interval chosen.
            oList.Add(New cSSI("", "", 0))
            oList.Add(New cSSI("täglich", "", 1))
            oList.Add(New cSSI("monatlich", "", 2))
            oList.Add(New cSSI("jährlich", "", 3))

            With Me.comsIntervall

                .DataSource = oList
                ' Display and value both use Text1, so SelectedValue is the shown text, for
                ' example "monatlich", not the number 2.
                .DisplayMember = "Text1"
                .ValueMember = "Text1"

                'evtl erste Zeile setzen
                If .Items.Count > 0 Then .SelectedIndex = 0

            End With

        Catch ex As Exception
            Call Fehler(ex, "Form_VersDeckung > Combo_Fuellen_Intervall")

            ' On failure the shared oDB connection is closed if it is still open.
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()

        End Try


    End Sub

    ''' <summary>
    ''' Loads the project data for AenderArt and ID_Vertrag. For a new contract it only takes over
    ''' the new IDs. Otherwise it stages the stored values in the controls' Tags and calls
    ''' oForm.TagToSTE. Any exception after loading is reported through Fehler.
    ''' </summary>
    Private Sub DatenLesen()

        '********************** speichern der Daten aus den Objekten ********************************

        oVers.Projektdaten_Laden(AenderArt, ID_Vertrag)

        ' Untyped holder for the DB_Scalar result, which can be Nothing.
        Dim o

        ' A new contract gets its IDs from oVers after Projektdaten_Laden. The method then returns
        ' at once, so no control Tag is filled.
        If Me.AenderArt = eAenderArt.Neu Then 'gibt die ID des neuen Vertrages
            ID_Vertrag = oVers.ID_Vertrag
            IDHauptversicherung = oVers.oVersicherung.ID
        End If
        If Me.AenderArt = eAenderArt.Neu Then Exit Sub

        Try

            'in Form erst Daten füllen
            With oVers.oVertrag
                ' Most values go into each control's Tag rather than its Text. The Tags are only
                ' transferred by the oForm.TagToSTE call at the end.
                comiVertragseigner.Tag = .Vertragseigner
                VNr = .VArt
                ' Looks up the type's description from the VNr table by lon_VNR. When no row is
                ' found, Fehler reports it and lbl_VertragsArt.Tag is not set.
                o = DB_Scalar("SELECT txt_VBezeichnung From VNr WHERE lon_VNR=" & VNr.ToString, oDB.Conn)
                If Not IsNothing(o) Then
                    lbl_VertragsArt.Tag = o.ToString
                Else
                    Call Fehler("Vertragsart anhand VNr " & VNr.ToString & "nicht gefunden in Form_Versicherung > DatenLesen")
                End If
                txtsVBezeichnung.Tag = .Vertragsbezeichnung
                txt_Vertragsnummer.Tag = .Vertragsnummer
                txtdVertragsbeginn.Tag = .Vertragsbeginn
                txtdVertragsende.Tag = .Vertragsende
                chk_autoVerlg.Tag = .autoVerlaengerung
                txtdKuendFruehestens.Tag = .KuendFruehestens
                txtbKuendigungsfristMon.Tag = .KuendigungsfristMon
                txtdgekuendigtAm.Tag = .gekuendigtAm
                txtdgekuendigtZum.Tag = .gekuendigtZum
                comsKueMoeglZum.Tag = .KueMoeglZum
                ' These four dates are also kept in form fields, apart from their Tags.
                datVVerl = .Verlaengerungsdatum
                datVEnde = .Vertragsende
                datVkuefrueh = .KuendFruehestens
                datVkueZum = .gekuendigtZum
                TxtsMemo.Tag = .Memo
            End With

            '-------------------- Detail-Daten ----------------

            With oVers.oDetail

                ' Same rule as in Je_nach_Art_einrichten: only 603040000 uses the beneficiary box,
                ' every other type hides it.
                If VNr = 603040000 Then     'BWL Todesfall Risiko
                    GroupBox_Beguenstigte.Visible = True
                    ' A bBeguenstigter of 0 means the free-text beneficiary, so "andere" is
                    ' checked and the text is loaded. Any other value, for example 17, checks the
                    ' family option, puts 17 into the person combo's Tag and clears the text.
                    If .bBeguenstigter = 0 Then
                        Rad_andere.Checked = True
                        Txt_Beguenstigter.Tag = .Beguenstigter
                    Else
                        Rad_Fam.Checked = True
                        comiBeguenstigter.Tag = .bBeguenstigter
                        Txt_Beguenstigter.Tag = ""
                    End If

                Else
                    GroupBox_Beguenstigte.Visible = False
                End If

                ' The insured-person value is loaded for every type, even where the combo is
                ' hidden or locked.
                ComiVersPerson.Tag = .bVersichertePersonen


                ' The four pension values are loaded only for 603010000 to 603010999, the same
                ' range that shows GroupBoxGesRVDaten.
                If VNr >= 603010000 And VNr <= 603010999 Then  'gesetzl RVStaatl
                    txtwRI_RenteErwMindg.Tag = .RenteErwMindg
                    txtwRI_RenteOhneWE.Tag = .RenteOhneWE
                    txtwRI_RenteMitWE.Tag = .RenteMitWE
                    txtdRegelaltersgrenze.Tag = .RegelAltersGrenze
                End If
            End With
            '----------------- Versicherung ------------------
            With oVers.oVersicherung
                ' Unlike the other values, the group title is set directly on Text instead of
                ' being staged in Tag.
                GroupControlVersicherung.Text = .Deckung
                txtwVersSumme1.Tag = .VersSumme1
                txtwVersSumme2.Tag = .VersSumme2
                txtwVersSumme3.Tag = .VersSumme3
                chk_Pauschal.Tag = .Pauschal
                txtpdynamik.Tag = .Dynamik
                txtwLeistung.Tag = .Leistung
                comsIntervall.Tag = .Leistungsintervall
                TxtdLeistungBis.Tag = .LeistungBis
                Chk_BeitragsfreiBeiLeistung.Tag = .BeitragsfreiBeiLeistung
                txt_Selbstbeteiligung.Tag = .Selbstbeteiligung
                txt_Tarif.Tag = .Tarif
                txtlprogression.Tag = .Progression
                txtwBeitrag.Tag = .Beitrag
                txt_VMerkmale.Tag = .Bemerkung

            End With

            '---------------- Vertragspartner ---------------
            With oVers.oVP
                ' Left cuts Firma1 to 30 characters. A shorter name is taken whole.
                lbl_Vertragspartner.Text = Microsoft.VisualBasic.Left(.Firma1, 30)
            End With
            ' jnBezEinlesen is True only while oForm.TagToSTE runs and is reset right after. If
            ' TagToSTE throws, the Catch block is entered and the flag stays True.
            jnBezEinlesen = True
            oForm.TagToSTE()
            jnBezEinlesen = False

        Catch ex As Exception
            Call Fehler(ex, "Form VEA, DatenEinlesen")
        End Try

    End Sub


    Private Sub Vertragsbezeichnung_Lesen(ByVal jnSonstige As Boolean)

        '--------------------------Vertragsbezeichnung ------------------------------------------

    End Sub


    ''' <summary>
    ''' Runs when the form is first shown, after loading and layout. It shows the extension hint,
    ''' calls PersSachPauschal, and then applies jnPauschal to chk_Pauschal.
    ''' </summary>
    Private Sub Form_Versicherung_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        'Vertragsverlängerung - Hinweis
        If VertragBeiFormStartVerlaengert = True Then
            ' Marks the end-date field with the note that the contract was extended by one year.
            Validierungsfehler(Me.txtdVertragsende, eplausifolge.neueregel, "Vertragsende", "Vertrag wurde um 1 Jahr verlängert")
            ' The flag is cleared right after the hint, so it is not raised again from this flag.
            VertragBeiFormStartVerlaengert = False
        End If

        ' Runs before chk_Pauschal's visibility is taken from jnPauschal below.
        Call PersSachPauschal()

        ' The checkbox shows whatever jnPauschal holds at this point. Some Je_nach_Art_einrichten
        ' branches set it to True.
        chk_Pauschal.Visible = jnPauschal
        Start = False
        ' Start is cleared and jnPauschal is set back to True, so any code reading them after the
        ' first display sees those values.
        jnPauschal = True

    End Sub

End Class
