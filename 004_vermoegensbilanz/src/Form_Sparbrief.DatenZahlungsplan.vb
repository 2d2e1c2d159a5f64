' Copies the form's input values, read from each control's Tag rather than its Text, into the
' sub-objects of oSpBr: contract, asset record, detail, security, interest and price-gain cash
' flows, and a due-date appointment. It also handles tab paging, the contract-partner picker, and
' child forms embedded into tab pages for documents, web information and the payment-plan chart.
' For the payment plan, entering the chart tab runs oForm.STEtoTag, validates, creates a fresh
' Class_Zahlungsplan, embeds the chart and computes it. The chart's SteuerChanged event recomputes
' it with the chosen tax setting, while but_berechnen recomputes without tax and writes the yield
' back into LblpRendite. Form fields such as byt_Vertragseigner, GuidKonto, IDDepotbank, CZWahl
' and the embedded forms fDiaZP, FDoc and FInfo carry state between these handlers.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form_Sparbrief
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two Try blocks. The first resolves owner, depot bank and booking account from the
    ''' database, and on any error it reports and returns before any oSpBr object is touched. The
    ''' second fills all objects from control Tags, and an error there is reported with the objects
    ''' left filled only up to the failing line.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        Try
            ' With chk_effStuecke unchecked, the depot contract selected in comiDepot supplies
            ' both the owner and the depot bank, which is that contract's partner. Otherwise the
            ' owner comes from comiVertragseigner.Tag.
            If chk_effStuecke.Checked = False Then
                Dim SQL As String = "SELECT ID__Vertragspartner "
                SQL &= " FROM Vertrag "
                ' comiDepot.Tag is inserted as text into the {Guid {...}} literal, so it must hold
                ' a GUID string.
                SQL &= " WHERE  ID = {Guid {" & comiDepot.Tag.ToString & "}}"
                ' Only assigned in this branch; when chk_effStuecke is checked, IDDepotbank keeps
                ' whatever value it already had and still goes into oVertrag.Depotbank below.
                IDDepotbank = Class_DBCmd.DB_Scalar(SQL, oDB.Conn)

                byt_Vertragseigner = CType(comiDepot.SelectedItem, cSSI).iZahl
            Else
                byt_Vertragseigner = comiVertragseigner.Tag
            End If

            If chk_effStuecke.Checked = False Then
                ' Finds the account of the EinAus row linked to the depot contract; the result
                ' becomes GuidKonto, the account of the interest cash flow.
                Dim SQL As String = "SELECT EinAus.ID__KONTONR FROM (Vertrag INNER JOIN EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) " &
                    "WHERE Vertrag.ID = {Guid {" & comiDepot.Tag.ToString & "}}"

                Dim Objektbuchungskonto As Object = Class_DBCmd.DB_Scalar(SQL, oDB.Conn)
                ' A DBNull result gives an empty GUID, so the interest flow is then booked without
                ' an account, as in the checked case.
                If Not IsDBNull(Objektbuchungskonto) Then
                    GuidKonto = CType(Objektbuchungskonto, System.Guid)
                Else
                    GuidKonto = System.Guid.Empty
                End If
            Else
                GuidKonto = System.Guid.Empty
            End If
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Anleihe > DatenSpeichernInDB (1)")
            Exit Sub
        End Try

        Try

            ' Felder in Tabelle Vertrag übertragen
            With oSpBr.oVertrag
                .Vertragseigner = byt_Vertragseigner
                ' The fixed type code is copied to oVermVerb.Art, so contract and asset record
                ' always carry the same type.
                .VArt = 102020401
                .Dialog = FormNr
                .VKategorie = 1
                ' Name is cut to 50 characters here and for both cash-flow names, but goes uncut
                ' into oVermVerb and oWP.
                .Vertragsbezeichnung = VB.Left(txt_Bezeichnung.Tag, 50)
                .Vertragsart1 = "Spar(kassen)brief"
                .Vertragsnummer = CType(txt_ISIN.Tag, String)
                .Vertragsbeginn = CType(txtdStartdatum.Tag, Date)
                .Vertragsende = CType(txtdEnddatum.Tag, Date)
                .DialogSeite = 1
                .Depotbank = IDDepotbank
                .geloescht = chk_KontoAufgeloest.Checked
            End With

            With oSpBr.oVermVerb
                .Eigentuemer = byt_Vertragseigner
                .Art = oSpBr.oVertrag.VArt
                .Dialog = FormNr
                .Bezeichnung = CType(txt_Bezeichnung.Tag, String)
                .VermFord = True
                .Vermoegen = False
                .Kategorie = "Bankguthaben"
                .bKategorie = 2
                .Art1 = "Sparbrief, Sparkassenbrief"
                .Art2 = "Sparbrief, Sparkassenbrief"
                .Nominalbetrag = CType(txtwNominalbetrag.Tag, Double)
                .Startdatum = CType(txtdStartdatum.Tag, Date)
                .Startwert = CType(txtwStartwert.Tag, Double)
                ' Current value and end value are both the nominal amount, dated today, so the
                ' letter is valued at nominal throughout.
                .Wertdatum = Date.Today.Date
                .WertAktuell = CType(txtwNominalbetrag.Tag, Double)
                .Enddatum = CType(txtdEnddatum.Tag, Date)
                .Endwert = CType(txtwNominalbetrag.Tag, Double)
                .Sicherheit = CByte(comiSicherheit_SpBr.Tag)
                .Rendite = CDbl(LblpRendite.Tag)
                .Verwendung = comiVerwendung.Tag
                ' For any Verwendung other than 3 the purpose text, target amount and target date
                ' are reset to empty text, Double.MinValue and Date.MinValue.
                If .Verwendung <> 3 Then
                    .VerwendungText = ""
                    .Verw_ZielBetrag = Double.MinValue
                    .Verw_ZielDatum = Date.MinValue
                End If

                .DialogSeite = 1

                ' The ISIN doubles as account number, cut to 20 characters, and as the contract
                ' number used in the appointment text.
                .KontoNr = VB.Left(CType(txt_ISIN.Tag, String), 20)    'ISIN
                If chk_effStuecke.Checked = False Then
                    ' New Guid throws on a Tag that is not a GUID string; the outer Catch then
                    ' reports it.
                    .idDepot = New System.Guid(comiDepot.Tag.ToString)
                Else
                    .idDepot = System.Guid.Empty
                End If
                .Zinssatz = CType(txtpZinssatz1.Tag, Double)
            End With

            With oSpBr.oDetail
                .Stueckzins = CType(txtwStueckzins.Tag, Double)
                .Kaufspesen = CType(txtwKaufspesen.Tag, Double)

                ' Detail record takes the depot ID from oVermVerb so both records point to the
                ' same depot, or both to none.
                .IDDepot = oSpBr.oVermVerb.idDepot
                .Stueck = CType(txtwNominalbetrag.Tag, Double)
                ' Purchase price in percent of nominal comes from txtpZinssatz2, the same field
                ' that drives the price gain below.
                .Einstandskurs = CType(txtpZinssatz2.Tag, Double)
                .investiert = CType(txtwStartwert.Tag, Double)
                .investiertoG = .investiert
                .GewinnVerlust = CType(lblwKursgewinnAktuell.Tag, Double)
                .vsVerkSpesen = 0
                .ErtragB = CType(lblwZinsBisHeute.Tag, Double)
                .maxSteuerabzug = lblwSteuernMax.Tag
                .Stand = CType(txtwNominalbetrag.Tag, Double)
                .Stand_vS = .Stand
                ' Example: nominal 10000 and lblwSteuernMax.Tag 250 give Stand 10000, Stand_St
                ' 9750 and Stand_vS_St 9750.
                .Stand_St = .Stand - lblwSteuernMax.Tag
                .Stand_vS_St = .Stand_St
                .Rendite = LblpRendite.Tag
                ' Gain as a percentage of the invested amount, e.g. gain 200 on investiert 9800
                ' gives about 2.04.
                .GVp = .GewinnVerlust * 100 / .investiert
                .GVrealisiert = 0
                .GVgesamt = .GewinnVerlust
                .Portfolio = CStr(Com_Portfolio.Tag)
                .Quellensteuersatz = 0
            End With

            With oSpBr.oWP
                .ISIN = CType(txt_ISIN.Tag, String)
                .Bezeichnung = CType(txt_Bezeichnung.Tag, String)
                .Risiko = CLng(comiSicherheit_SpBr.Tag)
                .WPArt1 = eWPArt1.Sparbrief
                .WPArt = "SpBrief"
                .Ertrag = CType(txtpZinssatz1.Tag, Double)
                .Ertragsdatum = CType(txtdEnddatum.Tag, Date)
                ' Currency fields are fixed to EUR with exchange rate 1.
                .wahrung = 0    'Euro
                .waehrungskuerzel = "EUR"
                .waehrungskurs = 1
                .KursProXNW = 100
                .ISIN = CStr(txt_ISIN.Tag)
                .Zinssatz1 = CType(txtpZinssatz1.Tag, Double)
                .ZinslaufAb = CType(txtdZinslaufAb.Tag, Date)
                .ErsterZinsTermin = CType(txtdAb.Tag, Date)
                .Zinsintervall = CByte(comiIntervallAllMon.Tag)
                .JN1 = chk_verlZiSchein.Checked  '1 Jahr Zins bevor Tilgung
            End With

            With oSpBr.oEinAus_Zins
                ' idKunde is only set for new records, so editing keeps the customer already
                ' stored.
                If AenderArt = eAenderArt.Neu Then .idKunde = IDKunde
                .EinAus = True
                .Variabel = False
                .Art = 1      'Zins
                .Bezeichnung = VB.Left("Zins " + txt_Bezeichnung.Tag, 50)
                .bKat = 3
                ' Yearly interest is rate times nominal over 100, then scaled to one payment
                ' interval, each step rounded to cents. Example: 3.5 % on 10000 gives 350.00 a
                ' year, and a 6-month interval gives 350 / 12 * 6 = 175.00.
                .Betrag = Class_KfmRechnen.KfmRunden(txtpZinssatz1.Tag * txtwNominalbetrag.Tag / 100, 2)
                .Betrag = Class_KfmRechnen.KfmRunden(CType(.Betrag / 12 * (comiIntervallAllMon.Tag), Double), 2)
                .Intervallallmon = CByte(comiIntervallAllMon.Tag)
                .Faellig = CType(txtdAb.Tag, Date)
                ' Range starts the day after the purchase date, so the purchase day itself lies
                ' outside it.
                .Ab = CType(txtdStartdatum.Tag, Date).AddDays(1)
                .Bis = CType(txtdEnddatum.Tag, Date)
                If chk_effStuecke.Checked = False Then
                    .Zahlungsart = 4 'Überweisung zugunsten
                Else
                    .Zahlungsart = 1 'Überweisung sonst
                End If
                .thesaurierend = False
                If chk_effStuecke.Checked = False Then
                    ' Only the depot case gets the account found in the first Try block.
                    .KontoNr = GuidKonto
                Else
                    .KontoNr = System.Guid.Empty
                End If
                .Dialogseite = 1
                .lfdNr = 1
                .ArtBerechnung = 0
                .ZAST = True
                .ZASTimmer = False
                ' JahrBetrag_setzen runs after Betrag and Intervallallmon are assigned, so it must
                ' stay below them.
                .jahrBetrag = .JahrBetrag_setzen()
            End With

            With oSpBr.oEinAus_KG
                If AenderArt = eAenderArt.Neu Then .idKunde = IDKunde
                .EinAus = True
                .Bezeichnung = VB.Left("Kursgewinn " + txt_Bezeichnung.Tag, 50)
                .bKat = 3
                Dim dKursgewinn As Double
                ' Gain is the discount to 100 times nominal over 100, e.g. price 98 on nominal
                ' 10000 gives 2 * 100 = 200. A price above 100 gives a negative amount, and
                ' exactly 100 gives 0 through the second If.
                If txtpZinssatz2.Tag <> 100 Then
                    dKursgewinn = (100 - txtpZinssatz2.Tag) * (txtwNominalbetrag.Tag / 100)
                End If
                If txtpZinssatz2.Tag = 100 Then
                    dKursgewinn = 0
                End If
                .Betrag = Class_KfmRechnen.KfmRunden(dKursgewinn, 2)
                .jahrBetrag = CDbl(0)
                ' A single payment at maturity: due date, start and end are all the end date, and
                ' jahrBetrag is 0.
                .Intervallallmon = 12
                .Faellig = CDate(txtdEnddatum.Tag)
                .Ab = CType(txtdEnddatum.Tag, Date)
                .Bis = CType(txtdEnddatum.Tag, Date)
                If chk_effStuecke.Checked = False Then
                    .KontoNr = System.Guid.Empty
                Else
                    .KontoNr = System.Guid.Empty
                End If
                .Dialogseite = 1
                .Variabel = False
                ' Type depends on start date and holding period. Start before 2009 with maturity
                ' less than a year later gives 21, e.g. 2008-03-01 to 2008-12-31. Start before
                ' 2009 held a year or longer gives 22, and any start from 2009 on gives 23.
                If oSpBr.oVermVerb.Startdatum < New Date(2009, 1, 1) Then
                    If oSpBr.oVertrag.Vertragsende < oSpBr.oVermVerb.Startdatum.AddYears(1) Then
                        .Art = 21                  'Kursgewinn innerhalb eines Jahres (privater Verkauf)
                    Else
                        .Art = 22 'Kursgewinn über ein Jahr  (privater Verkauf)
                    End If
                Else
                    .Art = 23
                End If
                ' lfdNr 1 and 2 keep the interest flow and the price-gain flow apart within the
                ' same contract.
                .lfdNr = 2
                .thesaurierend = True
                .ZAST = True
            End With

            ' Termine belegen:
            With oSpBr.oTermine
                ' One appointment at maturity with the end value; its text is cut to 255
                ' characters after being built.
                .Datum = oSpBr.oVermVerb.Enddatum
                .Betrag = oSpBr.oVermVerb.Endwert
                .sText = "Endfällig:  " & oSpBr.oVermVerb.Bezeichnung & " - ISIN: " & oSpBr.oVertrag.Vertragsnummer
                .sText = VB.Left(.sText, 255)
                .intern = False
                .Anlass = "Termin autom."
                .manuell = False
                .idKunde = IDKunde
                .PersNr = oSpBr.oVertrag.Vertragseigner
                .lfdNr = 1
            End With

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Anleihe > DatenFromFormToObj")
        End Try
    End Sub

#Region "Eingabefelder"
    ''' <summary>
    ''' Result is set by the buttons; cancelling only hides the form, so the caller can still read
    ''' GetResult afterwards.
    ''' </summary>
    Friend ReadOnly Property GetResult As eAenderArt
        Get
            Return Result
        End Get
    End Property

    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        Result = eAenderArt.Abbruch
        Hide()
    End Sub

    ''' <summary>
    ''' Clicking the label or the button both open the partner list 132 pixels left of the label,
    ''' preselecting the current partner if one is set. On OK the label shows up to 30 characters of
    ''' the name and the partner data is reloaded from the database.
    ''' </summary>
    Private Sub but_WahlNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Vertragspartner.Click, but_WahlNeu.Click
        Dim f As New Form_Vertragspartner_Liste()
        Dim posx, posy As Integer
        oForm.Position(lbl_Vertragspartner, posx, posy)
        f.StartPosition = FormStartPosition.Manual
        f.SetDesktopLocation(posx - 132, posy)

        ' Compares the string forms of the GUIDs to test for an empty ID.
        If oSpBr.oVP.ID.ToString <> Guid.Empty.ToString Then
            f.ID = oSpBr.oVP.ID
        End If

        f.Create(False, True, True, True, True, False, True)

        If f.Result = eAenderArt.OK Then
            lbl_Vertragspartner.Text = VB.Left(f.ResultName, 30)
            oSpBr.oVP.ID = f.ID
            oSpBr.oVP.DatenLesenAusDB()
        End If

        f.Dispose()
    End Sub

    Private Sub but_Details_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Details.Click

        ' The detail dialog needs a stored partner ID; without one only a message is shown.
        If oSpBr.oVP.ID = System.Guid.Empty Then
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim f As New Form_Vertragspartner_Dialog()
        Dim t As New Class_DBTabelle2("Vertragspartner", oDB.Conn)
        t.DT_aus_DB_fuellen("")
        f.Aufruf(oSpBr.oVP.ID, eAenderArt.Aendern)

        ' Only an edited partner updates the label, using the dialog's first company-name field.
        If f.Result = eAenderArt.Aendern Then
            lbl_Vertragspartner.Text = f.txt_Firma1.Text
        End If

        f.Close()
        f.Dispose()
        t = Nothing

    End Sub

    Private Sub but_VP_loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                                                  Handles but_VP_loeschen.Click
        ' Clears the partner link in memory and on screen only; nothing is written to the database
        ' here.
        oSpBr.oVP.ID = System.Guid.Empty
        lbl_Vertragspartner.Text = ""
        lbl_Vertragspartner.Tag = ""
    End Sub

