Imports DevExpress.XtraCharts

Partial Public Class Form_Wertpapier
    Inherits System.Windows.Forms.Form

    ' One hint tooltip for the whole form, made on first use and released with components.
    Private ttHinweis As ToolTip

#Region "Aufruf"
    ''' <summary>
    ''' Öffnet ein gespeichertes Wertpapier (Dialog 13 Anleihe, 14 Aktie, 18 Fonds) über die Vertrags-ID.
    ''' </summary>
    Friend Sub Aufruf(ByVal ID_ As Guid, ByVal ID_Vertrag_ As Guid, ByVal AenderArt_ As M_Prog.eAenderArt, ByVal DialogSeite As Byte, ByVal Absender_ As M_Prog.eAbsender)
        ' Stores the call context, loads the security through its contract ID and takes bWPArt
        ' from the loaded record rather than from a dialog number as AufrufNEU does. Starten then
        ' builds and shows the dialog.
        ID_Vertrag = ID_Vertrag_
        AenderArt = AenderArt_
        Absender = Absender_
        oWertpapier.Projektdaten_Laden(AenderArt, ID_Vertrag, ID_)
        bWPArt = oWertpapier.oWP.WPArt1
        Starten()
    End Sub

    ''' <summary>
    ''' Neuanlage nach Form_WPNeu: Dialog 13 Anleihe, 14 Aktie, 18 Fonds im Depot ID_Depot_. ActionTODO_
    ''' ist die Wahl in Form_WPNeu: 1 das gespeicherte Wertpapier ID_WP_ ins Depot übernehmen, 2 seine
    ''' Daten für ein neues Wertpapier übernehmen, 3 ein neues Wertpapier. ISIN und KennNr (WKN) sind die
    ''' in Form_WPNeu eingegebenen.
    ''' </summary>
    Friend Sub AufrufNEU(ByVal Absender_ As M_Prog.eAbsender, ByVal Dialog As Byte, ByVal ID_Depot_ As Guid, ByVal ID_WP_ As Guid, ByVal ISIN As String, ByVal KennNr As String, ByVal ActionTODO_ As Byte)
        ' The mode is always Neu here. The caller's choice from Form_WPNeu is carried only in
        ' ActionTODO.
        AenderArt = M_Prog.eAenderArt.Neu
        Absender = Absender_
        ActionTODO = ActionTODO_
        ' Only choices 1 and 2 with a chosen stored security tell the loader which security to
        ' take over. Choice 3, or no selection, leaves these settings untouched.
        If ActionTODO < 3 AndAlso ID_WP_ <> Guid.Empty Then
            oWertpapier.WPBeiNeuanlageVorhanden = True
            oWertpapier.ID_WP_WPUebernahmeBeiNeu = ID_WP_
        End If
        ' Loads with empty IDs as a new entry. The contract ID is then read back from the object,
        ' because the caller has none.
        oWertpapier.Projektdaten_Laden(AenderArt, Guid.Empty, Guid.Empty)
        ' Die Kopie wird als neues Wertpapier gespeichert.
        If ActionTODO = 2 Then oWertpapier.WPBeiNeuanlageVorhanden = False
        ID_Vertrag = oWertpapier.ID_Vertrag
        ' Maps the dialog number onto bWPArt: 14 gives 1, 18 gives 2 and 13 gives 3. Any other
        ' number leaves bWPArt as it was. Later, bWPArt 2 shows the fund button and values above 2
        ' show the bond fields.
        Select Case Dialog
            Case 14 : bWPArt = 1
            Case 18 : bWPArt = 2
            Case 13 : bWPArt = 3
        End Select
        With oWertpapier
            .oWP.WPArt1 = bWPArt
            ' The ISIN and KennNr typed in Form_WPNeu only fill empty fields, so values taken over
            ' from a stored security win.
            If .oWP.ISIN = "" Then .oWP.ISIN = ISIN
            If .oWP.KennNr = "" Then .oWP.KennNr = KennNr
            ' The depot goes into both the asset link and the detail object, and the foreign-depot
            ' check runs on it, before Starten reads the depot data.
            .oVermVerb.idDepot = ID_Depot_
            .oDetail.IDDepot = ID_Depot_
            .Auslandsdepot_ermitteln_ob(ID_Depot_)
        End With
        Starten()
    End Sub

    ''' <summary>
    ''' Builds the dialog in a fixed order. It embeds the data form, creates the grid windows,
    ''' orders the tabs, fills the lists, reads the depot and the figures, then applies the
    ''' mode-dependent locks and shows the dialog modally. Start stays set until just before
    ''' ShowDialog, so the chart handlers ignore changes made while filling.
    ''' </summary>
    Private Sub Starten()
        ID_WP = oWertpapier.oWP.ID
        ' die Wertpapierdaten als Formular auf der Seite "Wertpapierdaten"
        With fWPDaten
            ' A form can only be added as a child control once TopLevel is False; Controls.Add
            ' refuses a top-level form.
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            TabPageWP1.Controls.Add(fWPDaten)
            .BringToFront()
            ' Hands the shared oWP object and the mode to the embedded form.
            .Aufruf(oWertpapier.oWP, AenderArt, False)
            ' Ein neues Wertpapier bekommt hier seine Bezeichnung (sonst über "ändern").
            If AenderArt = M_Prog.eAenderArt.Neu Then .txt_Bezeichnung.Enabled = True
        End With
        Me.Activate()
        ' Die Tabellen bekommen ihr Fenster vor den Daten: Mono baut die Spalten beim Anlegen des Fensters
        ' neu auf, ihre Einstellungen (sichtbar, Reihenfolge, Format) gingen sonst beim Anzeigen verloren.
        For Each Tabelle As DataGridView In New DataGridView() {DGV, DGV_KaufVerkauf, DGV_Ertraege, DGV_Kurse, DGV_WKurse, DGV_Splits}
            ' Reading Handle is enough to create the window; the value itself is discarded.
            Dim Fenster As IntPtr = Tabelle.Handle
        Next
        Reiter_ordnen()
        Listenladen()

        ' DepotNr and bank start as empty strings, so the ToString calls below work even when they
        ' are not filled. The owner starts as Nothing and is used only if it comes back numeric.
        Dim bEigner As Object = Nothing, sEigner As Object = Nothing, sDepotNr As Object = "", sDepotbank As Object = ""
        oWertpapier.Depotdaten_ermitteln(bEigner, sEigner, sDepotNr, sDepotbank)
        LabelDepotNr.Text = sDepotNr.ToString & " " & sDepotbank.ToString
        IDDepot = oWertpapier.oVermVerb.idDepot
        ' Only a new entry takes its owner from the depot. A saved entry gets it from the contract
        ' in Eingaben_einlesen.
        If AenderArt = M_Prog.eAenderArt.Neu AndAlso IsNumeric(bEigner) Then byt_Vertragseigner = CByte(bEigner)

        ' False means the input fields are filled from the objects as well.
        Daten_Einlesen(False)
        ' A new entry gets StandardStops_setzen instead of the price tables. A saved entry loads
        ' prices, currency rates and splits.
        If AenderArt = M_Prog.eAenderArt.Neu Then StandardStops_setzen() Else Kurse_einlesen()

        ' Hat das Depot einen Verwendungszweck, gilt er auch für das Wertpapier.
        Dim DepotVerwendung As Object = Class_DBCmd.DB_Scalar("SELECT byt_Verwendung FROM (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) WHERE Vertrag.ID = {Guid {" & IDDepot.ToString & "}}", M_Prog.oDB.Conn)
        ' Any positive depot purpose locks the purpose combo and its details button. Zero, null or
        ' a non-numeric value leaves them editable.
        If IsNumeric(DepotVerwendung) AndAlso DepotVerwendung > 0 Then comiVerwendung.Enabled = False : but_VwzDetails.Enabled = False
        ' Runs the handler once, so the details controls and the combo width match the purpose
        ' that was set while filling.
        comiVerwendung_SelectedIndexChanged(Nothing, Nothing)

        Lbl_Uebs.Text = "  " & oWertpapier.oWP.Bezeichnung & "   " & oWertpapier.oWP.ISIN
        ' Each mode appends its suffix to the designer title. Anzeigen and AnzeigenAendern both
        ' show "anzeigen", and Aufloesen adds nothing.
        Select Case AenderArt
            Case M_Prog.eAenderArt.Neu : Me.Text &= " | Neuanlage"
            Case M_Prog.eAenderArt.Aendern : Me.Text &= " | ändern"
            Case M_Prog.eAenderArt.Loeschen : Me.Text &= " | löschen"
            Case M_Prog.eAenderArt.Anzeigen, M_Prog.eAenderArt.AnzeigenAendern : Me.Text &= " | anzeigen"
        End Select
        ' Only plain Anzeigen hides the buttons and locks the controls; AnzeigenAendern keeps them
        ' editable.
        If AenderArt = M_Prog.eAenderArt.Anzeigen Then
            but_loeschen.Visible = False
            but_ok.Visible = False
            oForm.ControlsSperren(True)
        End If
        ' After ControlsSperren locks everything, only the checkbox is enabled again.
        If chk_KontoAufgeloest.Checked Then
            ' ausgebuchtes Wertpapier: nichts mehr ändern
            Lbl_Uebs.Text &= "  | ausgebucht"
            but_KontoAufloesen.Visible = False
            oForm.ControlsSperren(True)
            chk_KontoAufgeloest.Enabled = True
        End If
        ' Following the mapping in AufrufNEU: the thesaurierung button appears only for bWPArt 2,
        ' while the maturity button, the rating combo and its label appear for bonds.
        but_ErtragThesauFonds.Visible = (bWPArt = 2)
        but_Endfaelligkeit.Visible = (bWPArt > 2)
        ComiRating.Visible = (bWPArt = 3) : LabelSicherheit.Visible = ComiRating.Visible

        ' Start turns False just before ShowDialog, so the chart checkboxes and period radios
        ' react only to the user. ShowDialog returns once Ende or another handler hides the form.
        TabControl1.SelectedIndex = 0
        Start = False
        ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs once the dialog is visible. The info page is removed unless it is switched on. A dialog
    ''' opened in Aufloesen or Loeschen mode starts that action at once, with its prompt shown over
    ''' the dialog.
    ''' </summary>
    Private Sub Form_Wertpapier_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not M_Prog.InformationsseitenAnzeigen Then TabControl1.TabPages.Remove(TabPageInformationen)
        If AenderArt = M_Prog.eAenderArt.Aufloesen Then but_KontoAufloesen_Click(Nothing, Nothing)
        If AenderArt = M_Prog.eAenderArt.Loeschen Then but_loeschen_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Bei der Neuanlage stehen die Wertpapierdaten vorne (Seite 0 und 1), Kurse und Chart gibt es erst
    ''' nach dem Speichern; sonst folgen die Wertpapierdaten der Übersicht und den Umsätzen (Seite 2 und 3).
    ''' </summary>
    Private Sub Reiter_ordnen()
        ' All four pages are removed first, so the inserts always start from the same set of
        ' remaining pages. A new entry gets back only the two data pages, and Kurse and Chart stay
        ' hidden.
        With TabControl1.TabPages
            For Each tp As TabPage In New TabPage() {TabPageWP1, TabPageWP2, TabPageKurse, TabPageChart}
                .Remove(tp)
            Next
            If AenderArt = M_Prog.eAenderArt.Neu Then
                .Insert(0, TabPageWP1) : .Insert(1, TabPageWP2)
            Else
                .Insert(2, TabPageWP1) : .Insert(3, TabPageWP2) : .Insert(4, TabPageKurse) : .Insert(5, TabPageChart)
            End If
        End With
    End Sub

    Private Sub Listenladen()
        ' While bListenLaden is True, comiVerwendung_SelectedIndexChanged returns at once, so
        ' binding the combos does not resize or toggle the details controls.
        bListenLaden = True
        Dim oList As New cListen
        oList.FuellenAusDB()
        oList.ComboFuellen_Listen(comiVerwendung, "Anlagezweck", True)
        ' Rating wie WP.byt_Rating: 0 schlechteste bis 6 beste Klasse, 255 ohne Angabe
        Dim Ratings As New ArrayList
        ' The first entry is blank with value Byte.MaxValue (255), which gives a security without
        ' a rating an empty choice.
        Ratings.Add(New cSSI("", "", Byte.MaxValue))
        ' Counts down, so the list runs from best to worst. i = 6 picks "AAA" and i = 0 picks "D",
        ' and the stored value is the index i.
        For i As Integer = 6 To 0 Step -1
            Ratings.Add(New cSSI(Strings.Split("D,B,BB,BBB,A,AA,AAA", ",")(i), "", i))
        Next
        ComiRating.DataSource = Ratings
        ComiRating.DisplayMember = "Text1"
        ComiRating.ValueMember = "iZahl"
        bListenLaden = False

        ' Collects the portfolio names already used in the customer's securities that are not
        ' deleted, so Com_Portfolio offers them. DISTINCT and the empty-name filter keep out
        ' duplicates and blanks.
        Dim sSQL As String = "SELECT DISTINCT txt_Portfolio FROM (DetailWertpapier INNER JOIN Vertrag ON DetailWertpapier.ID = Vertrag.ID__Vertragsdetails) " &
                             "WHERE Vertrag.ID__idKunde = ? AND Vertrag.jn__geloescht = False AND txt_Portfolio <> ''"
        Dim cmd As New OleDb.OleDbCommand(sSQL, M_Prog.oDB.Conn)
        cmd.Parameters.Add("@ID", OleDb.OleDbType.Guid).Value = M_Prog.IDKunde
        Try
            ' Opens only if closed. The Finally closes it again even when reading fails, and the
            ' exception is not caught here, so it reaches the caller.
            If M_Prog.oDB.Conn.State <> ConnectionState.Open Then M_Prog.oDB.Conn.Open()
            Using reader As OleDb.OleDbDataReader = cmd.ExecuteReader()
                Do While reader.Read()
                    Com_Portfolio.Items.Add(reader.Item("txt_Portfolio"))
                Loop
            End Using
        Finally
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try
    End Sub
