' Works out the return of a fixed-term security, handles the form's OK, close-out, delete, save
' and cancel buttons, validates the input and writes it to storage. Saving and OK follow the same
' order: Zahlungsplan, then oForm.STEtoTag, then Validierung, then DatenSpeichernInDB.
' DatenSpeichernInDB calls DatenFromFormToObj, then oFS.Anlagedauer_und_Liquiditaet_ermitteln,
' then oFS.Projektdaten_Speichern. Controls keep their parsed value in Tag and their display
' string in Text, and all arithmetic and copying reads the Tags. AenderArt, bDepotLesenFehler and
' byt_Vertragseigner are state that the button handlers share with the save path, and Hide leaves
' Result readable through GetResult.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic

Partial Public Class Form_Finanzierungsschatz
    Inherits System.Windows.Forms.Form

    ' One hint tooltip for the whole form, made on first use and released with components.
    Private ttHinweis As ToolTip

#Region "Ertrag berechnen"
    ''' <summary>
    ''' Sets the gain to the interest Tag, asks oFS.VslSteuernBerechnen for the maximum tax, and
    ''' subtracts the two to get the net return. It then repeats the calculation for today by
    ''' scaling gain and tax to the days elapsed. Any exception is caught here, so labels may keep
    ''' values from an earlier run.
    ''' </summary>
    Public Sub Ertrag_Stand_Berechnen()

        Try
            Dim vLaufzeit As Integer
            Dim sDatum As Date

            ' Tag holds the number and Text only its formatted display, and the subtractions below
            ' work on the Tags.
            lblwKursgewinn.Tag = txtwZinsen.Tag

            lblwKursgewinn.Text = FormatNumber(lblwKursgewinn.Tag, , , , )

            ' The owner is taken from the selected depot entry only while it is still 0, so a
            ' value set earlier is kept.
            If byt_Vertragseigner = 0 Then
                byt_Vertragseigner = CType(comiDepot.SelectedItem, cSSI).iZahl
            End If

            '-------- Steuern ---------------
            lblwSteuernMax.Tag = oFS.VslSteuernBerechnen(byt_Vertragseigner, CDate(txtdStartdatum.Tag), CDbl(txtwStartwert.Tag), CDbl(txtwEndWert.Tag))
            lblwSteuernMax.Text = FormatNumber(lblwSteuernMax.Tag, , , , )

            ' With Option Strict Off this subtraction of two Object Tags is resolved by late
            ' binding at run time.
            LblwErtrag.Tag = lblwKursgewinn.Tag - lblwSteuernMax.Tag
            LblwErtrag.Text = FormatNumber(LblwErtrag.Tag, , , , )

            '-------------------
            sDatum = Today

            'Wert und Steuern zum aktuellen Datum (bisher erwirtschaftet bzw. bis zur Fälligkeit;
            If sDatum.Date <= txtdStartdatum.Tag Then
                ' Three cases for today: on or before the start date gives zero, on or after the
                ' end date gives the full amounts, and a date strictly between gives a pro-rata
                ' share.
                lblwKursgewinnAktuell.Tag = 0
                lblwSteuernMaxAktuell.Tag = 0
            End If

            If sDatum.Date >= TxtdVertragsende.Tag Then
                lblwKursgewinnAktuell.Tag = lblwKursgewinn.Tag
                lblwSteuernMaxAktuell.Tag = lblwSteuernMax.Tag
            End If

            ' Because today lies strictly after the start and before the end, vLaufzeit is at
            ' least 1, so the division cannot be by zero. Example: a 360-day term, 90 days elapsed
            ' and a gain of 400 give a current gain of 100, and the tax is scaled the same way.
            If Today > txtdStartdatum.Tag AndAlso sDatum.Date < TxtdVertragsende.Tag Then


                vLaufzeit = DateDiff(DateInterval.Day, CDate(txtdStartdatum.Tag), CDate(TxtdVertragsende.Tag))
                lblwKursgewinnAktuell.Tag = (lblwKursgewinn.Tag / vLaufzeit) * DateDiff(DateInterval.Day, CDate(txtdStartdatum.Tag), Today.Date)
                lblwSteuernMaxAktuell.Tag = (lblwSteuernMax.Tag / vLaufzeit) * DateDiff(DateInterval.Day, CDate(txtdStartdatum.Tag), Today.Date)
            End If
            lblwKursgewinnAktuell.Text = FormatNumber(lblwKursgewinnAktuell.Tag, , , , )
            lblwSteuernMaxAktuell.Text = FormatNumber(lblwSteuernMaxAktuell.Tag, , , , )
            LblwErtragAktuell.Tag = lblwKursgewinnAktuell.Tag - lblwSteuernMaxAktuell.Tag
            LblwErtragAktuell.Text = FormatNumber(LblwErtragAktuell.Tag, , , , )

            ' These labels take the Text of the inputs as it stands and are not reformatted
            ' through FormatNumber.
            Me.lblwInvestiert.Text = txtwStartwert.Text
            Me.lblwEndstand.Text = txtwEndWert.Text

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Buttons"
    ''' <summary>
    ''' Ende hides the form only if validation and the depot lookup both succeed; otherwise the form
    ''' stays open.
    ''' </summary>
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Ende()
    End Sub

    ''' <summary>
    ''' Opens the close-out dialog and, unless it was cancelled, marks the contract as closed and
    ''' finishes through Ende. A close-out date before a known maturity date is refused, and the
    ''' form stays open.
    ''' </summary>
    Private Sub but_KontoAufloesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KontoAufloesen.Click

        Dim frm As New Form_Vertragsaufloesung(2)
        AenderArt = eAenderArt.Aendern

        frm.ShowDialog()

        ' The chosen date is read before Dispose because the dialog's controls are released with
        ' it.
        Dim Ausbuchungsdatum As Date = frm.dtp_aufloesungsdatum.Value
        If frm.result = eAenderArt.Abbruch Then
            frm.Dispose()
        Else

            '--- Vertragssumme, dem Endwert (Rückzahlung zum Fälligkeitsdatum gleichsetzen)

            frm.Dispose()

            oForm.ValiDatum(Me.TxtdVertragsende)

            ' Date.MinValue in the Tag means there is no usable maturity date, so the date
            ' comparison is skipped.
            If TxtdVertragsende.Tag <> Date.MinValue Then

                If Ausbuchungsdatum < TxtdVertragsende.Tag Then

                    MessageBox.Show("Das Auflösungsdatum liegt vor dem Fälligkeitsdatum." &
                             ControlChars.NewLine & "Erfassen Sie die Ausbuchung erst nach Fälligkeit des Wertpapiers.",
                             "Wertpapier ausbuchen",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

            End If

            ' This checkbox is copied into oVertrag.geloescht in DatenFromFormToObj.
            chk_KontoAufgeloest.Checked = True

            Ende()

        End If

    End Sub

    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click

        ' Button2 (No) is the default, so pressing Enter does not delete.
        Dim dr As DialogResult = MessageBox.Show("Diesen Finanzierungsschatz mit allen Daten unwiderrufbar löschen?" &
ControlChars.NewLine & ControlChars.NewLine &
   "Mit dieser Aktion werden alle Daten, auch die Zinserträge, gelöscht." &
ControlChars.NewLine &
   "Sollen die Erträge für Auswertungen erhalten bleiben," &
ControlChars.NewLine &
   "wählen Sie bitte 'ausbuchen' anstatt 'Löschen'",
   "Löschen",
   MessageBoxButtons.YesNo,
   MessageBoxIcon.Exclamation,
   MessageBoxDefaultButton.Button2)

        If dr = DialogResult.No Then
            AenderArt = eAenderArt.Aendern
        Else

            ' With Loeschen set, Ende skips the payment plan and validation, and
            ' DatenSpeichernInDB skips filling the objects.
            AenderArt = eAenderArt.Loeschen

            Ende()
        End If


    End Sub


    ''' <summary>
    ''' Saves without closing the form. After a successful save the mode becomes Aendern, so later
    ''' saves or OK run as a change.
    ''' </summary>
    Private Sub but_Speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_speichern.Click

        oFS.oZP.Vorgaben_Setzen(False, False, False, False, 0, 0, 2000, 0)
        Zahlungsplan()
        '--- Tag = Text, falls das Ende-Datum manuell geändert wurde.
        oForm.STEtoTag()

        If Not Validierung() Then Exit Sub

        DatenSpeichernInDB()
        If bDepotLesenFehler Then Exit Sub

        Me.Text = " Finanzierungsschätze des Bundes | ändern"
        AenderArt = eAenderArt.Aendern

        ' A single tooltip is created lazily and added to components. It shows above the button
        ' for 1300 ms.
        If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)

        ttHinweis.ToolTipTitle = "gespeichert"
        ttHinweis.ToolTipIcon = ToolTipIcon.Info
        ttHinweis.Show("Daten wurden gespeichert", but_speichern, -20, -50, 1300)

    End Sub

    ''' <summary>
    ''' Cancelling drops oFS and its sub-objects without saving, and hides the form so the caller
    ''' can still read GetResult.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        Me.Result = eAenderArt.Abbruch
        Me.oFS.oVertrag = Nothing
        Me.oFS.oVermVerb = Nothing
        Me.oFS.oVP = Nothing
        Me.oFS.oDetail = Nothing
        Me.oFS.oEinAus = Nothing
        Me.oFS = Nothing
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Runs the same steps as saving, then records the mode in Result and releases oFS. After this
    ''' the form cannot be saved again. Validation must come before DatenSpeichernInDB, and a failed
    ''' depot lookup leaves the form open with oFS intact.
    ''' </summary>
    Private Sub Ende()

        If AenderArt <> eAenderArt.Loeschen Then
            '--- Einzahlungsplan aufbauen
            oFS.oZP.Vorgaben_Setzen(False, False, False, False, 0, 0, 2000, 0)
            Zahlungsplan()
            '--- Tag = Text, falls das Ende-Datum manuell geändert wurde.
            oForm.STEtoTag()

            If Not Validierung() Then Exit Sub

        End If

        DatenSpeichernInDB()
        If bDepotLesenFehler Then Exit Sub
        Me.Result = AenderArt

        oFS.oVertrag = Nothing
        oFS.oVermVerb = Nothing
        oFS.oVP = Nothing
        oFS.oDetail = Nothing
        oFS.oEinAus = Nothing
        oFS = Nothing
        Me.Hide()

    End Sub
#End Region

#Region "Validierung"

    ''' <summary>
    ''' Each Pruefe_ call returns a non-empty message on failure, which jumps to Ende with ValOK
    ''' still False. The Exit Function branches also return False, the default value. Checks run in
    ''' order and stop at the first failure.
    ''' </summary>
    Private Function Validierung() As Boolean

        Dim ValOK As Boolean = False,
            TageDifferenz As Long,
            FV As Validierung1

        FV = New Validierung1

        FV.TabCon = TabControl1
        FV.TabPageNr = 0

        If FV.Pruefe_Text(Txt_ISIN, True, 12, 12) <> "" Then GoTo Ende

        If FV.Pruefe_DoubleZahl(TxtPZinssatz1, True, 2, 0.1, 99) <> "" Then GoTo Ende

        ' An empty-Guid string or an empty string in the depot Tag both mean that no depot was
        ' chosen.
        If comiDepot.Tag.ToString = System.Guid.Empty.ToString Or comiDepot.Tag.ToString = "" Then
            '--> kein Deopt gewählt, ggf. kleinstes Depot wählen. Evtl. nachfragen.
            TabControl1.SelectedIndex = 0
            Validierungsfehler(comiDepot, 1, "Depot", "Bitte wählen Sie ein Depot. Wenn nicht verfügbar, bitte zuerst ein Depot anlegen.")
            Exit Function
        End If

        If FV.Pruefe_comi(comiVerwendung, False) <> "" Then GoTo Ende

        ' Usage 3 needs a purpose text stored in oVermVerb through the details button.
        ' DatenFromFormToObj keeps that text only for usage 3.
        If comiVerwendung.SelectedValue = 3 Then
            If oFS.oVermVerb.VerwendungText = "" Then
                TabControl1.SelectedIndex = 0
                Validierungsfehler(but_VwzDetails, 1, "Verwendungszweck", "Bitte erfassen Sie einen Verwendungszweck")
                Exit Function
            End If
        End If

        If FV.Pruefe_Betrag(txtwEndWert, True, 2, 500, 100000000) <> "" Then GoTo Ende
        If FV.Pruefe_Datum(txtdStartdatum, True, Date.MinValue, Date.MinValue) <> "" Then GoTo Ende
        If FV.Pruefe_Datum(TxtdVertragsende, True, Date.MinValue, Date.MinValue) <> "" Then GoTo Ende
        If FV.Pruefe_Betrag(txtwStartwert, True, 2, 0, 0) <> "" Then GoTo Ende
        If FV.Pruefe_DoubleZahl(txtpEffZins, False, 1, 0, 100) <> "" Then GoTo Ende

        '--------- nicht denkbare Eingaben abfangen, die evtl. durch OCR entstehen könnten ------------

        If FV.Pruefe_Betrag(txtwEndwert2, True, 2, 0, 0) <> "" Then GoTo Ende
        If FV.Pruefe_Betrag(txtwWertAktuell, True, 2, 0, 0) <> "" Then GoTo Ende
        If FV.Pruefe_Text(txt_Memo, False, 0, 50000) <> "" Then GoTo Ende

        '------ differenz Standarddatum zu aktuellem Datum betrachten
        TageDifferenz = DateDiff(DateInterval.Day, dat_StartStd,
                       CDate(txtdStartdatum.Tag))

        ' The start date must lie within 62 days on either side of dat_StartStd. Example:
        ' dat_StartStd of 1 March and a start of 15 May give 75 days, which is rejected, with the
        ' error shown at the maturity date field.
        If TageDifferenz > 62 Or TageDifferenz < -62 Then
            TabControl1.SelectedIndex = 0
            Validierungsfehler(Me.TxtdVertragsende, 2, 7, "Abrechnungsdatum / Standard-Laufzeitbeginn", "Bitte überprüfen Sie die Daten 'Abrechnungsdatum' und 'Fällig am' bzw. ggf. die Laufzeit anhand Ihrer Abrechnungen. Die Zeitdifferenz ist zu groß.")
            Exit Function
        End If

        FV = Nothing

        ValOK = True

