' Works out the derived fields of a Bundesschatzbrief entry: the maturity date from the interest
' start and type, the settlement amount as nominal plus accrued interest, and the bold marking of
' the current year's rate. It also handles the type, depot and purpose combos and the ways of
' leaving the form: save and stay, dissolve, delete, cancel. Every saving path follows the same
' order: set payment plan defaults on oBUSCH.oZP, build the plan with Zahlungsplan(True), run
' Validierung, then DatenSpeichernInDB. AenderArt is set by the buttons and decides what
' Projektdaten_Speichern receives. The code reads each control's Tag after an oForm.Vali call, and
' a MinValue Tag counts as no usable input.
Imports Vermoegensbilanz.M_Prog.eAenderArt
Partial Public Class Form_Bundesschatzbrief
    Inherits System.Windows.Forms.Form

    ' One hint tooltip for the whole form, made on first use and released with components.
    Private ttHinweis As ToolTip

#Region "Deklarationen und Initialisierung"

#End Region

#Region "Steuerfelder/Rechnungen"
    'Berechnungen
    Private Sub Faelligkeitsdatum_berechnen()
        ' If the Tag holds no date, the maturity field keeps its previous value.
        oForm.ValiDatum(txtdZinslaufAb)
        If IsDate(txtdZinslaufAb.Tag) Then
            ' Typ_A runs six years and Typ_B seven, matching the seventh rate field shown only for
            ' Typ_B. For example, an interest start of 01.01.2020 gives 01.01.2026 for Typ_A and
            ' 01.01.2027 for Typ_B.
            If Typ = BuschTyp.Typ_A Then
                TxtdVertragsende.Tag = CDate(txtdZinslaufAb.Tag).AddYears(6)
            Else
                TxtdVertragsende.Tag = CDate(txtdZinslaufAb.Tag).AddYears(7)
            End If
            TxtdVertragsende.Text = CDate(TxtdVertragsende.Tag).ToShortDateString
        End If
    End Sub
    ''' <summary>
    ''' The start value is the nominal amount plus StueckZins, the interest from the interest start
    ''' to the start date as returned by Class_KfmRechnen.Zins.
    ''' </summary>
    Private Sub Abrechnungsbetrag_berechnen()
        oForm.ValiBetrag(txtwNominalbetrag)
        oForm.ValiProzent(TxtpZinssatz1)
        oForm.ValiDatum(txtdZinslaufAb)
        oForm.ValiDatum(txtdStartdatum)
        ' If any of the four inputs is missing, the start value is blanked and its Tag is set to
        ' Double.MinValue.
        If txtwNominalbetrag.Tag = System.Double.MinValue OrElse _
            TxtpZinssatz1.Tag = System.Double.MinValue OrElse _
            txtdZinslaufAb.Tag = System.DateTime.MinValue OrElse _
            txtdStartdatum.Tag = System.DateTime.MinValue Then
            txtwStartwert.Text = ""
            txtwStartwert.Tag = System.Double.MinValue
        Else
            Try
                StueckZins = Class_KfmRechnen.Zins(1, _
                          CDbl(txtwNominalbetrag.Tag), _
                          CDbl(TxtpZinssatz1.Tag), _
                          CDate(txtdZinslaufAb.Tag), _
                          CDate(txtdStartdatum.Tag))
                ' For example, a nominal of 1000 with StueckZins of 12.5 gives a Tag of 1012.5,
                ' shown with the culture's "n" number format. StueckZins is a form field, so it
                ' keeps the last computed value.
                txtwStartwert.Tag = txtwNominalbetrag.Tag + StueckZins
                txtwStartwert.Text = Strings.Format(txtwStartwert.Tag, "n")
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub Aktueller_Zinssatz_Fett_anzeigen()
        oForm.ValiDatum(txtdZinslaufAb)      'Datum ermitteln
        If txtdZinslaufAb.Tag <> Nothing Then
            ' LaufzeitJahr comes from Alter_berechnen between the interest start and today. Values
            ' 0 to 6 select rate fields 1 to 7, and any other value leaves every field regular.
            Dim LaufzeitJahr As Integer = Alter_berechnen(CDate(txtdZinslaufAb.Tag), Date.Today.Date)
            Dim fat As New Font(lblZ1.Font.FontFamily, 9, FontStyle.Bold)     'Fettdruck
            Dim fanorm As New Font(lblZ1.Font.FontFamily, 9, FontStyle.Regular)
            ' All fields are reset to regular first, so that after a re-run only one rate stays
            ' bold.
            TxtpZinssatz1.Font = fanorm : TxtpZinssatz2.Font = fanorm : TxtpZinssatz3.Font = fanorm : TxtpZinssatz4.Font = fanorm : TxtpZinssatz5.Font = fanorm : TxtpZinssatz6.Font = fanorm : TxtpZinssatz7.Font = fanorm
            lblZ1.Font = fanorm : lblz2.Font = fanorm : LblZ3.Font = fanorm : lblZ4.Font = fanorm : LblZ5.Font = fanorm : LblZ6.Font = fanorm : lblZ7.Font = fanorm
            Select Case LaufzeitJahr
                Case 0 : TxtpZinssatz1.Font = fat : lblZ1.Font = fat
                Case 1 : TxtpZinssatz2.Font = fat : lblz2.Font = fat
                Case 2 : TxtpZinssatz3.Font = fat : LblZ3.Font = fat
                Case 3 : TxtpZinssatz4.Font = fat : lblZ4.Font = fat
                Case 4 : TxtpZinssatz5.Font = fat : LblZ5.Font = fat
                Case 5 : TxtpZinssatz6.Font = fat : LblZ6.Font = fat
                Case 6 : TxtpZinssatz7.Font = fat : lblZ7.Font = fat
            End Select
        End If
    End Sub

    Private Sub com_Art1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiArt1.SelectedIndexChanged
        ' Index 0 means Typ_A, which has no seventh rate, so that field and its labels are hidden.
        If comiArt1.SelectedIndex = 0 Then
            lblZ7.Visible = False : TxtpZinssatz7.Visible = False : lbl_Z7Proz.Visible = False
            Typ = BuschTyp.Typ_A
        Else
            lblZ7.Visible = True : TxtpZinssatz7.Visible = True : lbl_Z7Proz.Visible = True
            Typ = BuschTyp.Typ_B
        End If
        ' The maturity date is recomputed because the term depends on the type.
        Faelligkeitsdatum_berechnen()
        'Titel übertragen
        txt_Bezeichnung.Text = "Bundesschatzbrief " & comiArt1.Text & Mid(txt_Bezeichnung.Text, 24)
        UeberschriftSetzen()
    End Sub
    ''' <summary>
    ''' Hat das gewählte Depot einen Verwendungszweck, gilt er auch für das Wertpapier (wie in Aufruf).
    ''' </summary>
    Private Sub comiDepot_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiDepot.SelectedIndexChanged
        ' Skipped while lists are loading or when nothing is selected. OleDb binds the ?
        ' placeholder by position, so the parameter name is not used for matching. The connection
        ' is opened only if it is not already open, and closed afterwards.
        If bListenladen OrElse comiDepot.SelectedValue Is Nothing Then Exit Sub
        Dim cmd As New OleDb.OleDbCommand("SELECT byt_Verwendung FROM (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) WHERE Vertrag.ID = ?", M_Prog.oDB.Conn)
        cmd.Parameters.AddWithValue("ID", New Guid(comiDepot.SelectedValue.ToString))
        If M_Prog.oDB.Conn.State <> ConnectionState.Open Then M_Prog.oDB.Conn.Open()
        Dim DepotVerwendung As Object = cmd.ExecuteScalar()
        M_Prog.oDB.Conn.Close()
        ' A positive purpose on the depot is forced onto the security, and the purpose combo and
        ' details button are locked. If no row is found or the value is not positive, the user can
        ' choose freely.
        If IsNumeric(DepotVerwendung) AndAlso DepotVerwendung > 0 Then comiVerwendung.SelectedValue = CInt(DepotVerwendung)
        comiVerwendung.Enabled = Not (IsNumeric(DepotVerwendung) AndAlso DepotVerwendung > 0)
        but_VwzDetails.Enabled = comiVerwendung.Enabled
    End Sub
    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiVerwendung.SelectedIndexChanged
        If bListenladen Then Exit Sub
        ' Purpose 3 shows the purpose text and the details button, and narrows the combo from 240
        ' to 190 to make room.
        Select Case comiVerwendung.SelectedValue
            Case 3
                lbl_VerwendungText.Visible = True : but_VwzDetails.Visible = True : comiVerwendung.Width = 190
            Case Else
                lbl_VerwendungText.Visible = False : but_VwzDetails.Visible = False : comiVerwendung.Width = 240
        End Select
    End Sub
    Private Sub but_VwzDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_VwzDetails.Click
        ' The dialog gets the current purpose data, with WertZurZielK passed as 0. Its results are
        ' written back into oVermVerb before the dialog is disposed.
        Dim FormVwzDetails As New Form_VerwZweckDetails
        Dim WertZurZielK As Double = 0
        FormVwzDetails.Aufruf( _
            oBUSCH.oVermVerb.Bezeichnung, _
            oBUSCH.oVermVerb.WertAktuell, _
            oBUSCH.oVP.Firma1, _
            WertZurZielK, _
            oBUSCH.oVermVerb.VerwendungText, _
            oBUSCH.oVermVerb.Verw_ZielBetrag, _
            oBUSCH.oVermVerb.Verw_ZielDatum, _
            oBUSCH.oVermVerb.Memo)
        With oBUSCH.oVermVerb
            .VerwendungText = FormVwzDetails.Verwendung
            .Verw_ZielDatum = FormVwzDetails.ZielDatum
            .Verw_ZielBetrag = FormVwzDetails.ZielBetrag
            .Memo = FormVwzDetails.Memo
            ' Target amount and date are added only when set, above MinValue, giving for example
            ' "text | amount | date" or just "text".
            lbl_VerwendungText.Text = .VerwendungText + _
            IIf(.Verw_ZielBetrag > System.Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") + _
            IIf(.Verw_ZielDatum > System.DateTime.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
        End With
        FormVwzDetails.Dispose()
    End Sub
    'weitere Events
    Private Sub UeberschriftSetzen()
        ' The " | erloschen" suffix follows the dissolved check box, which
        ' but_KontoAufloesen_Click sets before closing.
        lbl_Uebs.Text = " Bundesschatzbrief " & comiArt1.Text
        If chk_KontoAufgeloest.Checked Then
            lbl_Uebs.Text &= "  | erloschen"
        End If
    End Sub
#End Region

#Region "Steuerung Speichern"
    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Ende()
    End Sub
    Private Sub but_KontoAufloesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KontoAufloesen.Click
        ' The dissolution date is read before Dispose because the date picker belongs to the
        ' dialog. A cancel leaves the form open, with AenderArt already set to Aendern.
        Dim FormAufloe As New Form_Vertragsaufloesung(2) 'Wertpapier ausbuchen
        AenderArt = Aendern
        FormAufloe.ShowDialog()
        Dim dtmAuflos As Date = FormAufloe.dtp_aufloesungsdatum.Value
        If FormAufloe.Result = Abbruch Then
            FormAufloe.Dispose()
            Exit Sub
        End If
        FormAufloe.Dispose()
        oForm.ValiDatum(TxtdVertragsende)
        ' When a maturity date is known, dissolving before it is refused and the form stays open.
        ' Otherwise the entry is marked dissolved and Ende saves and closes it.
        If TxtdVertragsende.Tag <> System.DateTime.MinValue Then
            If dtmAuflos < TxtdVertragsende.Tag Then
                MessageBox.Show("Das Auflösungsdatum liegt vor dem Fälligkeitsdatum." & vbNewLine _
                & "Erfassen Sie die Ausbuchung erst nach Fälligkeit des Wertpapiers.", _
                "Wertpapier ausbuchen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
        chk_KontoAufgeloest.Checked = True
        Ende()
    End Sub
    Private Sub but_loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        Dim mb As DialogResult = MessageBox.Show("Dieses Wertpapier mit allen Daten unwiderrufbar löschen?" & vbNewLine & vbNewLine _
        & "Mit dieser Aktion werden alle Daten, auch die Zinserträge, gelöscht." & vbNewLine _
        & "Sollen die Erträge für Auswertungen erhalten bleiben," & vbNewLine _
        & "wählen Sie bitte 'Ausbuchen' anstatt 'Löschen'", _
            "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        ' Answering No keeps change mode. Yes sets Loeschen, for which Ende skips the payment plan
        ' and validation.
        If mb = Windows.Forms.DialogResult.No Then AenderArt = Aendern : Exit Sub
        AenderArt = Loeschen
        Ende()
    End Sub
    Private Sub but_Speichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_speichern.Click
        ' The payment plan is built before validation because Validierung(False) requires the
        ' amount, final, current and surrender value fields, through Not FuerZahlungsplan.
        oBUSCH.oZP.Vorgaben_Setzen(False, False, False, False, 0, 0, 2000, 0)
        Zahlungsplan(True)
        If Validierung(False) = False Then Exit Sub
        DatenSpeichernInDB()
        ' After the first save, the title and AenderArt switch to change mode, so later saves and
        ' Ende pass Aendern.
        Text = " Bundesschatzbrief | ändern"
        AenderArt = M_Prog.eAenderArt.Aendern
        ' The tooltip is created once inside the components container and shown above the button
        ' for 1300 ms.
        If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
        Dim tt As ToolTip = ttHinweis 'Daten wurden gespeichert
        tt.ToolTipTitle = "gespeichert" : tt.ToolTipIcon = ToolTipIcon.Info : tt.Show("Daten wurden gespeichert", _
            but_speichern, -20, -50, 1300)
    End Sub
    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        ' Cancel stores nothing. It releases oBUSCH and its parts and only hides the form, so
        ' Result stays readable on the instance.
        Result = M_Prog.eAenderArt.Abbruch
        oBUSCH.oVertrag = Nothing : oBUSCH.oVermVerb = Nothing
        oBUSCH.oVP = Nothing
        oBUSCH.oDetail = Nothing : oBUSCH.oEinAus = Nothing : oBUSCH = Nothing
        Me.Hide()
    End Sub
    Private Sub Ende()
        ' Ending also runs oForm.STEtoTag before validating. A failed check returns without
        ' saving, and the form stays open.
        If AenderArt <> M_Prog.eAenderArt.Loeschen Then
            oBUSCH.oZP.Vorgaben_Setzen(False, False, False, False, 0, 0, 2000, 0)
            Zahlungsplan(True)
            oForm.STEtoTag()
            If Validierung(False) = False Then Exit Sub
        End If
        DatenSpeichernInDB()
        ' Result tells the caller which action ended the form: change, delete, or whatever
        ' AenderArt held.
        Result = AenderArt
        oBUSCH.oVertrag = Nothing : oBUSCH.oVermVerb = Nothing
        oBUSCH.oVP = Nothing
        oBUSCH.oDetail = Nothing : oBUSCH.oEinAus = Nothing : oBUSCH = Nothing
        Me.Hide()
    End Sub
    ''' <summary>
    ''' The checks run in order and stop at the first one that returns a non-empty message. Rates 1
    ''' to 6 are required within 0.1 to 99, while rate 7 is required only for Typ_B.
    ''' </summary>
    Private Function Validierung(ByVal FuerZahlungsplan) As Boolean
        Validierung = False
        Dim Val1 As New Validierung1
        Val1.TabCon = TabControl1
        Val1.TabPageNr = 0
        If Val1.Pruefe_comi(comiArt1, True) <> "" Then Exit Function
        If Val1.Pruefe_Text(txt_Bezeichnung, True, 1, 50) <> "" Then Exit Function
        If Val1.Pruefe_Text(Txt_ISIN, False, 12, 12) <> "" Then Exit Function
        If Val1.Pruefe_DoubleZahl(TxtpZinssatz1, True, 2, 0.1, 99) <> "" Then Exit Function
        If Val1.Pruefe_DoubleZahl(TxtpZinssatz2, True, 2, 0.1, 99) <> "" Then Exit Function
        If Val1.Pruefe_DoubleZahl(TxtpZinssatz3, True, 2, 0.1, 99) <> "" Then Exit Function
        If Val1.Pruefe_DoubleZahl(TxtpZinssatz4, True, 2, 0.1, 99) <> "" Then Exit Function
        If Val1.Pruefe_DoubleZahl(TxtpZinssatz5, True, 2, 0.1, 99) <> "" Then Exit Function
        If Val1.Pruefe_DoubleZahl(TxtpZinssatz6, True, 2, 0.1, 99) <> "" Then Exit Function
        If Val1.Pruefe_DoubleZahl(TxtpZinssatz7, Typ = BuschTyp.Typ_B, 1, 0.1, 99) <> "" Then Exit Function
        ' A depot Tag that is empty or holds the empty GUID counts as no depot chosen.
        If comiDepot.Tag.ToString = Guid.Empty.ToString Or comiDepot.Tag.ToString = "" Then
            TabControl1.SelectedIndex = 0
            Validierungsfehler(comiDepot, 1, "Depot", "Bitte wählen Sie ein Depot. Wenn nicht verfügbar, bitte zuerst ein Depot anlegen.")
            Exit Function
        End If
        If Val1.Pruefe_comi(comiVerwendung, False) <> "" Then Exit Function
        ' Purpose 3 is accepted only once a purpose text has been entered through the details
        ' dialog.
        If comiVerwendung.SelectedValue = 3 AndAlso oBUSCH.oVermVerb.VerwendungText = "" Then
            TabControl1.SelectedIndex = 0
            Validierungsfehler(but_VwzDetails, 1, "Verwendungszweck", "Bitte erfassen Sie einen Verwendungszweck")
            Exit Function
        End If
        If Val1.Pruefe_Betrag(txtwNominalbetrag, True, 2, 50, 100000000) <> "" Then Exit Function
        If Val1.Pruefe_Datum(txtdStartdatum, True, System.DateTime.MinValue, System.DateTime.MaxValue) <> "" Then Exit Function
        If Val1.Pruefe_Datum(txtdZinslaufAb, True, System.DateTime.MinValue, System.DateTime.MaxValue) <> "" Then Exit Function
        If Val1.Pruefe_Betrag(txtwStartwert, True, 2, 1, 100000000) <> "" Then Exit Function
        If Val1.Pruefe_Datum(TxtdVertragsende, True, System.DateTime.MinValue, System.DateTime.MaxValue) <> "" Then Exit Function
        If Val1.Pruefe_DoubleZahl(txtpEffZins, False, 0, 0, 0) <> "" Then Exit Function
        If Val1.Pruefe_DoubleZahl(txtpRenditeAktuell, False, 0, 0, 0) <> "" Then Exit Function
        If Val1.Pruefe_Betrag(txtwBetrag, Not FuerZahlungsplan, 1, 0, 0) <> "" Then Exit Function
        If Val1.Pruefe_Betrag(txtwRueckkaufswert, Not FuerZahlungsplan, 0, 0, 0) <> "" Then Exit Function
        If Val1.Pruefe_Betrag(txtwEndwert, Not FuerZahlungsplan, 1, 0, 0) <> "" Then Exit Function
        If Val1.Pruefe_Betrag(txtwWertAktuell, Not FuerZahlungsplan, 1, 0, 0) <> "" Then Exit Function
        If Val1.Pruefe_Text(txt_Memo, False, 0, 50000) <> "" Then Exit Function
        'AbstandTage prüfen, zu große Entfernung
        Dim AbstandTage = DateDiff(DateInterval.Day, CDate(txtdZinslaufAb.Tag), CDate(txtdStartdatum.Tag))
        ' The interest start and start date may differ by at most 180 days either way. For
        ' example, 01.01 against 15.08 is 226 days and is rejected.
        If AbstandTage > 180 Or AbstandTage < -180 Then
            TabControl1.SelectedIndex = 0
            Validierungsfehler(txtdZinslaufAb, 2, _
                "Abrechnungsdatum / Zinslauf ab", "Bitte überprüfen Sie die Daten 'Abrechnungsdatum' und 'Zinslauf ab' anhand Ihrer Abrechnungen. Die Zeitdifferenz ist zu groß.")
            Exit Function
        End If
        Val1 = Nothing
        Validierung = True
    End Function
    Private Sub DatenSpeichernInDB()
        ' For a delete, the form values are not copied into the object and liquidity is not
        ' computed. Only Projektdaten_Speichern runs with Loeschen.
        If AenderArt <> M_Prog.eAenderArt.Loeschen Then 'Form
            DatenFromFormToObj()
            oBUSCH.Liquiditaet_ermitteln()
        End If
        oBUSCH.Projektdaten_Speichern(AenderArt)
    End Sub

#End Region

End Class
