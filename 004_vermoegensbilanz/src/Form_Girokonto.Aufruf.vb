' Runs the dialog for creating, showing, changing, closing or deleting a current or overnight
' account. Both entry methods set AenderArt and Absender, then call StartValidierung, ListenLaden
' and DatenLesen, apply the account-type layout and open the form modally with ShowDialog.
' DatenLesen copies the stored values into control Tags, and oForm.TagToSTE then moves them into
' the controls. The Start flag keeps the type-change handler quiet until just before the form
' opens, and bListenLaden does the same for the purpose handler while lists fill. After the form
' appears, the Shown handler removes tabs, enforces the account limit and starts closing or
' deletion. Option Strict Off lets combo values and Tags be compared and multiplied without
' explicit casts.
Option Strict Off
Partial Public Class Form_Girokonto
    Inherits System.Windows.Forms.Form

#Region "Constructor"
    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' GebPos keeps the fee group's designer position, taken before any layout change moves it.
        ' KontoTyp_geaendert uses its Y to put the group back when the type is not the overnight
        ' account.
        GebPos = GroupBoxGeb.Location
        oForm = New Class_Fenster(Me)
        oGK = New Class_Girokonto
        ' Both table helpers share the open connection oDB.Conn. DTLaender is filled later in
        ' ListenLaden to feed the currency combo.
        DTLaender = New Class_DBTabelleZumAnzeigen("Laender", oDB.Conn)
        ot = New Class_DBTabelle("EinAusEinzeln", oDB.Conn)
        oForm.FormStarten()
        SetGradientToLabel(Lbl_Uebs, Color.FromArgb(-329227), Color.FromArgb(-4144984), 90)

        oForm.ForSmallScreens(True)
    End Sub
#End Region