Ende:
        Return ValOK
    End Function
#End Region

#Region "Datenspeicherung | formdaten2obj()"
    ''' <summary>
    ''' Set by DatenFromFormToObj when the depot lookup fails. Ende and the save button check it so
    ''' they neither close nor report success.
    ''' </summary>
    Private bDepotLesenFehler As Boolean

    ''' <summary>
    ''' Resets the error flag, then fills the objects and derives duration and liquidity unless
    ''' deleting. It always finishes with Projektdaten_Speichern in the current mode, so a delete
    ''' runs only that last step.
    ''' </summary>
    Private Sub DatenSpeichernInDB()

        bDepotLesenFehler = False
        If AenderArt <> eAenderArt.Loeschen Then
            DatenFromFormToObj()
            If bDepotLesenFehler Then Exit Sub
            oFS.Anlagedauer_und_Liquiditaet_ermitteln()
        End If

        oFS.Projektdaten_Speichern(AenderArt)

    End Sub

    ''' <summary>
    ''' Works in two phases. First it looks up the depot's contract partner and the account linked
    ''' to the depot's EinAus row; any failure there sets bDepotLesenFehler and stops. Then it
    ''' copies the form Tags into oVertrag, oVermVerb, oDetail, oWP, oEinAus and oTermine.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        Dim DbRes As Object,
            SQl As String

        Try

            SQl = "SELECT ID__Vertragspartner "
            sql += " FROM Vertrag "
            ' The Tag is parsed as a Guid and written back, so a Tag that is not a Guid throws
            ' here and ends up in the error branch.
            sql += " WHERE  ID = {Guid {" & New System.Guid(comiDepot.Tag.ToString).ToString & "}}"
            DbRes = DB_Scalar(SQl, oDB.Conn)
            IDDepotbank = CType(DbRes, System.Guid)
            byt_Vertragseigner = CType(comiDepot.SelectedItem, cSSI).iZahl
            SQl = "SELECT EinAus.ID__KONTONR FROM (Vertrag INNER JOIN EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) WHERE Vertrag.ID = {Guid {" & New System.Guid(comiDepot.Tag.ToString).ToString & "}}"
            DbRes = DB_Scalar(SQl, oDB.Conn)
            ' A DBNull result means the depot has no linked account, and GuidKonto is set to
            ' Nothing.
            If Not IsDBNull(DbRes) Then
                GuidKonto = CType(DbRes, System.Guid)
            Else
                GuidKonto = Nothing
            End If


        Catch ex As Exception
            Fehler(ex, "Form_Finanzierungsschatz > DatenSpeichernInDB (1)")
            bDepotLesenFehler = True
            Exit Sub
        End Try


        Try
            With oFS.oVertrag
                .Vertragseigner = byt_Vertragseigner
                .VArt = CLng(comiArt1.Tag)
                .Dialog = FormNr
                .VKategorie = 1
                .Vertragsbezeichnung = lbl_Bezeichnung.Tag
                .Vertragsart1 = "Wertpapier"
                .Vertragsnummer = Txt_ISIN.Tag
                .Vertragsbeginn = CDate(txtdStartdatum.Tag)
                .Vertragsende = CDate(TxtdVertragsende.Tag)
                .Memo = CStr(txt_Memo.Tag)
                .DialogSeite = 1
                .Depotbank = IDDepotbank
                .geloescht = chk_KontoAufgeloest.Checked
            End With

            With oFS.oVermVerb
                .Eigentuemer = byt_Vertragseigner
                .Art = CLng(comiArt1.Tag)
                .Dialog = FormNr
                .Bezeichnung = lbl_Bezeichnung.Tag
                .VermFord = True
                .Vermoegen = False
                .Kategorie = "Wertpapiere"
                .bKategorie = 5
                .Art1 = comiArt1.Text
                ' Both the nominal amount and the current value come from the same field.
                .Nominalbetrag = CDbl(txtwWertAktuell.Tag)
                .Startdatum = CDate(txtdStartdatum.Tag)
                .Startwert = CDbl(txtwStartwert.Tag)
                .Wertdatum = CType(txtdWertdatum.Tag, Date).Date
                .WertAktuell = CDbl(txtwWertAktuell.Tag)
                .Enddatum = CDate(TxtdVertragsende.Tag)
                .Endwert = CDbl(txtwEndWert.Tag)
                .Sicherheit = 1
                .Rendite = CDbl(txtpEffZins.Tag)
                .RenditeAktuell = System.Double.MinValue
                .Verwendung = CByte(comiVerwendung.Tag)
                ' For any usage other than 3, the purpose text, target amount and target date are
                ' cleared so details from an earlier choice are not stored.
                If .Verwendung = 3 Then
                    'Verwendungszweck: Text und Details bleiben erhalten
                Else
                    .VerwendungText = ""
                    .Verw_ZielBetrag = System.Double.MinValue
                    .Verw_ZielDatum = System.DateTime.MinValue
                End If

                .DialogSeite = 1
                ' Truncated to 20 characters. A validated ISIN has exactly 12, so it is kept
                ' whole.
                .KontoNr = VB.Left(CType(Txt_ISIN.Tag, String), 20)
                .idDepot = New System.Guid(comiDepot.Tag.ToString)
            End With

            With oFS.oDetail
                .IDDepot = oFS.oVermVerb.idDepot
                ' Both the piece count and the balance take the repayment amount from txtwEndWert.
                .Stueck = CDbl(txtwEndWert.Tag)

                .Quellensteuersatz = 0
                .investiert = CDbl(txtwStartwert.Tag)
                .investiertoG = .investiert
                .GewinnVerlust = CDbl(lblwKursgewinnAktuell.Tag)
                .Kaufspesen = 0.0
                .maxSteuerabzug = CDbl(lblwSteuernMax.Tag)
                .vsVerkSpesen = 0
                .ErtragB = 0
                .Stand = CDbl(txtwEndWert.Tag)
                .Stand_vS = .Stand
                ' The after-tax balance is the end value minus the maximum tax. Example: 1000 -
                ' 12.5 = 987.5.
                .Stand_St = .Stand - lblwSteuernMax.Tag
                .Stand_vS_St = .Stand_St
                ' Gain as a percentage of the invested amount. Example: a gain of 50 on 950 gives
                ' about 5.26.
                .GVp = .GewinnVerlust * 100 / .investiert
                .Rendite = System.Double.MinValue
                .GVrealisiert = 0
                .GVgesamt = .GewinnVerlust
                .Portfolio = CStr(Com_Portfolio.Tag)
            End With

            With oFS.oWP
                .Bezeichnung = oFS.oVermVerb.Bezeichnung
                .ISIN = CStr(Txt_ISIN.Tag)
                .Quellensteuersatz = 0
                .Region = 276 'staat
                .Risiko = oFS.oVermVerb.Sicherheit
                .waehrungskuerzel = "EUR"
                .wahrung = 0
                .waehrungskurs = 1
                .WPArt = "FinSch"
                .WPArt1 = 5
                .KursProXNW = 100
                .Zinssatz1 = CDbl(TxtPZinssatz1.Tag)
                .faellig = CDate(TxtdVertragsende.Tag)
            End With

            With oFS.oEinAus
                ' The customer id is set only for new records, so an existing record keeps its
                ' owner.
                If AenderArt = eAenderArt.Neu Then .idKunde = IDKunde
                .EinAus = True
                .Variabel = False
                .Art = 1
                .Bezeichnung = "Zins Finanzierungsschatz"
                .bKat = 3

                ' The interest is end value minus the Tag of txtwAnlage. Example: 1000 - 950 = 50,
                ' paid once, because due date, from and to are all the maturity date.
                .Betrag = txtwEndWert.Tag - txtwAnlage.Tag
                .jahrNetto = 0
                .Intervallallmon = 12
                .Steuerfreibetrag = 0
                .Faellig = CDate(TxtdVertragsende.Tag)
                .Ab = CDate(TxtdVertragsende.Tag)
                .Bis = CDate(TxtdVertragsende.Tag)
                .Zahlungsart = 4
                .thesaurierend = True
                .KontoNr = Me.GuidKonto
                .Dialogseite = 1
                .lfdNr = 1
                .ArtBerechnung = 0
                .ZAST = True
            End With

            ' Creates an automatic reminder at maturity for the repayment amount, with its text
            ' capped at 255 characters.
            With Me.oFS.oTermine
                .Datum = Me.oFS.oVermVerb.Enddatum
                .Betrag = Me.oFS.oVermVerb.Endwert
                .sText = "Endfällig:  " & Me.oFS.oVermVerb.Bezeichnung & " - ISIN: " & Me.oFS.oVertrag.Vertragsnummer
                .sText = VB.Left(.sText, 255)
                .manuell = False
                .intern = False
                .Anlass = "Termin autom."
                .idKunde = IDKunde
                .PersNr = Me.oFS.oVertrag.Vertragseigner
                .lfdNr = 1
            End With

        Catch ex As Exception
            Fehler(ex, "Form_Finanzierungsschatz > DatenFromFormToObj")
        End Try
    End Sub
#End Region

#Region "Result - Funktion"
    ''' <summary>
    ''' The caller reads this after the form has been hidden by Ende or cancel.
    ''' </summary>
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property

