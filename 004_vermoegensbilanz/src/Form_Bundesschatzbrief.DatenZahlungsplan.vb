' Copies a Bundesschatzbrief's form values into the objects held by oBUSCH: contract, asset,
' detail, security, payment entry and two appointments. It first looks up the depot bank and the
' linked account in the database. The same form pages through its tabs wizard-style, embeds child
' forms into tab pages when they are entered, and builds the payment plan. Zahlungsplan fills
' oBUSCH.oZP from the control Tags, and the chart tab both reads and recomputes that plan. Typ A
' is booked as yearly interest payments, while Typ B is booked as one payment at maturity.
Imports VB = Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Data.Helpers
Imports DevExpress.XtraGauges.Win.Gauges.Circular

Imports System.Data.SqlDbType

Partial Public Class Form_Bundesschatzbrief
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads almost every value from control Tag properties rather than Text. The two Try blocks
    ''' split the work: a failure in the database lookups exits before any oBUSCH object is changed,
    ''' and a failure while filling the objects is only reported.
    ''' </summary>
    Private Sub DatenFromFormToObj()

        Try
            Dim strSQL As String
            Dim objWert As Object

            strSQL = "SELECT ID__Vertragspartner "
            strSQL = strSQL & " FROM Vertrag "
            ' The contract GUID comes from comiDepot.Tag and is concatenated into the SQL inside
            ' the {Guid {...}} literal form. A Tag of Nothing throws on ToString and lands in the
            ' first Catch.
            strSQL = strSQL & " WHERE  ID = {Guid {" & comiDepot.Tag.ToString & "}}"
            objWert = Class_DBCmd.DB_Scalar(strSQL, oDB.Conn)

            IDDepotbank = objWert
            ' The owner number is the iZahl of the selected cSSI item. If the selected item is
            ' Nothing or not a cSSI, this throws and the method exits through the first Catch.
            byt_Vertragseigner = CType(comiDepot.SelectedItem, cSSI).iZahl


            '-------------------------------------------------------------------------------------------
            'IDKONTO ermitteln 
            '-------------------------------------------------------------------------------------------
            strSQL = "SELECT EinAus.ID__KONTONR FROM (Vertrag INNER JOIN EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) WHERE Vertrag.ID = {Guid {" & comiDepot.Tag.ToString & "}}"
            objWert = Class_DBCmd.DB_Scalar(strSQL, oDB.Conn)
            ' When the contract has no linked payment account, GuidKonto becomes Guid.Empty, and
            ' that value is later written to oEinAus.KontoNr.
            If Not IsDBNull(objWert) Then
                GuidKonto = objWert
            Else
                GuidKonto = Guid.Empty
            End If
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Bundesschatzbrief1 > DatenSpeichernInDB (1)")
            Exit Sub
        End Try

        Try
            With oBUSCH.oVertrag
                .Vertragseigner = byt_Vertragseigner
                .VArt = comiArt1.Tag
                .Dialog = FormNr
                .VKategorie = 1
                .Vertragsbezeichnung = txt_Bezeichnung.Tag
                .Vertragsnummer = Txt_ISIN.Tag
                .Vertragsbeginn = txtdStartdatum.Tag
                .Vertragsende = TxtdVertragsende.Tag
                .Memo = txt_Memo.Tag
                .DialogSeite = 1             'Dialogseite 1
                .Depotbank = IDDepotbank
                .geloescht = chk_KontoAufgeloest.Checked
            End With

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            With oBUSCH.oVermVerb
                .Eigentuemer = byt_Vertragseigner
                .Art = comiArt1.Tag
                .Dialog = FormNr
                .Bezeichnung = txt_Bezeichnung.Tag
                .VermFord = True        'immer ?!
                .Vermoegen = False
                .Kategorie = "Wertpapiere"
                .bKategorie = 5
                .Art1 = comiArt1.Text
                .Nominalbetrag = txtwNominalbetrag.Tag
                .Startdatum = txtdStartdatum.Tag            'kaufdatum
                .Startwert = txtwStartwert.Tag              'investiert
                .Wertdatum = txtdWertdatum.Tag
                .WertAktuell = txtwWertAktuell.Tag
                .Enddatum = TxtdVertragsende.Tag            'mat.datum
                .Endwert = txtwEndwert.Tag
                .Sicherheit = 1
                .Rendite = txtpEffZins.Tag
                .RenditeAktuell = txtpRenditeAktuell.Tag
                .Verwendung = comiVerwendung.Tag
                ' For Verwendung 3 the purpose text, target amount and target date keep their
                ' current values. Any other value clears them, using Double.MinValue and
                ' Date.MinValue as the empty markers.
                If .Verwendung = 3 Then
                Else
                    .VerwendungText = ""
                    .Verw_ZielBetrag = Double.MinValue
                    .Verw_ZielDatum = Date.MinValue
                End If
                .DialogSeite = 1
                ' Only the first 20 characters are kept, so a 12-character ISIN passes through
                ' unchanged.
                .KontoNr = VB.Left(Txt_ISIN.Tag, 20)        'ist in VermVerb nur varchar(20)
                .idDepot = New Guid(comiDepot.Tag.ToString)

                'Zinssatz beim Erwerb ermitteln -------------------------------------
                If txtdZinslaufAb.Tag <> Nothing Then
                    ' The year count returned for the span from ZinslaufAb to today picks the rate
                    ' field: 0 gives Zinssatz1, 3 gives Zinssatz4, and 6 gives Zinssatz7. Any
                    ' other result, for example 7, leaves .Zinssatz at its previous value.
                    Select Case Allg.Alter_berechnen(txtdZinslaufAb.Tag, Date.Today.Date)
                        Case 0   '0 Jahre 
                            .Zinssatz = TxtpZinssatz1.Tag
                        Case 1   '1. Jahr 
                            .Zinssatz = TxtpZinssatz2.Tag
                        Case 2   ' 2. Jahr 
                            .Zinssatz = TxtpZinssatz3.Tag
                        Case 3  ' 3.Jahr 
                            .Zinssatz = TxtpZinssatz4.Tag
                        Case 4  ' 4.Jahr 
                            .Zinssatz = TxtpZinssatz5.Tag
                        Case 5  ' 5.Jahr 
                            .Zinssatz = TxtpZinssatz6.Tag
                        Case 6  ' 6.Jahr 
                            .Zinssatz = TxtpZinssatz7.Tag
                    End Select
                End If
            End With

            With oBUSCH.oDetail
                Dim dSt As Double
                .Rueckkaufswert = txtwRueckkaufswert.Tag 'zuletzt ausgezahlter wert
                .IDDepot = oBUSCH.oVermVerb.idDepot
                .Stueck = txtwNominalbetrag.Tag
                .investiertoG = txtwNominalbetrag.Tag
                .investiert = txtwStartwert.Tag
                ' The gain is the buy-back value minus the amount invested, rounded to 2 places;
                ' Typ A also adds the gross interest up to today that Zahlungsplan stored in the
                ' label Tag. Example: 1000 − 980 = 20, plus 25 interest gives 45 for Typ A, but
                ' only 20 for Typ B. IIf evaluates both branches, so the label Tag is read for Typ
                ' B as well.
                .GewinnVerlust = Math.Round(txtwRueckkaufswert.Tag - .investiert, 2) + IIf(Typ = BuschTyp.Typ_A, lblwZinsbisheuteBruttoTypA.Tag, 0)
                If Typ = BuschTyp.Typ_B Then
                    dSt = oBUSCH.VslSteuernBerechnen(Today.Date, .GewinnVerlust)
                    .maxSteuerabzug = dSt
                End If
                ' Both types store the tax on the whole gain as maxSteuerabzug. For Typ A, dSt is
                ' overwritten further down, but maxSteuerabzug keeps this value.
                If Typ = BuschTyp.Typ_A Then
                    dSt = oBUSCH.VslSteuernBerechnen(Today.Date, .GewinnVerlust)
                    .maxSteuerabzug = dSt
                End If
                .vsVerkSpesen = 0
                .ErtragB = 0
                ' For Typ B, the after-tax value subtracts the tax on the whole gain from the
                ' current value.
                If Typ = BuschTyp.Typ_B Then
                    .Stand = txtwWertAktuell.Tag
                    .Stand_vS = .Stand
                    .Stand_St = .Stand - dSt
                    .Stand_vS_St = .Stand_St
                End If
                If Typ = BuschTyp.Typ_A Then
                    'die gezahlte steuer muss vom Wert abgezogen werden
                    .Stand = txtwWertAktuell.Tag
                    .Stand_vS = .Stand
                    ' For Typ A, the tax is recomputed on the current value minus the nominal
                    ' amount. Example: 1050 − 1000 = 50 is taxed, and Stand_St is 1050 minus that
                    ' tax.
                    dSt = oBUSCH.VslSteuernBerechnen(Today.Date, .Stand_vS - txtwNominalbetrag.Tag)
                    .Stand_St = .Stand - dSt
                    .Stand_vS_St = .Stand_St
                End If
                ' Gain as a percentage of the amount invested: 45 × 100 / 980 is about 4.59.
                .GVp = .GewinnVerlust * 100 / .investiert
                .Rendite = Double.MinValue
                .GVrealisiert = 0
                .GVgesamt = .GewinnVerlust
                .Portfolio = Com_Portfolio.Tag
                .Quellensteuersatz = 0
            End With

            With oBUSCH.oWP
                .Bezeichnung = oBUSCH.oVermVerb.Bezeichnung
                .ISIN = Txt_ISIN.Tag
                .Quellensteuersatz = 0
                .Region = 276   'D
                .Risiko = oBUSCH.oVermVerb.Sicherheit
                .waehrungskuerzel = "EUR"
                .wahrung = 0
                .waehrungskurs = 1
                .WPArt = "BuSch"
                .WPArt1 = 6
                .KursProXNW = 100
                .faellig = TxtdVertragsende.Tag
                .Zinssatz1 = TxtpZinssatz1.Tag
                .Zinssatz2 = TxtpZinssatz2.Tag
                .Zinssatz3 = TxtpZinssatz3.Tag
                .Zinssatz4 = TxtpZinssatz4.Tag
                .Zinssatz5 = TxtpZinssatz5.Tag
                .Zinssatz6 = TxtpZinssatz6.Tag
                .Zinssatz7 = TxtpZinssatz7.Tag
                .ZinslaufAb = txtdZinslaufAb.Tag
            End With
            With oBUSCH.oEinAus
                ' The customer ID is set only for new records, so an edited record keeps its
                ' stored idKunde.
                If AenderArt = eAenderArt.Neu Then .idKunde = IDKunde
                .EinAus = True
                .Variabel = False
                .Art = 1
                .Bezeichnung = "Zins Bundesschatzbrief"
                .bKat = 3
                .Steuerfreibetrag = 0
                .Faellig = txtdZinslaufAb.Tag
                .Zahlungsart = 4
                .KontoNr = GuidKonto
                .Dialogseite = 1            'Dialogseite 1
                .lfdNr = 1
                .ZAST = True
                ' Typ A books a yearly payment of txtwBetrag from the start of interest to
                ' maturity. JahrBetrag_setzen is called last because it works from the amount and
                ' interval set just before it.
                If Typ = BuschTyp.Typ_A Then
                    .ArtBerechnung = 2
                    .Betrag = txtwBetrag.Tag
                    .Intervallallmon = 12
                    .Ab = txtdZinslaufAb.Tag
                    .Bis = TxtdVertragsende.Tag
                    .thesaurierend = False
                    .jahrBetrag = .JahrBetrag_setzen()
                Else
                    ' Typ B books a single payment on the maturity date of end value minus
                    ' nominal, for example 1120 − 1000 = 120. jahrBetrag is not recomputed in this
                    ' branch.
                    .ArtBerechnung = 2
                    .Betrag = txtwEndwert.Tag - txtwNominalbetrag.Tag
                    .Ab = TxtdVertragsende.Tag
                    .Bis = TxtdVertragsende.Tag
                    .thesaurierend = False
                    .Intervallallmon = 12
                End If
            End With
            ' Both appointments read oVermVerb, oVertrag and oWP, so these blocks must stay after
            ' the ones that fill those objects.
            With oBUSCH.oTermine1
                .Datum = oBUSCH.oVermVerb.Enddatum
                .Betrag = oBUSCH.oVermVerb.Endwert
                .sText = "Endfällig:  " & oBUSCH.oVermVerb.Bezeichnung & " - ISIN: " & oBUSCH.oVertrag.Vertragsnummer
                ' Cut to 255 characters; shorter texts are unchanged.
                .sText = VB.Left(.sText, 255)
                .manuell = False
                .intern = False
                .Anlass = "Termin autom."
                .idKunde = IDKunde
                .PersNr = oBUSCH.oVertrag.Vertragseigner        'wird gesetzt
                .lfdNr = 1
            End With
            With oBUSCH.oTermine2
                ' The return-option reminder falls one year after the start of interest, taken
                ' from oWP.ZinslaufAb, which was set a few lines above.
                .Datum = oBUSCH.oWP.ZinslaufAb.AddYears(1)
                .Betrag = oBUSCH.oVermVerb.WertAktuell
                .sText = "Info: Ab jetzt Rückgabemöglichkeit für:  " & oBUSCH.oVermVerb.Bezeichnung & " - ISIN: " & oBUSCH.oVertrag.Vertragsnummer
                .sText = VB.Left(.sText, 255)
                .manuell = False
                .intern = False
                .Anlass = "Termin autom."
                .idKunde = IDKunde
                .PersNr = oBUSCH.oVertrag.Vertragseigner        'wird gesetzt 
                .lfdNr = 2
            End With

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Bundesschatzbrief > DatenFromFormToObj")
        End Try

    End Sub

    ''' <summary>
    ''' Exposes Result, so the caller can read the outcome after the dialog closes.
    ''' </summary>
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property

    Private Sub but_InfoDepot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoDepot.Click
        oForm.FeldInfo("Depot", "Sie können die Bundesschatzbriefe bei Ihrer Bank im Depot verwahren " &
                                "lassen, oder kostenlos bei der Bundesrepublik Deutschland, Finanzagentur GmbH (früher: ""Bundeswertpapierverwaltung""). Siehe auch Register ""@Informationen"" ", comiDepot)
    End Sub


    Private Sub but_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_zurueck.Click
        blaettern(False)
    End Sub

    Private Sub but_weiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_weiter.Click
        blaettern(True)
    End Sub


    ''' <summary>
    ''' Moves one tab forward or back, staying inside the range, then enables the arrow buttons for
    ''' the new position. Example: with 4 tabs at index 3, "weiter" does nothing and stays disabled.
    ''' </summary>
    Private Sub blaettern(ByVal weiter As Boolean)
        With TabControl1
            If weiter = True Then
                If .SelectedIndex < .TabCount - 1 Then .SelectedIndex = .SelectedIndex + 1
            Else
                If .SelectedIndex > 0 Then .SelectedIndex = .SelectedIndex - 1
            End If
            If .SelectedIndex = 0 Then
                but_zurueck.Enabled = False
            Else
                but_zurueck.Enabled = True
            End If
            If .SelectedIndex = .TabCount - 1 Then
                but_weiter.Enabled = False
            Else
                but_weiter.Enabled = True
            End If
        End With
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Repeats the button logic for tabs selected directly. Changing SelectedIndex in blaettern
        ' also raises this event, and both paths set the buttons the same way.
        If TabControl1.SelectedIndex = 0 Then but_zurueck.Enabled = False Else but_zurueck.Enabled = True
        If TabControl1.SelectedIndex = TabControl1.TabCount - 1 Then but_weiter.Enabled = False Else but_weiter.Enabled = True
    End Sub


    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        Help.ShowHelp(Me, HilfePfad, "busch.htm")
    End Sub


    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter
        ' A new contract without an ID gets a fresh GUID here, so documents can be attached before
        ' the first save. An edited contract with an empty ID is reported as an error, and no
        ' document form is shown.
        If ID_Vertrag = Guid.Empty And AenderArt = eAenderArt.Neu Then ID_Vertrag = Guid.NewGuid()
        If ID_Vertrag = Guid.Empty Then
            Class_Fehler.Fehler("Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString())
            Exit Sub
        End If
        ' A new Form_Dokumente is created on each Enter and removed and disposed of on Leave, so
        ' at most one instance lives in the tab.
        FDoc = New Form_Dokumente(ID_Vertrag)
        With FDoc
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            TabPageDokumente.Controls.Add(FDoc)        'Anzeige in Tabpage
            FDoc.BringToFront()
            FDoc.Show()
        End With
        Me.Activate()
    End Sub

    Private Sub TabPageDokumente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave
        ' Exceptions are swallowed here. For example, FDoc is Nothing when Enter exited early.
        Try
            TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception
        End Try
    End Sub

    '---------------------------------------------------------------------
    Private Sub lbl_Sicherheit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_KreditSicherheit.Click
        Class_Sicherheiten.Sicherheit_anzeigen(oBUSCH.oVermVerb.ID)
    End Sub
    ''' <summary>
    ''' Counts the SICHERHEITEN rows for this asset. Nothing, a non-numeric result or a count of 0
    ''' all yield False.
    ''' </summary>
    Private ReadOnly Property JN_Kreditsicherheit() As Boolean
        Get
            Dim strSQL As String
            Dim objWert As Object

            strSQL = "SELECT count(*) FROM SICHERHEITEN Where ID__Vermoegen = {Guid {" & oBUSCH.oVermVerb.ID.ToString & "}}"
            objWert = Class_DBCmd.DB_Scalar(strSQL, oDB.Conn)

            If objWert Is Nothing Then Return False

            If IsNumeric(objWert) Then
                If CInt(objWert) > 0 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End Get
    End Property

    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter
        ' The info form is built once and kept, since no Leave handler removes it. Re-entering the
        ' tab reuses the same instance.
        If Me.FInfo Is Nothing Then
            Try
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(FormNr))
                With FInfo
                    .TopLevel = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    TabPageInformationen.Controls.Add(FInfo)        'Anzeige in Tabpage
                    FInfo.BringToFront()
                    FInfo.Show()
                End With
                Me.Activate()
            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            End Try
        End If
    End Sub

    Private Sub TabPageZPChart_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageZPChart.Enter
        ' The button is enabled again by TabPage_Daten_Enter. If validation fails, the chart is
        ' not rebuilt and the button stays disabled.
        but_Berechnen.Enabled = False        'deaktivieren weil sonst das abrufen von cbo_börse nach tag nicht geht
        oForm.STEtoTag()        'muss sein
        If Not Validierung(True) Then Exit Sub

        ChZP_einbetten()
        Zahlungsplan_berechnen_1(False)
    End Sub
    ''' <summary>
    ''' Replaces the embedded chart with a new one bound to oBUSCH.oZP. The old chart's
    ''' SteuerChanged handler is removed before disposal, so it cannot trigger another
    ''' recalculation.
    ''' </summary>
    Private Sub ChZP_einbetten()
        If fDiaZP IsNot Nothing Then
            RemoveHandler fDiaZP.SteuerChanged, AddressOf Zahlungsplan_berechnen
            PanelDiaZP.Controls.Remove(fDiaZP)
            fDiaZP.Dispose()
        End If

        fDiaZP = New Form_ChartZP(oBUSCH.oZP)
        AddHandler fDiaZP.SteuerChanged, AddressOf Zahlungsplan_berechnen
        With fDiaZP
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelDiaZP.Controls.Add(fDiaZP)
            fDiaZP.BringToFront()
            fDiaZP.Show()
        End With
    End Sub

    ''' <summary>
    ''' Called by the chart's SteuerChanged event. It stores the chart's choice in CZWahl, then
    ''' recomputes with or without tax.
    ''' </summary>
    Private Sub Zahlungsplan_berechnen(ByVal czwahl1 As Byte, ByVal mitSteuer As Boolean)
        CZWahl = czwahl1
        Zahlungsplan_berechnen_1(mitSteuer)
    End Sub

    Private Sub Zahlungsplan_berechnen_1(ByVal mitSteuer As Boolean)

        ' A value of 0 means DatenFromFormToObj has not run yet, so the owner is taken from the
        ' depot selection instead.
        If byt_Vertragseigner = 0 Then byt_Vertragseigner = CType(comiDepot.SelectedItem, cSSI).iZahl

        Dim bKisStKGes As Boolean
        Dim dKiStSatz As Double
        Dim bVSt As Boolean
        ' The three locals are passed to the owner's tax lookup, and their values then feed the
        ' church tax settings of the plan defaults.
        oPersonen.SteuerZastKirche(byt_Vertragseigner, bVSt, bKisStKGes, dKiStSatz)
        oBUSCH.oZP.Vorgaben_Setzen(mitSteuer, True, bKisStKGes, False, dKiStSatz, 0, 2000, 0)
        ' Recomputes the plan without writing results back to the fields, then redraws the chart
        ' with the saved choice. fDiaZP must already exist, which ChZP_einbetten ensures on the
        ' tab's Enter.
        Zahlungsplan(False)
        fDiaZP.Aufruf(CZWahl, False, False, False)
    End Sub

    Private Sub TabPageZPChart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageZPChart.Leave
        'property holen
        If fDiaZP Is Nothing = False Then CZWahl = fDiaZP.CZWahl
    End Sub

    Private Sub but_berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Berechnen.Click

        ' The Calculate button sets the plan defaults without tax and without church tax, then
        ' writes the results back into the fields.
        oBUSCH.oZP.Vorgaben_Setzen(False, False, False, False, 0, 0, 2000, 0)
        Zahlungsplan(True)

    End Sub

    'BuSch
    Public Sub Zahlungsplan(ByVal Renditezurueckschreiben As Boolean)

        Try
            ' The order matters: Tags are refreshed, the maturity date and settlement amount are
            ' derived, and only then are the fields validated. A validation failure exits without
            ' any message from this method and without changing the plan.
            oForm.STEtoTag()        'muss sein
            Faelligkeitsdatum_berechnen()
            Abrechnungsbetrag_berechnen()
            Dim chTyp As Char
            If Not Validierung(True) Then Exit Sub

            If Typ = BuschTyp.Typ_A Then
                chTyp = "A"c
            Else
                chTyp = "B"c
            End If


            ' The plan is filled from the Tags, with the type passed as 'A' or 'B' and the seven
            ' yearly rates in order.
            oBUSCH.Zahlungsplan_Fuellen(12, txtdStartdatum.Tag, TxtpZinssatz1.Tag, txtwNominalbetrag.Tag, StueckZins, txtwStartwert.Tag, txtdZinslaufAb.Tag,
                                 chTyp, TxtpZinssatz2.Tag, TxtpZinssatz3.Tag, TxtpZinssatz4.Tag, TxtpZinssatz5.Tag, TxtpZinssatz6.Tag, TxtpZinssatz7.Tag)

            If Renditezurueckschreiben = True Then
                ' The current value is shown as the same number as the computed buy-back value.
                txtwRueckkaufswert.Text = FormatNumber(oBUSCH.oZP.Get_Rueckkaufswert, -1)      'und umgekehrt: Rendite 
                txtwWertAktuell.Text = txtwRueckkaufswert.Text
                txtpEffZins.Tag = Class_KfmRechnen.KfmRunden(oBUSCH.oZP.GetRendite, 2)
                If txtpEffZins.Tag < 0 Then txtpEffZins.Text = ""
                txtpEffZins.Text = VB.Format(txtpEffZins.Tag, "#0.000")
                txtpRenditeAktuell.Tag = Class_KfmRechnen.KfmRunden(oBUSCH.oZP.GetRenditeHEUTE, 2)
                If txtpRenditeAktuell.Tag < 0 Then txtpRenditeAktuell.Text = ""
                txtpRenditeAktuell.Text = VB.Format(txtpRenditeAktuell.Tag, "#0.000")

                txtwEndwert.Tag = oBUSCH.oZP.GetEndKapital
                txtwEndwert.Text = FormatNumber(txtwEndwert.Tag, -1)
                lbl_WertEnde.Text = "Wert Laufzeitende am " & TxtdVertragsende.Text
                txtwBetrag.Tag = oBUSCH.oZP.GetnaechsteZinsZahlung
                txtwBetrag.Text = FormatNumber(txtwBetrag.Tag, -1)
                ' The gross interest up to today is kept in the label Tag, where
                ' DatenFromFormToObj adds it to the Typ A gain.
                lblwZinsbisheuteBruttoTypA.Tag = oBUSCH.oZP.GetZinsBruttoBisDatum(Today.Date)
                lblwZinsbisheuteBruttoTypA.Text = FormatNumber(lblwZinsbisheuteBruttoTypA.Tag, -1)

            End If

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Bundesschatzbrief > Zahlungsplan")
        End Try

    End Sub


    Private Sub TabPage_Daten_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Daten.Enter
        but_Berechnen.Enabled = True        'wieder aktivieren
    End Sub

    ''' <summary>
    ''' Selects the booking model used throughout this form: Typ_A pays yearly interest, and Typ_B
    ''' pays a single amount at maturity.
    ''' </summary>
    Public Enum BuschTyp As Byte
        Typ_A = 0
        Typ_B = 1
    End Enum

End Class