#End Region

#Region "Daten einlesen"
    ''' <summary>
    ''' Rechnet FIFO und Kopfdaten neu und zeigt sie an. Ohne Eingabe (nach Buchungen) bleiben die
    ''' Eingabefelder, wie sie sind; sonst werden sie aus den Objekten gefüllt.
    ''' </summary>
    Private Sub Daten_Einlesen(ByVal ohneEingabe As Boolean)
        ' Starten calls this with False. but_speichern_Click calls it with True after a new
        ' entry's first save, so the values typed into the fields stay.
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not ohneEingabe Then Eingaben_einlesen()
            With oWertpapier
                ' A new entry skips the FIFO and header calculation, and the grid simply binds the
                ' current DV_FiFo.
                If AenderArt <> M_Prog.eAenderArt.Neu Then
                    ' The lots are rebuilt row by row; the list shows them again once they are done.
                    DGV.DataSource = Nothing
                    .WP_Daten_Berechnen_KVE_FIFO()
                    .WP_HeaderDaten_berechnen(True)
                End If
                DGV.DataSource = .DV_FiFo
                DataGridView_Fifo_einrichten()
                DGV_KV_Einrichten()
                DGV_Ertraege_Einrichten()

                ' Pieces are shown with thousands separators and up to three decimals, e.g. 1234.5
                ' appears as 1,234.5 with the separators of the current culture.
                lbl_StueckBestand.Text = Format(.Stueck_Bestand, "#,##0.###")
                lbl_Stueck_Verkauft.Text = Format(.Stueck_Verkauft, "#,##0.###")
                lbl_Einstandskurs.Text = FormatNumber(.Einstandskurs)
                lbl_aktKurs.Text = FormatNumber(.AktKurs)
                lbl_VeraenderungKurs.Text = FormatNumber(.Kurs_Veraenderung)
                lbl_Kurs_Veraenderung_Proz.Text = Format(.Kurs_Veraenderung_Proz, "#0.0") & " %"
                lbl_Gewinnschwelle.Text = FormatNumber(.Gewinnschwelle, 3)
                ' The currency panel appears only when oWP.wahrung is above 0.
                PanelWaehrung.Visible = .oWP.wahrung > 0
                lbl_EinstandskursWaehrung.Text = Format(.Einstandskurs_Waehrung, "#0.00000")
                lbl_aktWaehrungskurs.Text = Format(.oWP.waehrungskurs, "#0.00000")
                lbl_VeraenderungWaehrungsKurs.Text = Format(.Waehrungskurs_Veraenderung, "#0.00000")
                lbl_Waehrungskurs_Veraenderung_Proz.Text = Format(.WaehrungsKurs_Veraenderung_Proz, "#0.0") & " %"
                Lbl_WPKurs_GV.Text = FormatNumber(.WertVeraenderung_durch_WPKurs)
                Lbl_DevKurs_GV.Text = FormatNumber(.WertVeraenderung_durch_DevKurs)
                lbl_GVKurs.Text = FormatNumber(.GV_Kursveraendg)
                ' The purchase costs shown are the sum of the two cost totals of the holding.
                lbl_KaufSpesen.Text = FormatNumber(.Summe_Kaufspesen_Bestand + .Summe_KaufSoEA_Bestand)
                lbl_voraussVSpesen.Text = FormatNumber(.VoraussVerkSpesen)
                lbl_voraussSteuernBestand.Text = FormatNumber(.VslSteuern)
                lbl_ErtragBestand.Text = FormatNumber(.Ertraege_Bestand)
                ' The WP_Kaufspesen switch chooses between Investiert and Investiert_oG.
                lbl_Investiert.Text = FormatNumber(IIf(M_Prog.WP_Kaufspesen, .Investiert, .Investiert_oG))
                lbl_GV.Text = FormatNumber(.GV)
                lbl_GVProz.Text = Format(.oDetail.GVp, "#0.0") & " %"
                lbl_GVrealisiert.Text = FormatNumber(.GV_Realisiert)
                lbl_GVGesamt.Text = FormatNumber(.GV_Gesamt)
                ' Double.MinValue marks a missing return, which is shown as an empty label.
                lbl_RenditeGesamt.Text = IIf(.oVermVerb.Rendite > Double.MinValue, Format(.oVermVerb.Rendite, "#0.00") & " %", "")
                label_stand1b.Text = FormatNumber(.Stand)
                label_stand2b.Text = FormatNumber(.Stand_vS)
                label_stand3b.Text = FormatNumber(.Stand_vS_St)
                ' The colours are set after all the texts above are in place.
                For Each l As Label In New Label() {lbl_GV, lbl_GVProz, lbl_GVrealisiert, lbl_GVGesamt, lbl_GVKurs, lbl_VeraenderungKurs, lbl_Kurs_Veraenderung_Proz}
                    Service.LabelBetragFarbeSetzen(l)
                Next
                ' The maturity hint appears only for bonds (bWPArt above 2) whose end date is set
                ' (not Date.MinValue) and is today or earlier.
                LabelFaelligesWP.Visible = bWPArt > 2 AndAlso .oVermVerb.Enddatum > Date.MinValue AndAlso .oVermVerb.Enddatum <= Today
                lbl_StopHinweis.Text = .oDetail.StopHinweis
                lbl_StopHinweis.Tag = .oDetail.StopHinweis
            End With
            ' Each cost or income label is black when its program switch counts it and dark gray
            ' when it does not, as the info text on Label5 describes.
            Label_Ertrag.ForeColor = IIf(M_Prog.WP_Ertraege, SystemColors.ControlText, Color.DarkGray)
            LabelKaufSpesen.ForeColor = IIf(M_Prog.WP_Kaufspesen, SystemColors.ControlText, Color.DarkGray)
            LabelvslVSpesen.ForeColor = IIf(M_Prog.WP_voraussVerkaufSpesen, SystemColors.ControlText, Color.DarkGray)
            Label_SteuernMax.ForeColor = IIf(M_Prog.WP_maxSteuerabzug, SystemColors.ControlText, Color.DarkGray)
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Wertpapier > Daten_Einlesen")
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Die Eingabefelder (auch die der Wertpapierdaten) über ihre Tags aus den Objekten füllen.
    ''' </summary>
    Private Sub Eingaben_einlesen()
        ' Values go into the Tags of the controls, and oForm.TagToSTE at the end copies them into
        ' the controls, so every Tag must be set before that call.
        With oWertpapier.oVertrag
            ' A new entry keeps the owner that Starten took from the depot.
            If AenderArt <> M_Prog.eAenderArt.Neu Then byt_Vertragseigner = .Vertragseigner
            txt_Memo.Tag = .Memo
            chk_KontoAufgeloest.Tag = .geloescht
            ' The closed checkbox is shown only for a closed security.
            chk_KontoAufgeloest.Visible = .geloescht
        End With
        With oWertpapier.oVermVerb
            comiVerwendung.Tag = .Verwendung
            ' The target amount and date are appended only when set (not MinValue), e.g. the text
            ' plus " | 10,000.00" when only the amount exists.
            lbl_VerwendungText.Tag = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") _
                                     + IIf(.Verw_ZielDatum > Date.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
        End With
        With oWertpapier.oDetail
            txtwStopPKurs.Tag = .StopPKurs
            txtpStopPProzent.Tag = .StopPProzent
            txtwStopPGewinn.Tag = .StopPGewinn
            txtwStopMKurs.Tag = .StopMKurs
            txtpStopMProzent.Tag = .StopMProzent
            txtwStopMGewinn.Tag = .StopMGewinn
            Com_Portfolio.Tag = .Portfolio
            txtdGesperrtBis.Tag = .gesperrt_bis
        End With
        With oWertpapier.oWP
            ' Converted to Integer, like the Integer values in the rating list, where 255 stands
            ' for no rating.
            ComiRating.Tag = CInt(.Rating)
            lblpAktKurs.Tag = .aktKurs
            lbldKursdatum.Tag = .Kursdatum
            ' The stop currency labels fall back to "EUR" when the security has no currency code.
            LabelWhrgStop1.Text = IIf(.waehrungskuerzel <> "", .waehrungskuerzel, "EUR")
            LabelWhrgStop2.Text = LabelWhrgStop1.Text
            fWPDaten.lbl_ISIN.Tag = .ISIN
            fWPDaten.txt_KennNr.Tag = .KennNr
            fWPDaten.txt_Bezeichnung.Tag = .Bezeichnung
            fWPDaten.LabelW3.Text = .waehrungskuerzel
            fWPDaten.comzWaehrung.Tag = .wahrung
            ' Art und Risiko eines neuen Wertpapiers wählt der Benutzer.
            If .WPArt2 > Int64.MinValue Then fWPDaten.comiWPArt.Tag = .WPArt2
            If .Risiko > Int64.MinValue Then fWPDaten.comiSicherheit.Tag = .Risiko
            fWPDaten.comzLand.Tag = .Region
            fWPDaten.ComzBranche.Tag = .Branche
            fWPDaten.comzBoerse.Tag = .Boerse
            fWPDaten.lbl_BoersenKZ1.Tag = .BoersenKZ1
            fWPDaten.lbl_BoersenKZ2.Tag = .BoersenKZ2
            ' The radio buttons and the checkboxes below are set directly instead of through a
            ' Tag.
            If .jnThesaurierend Then fWPDaten.Rad_thesaurierend.Checked = True Else fWPDaten.Rad_ausschuettend.Checked = True
            ' The withholding tax goes to the share and fund field for bWPArt 1 and 2, and to the
            ' interest field for bonds below.
            If bWPArt <= 2 Then fWPDaten.TxtpQSteuerP.Tag = .Quellensteuersatz
            fWPDaten.txttErtragsdatum.Tag = .Ertragsdatum
            fWPDaten.txtwDividende.Tag = .Ertrag
            fWPDaten.txtwSteuerpflAnteil.Tag = .SteuerpflichtigerAnteil
            fWPDaten.txtswpkz1.Tag = .WPKZ1
            fWPDaten.txtswpkz2.Tag = .WPKZ2
            fWPDaten.txtswpkz3.Tag = .WPKZ3
            fWPDaten.chk_KursAktualisierung.Checked = (.ArtKursAktu <> 0)
            ' Kursquelle "url|Text vor dem Kurs|1 (Dezimalkomma) oder 0", die Platzhalter zurück in die Kennungen
            Dim Teile() As String = (.KursAktu1 & .KursAktu2).Split("|"c)
            If .ArtKursAktu = 1 AndAlso Teile.Length > 2 Then
                fWPDaten.Txt_UrlKursAkt.Tag = Platzhalter_ersetzen(Teile(0))
                fWPDaten.txt_TextVorKurs.Tag = Teile(1)
                If Teile(2) = "1" Then fWPDaten.rad_DezKomma.Checked = True Else fWPDaten.rad_DezPunkt.Checked = True
            End If
            ' The info URL gets the same placeholder replacement as the price URL.
            fWPDaten.Txt_UrlWPInfo.Tag = Platzhalter_ersetzen(.UrlWPInfo)
            ' The interest and maturity fields are filled only for bonds.
            If bWPArt > 2 Then
                fWPDaten.txtpZinssatz1.Tag = .Zinssatz1
                fWPDaten.comiIntervallAllMon.Tag = .Zinsintervall
                fWPDaten.txtdEnddatum.Tag = .faellig
                fWPDaten.chk_verlZiSchein.Checked = .JN1
                fWPDaten.txtdErsterZinstermin.Tag = .ErsterZinsTermin
                fWPDaten.txtdZinslaufAb.Tag = .ZinslaufAb
                fWPDaten.TxtpQSteuerPZINS.Tag = .Quellensteuersatz
            End If
        End With
        oForm.TagToSTE()
    End Sub

    ''' <summary>
    ''' Replaces each #...# token with the security's own identifier, e.g. "#isin#" with its ISIN.
    ''' Matching is case-sensitive, and every occurrence is replaced.
    ''' </summary>
    Private Function Platzhalter_ersetzen(ByVal Url As String) As String
        With oWertpapier.oWP
            Return Url.Replace("#isin#", .ISIN).Replace("#kennnr#", .KennNr).Replace("#symbol3#", .WPKZ3).Replace("#symbol1#", .WPKZ1).Replace("#symbol2#", .WPKZ2)
        End With
    End Function

    ''' <summary>
    ''' Kurse, Devisenkurse und Splits des gespeicherten Wertpapiers.
    ''' </summary>
    Private Sub Kurse_einlesen()
        ' The price grid and the currency-rate grid are set up only when their loader bound data;
        ' the split grid is always set up. The currency group box is shown only for a foreign
        ' currency.
        Daten_laden_Kurse()
        If DGV_Kurse.DataSource IsNot Nothing Then DGV_Kurse_einrichten()
        GroupControlWaeKurse.Visible = oWertpapier.oWP.wahrung > 0
        Daten_laden_WKurse()
        If DGV_WKurse.DataSource IsNot Nothing Then DGV_WKurse_einrichten()
        Daten_laden_Splits()
        DGV_Splits_einrichten()
    End Sub