#End Region

#Region "Validieren"
    ''' <summary>
    ''' Runs a shorter set of checks than Validierung, and the upper limit on the end value here is
    ''' 10,000,000 rather than 100,000,000.
    ''' </summary>
    Private Function ValidierungZP() As Boolean
        Dim ValOK As Boolean = False,
            FV As Validierung1

        FV = New Validierung1

        FV.TabCon = TabControl1
        FV.TabPageNr = 0

        If FV.Pruefe_Betrag(txtwEndWert, True, 2, 500, 10000000) <> "" Then GoTo Ende
        If FV.Pruefe_Datum(txtdStartdatum, True, Date.MinValue, Date.MinValue) <> "" Then GoTo Ende
        If FV.Pruefe_Datum(TxtdVertragsende, True, Date.MinValue, Date.MinValue) <> "" Then GoTo Ende
        If FV.Pruefe_DoubleZahl(TxtPZinssatz1, True, 2, 0.1, 99) <> "" Then GoTo Ende
        FV = Nothing

        ValOK = True

Ende:
        Return ValOK
    End Function
#End Region

#Region "Depot"
    Private Sub but_InfoDepot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoDepot.Click
        oForm.FeldInfo("Info Depot", "Sie können die Finanzierungsschätze bei Ihrer Bank im Depot verwahren lassen, oder kostenlos bei der Bundesrepublik Deutschland, Finanzagentur GmbH (früher: ""Bundeswertpapierverwaltung""). Siehe auch Register ""@Informationen"" ", comiDepot)
    End Sub

#End Region

#Region "Blättern mit Reihenfolge-TabIndex"
    Private Sub but_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_zurueck.Click
        blaettern(False)
    End Sub

    Private Sub but_weiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_weiter.Click
        blaettern(True)
    End Sub

    ''' <summary>
    ''' Moves one tab forward or back without going past either end, then enables the back and
    ''' forward buttons to match the resulting position.
    ''' </summary>
    Private Sub blaettern(ByVal weiter As Boolean)
        With TabControl1
            If weiter Then
                ' When the index does change, SelectedIndexChanged also fires and applies the same
                ' button logic, so both handlers agree.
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
    ''' Keeps the buttons in step when the user clicks a tab directly instead of using the buttons.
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
#End Region

#Region "Hilfe über ''F1''"
    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the form's page in the help file found at M_Prog.HilfePfad.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "finschatz.htm")
    End Sub
#End Region

End Class
