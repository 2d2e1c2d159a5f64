Option Strict Off

Partial Public Class Form_Festgeld
    Inherits System.Windows.Forms.Form

#Region "Constructor"
    ''' <summary>
    ''' Fields are set up in a fixed order: the window helper, the fixed-deposit data object and the
    ''' table over Laender. The Laender table needs oDB.Conn to be open already, and FormStarten
    ''' runs only after FormNr and CZWahl are set.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        oForm = New Class_Fenster(Me)
        oFG = New Class_Festgeld
        DTLaender = New Class_DBTabelleZumAnzeigen("Laender", oDB.Conn)
        FormNr = 7 ' Dialognummer Festgeld (byt_Dialog)
        CZWahl = 1
        oForm.FormStarten()
        SetGradientToLabel(Lbl_Uebs, Color.FromArgb(-329227), Color.FromArgb(-4144984), 90)

        oForm.ForSmallScreens(True)
    End Sub
#End Region

#Region "Neu aufrufen"
    ''' <summary>
    ''' Sets up the form for a new fixed deposit and shows it modally. Start stays True during
    ''' setup, so num_Monate_ValueChanged does not recalculate while the lists and values are being
    ''' filled.
    ''' </summary>
    Friend Sub AufrufNeu(ByVal Absender_ As eAbsender, ByVal Kategorie As String, ByVal Art As String)
        Me.Text = Me.Text & " | " & "Neuanlage"
        AenderArt = eAenderArt.Neu
        Absender = Absender_
        Start = True
        ListenLaden()
        'auf Vertragseigner "Ich" vorstellen
        Vertragseigner_Voreinstellung(comiVertragseigner)
        ' For a new record, DatenLesen only takes over the ID that oFG created and returns early.
        DatenLesen()
        ' Waehrung_Setzen runs after ListenLaden because it reads the selected Laender row, and it
        ' ends with a first Rechnen.
        Waehrung_Setzen()
        TabControl1.SelectedIndex = 0
        Buttons_VP_de_aktivieren()

        ' Ein neues Festgeld hat noch nichts zu löschen oder aufzulösen.
        but_loeschen.Visible = False
        but_KontoAufloesen.Visible = False
        ' Start is cleared before ShowDialog, so changes the user makes from now on trigger the
        ' calculation.
        Me.Start = False
        Me.ShowDialog()
    End Sub
#End Region

#Region "Aufrufen"
    ''' <summary>
    ''' Opens an existing fixed deposit. The order matters: lists first, then DatenLesen fills the
    ''' control tags, then the currency is applied, and the mode-specific locking comes last, after
    ''' the values are visible.
    ''' </summary>
    Friend Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As String, ByVal DialogSeite As Byte, ByVal Absender_ As eAbsender)
        ID_Vertrag = ID_
        AenderArt = CType(AenderArt_, eAenderArt)
        Absender = Absender_
        Start = True
        ListenLaden()
        DatenLesen()
        Waehrung_Setzen()
        HistorieAnzeigen()

        ' Purpose 3 is the only one with extra text and a details button.
        ' comiVerwendung_SelectedIndexChanged applies the same rule when the selection changes.
        If oFG.oVermVerb.Verwendung = 3 Then
            lbl_VerwendungText.Visible = True
            but_VwzDetails.Visible = True
        End If

        If AenderArt = eAenderArt.Aendern Then Me.Text = Me.Text & " | " & "ändern"
        If AenderArt = eAenderArt.Anzeigen Or AenderArt = eAenderArt.AnzeigenAendern Then Me.Text = Me.Text & " | " & "anzeigen"

        Buttons_VP_de_aktivieren()

        ' Both display modes lock the controls. AenderArt is then narrowed to Anzeigen, so for
        ' AnzeigenAendern the Aendern-only branch below never runs.
        If AenderArt = eAenderArt.Anzeigen Or AenderArt = eAenderArt.AnzeigenAendern Then
            but_loeschen.Visible = False
            but_ok.Visible = False
            oForm.ControlsSperren(True)
            lbl_Vertragspartner.Enabled = False
            AenderArt = eAenderArt.Anzeigen
        End If

        ' Ein aufgelöstes Konto sperrt alles bis auf sein eigenes Kästchen.
        If chk_KontoAufgeloest.Checked Then
            ' ControlsSperren also disables the checkbox, so it is switched back on on its own a
            ' few lines below.
            but_KontoAufloesen.Visible = False
            Lbl_Uebs.ForeColor = Color.DarkRed
            Lbl_Uebs.Text = Lbl_Uebs.Text & "  | erloschen"
            oForm.ControlsSperren(True)
            chk_KontoAufgeloest.Enabled = True
        ElseIf AenderArt = eAenderArt.Aendern AndAlso oFG.oVermVerb.Enddatum > Date.MinValue AndAlso oFG.oVermVerb.Enddatum <= Today Then
            ' Abgelaufene Anlage: vor der Erfassung der Folgeanlage in die Historie übernehmen.
            But_InHistorieUebernehmen.Visible = True
        End If

        ' The credit-security label is only visible when the stored flag JN_Kreditsicherheit is
        ' set.
        lbl_KreditSicherheit.Visible = oFG.oVermVerb.JN_Kreditsicherheit
        ' Währung eines bestehenden Festgelds bleibt fest.
        comzWaehrung.Enabled = False

        ' DialogSeite counts from 1. A value of 0 keeps the current tab, 1 selects index 0 and 3
        ' selects index 2.
        If DialogSeite > 0 Then TabControl1.SelectedIndex = DialogSeite - 1
        Me.Start = False
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs after ShowDialog has displayed the form. This lets the close-account and delete actions
    ''' start from a visible window; they are called with Nothing as sender and e.
    ''' </summary>
    Private Sub Form_Festgeld_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If Not InformationsseitenAnzeigen Then TabControl1.TabPages.Remove(TabPageInformationen)
        If Me.AenderArt = eAenderArt.aufloesen Then but_KontoAufloesen_Click(Nothing, Nothing)
        If Me.AenderArt = eAenderArt.Loeschen Then but_Loeschen_Click(Nothing, Nothing)
    End Sub