#End Region

#Region "Speichern"
    ''' <summary>
    ''' OK saves through Ende, which validates, stores, sets Result and hides the dialog.
    ''' </summary>
    Private Sub but_ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Ende()
    End Sub

    Private Sub but_speichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_speichern.Click
        ' Failed validation stops here without saving, and the dialog stays open.
        If Not Eingaben_pruefen() Then Exit Sub
        DatenSpeichernInDB()
        ' Nach dem ersten Speichern wird geändert, nicht neu angelegt.
        If AenderArt = M_Prog.eAenderArt.Neu Then
            ' After the first save the dialog switches to change mode. The tabs are reordered so
            ' that prices and the chart appear, and the figures are read again with True so the
            ' typed values stay in the fields.
            AenderArt = M_Prog.eAenderArt.Aendern
            Me.Text = " Aktie/Fonds/Anleihen | ändern"
            ID_WP = oWertpapier.oWP.ID
            Reiter_ordnen()
            Kurse_einlesen()
            Daten_Einlesen(True)
        End If
        ' Later saves reuse the same tooltip, which is shown for 1.3 seconds above and to the left
        ' of the button.
        If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
        ttHinweis.ToolTipTitle = "gespeichert" : ttHinweis.ToolTipIcon = ToolTipIcon.Info
        ttHinweis.Show("Daten wurden gespeichert", but_speichern, -20, -50, 1300)
    End Sub

    Private Sub but_loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        ' No is the default button, so pressing Enter does not delete.
        Dim mb As DialogResult = MessageBox.Show("Dieses Wertpapier mit allen Käufen, Verkäufen und Erträgen unwiderrufbar löschen?" & vbNewLine & vbNewLine &
            "Sollen die Erträge für Auswertungen erhalten bleiben," & vbNewLine &
            "wählen Sie bitte 'Ausbuchen' anstatt 'Löschen'", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If mb = DialogResult.No Then
            ' When the dialog was opened only to delete, No closes it with Abbruch; otherwise it
            ' stays open.
            If AenderArt = M_Prog.eAenderArt.Loeschen Then Result = M_Prog.eAenderArt.Abbruch : Me.Hide()
            Exit Sub
        End If
        ' The Loeschen mode makes Ende skip validation and save the entry as a deletion.
        AenderArt = M_Prog.eAenderArt.Loeschen
        Ende()
    End Sub

    Private Sub but_KontoAufloesen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_KontoAufloesen.Click
        ' Only a security with no pieces left can be closed. A positive holding stops here with a
        ' message.
        If oWertpapier.Stueck_Bestand > 0 Then
            MessageBox.Show("Dieses Wertpapier kann nicht ausgebucht werden, da Sie noch " & oWertpapier.Stueck_Bestand.ToString & " Stück im Bestand haben." & vbNewLine &
                            "Erfassen Sie zuerst den Verkauf.", "Wertpapier ausbuchen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim FormAufloe As New Form_Vertragsaufloesung(2) 'Wertpapier ausbuchen
        ' The mode becomes Aendern before the prompt, so a cancelled close leaves the dialog in
        ' change mode.
        AenderArt = M_Prog.eAenderArt.Aendern
        FormAufloe.ShowDialog()
        ' The result is read before the form is disposed.
        Dim Abbruch As Boolean = (FormAufloe.result = M_Prog.eAenderArt.Abbruch)
        FormAufloe.Dispose()
        If Abbruch Then Exit Sub
        ' The box is checked before Ende, which copies the controls back into Tags and saves them.
        chk_KontoAufgeloest.Checked = True
        Ende()
    End Sub

    ''' <summary>
    ''' Shared end of OK, delete and close. A deletion skips validation, and every other mode must
    ''' pass it. Result gets the final mode, and hiding ends ShowDialog in Starten while the form
    ''' object stays available.
    ''' </summary>
    Private Sub Ende()
        If AenderArt <> M_Prog.eAenderArt.Loeschen AndAlso Not Eingaben_pruefen() Then Exit Sub
        DatenSpeichernInDB()
        Result = AenderArt
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Recomputes the dividend on the data form and copies the control values into the Tags before
    ''' Validierung(True) checks them.
    ''' </summary>
    Private Function Eingaben_pruefen() As Boolean
        fWPDaten.DividendeRechnen()
        oForm.STEtoTag()
        Return Validierung(True)
    End Function

    Private Sub DatenSpeichernInDB()
        ' On deletion the form values are not copied, and the object is saved as loaded with the
        ' delete mode.
        If AenderArt <> M_Prog.eAenderArt.Loeschen Then DatenFromFormToObj()
        ' Ein neues Wertpapier wird mit seinen (leeren) Kopfzahlen gespeichert, die die Depotansicht liest.
        If AenderArt = M_Prog.eAenderArt.Neu Then oWertpapier.WP_Daten_Berechnen_KVE_FIFO() : oWertpapier.WP_HeaderDaten_berechnen(False)
        oWertpapier.Projektdaten_Speichern(AenderArt)
    End Sub