#End Region

#Region "zu Formularblatt"

    Private Sub but_zurueck_Click(sender As Object, e As EventArgs) Handles but_zurueck.Click
        blaettern(False)
    End Sub

    Private Sub but_weiter_Click(sender As Object, e As EventArgs) Handles but_weiter.Click
        blaettern(True)
    End Sub

    ''' <summary>
    ''' Moves one tab forward or back, never past the first or last tab, then disables the back
    ''' button on the first tab and the forward button on the last.
    ''' </summary>
    Private Sub blaettern(weiter As Boolean)
        With Me.TabControl1
            If weiter Then
                If .SelectedIndex < .TabCount - 1 Then
                    .SelectedIndex += 1
                End If
            Else
                If .SelectedIndex > 0 Then .SelectedIndex -= 1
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


    ''' <summary>
    ''' Repeats the button-enabling rule so that clicking a tab directly keeps the buttons
    ''' consistent.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

        If TabControl1.SelectedIndex = 0 Then
            but_zurueck.Enabled = False
        Else
            but_zurueck.Enabled = True
        End If
        If TabControl1.SelectedIndex = TabControl1.TabCount - 1 Then
            but_weiter.Enabled = False
        Else
            but_weiter.Enabled = True
        End If
    End Sub

#End Region

#Region "Buttons"
    Private Sub but_InfoErwerbAm_Click(sender As Object, e As EventArgs) Handles but_InfoErwerbAm.Click
        oForm.FeldInfo("Info Erwerb am", "Wertstellung der Abrechnung." & vbCrLf & vbCrLf & "Siehe Wertstellung (Valuta) auf Kaufabrechnung oder Kontoauszug.", txtdStartdatum)
    End Sub

    Private Sub But_InfoVerlZinskupon_Click(sender As Object, e As EventArgs) Handles But_InfoVerlZinskupon.Click
        oForm.FeldInfo("Info verlängerter Zinskupon", "Wenn zwischen Emmissionstermin des Wertpapiers (Zinslauf ab) und dem ersten Zinstermin mehr als ein normaler Kuponzeitraum (i.d.R. 1 Jahr) liegt." & vbCrLf & vbCrLf & " Beispiel für Papiere mit erstem verlängerten Zinsschein:" & vbCrLf & "Bundesobligationen", chk_verlZiSchein)
    End Sub

#End Region

#Region "Dokumente, Internetinfos"

    ''' <summary>
    ''' A new record with no ID gets a fresh GUID here, so documents can be attached before it is
    ''' saved. Form_Dokumente is rebuilt as a child control on every Enter and disposed in Leave.
    ''' </summary>
    Private Sub TabPageDokumente_Enter(sender As Object, e As EventArgs) Handles TabPageDokumente.Enter
        but_berechnen.Enabled = False

        If ID_Vertrag = Guid.Empty And AenderArt = eAenderArt.Neu Then
            ID_Vertrag = System.Guid.NewGuid()
        End If

        If ID_Vertrag = Guid.Empty Then
            Class_Fehler.Fehler("Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString)
            Exit Sub
        End If

        FDoc = New Form_Dokumente(ID_Vertrag)
        With FDoc
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill
            TabPageDokumente.Controls.Add(FDoc)
            FDoc.BringToFront()
            FDoc.Show()
        End With
        Me.Activate()
    End Sub

    Private Sub TabPageDokumente_Leave(sender As Object, e As EventArgs) Handles TabPageDokumente.Leave
        Try
            ' Exceptions are swallowed, e.g. when Enter returned early and FDoc is Nothing.
            TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TabPageInformationen_Enter(sender As Object, e As EventArgs) Handles TabPageInformationen.Enter
        ' Unlike FDoc, the info form is created once and kept across visits to the tab.
        If FInfo Is Nothing Then
            but_berechnen.Enabled = False

            Try
                ' The page address is looked up by FormNr.
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(CInt(FormNr)))


                With FInfo
                    .TopLevel = False
                    .FormBorderStyle = FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    TabPageInformationen.Controls.Add(FInfo)
                    FInfo.BringToFront()
                    FInfo.Show()
                End With
                Me.Activate()
            Catch vErr As System.Exception
                Class_Fehler.Fehler(vErr)
            End Try
        End If
    End Sub

#End Region
#Region "kreditsicherheit"

    Private Sub lbl_Sicherheit_Click(sender As Object, e As EventArgs) Handles lbl_KreditSicherheit.Click
        Class_Sicherheiten.Sicherheit_anzeigen(oSpBr.oVermVerb.ID)
    End Sub

    ''' <summary>
    ''' Counts SICHERHEITEN rows for this asset; True only for a numeric count above 0, False for
    ''' Nothing or a non-numeric result.
    ''' </summary>
    Private ReadOnly Property JN_Kreditsicherheit As Boolean
        Get
            Dim SQL As String = "SELECT count(*) FROM SICHERHEITEN " &
                "Where ID__Vermoegen = {Guid {" & oSpBr.oVermVerb.ID.ToString() & "}}"
            Dim AnzSi As Object = Class_DBCmd.DB_Scalar(SQL, oDB.Conn)
            If AnzSi Is Nothing Then
                Return False
            ElseIf IsNumeric(AnzSi) Then
                If CInt(AnzSi) > 0 Then Return True Else Return False
            Else
                Return False
            End If
        End Get
    End Property

#End Region

#Region "ChartZP"

    Private Sub chk_effStuecke_CheckedChanged(sender As Object, e As EventArgs) Handles chk_effStuecke.CheckedChanged
        EffStuecke_STEeinstellen()
    End Sub

    ''' <summary>
    ''' Checked: the first depot is selected and locked, and the owner selector is shown. Unchecked:
    ''' the depot becomes selectable, the owner selector is hidden, and Depot_Lesen_VerwZweck_Setzen
    ''' refreshes the depot data.
    ''' </summary>
    Private Sub EffStuecke_STEeinstellen()
        If chk_effStuecke.Checked Then
            If comiDepot.Items.Count > 0 Then comiDepot.SelectedIndex = 0
            comiDepot.Enabled = False
            comiVertragseigner.Visible = True
            Lbl_Inhaber.Visible = True

            comiVerwendung.Enabled = True
            but_VwzDetails.Enabled = True

        Else
            comiDepot.Enabled = True
            comiVertragseigner.Visible = False
            Lbl_Inhaber.Visible = False
            Call Depot_Lesen_VerwZweck_Setzen()
        End If

    End Sub

    Private Sub TabPageZPChart_Enter(sender As Object, e As EventArgs) Handles TabPageZPChart.Enter
        but_berechnen.Enabled = False
        ' Order matters: Tags are refreshed before Validierung, and invalid input leaves the
        ' previous chart untouched. Each valid visit starts a new plan and a new chart, computed
        ' without tax.
        oForm.STEtoTag()

        If Validierung(False) = False Then Exit Sub

        oSpBr.oZP = New Class_Zahlungsplan

        Call ChZP_einbetten()
        Call Zahlungsplan_berechnen_1(False)
    End Sub

    Private Sub ChZP_einbetten()
        ' The old chart's handler is removed before disposal so it can no longer trigger a
        ' recalculation; the new chart is bound to the new oSpBr.oZP.
        If fDiaZP IsNot Nothing Then
            RemoveHandler fDiaZP.SteuerChanged, AddressOf Zahlungsplan_berechnen
            PanelDiaZP.Controls.Remove(fDiaZP)
            fDiaZP.Dispose()
        End If
        fDiaZP = New Form_ChartZP(oSpBr.oZP)
        AddHandler fDiaZP.SteuerChanged, AddressOf Zahlungsplan_berechnen

        With fDiaZP
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelDiaZP.Controls.Add(fDiaZP)
            fDiaZP.BringToFront()
            fDiaZP.Show()
        End With
    End Sub

    ''' <summary>
    ''' SteuerChanged handler: stores the chart's selection in CZWahl, then recomputes with the
    ''' requested tax setting.
    ''' </summary>
    Private Sub Zahlungsplan_berechnen(czwahl1 As Byte, mitSteuer As Boolean)
        CZWahl = czwahl1
        Call Zahlungsplan_berechnen_1(mitSteuer)
    End Sub
    Private Sub Zahlungsplan_berechnen_1(mitSteuer As Boolean)

        ' An owner of 0 falls back to the owner of the selected depot, whose tax data is then
        ' used.
        If chk_effStuecke.Checked Then byt_Vertragseigner = comiVertragseigner.Tag
        If byt_Vertragseigner = 0 Then
            'Steuerdaten des Depot-Inhabers/Kontoinhabers werden eingesetzt
            byt_Vertragseigner = CType(comiDepot.SelectedItem, cSSI).iZahl
        End If

        Dim StFrei As Boolean
        Dim BezugKiSt As Boolean
        Dim KiSt As Double
        ' StFrei, BezugKiSt and KiSt are filled by this call and decide which taxes apply.
        oPersonen.SteuerZastKirche(byt_Vertragseigner, StFrei, BezugKiSt, KiSt)

        Dim zSteuer, zKiSt As Boolean

        ' zSteuer is True only when tax is requested and the owner is not exempt (StFrei).
        zSteuer = True : If Not mitSteuer Then zSteuer = False
        If StFrei Then zSteuer = False

        ' Church tax applies only when tax is requested and the owner pays it; e.g. mitSteuer
        ' True, StFrei False, BezugKiSt False gives zSteuer True and zKiSt False.
        zKiSt = True : If Not BezugKiSt Then zKiSt = False
        If Not mitSteuer Then zKiSt = False

        oSpBr.oZP.Vorgaben_Setzen(zSteuer, zSteuer, zKiSt, False, KiSt, 0, 2000, 0)
        Call Zahlungsplan(False)

        ' Redraws the chart with the stored selection CZWahl.
        fDiaZP.Aufruf(CZWahl, False, True, False)
    End Sub

    Private Sub TabPageZPChart_Leave(sender As Object, e As EventArgs) Handles TabPageZPChart.Leave
        If fDiaZP IsNot Nothing Then
            ' Keeps the chart's selection so the next visit starts with it.
            CZWahl = fDiaZP.CZWahl
        End If
    End Sub

    Private Sub but_berechnen_Click(sender As Object, e As EventArgs) Handles but_berechnen.Click
        ' Computes the plan with all tax options off and writes the yield back into LblpRendite.
        oSpBr.oZP.Vorgaben_Setzen(False, False, False, False, 0, 0, 2000, 0)
        Call Zahlungsplan(True)
    End Sub