#End Region

#Region "ListenLaden, DatenLesen"
    ''' <summary>
    ''' bListenLaden is True while the data sources are being assigned. This stops the
    ''' SelectedIndexChanged handlers of comzWaehrung and comiVerwendung from reacting to the fill.
    ''' </summary>
    Private Sub ListenLaden()
        bListenLaden = True
        Dim oList As New cListen
        oList.FuellenAusDB()
        ComboFuellen_Personen(comiVertragseigner, False, False)
        oList.ComboFuellen_Listen(comiVerwendung, "Anlagezweck", True)
        oList.ComboFuellen_Listen(comiSicherheit, "Sicherheit", True)
        oList = Nothing

        ' Only rows with WK=true are loaded. Each row shows as currency code, three spaces and
        ' country, and its value is isoNum. KursBrief is kept for the current-rate display.
        DTLaender.DT_aus_DB_fuellen("SELECT ISONum, WHRG, WHRG+'   '+LAND AS WLand, KursBrief FROM Laender WHERE WK=true ORDER BY isoNum")
        With comzWaehrung
            .DataSource = DTLaender.Get_DT
            .DisplayMember = "WLand"
            .ValueMember = "isoNum"
            .SelectedValue = 0 'Standardwährung
            .Tag = 0
        End With
        bListenLaden = False
    End Sub

    ''' <summary>
    ''' The stored values are first placed in each control's Tag, and oForm.TagToSTE is called once
    ''' at the end. If an exception occurs, it is reported through Class_Fehler and the tags already
    ''' written stay as they are.
    ''' </summary>
    Private Sub DatenLesen()
        oFG.Projektdaten_Laden(AenderArt, ID_Vertrag, Guid.Empty)
        If AenderArt = eAenderArt.Neu Then
            ID_Vertrag = oFG.ID_Vertrag
            Exit Sub
        End If
        Try
            With oFG.oVertrag
                comiVertragseigner.Tag = .Vertragseigner
                txt_Vertragsnummer.Tag = .Vertragsnummer
                txtsMemo.Tag = .Memo
                chk_KontoAufgeloest.Tag = .geloescht
                chk_KontoAufgeloest.Visible = .geloescht
            End With
            With oFG.oVermVerb
                ' Bei Fremdwährung steht der Anlagebetrag in der Währung in WertAktuell_WHRG.
                If .Whrg = 0 Then
                    txtwWertAktuell.Tag = .WertAktuell
                Else
                    txtwWertAktuell.Tag = .WertAktuell_WHRG
                    lblwBetragEURO.Tag = .WertAktuell
                    Txt4WKursAnlage.Tag = .Kurs
                End If
                ' The clamp comes after the branch above, so it only changes the tag used for the
                ' currency combo.
                If .Whrg < 0 Then .Whrg = 0
                comzWaehrung.Tag = .Whrg
                TxtdStartdatum.Tag = .Startdatum
                lbldEnddatum.Tag = .Enddatum
                Enddatum_gemerkt = .Enddatum
                ' Art2 holds the term in months as text. A non-numeric value leaves num_Monate
                ' unchanged, and because Start is True here no recalculation starts.
                If IsNumeric(.Art2) Then num_Monate.Value = CInt(.Art2)
                txtpHabenzinssatz.Tag = .Zinssatz
                lblpRendite.Tag = .Rendite
                comiSicherheit.Tag = .Sicherheit
                comiVerwendung.Tag = .Verwendung
                ' Target amount and target date are appended only when they differ from their
                ' MinValue defaults. For example, "Auto" with a target of 5000 and no date becomes
                ' "Auto | 5.000,00".
                lbl_VerwendungText.Tag = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") + IIf(.Verw_ZielDatum > DateTime.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
            End With
            With oFG.oVP
                lbl_Vertragspartner.Text = Strings.Left(.Firma1, 30)
            End With
            With oFG.oEinAus
                If oFG.oVermVerb.Whrg = 0 Then
                    lblwHabenzins.Tag = .Betrag
                Else
                    lblwHabenzins.Tag = .BETRAG_WHRG
                End If
                ' The monthly share is the yearly amount divided by 12 and rounded to two places.
                ' For example, 150 becomes 12.5.
                lblwMonBetragHZi.Tag = Class_KfmRechnen.KfmRunden(.jahrBetrag / 12, 2)
                TxtpQSteuerP.Tag = .Quellensteuersatz
                chk_ZASTimmer.Checked = .ZASTimmer
            End With
            oForm.TagToSTE()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form Festgeld, DatenLesen")
        End Try
    End Sub
#End Region

#Region "Rechnen: Enddatum, Zinsertrag, Rendite, Währung"
    Private Sub Eingaben_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtwWertAktuell.Validated, txtpHabenzinssatz.Validated, TxtdStartdatum.Validated, Txt4WKursAnlage.Validated, TxtpQSteuerP.Validated
        Rechnen()
    End Sub

    ''' <summary>
    ''' Start blocks the event that fires when DatenLesen sets the value during loading.
    ''' </summary>
    Private Sub num_Monate_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles num_Monate.ValueChanged
        If Start Then Exit Sub
        Rechnen()
    End Sub

    ''' <summary>
    ''' Enddatum = Anlagebeginn plus Laufzeit in Monaten; Zinsertrag und Rendite aus dem Zahlungsplan
    ''' (Zinsen zum Laufzeitende); bei Fremdwährung die Euro-Beträge zu Anlage- und aktuellem Kurs.
    ''' Unvollständige Eingaben leeren die berechneten Felder.
    ''' </summary>
    Private Sub Rechnen()
        ' The end date uses AddMonths, which clamps to the end of the month: the 31st plus 6
        ' months lands on the last day of a shorter month. The Euro amounts are updated before the
        ' input checks, so they refresh even when the interest rate is still missing.
        Dim wBetrag As Double, pZins As Double
        lblwAktuellWHRG.Text = txtwWertAktuell.Text
        If IsDate(TxtdStartdatum.Text) Then
            lbldEnddatum.Tag = CDate(TxtdStartdatum.Text).AddMonths(Convert.ToInt32(num_Monate.Value))
            lbldEnddatum.Text = CDate(lbldEnddatum.Tag).ToShortDateString
        Else
            lbldEnddatum.Tag = Date.MinValue
            lbldEnddatum.Text = ""
        End If
        EURO_Betraege_berechnen()

        If Not (IsNumeric(txtwWertAktuell.Text) AndAlso IsNumeric(txtpHabenzinssatz.Text) AndAlso IsDate(TxtdStartdatum.Text)) Then
            lblwHabenzins.Text = "" : lblwMonBetragHZi.Text = "" : lblpRendite.Text = ""
            Exit Sub
        End If
        wBetrag = CDbl(txtwWertAktuell.Text)
        pZins = CDbl(txtpHabenzinssatz.Text)
        ' A rate of exactly 0 is allowed through and gives zero interest. Amounts of 0 or less
        ' clear the results.
        If wBetrag <= 0 OrElse pZins < 0 Then
            lblwHabenzins.Text = "" : lblwMonBetragHZi.Text = "" : lblpRendite.Text = ""
            Exit Sub
        End If
        Try
            ' A new payment plan is built on every calculation, so no entries from an earlier run
            ' remain. For example, total interest of 120 over 12 months gives a monthly share of
            ' 10.
            oFG.oZP = New Class_Zahlungsplan
            Zahlungsplan_berechnen(False)
            lblwHabenzins.Text = FormatNumber(Class_KfmRechnen.KfmRunden(oFG.oZP.GetGesamtzinsen, 2))
            lblwMonBetragHZi.Text = FormatNumber(Class_KfmRechnen.KfmRunden(CDbl(lblwHabenzins.Text) / num_Monate.Value, 2))
            lblpRendite.Text = Format(oFG.oZP.GetRendite, "#0.000")
        Catch ex As Exception
            lblwHabenzins.Text = "" : lblwMonBetragHZi.Text = "" : lblpRendite.Text = ""
        End Try
    End Sub

    ''' <summary>Ohne Steuer ist der Zinsertrag brutto (so wird er gebucht); Steuern nur im Diagramm auf Wunsch.</summary>
    Private Sub Zahlungsplan_berechnen(ByVal mitSteuer As Boolean)
        ' A non-numeric withholding-tax field counts as 0. SteuerZastKirche fills StFrei,
        ' BezugKiSt and KiSt for the selected contract owner. Withholding tax is only used when
        ' mitSteuer is set and the rate is above zero. This routine reads lbldEnddatum.Tag, so
        ' Rechnen must have set the end date first.
        Dim StFrei As Boolean, BezugKiSt As Boolean, KiSt As Double
        Dim pQSt As Double = 0
        If IsNumeric(TxtpQSteuerP.Text) Then pQSt = CDbl(TxtpQSteuerP.Text)
        M_Prog.oPersonen.SteuerZastKirche(CByte(comiVertragseigner.SelectedValue), StFrei, BezugKiSt, KiSt)
        oFG.oZP.Vorgaben_Setzen(mitSteuer, True, BezugKiSt, mitSteuer AndAlso pQSt > 0, KiSt, pQSt, 2000, 0)
        oFG.Zahlungsplan_Fuellen(CDbl(txtwWertAktuell.Text), CDate(TxtdStartdatum.Text), CDate(lbldEnddatum.Tag), CDbl(txtpHabenzinssatz.Text))
    End Sub

    Private Sub comzWaehrung_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles comzWaehrung.SelectedIndexChanged
        If bListenLaden Then Exit Sub
        Waehrung_Setzen()
    End Sub

    ''' <summary>
    ''' Währungskürzel in die Beschriftungen; die Umrechnungsfelder nur bei Fremdwährung. Der aktuelle
    ''' Kurs kommt aus Laender.KursBrief.
    ''' </summary>
    Private Sub Waehrung_Setzen()
        ' The default "EUR" remains when no row is selected. Otherwise the code comes from the
        ' row's whrg column, trimmed and in upper case.
        Dim bFremd As Boolean = (comzWaehrung.SelectedValue <> 0)
        Waehrung = "EUR"
        If comzWaehrung.SelectedItem IsNot Nothing Then Waehrung = DirectCast(comzWaehrung.SelectedItem, DataRowView).Item("whrg").ToString.Trim.ToUpper
        LabelWhrg1.Text = Waehrung
        LabelWhrg2.Text = Waehrung
        LabelWhrg3.Text = Waehrung
        For Each c As Control In New Control() {Label8, Label20, Label14, Label18, Label26, Label27, Txt4WKursAnlage, lbl4WKursAktuell, lblwBetragEUROAnlage, lblwAktuellWHRG, lblwBetragEURO, LabelWhrg3}
            c.Visible = bFremd
        Next
        Try
            ' Reading the row sits in a Try because SelectedItem can be Nothing, and that case
            ' only clears the text. The rate is set before the Rechnen call below because
            ' EURO_Betraege_berechnen reads it from this label's Tag.
            lbl4WKursAktuell.Tag = DirectCast(comzWaehrung.SelectedItem, DataRowView).Item("KursBrief")
            lbl4WKursAktuell.Text = Format(lbl4WKursAktuell.Tag, "#0.0000")
        Catch ex As Exception
            lbl4WKursAktuell.Text = ""
        End Try
        Rechnen()
    End Sub

    ''' <summary>
    ''' Returns at once for the standard currency or a non-numeric amount. It computes two Euro
    ''' values, one at the rate of the investment and one at the current rate. A rate that is not
    ''' numeric leaves its Euro label at its previous value.
    ''' </summary>
    Private Sub EURO_Betraege_berechnen()
        If comzWaehrung.SelectedValue = 0 OrElse Not IsNumeric(txtwWertAktuell.Text) Then Exit Sub
        If IsNumeric(Txt4WKursAnlage.Text) Then
            lblwBetragEUROAnlage.Tag = Class_KfmRechnen.WaehrungToEuro(CDbl(txtwWertAktuell.Text), CDbl(Txt4WKursAnlage.Text))
            lblwBetragEUROAnlage.Text = FormatNumber(lblwBetragEUROAnlage.Tag)
        End If
        If IsNumeric(lbl4WKursAktuell.Tag) Then
            lblwBetragEURO.Tag = Class_KfmRechnen.WaehrungToEuro(CDbl(txtwWertAktuell.Text), CDbl(lbl4WKursAktuell.Tag))
            lblwBetragEURO.Text = FormatNumber(lblwBetragEURO.Tag)
        End If
    End Sub
#End Region

#Region "Verwendung, Vertragspartner, Infos"
    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles comiVerwendung.SelectedIndexChanged
        If bListenLaden Then Exit Sub
        lbl_VerwendungText.Visible = (comiVerwendung.SelectedValue = 3)
        but_VwzDetails.Visible = (comiVerwendung.SelectedValue = 3)
    End Sub

    ''' <summary>
    ''' The current amount is passed to the dialog, or 0 if the field is not numeric. The returned
    ''' values are written straight into oVermVerb when the dialog returns, and the label is rebuilt
    ''' in the same format as in DatenLesen.
    ''' </summary>
    Private Sub but_VwzDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_VwzDetails.Click
        Dim frm As New Form_VerwZweckDetails
        Dim wBetrag As Double = 0
        If IsNumeric(txtwWertAktuell.Text) Then wBetrag = CDbl(txtwWertAktuell.Text)
        frm.Aufruf(oFG.oVermVerb.Bezeichnung, wBetrag, oFG.oVP.Firma1, 0, oFG.oVermVerb.VerwendungText, oFG.oVermVerb.Verw_ZielBetrag, oFG.oVermVerb.Verw_ZielDatum, oFG.oVermVerb.Memo)
        With oFG.oVermVerb
            .VerwendungText = frm.Verwendung
            .Verw_ZielDatum = frm.ZielDatum
            .Verw_ZielBetrag = frm.ZielBetrag
            .Memo = frm.Memo
            lbl_VerwendungText.Text = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") + IIf(.Verw_ZielDatum > DateTime.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
        End With
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Also fires when the partner label is clicked, and does nothing for a closed account. The
    ''' list opens 132 pixels to the left of the label and preselects the current partner if there
    ''' is one. On OK the shown name is cut to 30 characters and the partner data is reloaded.
    ''' </summary>
    Private Sub but_WahlNeu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_WahlNeu.Click, lbl_Vertragspartner.Click
        If chk_KontoAufgeloest.Checked Then Exit Sub
        Dim frm As New Form_Vertragspartner_Liste
        Dim x As Integer, y As Integer
        oForm.Position(lbl_Vertragspartner, x, y)
        frm.StartPosition = FormStartPosition.Manual
        frm.SetDesktopLocation(x - 132, y)
        If oFG.oVP.ID <> Guid.Empty Then frm.ID = oFG.oVP.ID
        frm.Create(False, True, True, True, True, False, True)
        If frm.Result = eAenderArt.OK Then
            lbl_Vertragspartner.Text = Strings.Left(frm.ResultName, 30)
            oFG.oVP.ID = frm.ID
            oFG.oVP.DatenLesenAusDB()
        End If
        frm.Dispose()
        Buttons_VP_de_aktivieren()
    End Sub

    ''' <summary>
    ''' Details can only be opened for a partner that has an ID.
    ''' </summary>
    Private Sub but_Details_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_Details.Click
        If oFG.oVP.ID = Guid.Empty Then
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim frm As New Form_Vertragspartner_Dialog
        frm.Aufruf(oFG.oVP.ID, eAenderArt.Aendern)
        If frm.Result = eAenderArt.Aendern Then lbl_Vertragspartner.Text = frm.txt_Firma1.Text
        frm.Close()
        frm.Dispose()
        Buttons_VP_de_aktivieren()
    End Sub

    ''' <summary>
    ''' The details button depends only on the label text, so it has to be called again after every
    ''' change of the partner.
    ''' </summary>
    Private Sub Buttons_VP_de_aktivieren()
        but_Details.Visible = (lbl_Vertragspartner.Text <> "")
    End Sub

    Private Sub but_InfoSicherheit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_InfoSicherheit.Click
        oForm.FeldInfo("Info", "Prüfen Sie insbesondere, inwieweit die Anlage durch " _
            & "gesetzliche Regelungen und durch Einlagensicherungsfonds der jeweiligen Banken-/Sparkassenverbände abgesichert ist.", comiSicherheit)
    End Sub

    Private Sub lbl_KreditSicherheit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_KreditSicherheit.Click
        Class_Sicherheiten.Sicherheit_anzeigen(oFG.oVermVerb.ID)
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_Hilfe.Click
        Help.ShowHelp(Me, M_Prog.HilfePfad, "festgeld.htm")
    End Sub
#End Region

End Class