#End Region

#Region "Eingaben"
    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiVerwendung.SelectedIndexChanged
        If bListenLaden Then Exit Sub
        ' Nur beim Verwendungszweck 3 (Altersvorsorge, Ausbildung) gibt es Details.
        Dim Details As Boolean = (comiVerwendung.SelectedValue = 3)
        lbl_VerwendungText.Visible = Details : but_VwzDetails.Visible = Details
        ' The combo narrows from 240 to 190 to make room for the details button.
        comiVerwendung.Width = IIf(Details, 190, 240)
    End Sub

    Private Sub but_VwzDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_VwzDetails.Click
        Dim FormVwzDetails As New Form_VerwZweckDetails
        With oWertpapier.oVermVerb
            ' After the dialog returns, the four values are taken back from it, and the label is
            ' rebuilt the same way as in Eingaben_einlesen.
            FormVwzDetails.Aufruf(.Bezeichnung, .WertAktuell, LabelDepotNr.Text, 0, .VerwendungText, .Verw_ZielBetrag, .Verw_ZielDatum, .Memo)
            .VerwendungText = FormVwzDetails.Verwendung
            .Verw_ZielDatum = FormVwzDetails.ZielDatum
            .Verw_ZielBetrag = FormVwzDetails.ZielBetrag
            .Memo = FormVwzDetails.Memo
            lbl_VerwendungText.Text = .VerwendungText +
                IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") +
                IIf(.Verw_ZielDatum > Date.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
        End With
        FormVwzDetails.Dispose()
    End Sub

    Private Sub txtdGesperrtBis_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdGesperrtBis.Validated
        ' Am Ende der Sperrfrist wird ein Termin angelegt (DatenFromFormToObj).
        If IsDate(txtdGesperrtBis.Text) AndAlso CDate(txtdGesperrtBis.Text) > Today Then
            labelGesperrtBis.Text = "noch " & DateDiff(DateInterval.Month, Today, CDate(txtdGesperrtBis.Text)) & " Monate, Termin am Ende der Sperrfrist"
        Else
            labelGesperrtBis.Text = ""
        End If
    End Sub

    Private Sub but_Depotuebertrag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Depotuebertrag.Click
        ' A transfer needs a saved contract, so a new entry is refused here.
        If AenderArt = M_Prog.eAenderArt.Neu Then
            MessageBox.Show("Bitte speichern Sie zuerst das Wertpapier.", "Depotübertrag")
            Exit Sub
        End If
        Dim Depotuebertrag As New Class_Depotuebertrag
        Depotuebertrag.Start(ID_Vertrag, oWertpapier.oWP.Bezeichnung)
        ' Das Wertpapier steht danach im anderen Depot; der Dialog zeigt die alten Daten.
        Result = M_Prog.eAenderArt.Aendern
        Me.Hide()
    End Sub

    Private Sub But_Report_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_Report.Click, But_ReportDesign.Click, but_ReportKVE_Chrono2.Click, But_RepDesign.Click
        ' Die Design-Knöpfe (nur in der Entwicklung sichtbar) öffnen den Report im Designer.
        If sender Is But_Report Or sender Is But_ReportDesign Then
            oWertpapier.ReportAufruf_Aktie(sender Is But_ReportDesign)
        Else
            oWertpapier.ReportAufruf_AktieKVE_chrono2(sender Is But_RepDesign)
        End If
    End Sub

    Private Sub Label5_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label5.MouseClick
        oForm.FeldInfo("Gewinn/Verlust", "Der Gewinn/Verlust des Bestands ist die Kursveränderung. Mit einem Klick auf Erträge, Kaufspesen, " &
                       "vorauss. Verkaufsspesen und max. Steuern wird der Posten berücksichtigt (schwarz) oder nicht (grau).", Label5)
    End Sub

    Private Sub label_stand2b_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles label_stand2b.Click
        oForm.FeldInfo("Stand abzgl. vorauss. Verkaufsspesen", "Kurswert des Bestands abzüglich der Verkaufsspesen, die mit dem Spesensatz " &
                       "der Käufe (Kaufspesen / Kurswert) geschätzt werden.", label_stand2b)
    End Sub

    Private Sub ContextMenu_Ertraege_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenu_Ertraege.Opening
        ' The change and delete entries are enabled only when a row is selected.
        Dim Gewaehlt As Boolean = DGV_Ertraege.SelectedRows.Count > 0
        TSMI_ErtragAendern.Enabled = Gewaehlt
        TSMI_ErtragLoeschen.Enabled = Gewaehlt
    End Sub
#End Region

#Region "Chart"
    ''' <summary>
    ''' Umsatzbalken (Stückzahl gehandelt, in Tausend) im Kurschart ein- oder ausblenden.
    ''' </summary>
    Private Sub Umsatzanzeige(ByVal Anzeigen As Boolean)
        ChartControl1.Series("Umsatz").Visible = Anzeigen
    End Sub

    Private Sub chk_UmsatzAnzeige_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_UmsatzAnzeige.CheckedChanged
        ' Start stays True until ShowDialog in Starten, so the setup does not touch the chart.
        If Start Then Exit Sub
        Umsatzanzeige(chk_UmsatzAnzeige.Checked)
        ChartControl1.RefreshData()
    End Sub

    Private Sub StueckChart_DiagrammAnDTanbinden()
        ' For bonds the same Stueck column is titled as nominal value.
        Linienchart_binden(IIf(bWPArt > 2, "Entwicklung Nennwert", "Entwicklung Stückzahl"), "Stueck", "")
        ' Each chart type restores its own remembered buy and sell setting. If the value changes,
        ' chk_KaufVerkaufAnzeige_CheckedChanged fires.
        chk_KaufVerkaufAnzeige.Checked = KaufVerkaufAnzeigeStueck
    End Sub

    Private Sub WertChart_DiagrammAnDTanbinden()
        ' The value chart draws Gesamt with GesamtmC as its second line; the profit and loss chart
        ' swaps the two.
        Linienchart_binden("Wertentwicklung", "Gesamt", "GesamtmC")
        chk_KaufVerkaufAnzeige.Checked = KaufVerkaufAnzeigeWert
    End Sub

    Private Sub GV_Chart_DiagrammAnDTanbinden()
        Linienchart_binden("Gewinn / Verlust", "GesamtmC", "Gesamt")
        chk_KaufVerkaufAnzeige.Checked = KaufVerkaufAnzeigeGV
    End Sub

    ''' <summary>
    ''' Bindet die aufbereitete Tabelle DTDE an die Linie "Series 1"; die Linie "Linie2" (Spalte Wert2)
    ''' zeigt chk_2Series dazu.
    ''' </summary>
    Private Sub Linienchart_binden(ByVal Titel As String, ByVal Wert As String, ByVal Wert2 As String)
        ' Every series is emptied and hidden first, so afterwards only Series 1 and, optionally,
        ' Linie2 show data.
        With ChartControl1
            .Titles(0).Text = Titel
            .PaletteName = "Blau"
            .Legend.Visible = False
            CType(.Diagram, XYDiagram).AxisY.Title.Visible = False
            CType(.Diagram, XYDiagram).AxisY.ConstantLines.Clear()
            For Each CH_Series As Series In .Series
                CH_Series.ValueDataMembers.Clear()
                CH_Series.Visible = False
            Next
            ' A fresh DataView sorted by dat_Datum is built each time, so the points come in date
            ' order whatever the row order of DTDE.
            .DataSource = New DataView(DTDE, "", "dat_Datum", DataViewRowState.CurrentRows)
            With .Series("Series 1")
                .Visible = True
                .ArgumentScaleType = ScaleType.DateTime
                .ArgumentDataMember = "dat_Datum"
                .ValueScaleType = ScaleType.Numerical
                .ValueDataMembers.AddRange(New String() {Wert})
            End With
            ' With an empty Wert2, Linie2 stays hidden from the loop above.
            If Wert2 <> "" Then
                With .Series("Linie2")
                    .Visible = chk_2Series.Checked
                    .ArgumentScaleType = ScaleType.DateTime
                    .ArgumentDataMember = "dat_Datum"
                    .ValueScaleType = ScaleType.Numerical
                    .ValueDataMembers.AddRange(New String() {Wert2})
                End With
            End If
        End With
    End Sub

    Private Sub chk_2Series_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_2Series.CheckedChanged
        If Start Then Exit Sub
        ChartControl1.Series("Linie2").Visible = chk_2Series.Checked
        ChartControl1.Legend.Visible = chk_2Series.Checked
        ChartControl1.RefreshData()
    End Sub

    ''' <summary>
    ''' Zeigt die Käufe (grün) und Verkäufe (rot) als senkrechte Linien; die Wahl gilt je Chartart.
    ''' </summary>
    Private Sub chk_KaufVerkaufAnzeige_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_KaufVerkaufAnzeige.CheckedChanged
        Dim Anzeigen As Boolean = chk_KaufVerkaufAnzeige.Checked
        ' The choice is remembered for the chart type whose radio is checked, so switching back
        ' restores it.
        If rad_ChartKurse.Checked Then KaufVerkaufAnzeigeKurs = Anzeigen
        If rad_ChartWert.Checked Then KaufVerkaufAnzeigeWert = Anzeigen
        If rad_ChartWaehrung.Checked Then KaufVerkaufAnzeigeWaehrung = Anzeigen
        If rad_Chart_GV.Checked Then KaufVerkaufAnzeigeGV = Anzeigen
        If Rad_ChartStueck.Checked Then KaufVerkaufAnzeigeStueck = Anzeigen
        With CType(ChartControl1.Diagram, XYDiagram).AxisX.ConstantLines
            .Clear()
            ' The lines are rebuilt from scratch on each toggle. byt_Kauf 1 gives a green "Kauf"
            ' line, 3 gives a red "Verkauf" line, and every other value is skipped.
            If Anzeigen AndAlso oWertpapier.Get_DT_KV IsNot Nothing Then
                For Each dr As DataRow In CType(oWertpapier.Get_DT_KV, DataTable).Rows
                    If dr("byt_Kauf") <> 1 And dr("byt_Kauf") <> 3 Then Continue For
                    Dim Linie As New ConstantLine(IIf(dr("byt_Kauf") = 1, "Kauf", "Verkauf"), dr("dat_Datum"))
                    Linie.Color = IIf(dr("byt_Kauf") = 1, Color.Green, Color.Red)
                    Linie.ShowInLegend = False
                    .Add(Linie)
                Next
            End If
        End With
        ChartControl1.Refresh()
    End Sub

    Private Sub rad_AKursChart_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad_ALinie.CheckedChanged, rad_AStock.CheckedChanged, rad_ACandle.CheckedChanged, rad_ARangeBar.CheckedChanged
        ' Only the radio that was just checked acts. The one being unchecked also raises
        ' CheckedChanged and is ignored.
        If Start OrElse Not CType(sender, RadioButton).Checked Then Exit Sub
        Chart_Kurs()
        ChartControl1.Refresh()
    End Sub

    Private Sub Rad_Basis_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rad_Basis_0.CheckedChanged, Rad_Basis_automatisch.CheckedChanged
        ' Basis 0: die Y-Achse beginnt bei 0, sonst beim kleinsten Wert.
        CType(ChartControl1.Diagram, XYDiagram).AxisY.Range.AlwaysShowZeroLevel = Rad_Basis_0.Checked
        ChartControl1.Refresh()
    End Sub

    Private Sub but_Zeitraum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad_2Mon.CheckedChanged, rad_6Mon.CheckedChanged, rad_1J.CheckedChanged, rad_2J.CheckedChanged, rad_3J.CheckedChanged, rad_5J.CheckedChanged, rad_10J.CheckedChanged, rad_Alles.CheckedChanged
        If Start Then Exit Sub
        ' Only the checked radio of the period group rebuilds the axis, so one switch does the
        ' work once.
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        x_Datumsachse_einrichten()
        ChartControl1.RefreshData()
        ChartControl1.Refresh()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub but_aktualisieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_aktualisieren.Click
        Kurse_einlesen()
        ' Reloads the price tables and rebuilds the chart as entering the chart page does.
        TabPageChart_Enter(sender, e)
    End Sub

    ''' <summary>
    ''' Das erste Datum der Daten des Charts, bei einem gewählten Zeitraum dessen Beginn, wenn er später liegt.
    ''' </summary>
    Private Function StartDatum_ermitteln() As Date
        ' Starts at today and is replaced by the earliest non-null dat_Datum of the chart source.
        ' A period radio can only move the date later. Example: with data going back six years and
        ' rad_2J checked, the result is today minus two years; with data only from last month and
        ' rad_1J checked, the start of the data stays.
        Dim StartDatum As Date = Today.Date
        Dim DT As DataTable = TryCast(ChartControl1.DataSource, DataTable)
        ' The source set by Linienchart_binden is a DataView, so it is copied into a table to use
        ' Select.
        If TypeOf ChartControl1.DataSource Is DataView Then DT = CType(ChartControl1.DataSource, DataView).ToTable
        If DT IsNot Nothing Then
            Dim arrData() As DataRow = DT.Select("dat_Datum IS NOT NULL", "dat_Datum")
            If arrData.Length > 0 Then StartDatum = CDate(arrData(0)("dat_Datum")).Date
        End If
        If rad_2Mon.Checked Then If Today.Date.AddMonths(-2) > StartDatum Then StartDatum = Today.Date.AddMonths(-2)
        If rad_6Mon.Checked Then If Today.Date.AddMonths(-6) > StartDatum Then StartDatum = Today.Date.AddMonths(-6)
        If rad_1J.Checked Then If Today.Date.AddYears(-1) > StartDatum Then StartDatum = Today.Date.AddYears(-1)
        If rad_2J.Checked Then If Today.Date.AddYears(-2) > StartDatum Then StartDatum = Today.Date.AddYears(-2)
        If rad_3J.Checked Then If Today.Date.AddYears(-3) > StartDatum Then StartDatum = Today.Date.AddYears(-3)
        If rad_5J.Checked Then If Today.Date.AddYears(-5) > StartDatum Then StartDatum = Today.Date.AddYears(-5)
        If rad_10J.Checked Then If Today.Date.AddYears(-10) > StartDatum Then StartDatum = Today.Date.AddYears(-10)
        Return StartDatum
    End Function

    ''' <summary>
    ''' X-Achse vom Start des Zeitraums bis heute: unter 20 Monaten Monats-, sonst Jahresbeschriftung.
    ''' </summary>
    Private Sub x_Datumsachse_einrichten()
        If Start Then Exit Sub
        With CType(ChartControl1.Diagram, XYDiagram).AxisX
            Dim Xdate As Date = StartDatum_ermitteln()
            Dim Endedate As Date = Today.Date
            ' Example: a start 18 months back gives monthly labels, and 20 months or more gives
            ' yearly ones. Monthly labels start on the first of the month, yearly ones on January
            ' 1.
            Dim Monatlich As Boolean = Xdate.AddMonths(20) > Endedate
            If Monatlich Then Xdate = DateSerial(Xdate.Year, Xdate.Month, 1) Else Xdate = DateSerial(Xdate.Year, 1, 1)
            .Range.MinValue = Xdate
            .CustomLabels.Clear()
            ' Adds one label per month or year, from the start through the last step not after
            ' today. The loop always runs at least once.
            Do
                Dim Label As New CustomAxisLabel
                Label.Name = Xdate.ToShortDateString
                Label.AxisValue = Xdate
                .CustomLabels.Add(Label)
                Xdate = IIf(Monatlich, Xdate.AddMonths(1), Xdate.AddYears(1))
            Loop Until Xdate > Endedate
            .Label.Visible = True
            ' Monthly: one more label on the first month start after today, and the range ends
            ' there. Yearly: the range ends one month after today with no extra label.
            If Monatlich Then
                Dim Label As New CustomAxisLabel
                Label.Name = Xdate.ToShortDateString
                Label.AxisValue = Xdate
                .CustomLabels.Add(Label)
                .Tickmarks.MinorVisible = False
                .MinorCount = 2
                .Range.MaxValue = Xdate
            Else
                .Tickmarks.MinorVisible = True
                .MinorCount = 5
                .Range.MaxValue = Endedate.AddMonths(1)
            End If
        End With
    End Sub

    Private Sub ChartControl1_CustomDrawSeries(ByVal sender As Object, ByVal e As DevExpress.XtraCharts.CustomDrawSeriesEventArgs) Handles ChartControl1.CustomDrawSeries
        ' Gewinn/Verlust: die Linie ist rot, solange der letzte Stand ein Verlust ist.
        If rad_Chart_GV.Checked AndAlso e.Series.Name = "Series 1" AndAlso e.Series.Points.Count > 0 Then
            ' Values(0) of the last point decides the colour of the whole line. Below 0 it is red;
            ' 0 and above are green.
            e.SeriesDrawOptions.Color = IIf(e.Series.Points(e.Series.Points.Count - 1).Values(0) < 0, Color.Red, Color.Green)
        End If
    End Sub

    Private Sub ChartControl1_ObjectHotTracked(ByVal sender As Object, ByVal e As DevExpress.XtraCharts.HotTrackEventArgs) Handles ChartControl1.ObjectHotTracked
        Dim p As SeriesPoint = TryCast(e.AdditionalObject, SeriesPoint)
        If p IsNot Nothing Then
            ' Hovering over a point shows its date and value; hovering anywhere else hides the
            ' hint.
            ToolTipControllerWert.ShowHint(p.Argument.ToString & vbCrLf & FormatNumber(p.Values(0)))
        Else
            ToolTipControllerWert.HideHint()
        End If
    End Sub

    Private Sub ContextMenuStrip_Chart_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip_Chart.Opening
        ' The check mirrors the current marker visibility of Series 1.
        MarkerPunkteAnzeigenTSMI.Checked = CType(ChartControl1.Series("Series 1").View, LineSeriesView).LineMarkerOptions.Visible
    End Sub

    Private Sub MarkerPunkteAnzeigenTSMI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MarkerPunkteAnzeigenTSMI.Click
        With CType(ChartControl1.Series("Series 1").View, LineSeriesView).LineMarkerOptions
            ' Each click flips the markers of Series 1 only.
            .Visible = Not .Visible
        End With
        ChartControl1.Refresh()
    End Sub

    Private Sub but_DruckExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_DruckExport.Click
        ' Die Vorschau arbeitet mit einer Kopie, damit die Druckeinstellung den Chart nicht ändert.
        Dim ChartClone As ChartControl = CType(ChartControl1.Clone, ChartControl)
        ChartClone.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Dim oDruck As New Class_Druckvorschau(ChartClone, True, oWertpapier.oWP.Bezeichnung, "")
        oDruck.but_ZeigeDruckvorschau()
        ' The clone is disposed once the preview returns.
        ChartClone.Dispose()
    End Sub
#End Region

End Class