#End Region

#Region "Zahlungsplan"

    ''' <summary>
    ''' Tags are refreshed and the start interest date computed before validation, then RechnenAlles
    ''' runs before the plan is filled.
    ''' </summary>
    Public Sub Zahlungsplan(Renditezurueckschreiben As Boolean)
        Dim Hzins, htilgung As Double
        Dim heute As Date = Date.Today.Date()

        Try
            oForm.STEtoTag()
            Call RechnenStartZinstermin()
            If Validierung(False) = False Then Exit Sub

            Call RechnenAlles()

            ' Remaining nominal is the nominal minus the purchase market value, floored at 0, e.g.
            ' 10000 - 9800 = 200.
            Dim restlNomi As Double = txtwNominalbetrag.Tag - txtwKurswertKauf.Tag
            If restlNomi < 0 Then restlNomi = 0

            oSpBr.Zahlungsplan_Fuellen(comiIntervallAllMon.Tag,
                                       txtdStartdatum.Tag,
                                       txtpZinssatz1.Tag,
                                       txtwNominalbetrag.Tag,
                                       txtwStueckzins.Tag,
                                       txtwStartwert.Tag,
                                       txtdEnddatum.Tag,
                                       chk_verlZiSchein.Checked,
                                       txtdAb.Tag,
                                       heute,
                                       Hzins,
                                       htilgung,
                                       restlNomi)

            If Renditezurueckschreiben Then
                ' Yield is rounded to 2 decimals but shown with 3, e.g. 2.3456 becomes 2.35 and is
                ' shown as 2.350; a negative yield leaves the label empty.
                LblpRendite.Tag = Class_KfmRechnen.KfmRunden(oSpBr.oZP.GetRendite, 2)
                If LblpRendite.Tag < 0 Then
                    LblpRendite.Text = ""
                Else
                    LblpRendite.Text = Format(LblpRendite.Tag, "#0.000")
                End If
            End If
        Catch vErr As System.Exception
            Class_Fehler.Fehler(vErr, "Form_Anleihe > Zahlungsplan")
        End Try
    End Sub

#End Region

    Private Sub TabPage2_Enter(sender As Object, e As EventArgs) Handles TabPage2.Enter
        ' Only this tab enables the calculate button; the document, info and chart tabs disable it
        ' on Enter.
        but_berechnen.Enabled = True
    End Sub

    Private Sub But_Waehrung_Click(sender As Object, e As EventArgs)
        Dim fWaehrung As New Form_KursWaehrung

        fWaehrung.ShowDialog()
        fWaehrung.Dispose()

    End Sub
    Private Sub but_Hilfe_Click(sender As Object, e As EventArgs) Handles but_Hilfe.Click
        ' Opens the topic anleihe.htm in the help file at HilfePfad.
        Help.ShowHelp(Me, HilfePfad, "anleihe.htm")
    End Sub

End Class