#Region "New Girokonto/Tagesgeldkonto"
    ''' <summary>
    ''' Entry point for a new account. Lists must be loaded before DatenLesen, because DatenLesen
    ''' reads the selected currency row. In Neu mode DatenLesen only creates the object and takes
    ''' over its new ID.
    ''' </summary>
    Friend Sub AufrufNeu(ByVal Absender_ As eAbsender, ByVal Kategorie As String, ByVal Art As String)
        Me.Text = Me.Text & " | Neuanlage"
        AenderArt = eAenderArt.Neu
        Absender = Absender_
        StartValidierung()
        ListenLaden()

        Dim DialogSeite As Byte

        'auf Vertragseigner "Ich" vorstellen
        Service.Vertragseigner_Voreinstellung(comiVertragseigner)
        ' Setting Text selects the matching list entry. Any exception raised here is swallowed, so
        ' the dialog still opens with the default selection.
        Try
            comiKontoTyp.Text = Art
        Catch ex As Exception
        End Try
        DatenLesen()
        ' The SelectedIndexChanged handler returns early while Start is set, so the type-dependent
        ' layout is applied here directly.
        KontoTyp_geaendert()
        If comiKontoTyp.SelectedValue = 102010200 Then
            EAsInDGVanzeigen()
        End If
        rad_SollZinsKein.Checked = True
        comiIntervallAllMonGeb.Text = "monatlich"
        LblwMonBetragGeb.Text = "0,00"
        ' Funktion is a bit set. A nonzero AND with PrFunc.dp counts as True, and in that mode the
        ' current value starts at 0.
        If Funktion And PrFunc.dp Then
            txtwWertAktuell.Text = "0"
        End If

        ' For a current account the purpose is preset through its Tag, and TagToSTE_Com copies the
        ' Tag into the combo.
        If comiKontoTyp.SelectedValue = 102010100 Then
            comiVerwendung.Tag = 1
            Class_Fenster.TagToSTE_Com(comiVerwendung)
        End If

        'es wird eine Fälligkeit angenommen. Es wird mindenstens der letzte des vorhergehenden Jahres angenommen, damit beim Listen-Update für die Vergangenheit keine Buchungen eingestellt werden
        DTP_FaelligGeb.Value = New Date(Today.Year - 1, 12, 30)
        ' For any current year Y, all three due dates become 30 December of Y-1, as the comment
        ' above explains.
        DTP_FaelligHZ.Value = New Date(Today.Year - 1, 12, 30)
        DTP_FaelligSZ.Value = New Date(Today.Year - 1, 12, 30)
        ' DialogSeite is 1-based. With page 1 the tab index is 1-1 = 0, the first tab.
        If AenderArt = eAenderArt.Neu Then
            If Absender = eAbsender.Vertrag Then
                DialogSeite = 1
            Else
                DialogSeite = 1
            End If
        End If
        Buttons_VP_de_aktivieren()
        but_loeschen.Visible = False
        but_KontoAufloesen.Visible = False
        TabControl1.SelectedIndex = DialogSeite - 1

        ' Start is cleared only now, so the type changes made during setup did not run the
        ' handler. ShowDialog blocks until the form closes.
        Start = False
        ShowDialog()
    End Sub
    ''' <summary>
    ''' Runs once the form is visible, for both entry points, so tabs can be removed and closing or
    ''' deletion started after layout.
    ''' </summary>
    Private Sub Form_Girokonto_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        If Not InformationsseitenAnzeigen Then
            TabControl1.TabPages.Remove(TabPageInformationen)

        End If

        ' Applies only to new accounts when the vea flag is set. The customer GUID is placed in
        ' the SQL as a {Guid {...}} literal. If the customer already has n = 3 rows with
        ' byt_Dialog = 2, the message is shown and the form closes.
        If AenderArt = eAenderArt.Neu AndAlso (Funktion And PrFunc.vea) Then
            'maximal drei Konten zulassen
            Dim n As Integer = Class_DBCmd.DB_Scalar("SELECT COUNT(*) FROM VermVerb WHERE byt_Dialog=2 And id__idKunde={Guid {" & IDKunde.ToString & "}}", oDB.Conn)

            If n >= 3 Then
                MessageBox.Show("In dieser Version können maximal 3 Konten angelegt werden.", "Neuanlage Girokonto, Tagesgeldkonto", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Close()
            End If
        End If

        ' In dp mode only the basic account data stays usable. Type selection is locked, and
        ' interest, fee and notes groups and navigation buttons are hidden.
        If Funktion And PrFunc.dp Then
            comiKontoTyp.Enabled = False
            GroupBoxGuthabenzins.Visible = False
            GroupBoxSollZinsen.Visible = False
            GroupBoxGeb.Visible = False
            GroupBox_Notizen.Visible = False
            but_ZinsBerechnen.Visible = False
            but_Beispielberechnung.Visible = False

            TxtdAb.Visible = False
            TxtdBis.Visible = False
            LabelAb.Visible = False
            LabelBis.Visible = False
            but_InfoAbBis.Visible = False
            but_ZinsBerechnen.Visible = False
            but_weiter.Visible = False
            but_zurueck.Visible = False

            'generisches TabPages auslesen und alle löschen bis auf die Kontodaten
            Dim tcTabColl As TabControl.TabPageCollection
            tcTabColl = TabControl1.TabPages
            For Each TabP As TabPage In TabControl1.TabPages
                If TabP IsNot TabPage_Konto Then tcTabColl.Remove(TabP)
            Next
        End If

        'auflösen bzw. löschen, falls notwendig
        If AenderArt = eAenderArt.aufloesen Then
            ' Closing and deleting are requested through AenderArt by the caller. The click
            ' handlers are called with Nothing as sender and event args.
            but_KontoAufloesen_Click(Nothing, Nothing)
        End If
        If AenderArt = eAenderArt.Loeschen Then
            but_Loeschen_Click(Nothing, Nothing)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Entry point for an existing account. AenderArt_ arrives as a string and is converted to
    ''' eAenderArt by CType. ListenLaden must run before DatenLesen, and the interest calculations
    ''' run only after the stored values are in the controls.
    ''' </summary>
    Friend Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As String, ByVal DialogSeite As Byte, ByVal Absender_ As eAbsender)
        ID_Vertrag = ID_
        AenderArt = CType(AenderArt_, eAenderArt)
        Absender = Absender_
        StartValidierung()

        ListenLaden()
        EAsInDGVanzeigen()

        DatenLesen()

        ' Purpose value 3 gets the details button, and the combo narrows from 230 to 180 to make
        ' room. This mirrors comiVerwendung_SelectedIndexChanged.
        If oGK.oVermVerb.Verwendung = 3 Then
            comiVerwendung.Width = 180
            but_VwzDetails.Visible = True
        Else
            comiVerwendung.Width = 230
            but_VwzDetails.Visible = False
        End If
        ' The credit-interest checkbox follows whether a rate was loaded: an empty text leaves it
        ' unchecked.
        If txtpHabenzinssatz.Text = "" Then
            chk_Habenzins.Checked = False
        Else
            chk_Habenzins.Checked = True
        End If

        SollZinsRechnen()
        HabenZinsRechnen()

        KontoTyp_geaendert()

        Buttons_VP_de_aktivieren()

        Select Case AenderArt
            Case eAenderArt.Aendern
                Me.Text = Me.Text & " | ändern"
            Case eAenderArt.Anzeigen
                Me.Text = Me.Text & " | anzeigen"
            Case eAenderArt.AnzeigenAendern
                Me.Text = Me.Text & " | anzeigen"
            Case eAenderArt.Loeschen
        End Select

        If AenderArt = eAenderArt.Anzeigen Then
            but_loeschen.Visible = False
            but_ok.Visible = False
            oForm.ControlsSperren(True)
        End If

        ' AnzeigenAendern locks the form like Anzeigen and is then turned into Anzeigen for the
        ' rest of the dialog.
        If AenderArt = eAenderArt.AnzeigenAendern Then
            but_loeschen.Visible = False
            but_ok.Visible = False
            oForm.ControlsSperren(True)
            AenderArt = eAenderArt.Anzeigen
        End If

        ' A closed account is shown read-only with a dark red header. Its checkbox is enabled
        ' again after the lock, and choosing a partner is blocked; but_WahlNeu_Click also exits
        ' when the box is checked.
        If chk_KontoAufgeloest.Checked Then
            but_KontoAufloesen.Visible = False
            Lbl_Uebs.ForeColor = Color.DarkRed
            oForm.ControlsSperren(True)
            chk_KontoAufgeloest.Enabled = True
            but_WahlNeu.Enabled = False
        End If

        ' An existing account keeps its type and currency.
        comiKontoTyp.Enabled = False
        comzWaehrung.Enabled = False
        TabControl1.SelectedIndex = DialogSeite - 1
        UeberschriftSetzen()
        Start = False
        ShowDialog()
    End Sub

#Region "Prozeduren"
    ''' <summary>
    ''' Sets input limits: rate fields accept 100 characters and the fee amount 8. The fee due date
    ''' is limited to 30.12.1899 through 30.12.2200.
    ''' </summary>
    Private Sub StartValidierung()
        'Validierung
        txtpDispozinssatz.MaxLength = 100
        txtPUeberziehungszinssatz.MaxLength = 100
        txtpHabenzinssatz.MaxLength = 100
        txtwBetragGeb.MaxLength = 8
        DTP_FaelligGeb.MinDate = New DateTime(1899, 12, 30)
        DTP_FaelligGeb.MaxDate = New DateTime(2200, 12, 30)
        DTP_FaelligGeb.ShowCheckBox = False
    End Sub


    ''' <summary>
    ''' bListenLaden stays True while the combos are filled, so the SelectionChanged events raised
    ''' by filling are ignored by the purpose handler.
    ''' </summary>
    Private Sub ListenLaden()
        bListenLaden = True
        Dim LI As New cListen
        LI.FuellenAusDB()
        Dim LIKat As New cListenKategorie
        LIKat.FuellenAusDB()

        LI.ComboFuellen_Listen(comiIntervallAllMonGeb, "Intervallow", False)
        LI.ComboFuellen_Listen(comiIntervallAllMonSZ, "Intervallow", False)
        LI.ComboFuellen_Listen(comiIntervallAllMonHZ, "Intervallow", False)


        LIKat.ComboFuellen_Listen(comiKontoTyp, "Bankguthaben", "byt_Dialog=2", False)

        LI.ComboFuellen_Listen(comiVerwendung, "Anlagezweck", True)
        LI.ComboFuellen_Listen(comiSicherheit, "Sicherheit", True)


        LI = Nothing
        LIKat = Nothing
        Service.ComboFuellen_Personen(comiVertragseigner, False, False)

        ' Only countries with WK = true are listed. The display text is the currency code, three
        ' spaces and the country name, and the value is the ISO number.
        DTLaender.DT_aus_DB_fuellen("SELECT ISONum, WHRG, WHRG+'   '+LAND AS WLand, KursBrief FROM Laender WHERE WK=true ORDER BY isoNum")
        With comzWaehrung
            .DataSource = DTLaender.Get_DT
            .DisplayMember = "WLand"
            .ValueMember = "isoNum"
            ' Value 0 stands for the default currency, and the Tag is set to the same value so
            ' TagToSTE starts from it.
            .SelectedValue = 0 'Standardwährung
            .Tag = 0 'Standardwährung
        End With
        bListenLaden = False
    End Sub

    ''' <summary>
    ''' Loads the account through oGK; Guid.Empty is passed as the third argument. Except in Neu
    ''' mode, every value goes into a control Tag first, and one TagToSTE call at the end fills the
    ''' controls. Any exception is reported through Fehler, and the remaining Tags stay unset.
    ''' </summary>
    Private Sub DatenLesen()
        oGK.Projektdaten_Laden(AenderArt, ID_Vertrag, Guid.Empty)  ' aufrufen. wenn id_vertrag leer ist wird ein neues Objekt angelegt

        If AenderArt = eAenderArt.Neu Then
            ID_Vertrag = oGK.ID_Vertrag
            Waehrung = CType(comzWaehrung.SelectedItem, DataRowView)("whrg")
        Else
            Try
                With oGK.oVertrag ' VermVera
                    txt_Vertragsnummer.Tag = .Vertragsnummer
                    txtsMemo.Tag = .Memo
                    comiVertragseigner.Tag = .Vertragseigner
                    chk_KontoAufgeloest.Tag = .geloescht
                    chk_KontoAufgeloest.Visible = .geloescht
                End With

                With oGK.oVermVerb  'VermVerb
                    comiKontoTyp.Tag = .Art
                    ' Whrg 0 means the default currency, and the value goes into the text box. For
                    ' other currencies the label gets WertAktuell and the text box
                    ' WertAktuell_WHRG.
                    If .Whrg = 0 Then
                        txtwWertAktuell.Tag = .WertAktuell
                    Else
                        lblwBetragEURO.Tag = .WertAktuell
                        txtwWertAktuell.Tag = .WertAktuell_WHRG
                    End If
                    'Datenbank: Betrag ME: Guthaben +, Debit -; WhShow: Guthaben +, Debit -; 
                    'Tag: Guthaben: +, Debit: +; Alle Anzeigen sind negativ
                    If txtwWertAktuell.Tag <> Double.MinValue Then
                        If .VermFord = False Then
                            txtwWertAktuell.Tag *= -1
                        End If
                    End If

                    If lblwBetragEURO.Tag <> Double.MinValue Then
                        If .VermFord = False Then
                            lblwBetragEURO.Tag *= -1
                        End If
                    End If
                    ' A negative currency code is treated as the default currency 0 before it
                    ' selects the combo entry.
                    If .Whrg < 0 Then
                        .Whrg = 0
                    End If
                    comzWaehrung.Tag = .Whrg
                    DTP_Wertdatum.Tag = .Wertdatum
                    TxtdAb.Tag = .Startdatum
                    TxtdBis.Tag = .Enddatum
                    comiVerwendung.Tag = .Verwendung
                    ' Target amount and date are appended only when they differ from their
                    ' MinValue markers. For example, a text with a target amount and no date gives
                    ' "text | amount".
                    lbl_VerwendungText.Tag = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag, , , , ), "") _
                    + IIf(.Verw_ZielDatum > Date.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
                    comiSicherheit.Tag = .Sicherheit
                End With

                With oGK.oDetail    'VermVerbGK
                    txtwDispo.Tag = .Dispo
                    txtpDispozinssatz.Tag = .Dispozinssatz
                    txtPUeberziehungszinssatz.Tag = .Ueberziehungszinssatz
                    txtwSollzinsPausch.Tag = .SollzinsPausch
                    txtpHabenzinssatz.Tag = .Habenzinssatz
                    ' SollzinsBerechnung 1, 2 and 3 select none, flat-rate or calculated debit
                    ' interest. Any other value leaves the radio buttons unchanged, and the same
                    ' applies to the 0/1 codes below.
                    Select Case .SollzinsBerechnung
                        Case 1
                            rad_SollZinsKein.Checked = True
                        Case 2
                            rad_SollZinsPauschal.Checked = True
                        Case 3
                            rad_SollzinsBerechnen.Checked = True
                    End Select

                    Select Case .Habenzinsberechnung
                        Case 0
                            rad_KtoStandDS.Checked = True
                        Case 1
                            rad_KtoStandAkt.Checked = True
                    End Select
                    TxtwDSKtoStand.Tag = .HabenzinsDSKtoStand

                    Select Case .SollzinsBerechnung2
                        Case 0
                            rad_KtoStandDSSollZins.Checked = True
                        Case 1
                            rad_KtoStandAktSollZins.Checked = True
                    End Select
                    TxtwDSKtoStandSollzins.Tag = .SollzinsDSKtoStand

                    ' Kept in a field rather than a Tag, so TagToSTE does not touch it.
                    idUmsatzImportEinstellung = .idUmsatzImportEinstellung
                End With

                With oGK.oVP    'Vertragspartner
                    ' The partner name is cut to 30 characters, as in but_WahlNeu_Click.
                    lbl_Vertragspartner.Text = Strings.Left(.Firma1, 30)
                End With

                'Gebühren
                With oGK.oEinAus_Geb 'EinAusGeb
                    If oGK.oVermVerb.Whrg = 0 Then
                        txtwBetragGeb.Tag = .Betrag
                        ' The monthly fee is the yearly amount divided by 12, commercially rounded
                        ' to 2 places; 100 gives 8.33. It is set only for the default currency.
                        LblwMonBetragGeb.Tag = KfmRunden(.jahrBetrag / 12, 2)
                    Else
                        txtwBetragGeb.Tag = .BETRAG_WHRG
                    End If
                    comiIntervallAllMonGeb.Tag = .Intervallallmon
                    DTP_FaelligGeb.Tag = .Faellig
                End With

                'Sollzinsen
                With oGK.oEinAus_SollZi 'EinAusSollZinsen
                    If rad_SollZinsKein.Checked Then
                        ' When "no debit interest" is selected, the flat debit interest Tag is
                        ' reset to 0, overriding the loaded value.
                        txtwSollzinsPausch.Tag = 0
                    End If
                    lblwMonBetragSZ.Tag = KfmRunden(.jahrBetrag / 12, 2)
                    comiIntervallAllMonSZ.Tag = .Intervallallmon
                    DTP_FaelligSZ.Tag = .Faellig
                    ' The return appears on the debit side only for balances of -10 or less; a
                    ' balance of -50 qualifies. Balances between -10 and 10 set neither return
                    ' Tag.
                    If oGK.oVermVerb.WertAktuell <= -10 Then lblpRenditeSoll.Tag = oGK.oVermVerb.Rendite
                End With

                'Habenzinsen
                With oGK.oEinAus_HabenZi

                    If oGK.oVermVerb.Whrg = 0 Then
                        lblwHabenZins.Tag = .Betrag
                        lblwMonBetragHZi.Tag = KfmRunden(.jahrBetrag / 12, 2)
                    Else
                        lblwHabenZins.Tag = .BETRAG_WHRG
                    End If

                    comiIntervallAllMonHZ.Tag = .Intervallallmon
                    DTP_FaelligHZ.Tag = .Faellig
                    If oGK.oVermVerb.WertAktuell >= 10 Then lblpRenditeHaben.Tag = oGK.oVermVerb.Rendite
                    TxtpQSteuerP.Tag = .Quellensteuersatz

                End With
                ' The currency code is read only after TagToSTE has selected the stored currency
                ' in the combo.
                oForm.TagToSTE()
                Waehrung = CType(comzWaehrung.SelectedItem, DataRowView)("whrg")
            Catch ex As Exception
                Fehler(ex, "Form Girokonto, DatenLesen")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Handles clicks on both the partner label and the button. The selection list opens 132 pixels
    ''' left of the label's position and starts on the current partner when one is set. Only an OK
    ''' result updates the label, the partner ID and the partner data. The list form is disposed
    ''' either way, and the Details button state is refreshed.
    ''' </summary>
    Private Sub but_WahlNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Vertragspartner.Click, but_WahlNeu.Click
        If chk_KontoAufgeloest.Checked Then Exit Sub
        Dim WahlVP As New Form_Vertragspartner_Liste

        Dim x As Integer
        Dim y As Integer

        oForm.Position(lbl_Vertragspartner, x, y)
        WahlVP.StartPosition = FormStartPosition.Manual
        WahlVP.SetDesktopLocation(x - 132, y)

        If oGK.oVP.ID.ToString <> (Guid.Empty).ToString Then
            WahlVP.ID = oGK.oVP.ID  'die id als aktueller vertragspartner der wahlliste übergeben
        End If
        WahlVP.Create(False, True, True, True, True, False, True)
        If WahlVP.Result = eAenderArt.OK Then
            lbl_Vertragspartner.Text = Strings.Left(WahlVP.ResultName, 30)
            oGK.oVP.ID = WahlVP.ID
            oGK.oVP.DatenLesenAusDB()
        End If
        WahlVP.Dispose()
        Buttons_VP_de_aktivieren()
    End Sub

    ''' <summary>
    ''' Details can be used only while a partner name is shown.
    ''' </summary>
    Private Sub Buttons_VP_de_aktivieren()
        If lbl_Vertragspartner.Text = "" Then
            but_Details.Enabled = False
        Else
            but_Details.Enabled = True
        End If
    End Sub

    Private Sub com_Kontotyp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiKontoTyp.SelectedIndexChanged
        If Start Then Exit Sub

        KontoTyp_geaendert()

    End Sub

    ''' <summary>
    ''' The overnight account (102010200) shows the from/to fields and forces credit interest on. It
    ''' hides the debit interest group and moves the fee group to its X and GroupBoxAktuell's Y and
    ''' height, then adds the earnings tab. Every other type reverses this: it clears from/to and
    ''' restores the fee group to GebPos.Y inside GroupBoxKonto's width. The overdraft field is
    ''' shown only for the current account (102010100).
    ''' </summary>
    Private Sub KontoTyp_geaendert()
        If comiKontoTyp.SelectedValue = 102010200 Then 'Tagesgeldkonto
            'Seite 1
            TxtdAb.Visible = True
            TxtdBis.Visible = True
            LabelAb.Visible = True
            LabelBis.Visible = True
            but_InfoAbBis.Visible = True

            'Seite 2
            chk_Habenzins.Checked = True
            PanelGHoben.Visible = False
            Label32.ForeColor = Color.Black
            Label33.ForeColor = Color.Black

            'Seite 4
            rad_SollZinsKein.PerformClick()
            rad_SollZinsKein.Checked = True
            GroupBoxSollZinsen.Visible = False
            GroupBoxGeb.SetBounds(GroupBoxSollZinsen.Location.X, GroupBoxAktuell.Location.Y, GroupBoxGuthabenzins.Width, GroupBoxAktuell.Height)
            but_Beispielberechnung.Visible = True

            'Seite 5: Tab Erträge (siehe DGV-EAs_formatieren)
            If Not TabControl1.TabPages.Contains(TabPage_Ertraege) Then
                TabControl1.TabPages.Add(TabPage_Ertraege)
            End If
        Else

            'Seite 1
            TxtdAb.Visible = False
            TxtdBis.Visible = False
            LabelAb.Visible = False
            LabelBis.Visible = False
            but_InfoAbBis.Visible = False
            TxtdAb.Text = ""
            TxtdBis.Text = ""

            'seite 4
            GroupBoxSollZinsen.Visible = True

            ' For non-overnight types, purpose index 0 is replaced by index 1.
            If comiVerwendung.SelectedIndex = 0 Then
                comiVerwendung.SelectedIndex = 1
            End If

            Label32.ForeColor = Color.DimGray
            Label33.ForeColor = Color.DimGray
            PanelGHoben.Visible = True
            'die verschiebung auch bei Wechsel von Tagesgeldkonto auf Girokonto durchführen
            GroupBoxGeb.SetBounds(GroupBoxKonto.Location.X, GebPos.Y, GroupBoxKonto.Width, GroupBoxGeb.Height)
            but_Beispielberechnung.Visible = False

            'Seite 5: Tab Erträge verstecken
            If TabControl1.TabPages.Contains(TabPage_Ertraege) Then
                TabControl1.TabPages.Remove(TabControl1.TabPages.Item("TabPage_Ertraege"))
            End If
        End If
        If comiKontoTyp.SelectedValue = 102010100 Then  'Girokonto
            txtwDispo.Visible = True
            LabelDispo.Visible = True
        Else
            txtwDispo.Visible = False
            LabelDispo.Visible = False
        End If
        UeberschriftSetzen()
    End Sub

    Private Sub txt_Vertragsnummer_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_Vertragsnummer.Validating
        UeberschriftSetzen()
    End Sub

    ''' <summary>
    ''' Builds the header from two leading spaces, the currency code with "-" (only for non-default
    ''' currency), the type, the contract number and the partner, each separated by three spaces. "
    ''' | erloschen" is added for closed accounts.
    ''' </summary>
    Private Sub UeberschriftSetzen()
        Lbl_Uebs.Text = "  " + IIf(comzWaehrung.SelectedValue <> 0, Waehrung & "-", "") + comiKontoTyp.Text + "   " + txt_Vertragsnummer.Text + "   " + lbl_Vertragspartner.Text
        If chk_KontoAufgeloest.Checked = True Then
            Lbl_Uebs.Text &= "  | erloschen"
        End If
    End Sub

    ''' <summary>
    ''' Ignored while lists are loading. Purpose 3 shows the purpose text and details button and
    ''' narrows the combo from 230 to 180, matching Aufruf.
    ''' </summary>
    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiVerwendung.SelectedIndexChanged
        If bListenLaden Then Exit Sub
        Dim Verwendung = comiVerwendung.SelectedValue
        If Verwendung = 3 Then 'TGK
            lbl_VerwendungText.Visible = True
            but_VwzDetails.Visible = True
            comiVerwendung.Width = 180
        Else
            lbl_VerwendungText.Visible = False
            but_VwzDetails.Visible = False
            comiVerwendung.Width = 230
        End If
    End Sub

    ''' <summary>
    ''' Opens the purpose details with the account's current values, copies the returned text,
    ''' target date, amount and memo into oVermVerb, and rebuilds the label in the same format as
    ''' DatenLesen.
    ''' </summary>
    Private Sub but_VwzDetails_Click(sender As Object, e As EventArgs) Handles but_VwzDetails.Click
        Dim VWZ As New Form_VerwZweckDetails

        VWZ.Aufruf(oGK.oVermVerb.Bezeichnung, oGK.oVermVerb.WertAktuell, oGK.oVP.Firma1, 0, oGK.oVermVerb.VerwendungText, oGK.oVermVerb.Verw_ZielBetrag, oGK.oVermVerb.Verw_ZielDatum, oGK.oVermVerb.Memo)
        'ergebbisse aus Dialog übernehmen
        With oGK.oVermVerb
            .VerwendungText = VWZ.Verwendung
            .Verw_ZielDatum = VWZ.ZielDatum
            .Verw_ZielBetrag = VWZ.ZielBetrag
            .Memo = VWZ.Memo
            lbl_VerwendungText.Text = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag, , , , ), "") _
                    + IIf(.Verw_ZielDatum > Date.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
        End With

        VWZ.Dispose()
    End Sub

    ''' <summary>
    ''' Recalculates the monthly fee when the fee interval combo is left.
    ''' </summary>
    Private Sub com_intervallallmonGeb_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles comiIntervallAllMonGeb.Validating
        BetragMonatlichRechnenGeb()
    End Sub

#End Region

End Class
