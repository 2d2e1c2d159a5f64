' Changes to a security's interest, dividend or fund-yield data are pushed into every contract
' linked to it, and the remaining handlers serve smaller dialog tasks. Those tasks are editing the
' exchange and sector lists, entering the asset split, converting dividends for display, toggling
' coupon fields, showing price-query hints and pasting clipboard text. Both *_geaendert methods
' run only when AufrufAusEinstellungen is True and at least one form field differs from its
' control Tag or oWP value. They read all Vertrag rows whose VermVerb points to oWP.ID and show a
' Form_warten progress bar. Each matching row is reloaded, adjusted and saved. Control Tags hold
' the parsed numbers that DividendeRechnen and but_Assets_Click write and the change checks read.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class Form_Wertpapierdaten
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Updates the price data of linked contracts after the security's interest settings change;
    ''' callers outside this file decide when it runs.
    ''' </summary>
    Public Sub AnleiheZins_geaendert()
        ' Does nothing unless the call comes from the settings context.
        If AufrufAusEinstellungen = False Then Exit Sub
        ' Each stored field is compared with the value held in its control's Tag; if all six still
        ' match, nothing changed and no contract is touched. With Option Strict Off these
        ' comparisons are late-bound.
        If Zinssatz1 = txtpZinssatz1.Tag And _
            IntervallAllMon = comiIntervallAllMon.Tag And _
            QSteuerPZINS = TxtpQSteuerPZINS.Tag And _
            verlZiSchein = chk_verlZiSchein.Tag And _
            ZinslaufAb = txtdZinslaufAb.Tag And _
            ErsterZinstermin = txtdErsterZinstermin.Tag Then Exit Sub
        Dim ofrm As Form_warten = Nothing
        Try
            ' Selects every contract whose VermVerb row references the current security, returning
            ' the ID, the contract type code and the dialog number used to filter below.
            Dim strSQL As String = " Select Vertrag.ID, Vertrag.lon_VArt, Vertrag.byt_Dialog" & _
            " FROM (Vertrag INNER JOIN  VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID)" & _
            "  WHERE VermVerb.ID__idWP = {Guid {" & oWP.ID.ToString & "}}"
            Dim odt As New Class_DBTabelleZumAnzeigen("Vertrag", oDB.Conn)
            odt.DT_aus_DB_fuellen(strSQL)
            Dim oWertpapier As New Class_Wertpapier
            ' The bar gets one step per fetched row, so it reaches its maximum exactly when the
            ' loop ends, whether or not a row matched.
            ofrm = New Form_warten("bitte warten ..", False)
            With ofrm.ProgressBar1
                .Step = 1
                .Maximum = odt.Get_DT.Rows.Count
            End With
            ofrm.Show()
            ' Lets the wait form paint before the loop starts; the DoEvents inside the loop keeps
            ' it responsive per row.
            Application.DoEvents()
            For Each row As DataRow In odt.Get_DT.Rows
                ofrm.ProgressBar1.PerformStep()
                Application.DoEvents()
                ' Only dialog 13 rows whose type code starts with "1050101" are refreshed; for
                ' example "105010123" matches, while "105020101" does not.
                If row.Item("byt_Dialog") = 13 And _
                    Strings.Left(row.Item("lon_VArt").ToString, 7) = "1050101" Then
                    oWertpapier = New Class_Wertpapier
                    ' A fresh Class_Wertpapier is created per row so no state carries over between
                    ' contracts.
                    oWertpapier.Kurs_aktualisiert(CType(row.Item("ID"), System.Guid))
                    oWertpapier = Nothing
                End If
            Next
            ofrm.Ende()
        Catch ex As System.Exception
            ' On failure the error is reported, the wait form is closed and the shared connection
            ' is closed if open. The early exit skips the log entry after the Try block.
            Class_Fehler.Fehler(ex, "Form Wertpapierdaten > AnleiheZins_aendern: " & oWP.ID.ToString)
            If ofrm IsNot Nothing Then ofrm.Ende()
            If Not oDB.Conn.State = ConnectionState.Closed Then oDB.Conn.Close()
            Exit Sub
        End Try
        ' Reached only on success; records the changed security ID in the error file as a trace
        ' entry.
        Class_Fehler.SchreibeInFehlerdatei("Anleihe Zinsdaten geändert: IDWP:" & oWP.ID.ToString)
    End Sub
    ''' <summary>
    ''' Rewrites the income entry and asset split of every linked dividend, bond-fund and
    ''' accumulating fund-savings contract after the security's yield data changes.
    ''' </summary>
    Public Sub DividendeFondsertrag_geaendert()
        If AufrufAusEinstellungen = False Then Exit Sub
        ' VB evaluates the first test as (ausschuettend = Rad_ausschuettend.Checked) = True, so it
        ' holds when the flag equals the radio state. The asset shares bA/iA are compared with oWP
        ' because but_Assets_Click writes straight into oWP.
        If ausschuettend = Rad_ausschuettend.Checked = True And _
            Ertragsdatum = txttErtragsdatum.Tag And _
            Dividende = txtwDividende.Tag And _
            SteuerpflAnteil = txtwSteuerpflAnteil.Tag And _
            QSteuerP = TxtpQSteuerP.Tag And _
            bA1 = oWP.bA1 And _
            bA2 = oWP.bA2 And _
            bA3 = oWP.bA3 And _
            bA4 = oWP.bA4 And _
            iA1 = oWP.iA1 And _
            iA2 = oWP.iA2 And _
            iA3 = oWP.iA3 And _
            iA4 = oWP.iA4 Then Exit Sub
        Dim ofrm As Form_warten = Nothing
        Try
            Dim strSQL As String = " Select Vertrag.ID, Vertrag.lon_VArt, Vertrag.byt_Dialog" & _
            " FROM (Vertrag INNER JOIN  VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID)" & _
            "  WHERE VermVerb.ID__idWP = {Guid {" & oWP.ID.ToString & "}}"
            Dim odt As New Class_DBTabelleZumAnzeigen("Vertrag", oDB.Conn)
            odt.DT_aus_DB_fuellen(strSQL)
            Dim oF_S As Class_Fondssparen
            Dim oWertpapier As Class_Wertpapier
            ofrm = New Form_warten("bitte warten ..", False)
            With ofrm.ProgressBar1
                .Step = 1
                .Maximum = odt.Get_DT.Rows.Count
            End With
            ofrm.Show()
            Application.DoEvents()
            For Each row As DataRow In odt.Get_DT.Rows
                ofrm.ProgressBar1.PerformStep()
                Application.DoEvents()
                ' First branch: dialog 14 or 18 with a type code starting "10502" or "10503".
                ' Accumulating fund-savings rows are handled by the second branch below.
                If (row.Item("byt_Dialog") = 14 Or row.Item("byt_Dialog") = 18) And _
                (Strings.Left(row.Item("lon_VArt").ToString, 5) = "10502" Or Strings.Left(row.Item("lon_VArt").ToString, 5) = "10503") Then
                    oWertpapier = New Class_Wertpapier
                    ' Loads the full contract by its ID so its income entry (oEinAus) and VermVerb
                    ' can be rewritten and saved back.
                    oWertpapier.Projektdaten_Laden(eAenderArt.Sonstige_Aenderung, CType(row.Item("ID"), System.Guid), System.Guid.Empty)
                    With oWertpapier.oEinAus
                        ' The income type depends on the depot location and on whether a
                        ' withholding rate exists. A rate of 0 or Double.MinValue counts as no
                        ' withholding tax, and a foreign depot without a rate gets the literal
                        ' type 12.
                        If oWertpapier.Auslandsdepot Then
                            If oWertpapier.oWP.Quellensteuersatz = 0 Or _
                                oWertpapier.oWP.Quellensteuersatz = Double.MinValue Then
                                .Art = 12
                            Else
                                .Art = EinAusArt.Zinsen_Dividende_Anleihe_ausuQSt
                            End If
                        End If
                        If oWertpapier.Auslandsdepot = False Then
                            If oWertpapier.oWP.Quellensteuersatz = 0 Or _
                                oWertpapier.oWP.Quellensteuersatz = Double.MinValue Then
                                .Art = EinAusArt.Zinsen_Dividende_Anleihe_ohneQSt
                            Else
                                .Art = EinAusArt.Zinsen_Dividende_Anleihe_mitQSt
                            End If
                        End If
                        ' Investment funds use the same type family shifted by 20, so the fund
                        ' variant is always the base type plus 20.
                        If oWertpapier.oWP.WPArt1 = WP_ART.Investmentfonds Then .Art = .Art + 20
                        ' For a foreign currency the amount is first computed in that currency and
                        ' then converted with the stored rate. For example, Ertrag 0.5 ×
                        ' Nominalbetrag 200 gives BETRAG_WHRG 100, which is passed to
                        ' WaehrungToEuro.
                        If oWertpapier.oWP.wahrung > 0 Then
                            .waehrung = oWertpapier.oWP.wahrung
                            If oWertpapier.oWP.Ertrag > 0 AndAlso oWertpapier.oVermVerb.Nominalbetrag > 0 Then
                                .BETRAG_WHRG = oWertpapier.oWP.Ertrag * oWertpapier.oVermVerb.Nominalbetrag
                                .Betrag = Class_KfmRechnen.WaehrungToEuro(.BETRAG_WHRG, oWertpapier.oWP.waehrungskurs)
                            Else
                                ' Missing yield or nominal marks the currency amount with
                                ' Double.MinValue and sets the euro amount to 0.
                                .BETRAG_WHRG = Double.MinValue
                                .Betrag = 0
                            End If
                        Else
                            ' Euro securities take the product directly as the euro amount, with
                            ' no conversion and no rounding.
                            If oWertpapier.oVermVerb.Nominalbetrag > 0 AndAlso oWertpapier.oWP.Ertrag > 0 Then
                                .Betrag = oWertpapier.oWP.Ertrag * oWertpapier.oVermVerb.Nominalbetrag
                            Else
                                .Betrag = 0
                            End If
                        End If
                        ' Only funds get a taxable gross. The euro path is rounded to 2 places
                        ' (for example 37 × 0.123 = 4.551 becomes 4.55); the currency path is
                        ' converted but not rounded here.
                        Dim xsteuerbrutto As Double = 0
                        If oWertpapier.oWP.WPArt1 = WP_ART.Investmentfonds Then
                            If oWertpapier.oWP.wahrung > 0 Then
                                xsteuerbrutto = Class_KfmRechnen.WaehrungToEuro(oWertpapier.oWP.SteuerpflichtigerAnteil * oWertpapier.oVermVerb.Nominalbetrag, oWertpapier.oWP.waehrungskurs)
                            Else
                                xsteuerbrutto = Class_KfmRechnen.KfmRunden(oWertpapier.oVermVerb.Nominalbetrag * oWertpapier.oWP.SteuerpflichtigerAnteil, 2)
                            End If
                            .Steuerbrutto = xsteuerbrutto
                        End If
                        ' The income entry is reset to a yearly interval starting today.
                        .Intervallallmon = 12
                        .Ab = Today.Date
                        ' Shares are always stored as distributing.
                        If oWertpapier.oWP.WPArt1 = WP_ART.Aktie Then .thesaurierend = False
                        If oWertpapier.oWP.WPArt1 = WP_ART.Investmentfonds Then
                            If row.Item("byt_Dialog") = 15 And Strings.Left(row.Item("lon_VArt").ToString, 5) = "10504" Then
                                .thesaurierend = True
                            Else
                                .thesaurierend = oWertpapier.oWP.jnThesaurierend
                            End If
                        End If
                        .Quellensteuersatz = oWertpapier.oWP.Quellensteuersatz
                        ' jahrBetrag is assigned last, after amount, type, interval and rate are
                        ' in place.
                        .jahrBetrag = .JahrBetrag_setzen
                    End With
                    ' Copies the security's four asset shares and their category indices into the
                    ' contract's VermVerb, so the saved contract matches the split edited via
                    ' but_Assets_Click.
                    With oWertpapier.oVermVerb
                        .bA1 = oWertpapier.oWP.bA1
                        .bA2 = oWertpapier.oWP.bA2
                        .bA3 = oWertpapier.oWP.bA3
                        .bA4 = oWertpapier.oWP.bA4
                        .iA1 = oWertpapier.oWP.iA1
                        .iA2 = oWertpapier.oWP.iA2
                        .iA3 = oWertpapier.oWP.iA3
                        .iA4 = oWertpapier.oWP.iA4
                    End With
                    ' Saves with eAenderArt.Aendern even though the data was loaded with
                    ' Sonstige_Aenderung.
                    oWertpapier.Projektdaten_Speichern(eAenderArt.Aendern)
                    oWertpapier = Nothing
                End If
                ' Second branch: dialog 15 rows with type code prefix "10504" are loaded as
                ' Class_Fondssparen and updated through oEinAus_Ertraege.
                If row.Item("byt_Dialog") = 15 And Strings.Left(row.Item("lon_VArt").ToString, 5) = "10504" Then
                    'thesafonds
                    oF_S = New Class_Fondssparen
                    oF_S.Projektdaten_Laden(eAenderArt.Sonstige_Aenderung, CType(row.Item("ID"), System.Guid), System.Guid.Empty)
                    With oF_S.oEinAus_Ertraege
                        ' Unlike the first branch, a foreign depot here always gets the foreign
                        ' withholding type, regardless of the rate.
                        If oF_S.Auslandsdepot = True Then
                            .Art = EinAusArt.Zinserträge_ausQSt
                        Else
                            If oF_S.oWP.Quellensteuersatz = 0 Or _
                                oF_S.oWP.Quellensteuersatz = Double.MinValue Then
                                .Art = EinAusArt.Zinserträge_ohnQSt
                            Else
                                .Art = EinAusArt.Zinserträge_mitQSt
                            End If
                        End If
                        ' The +20 fund offset is applied unconditionally in this branch.
                        .Art = .Art + 20
                        ' Same amount rules as the first branch: yield × nominal, converted when a
                        ' currency is set, otherwise 0. Double.MinValue marks a missing currency
                        ' amount.
                        If oF_S.oWP.wahrung > 0 Then
                            .waehrung = oF_S.oWP.wahrung
                            If oF_S.oWP.Ertrag > 0 AndAlso _
                                oF_S.oVermVerb.Nominalbetrag > 0 Then
                                .BETRAG_WHRG = oF_S.oWP.Ertrag * oF_S.oVermVerb.Nominalbetrag
                                .Betrag = Class_KfmRechnen.WaehrungToEuro(.BETRAG_WHRG, _
                                        oF_S.oWP.waehrungskurs)
                            Else
                                .BETRAG_WHRG = Double.MinValue
                                .Betrag = 0
                            End If
                        Else
                            If oF_S.oVermVerb.Nominalbetrag > 0 AndAlso _
                                oF_S.oWP.Ertrag > 0 Then
                                .Betrag = oF_S.oWP.Ertrag * oF_S.oVermVerb.Nominalbetrag
                            Else
                                .Betrag = 0
                            End If
                        End If
                        Dim xsteuerbrutto As Double = 0
                        ' The taxable gross follows the same rules as above, but only for
                        ' securities typed as investment funds.
                        If oF_S.oWP.WPArt1 = WP_ART.Investmentfonds Then
                            If oF_S.oWP.wahrung > 0 Then
                                xsteuerbrutto = Class_KfmRechnen.WaehrungToEuro(oF_S.oWP.SteuerpflichtigerAnteil * oF_S.oVermVerb.Nominalbetrag, _
                                oF_S.oWP.waehrungskurs)
                            Else
                                xsteuerbrutto = Class_KfmRechnen.KfmRunden(oF_S.oVermVerb.Nominalbetrag * oF_S.oWP.SteuerpflichtigerAnteil, 2)
                            End If
                            .Steuerbrutto = xsteuerbrutto
                        End If
                        ' No interval is set for this entry, only the start date; it is always
                        ' marked accumulating.
                        .Ab = Today.Date
                        .thesaurierend = True
                        .Quellensteuersatz = oF_S.oWP.Quellensteuersatz
                        .jahrBetrag = .JahrBetrag_setzen
                    End With
                    ' Asset split copied from the security into the fund-savings VermVerb, as in
                    ' the first branch.
                    With oF_S.oVermVerb
                        .bA1 = oF_S.oWP.bA1
                        .bA2 = oF_S.oWP.bA2
                        .bA3 = oF_S.oWP.bA3
                        .bA4 = oF_S.oWP.bA4
                        .iA1 = oF_S.oWP.iA1
                        .iA2 = oF_S.oWP.iA2
                        .iA3 = oF_S.oWP.iA3
                        .iA4 = oF_S.oWP.iA4
                    End With
                    oF_S.Projektdaten_Speichern(eAenderArt.Aendern)
                    oF_S = Nothing
                End If
            Next
            ofrm.Ende()
        Catch ex As System.Exception
            ' Same cleanup as in AnleiheZins_geaendert: report, close the wait form and the
            ' connection, then skip the success log.
            Class_Fehler.Fehler(ex, "Form Wertpapierdaten > DividendeFondsertrag_geaendert: " & oWP.ID.ToString)
            If ofrm IsNot Nothing Then ofrm.Ende()
            If Not oDB.Conn.State = ConnectionState.Closed Then oDB.Conn.Close()
            Exit Sub
        End Try
        Class_Fehler.SchreibeInFehlerdatei("Form Wertpapierdaten > DividendeFondsertrag_geaendert: IDWP:" & oWP.ID.ToString)
    End Sub

    Private Sub but_Risiko_aendern_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles but_Risiko_aendern.Click
        MessageBox.Show("wird noch realisiert")
    End Sub

    ''' <summary>
    ''' Shows the two code columns of the selected exchange row. Any exception, for example when
    ''' SelectedItem is not a DataRowView, is swallowed and the labels keep their previous text.
    ''' </summary>
    Private Sub comzBoerse_SelectedValueChanged( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) _
                    Handles comzBoerse.SelectedValueChanged
        Try
            lbl_BoersenKZ1.Text = CType(comzBoerse.SelectedItem, DataRowView).Item("txt_K1").ToString
            lbl_BoersenKZ2.Text = CType(comzBoerse.SelectedItem, DataRowView).Item("txt_K2").ToString
        Catch ex As System.Exception
        End Try
    End Sub
    Private Sub but_BoerseEinstellungen_Click( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) _
                    Handles but_BoerseEinstellungen.Click
        ' The current selection is kept so it can be restored after DTListe is reloaded from the
        ' database.
        Dim saved As Object = comzBoerse.SelectedValue
        Dim fLst As New Form_Listen
        fLst.Aufruf_mitKuerzel("Liste", _
        "Boerse", "Börsenplatze")
        ' Any result other than "c" triggers the reload. Restoring the selection is wrapped in Try
        ' because the saved value may no longer exist in the list.
        If fLst.Get_Result <> ("c") Then
            DTListe.DT_aus_DB_Aktualisieren()
            Try
                comzBoerse.SelectedValue = saved
            Catch ex As System.Exception
            End Try
        End If
        fLst.Dispose()
    End Sub
    Private Sub but_BrancheEinstellungen_Click( _
                ByVal sender As Object, _
                ByVal e As System.EventArgs) _
                Handles but_BrancheEinstellungen.Click
        Dim saved As Object = ComzBranche.SelectedValue
        Dim fLst As New Form_Listen
        ' The sector list is opened in text-only mode, while the exchange list above is opened
        ' with codes.
        fLst.Aufruf_nurText("Liste", _
            "Branche", " Branche")
        If fLst.Get_Result <> ("c") Then
            DTListe.DT_aus_DB_Aktualisieren()
            Try
                ComzBranche.SelectedValue = saved
            Catch ex As System.Exception
            End Try
        End If
        fLst.Dispose()
    End Sub
    ''' <summary>
    ''' The asset button icon shows whether the four shares add up to exactly 100. For example
    ''' 60+30+10+0 gives a tick, and 60+30+0+0 = 90 gives DeleteHS. The icon is only set when asset
    ''' entry is required.
    ''' </summary>
    Private Sub AssetButtonBeschriftung()
        If AssetErfassungErforderlich = False Then Exit Sub
        Try
            If oWP.bA1 + oWP.bA2 + oWP.bA3 + oWP.bA4 <> 100 Then
                but_Assets.Image = My.Resources.DeleteHS
            Else
                but_Assets.Image = My.Resources.tick
            End If
        Catch ex As System.Exception
            ' If the sum cannot be computed, the button shows no image.
            but_Assets.Image = Nothing
        End Try
    End Sub
    Private Sub but_Assets_Click( _
            ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles but_Assets.Click
        ' The asset dialog is placed manually, 40 pixels left of the button's position as reported
        ' by oForm.Position.
        Dim ofrm As New Form_AssetBestimmen
        Dim X As Integer
        Dim y As Integer
        oForm.Position(but_Assets, X, y)
        ofrm.StartPosition = FormStartPosition.Manual
        ofrm.SetDesktopLocation(X - 40, y)
        With ofrm
            ' Values travel into and out of the dialog through control Tags; each numeric control
            ' carries a share and each combo carries its category index.
            .Numi1.Tag = oWP.bA1
            .Comi1.Tag = oWP.iA1
            .Numi2.Tag = oWP.bA2
            .Comi2.Tag = oWP.iA2
            .Numi3.Tag = oWP.bA3
            .Comi3.Tag = oWP.iA3
            .Numi4.Tag = oWP.bA4
            .Comi4.Tag = oWP.iA4
            .Aufruf()
            ' oWP is only changed when the dialog returns OK. The change is not saved here;
            ' DividendeFondsertrag_geaendert detects it by comparing against oWP.
            If .Result = eAenderArt.OK Then
                oWP.bA1 = .Numi1.Tag
                oWP.iA1 = .Comi1.Tag
                oWP.bA2 = .Numi2.Tag
                oWP.iA2 = .Comi2.Tag
                oWP.bA3 = .Numi3.Tag
                oWP.iA3 = .Comi3.Tag
                oWP.bA4 = .Numi4.Tag
                oWP.iA4 = .Comi4.Tag
            End If
        End With
        ofrm.Dispose()
        ' Refreshes the icon after the dialog so it reflects any new split.
        AssetButtonBeschriftung()
    End Sub

    Private Sub txtwDividende_Validated( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) _
                    Handles txtwDividende.Validated
        ' An empty or "0" taxable-share box is prefilled with the dividend text before
        ' recalculating.
        If txtwSteuerpflAnteil.Text = ("") Or txtwSteuerpflAnteil.Text = ("0") Then
            txtwSteuerpflAnteil.Text = txtwDividende.Text
        End If
        DividendeRechnen()
    End Sub

    Private Sub txtwSteuerpflAnteil_Validated( _
                ByVal sender As Object, _
                ByVal e As System.EventArgs) _
                Handles txtwSteuerpflAnteil.Validated
        DividendeRechnen()
    End Sub
    ''' <summary>
    ''' Parses the dividend and taxable share into their Tags, which DividendeFondsertrag_geaendert
    ''' later compares. It then fills the euro labels, converting with oWP.waehrungskurs when a
    ''' currency is set. FormatNumber with -1 uses the regional default for decimal places.
    ''' </summary>
    Public Sub DividendeRechnen()
        If IsNumeric(txtwDividende.Text) AndAlso CDbl(txtwDividende.Text) > 0 Then
            txtwDividende.Tag = CDbl(txtwDividende.Text)
            ' The total euro label is cleared on each valid dividend entry.
            lblwErtragEuroGesamt.Text = ""
            lblwErtragEuroGesamt.Tag = 0
            If oWP.wahrung = 0 Then
                lblwErtragEuro.Tag = txtwDividende.Tag
                lblwErtragEuro.Text = FormatNumber(lblwErtragEuro.Tag, -1)
            Else
                lblwErtragEuro.Tag = Class_KfmRechnen.WaehrungToEuro(CDbl(txtwDividende.Tag), oWP.waehrungskurs)
                lblwErtragEuro.Text = FormatNumber(lblwErtragEuro.Tag, -1)
            End If
        Else
            ' A non-numeric, zero or negative dividend clears both euro labels, including the
            ' taxable-share label.
            lblwErtragEuro.Text = ""
            lblwErtragEuro.Tag = 0
            LblwSteuerpflAnteilEUR.Text = ""
            LblwSteuerpflAnteilEUR.Tag = 0
        End If
        ' The taxable share is only evaluated for investment funds; for other types its label
        ' keeps its current state.
        If oWP.WPArt1 = WP_ART.Investmentfonds Then 'fondssparen
            If IsNumeric(txtwSteuerpflAnteil.Text) AndAlso CDbl(txtwSteuerpflAnteil.Text) > 0 Then
                txtwSteuerpflAnteil.Tag = CDbl(txtwSteuerpflAnteil.Text)
                If oWP.wahrung = 0 Then
                    LblwSteuerpflAnteilEUR.Tag = txtwSteuerpflAnteil.Tag
                    LblwSteuerpflAnteilEUR.Text = FormatNumber(LblwSteuerpflAnteilEUR.Tag, -1)
                Else
                    LblwSteuerpflAnteilEUR.Tag = Class_KfmRechnen.WaehrungToEuro(CDbl(txtwSteuerpflAnteil.Tag), oWP.waehrungskurs)
                    LblwSteuerpflAnteilEUR.Text = FormatNumber(LblwSteuerpflAnteilEUR.Tag, -1)
                End If
            Else
                LblwSteuerpflAnteilEUR.Text = ""
                LblwSteuerpflAnteilEUR.Tag = 0
            End If
        End If
    End Sub

    Private Sub chk_verlZiSchein_CheckedChanged( _
                    ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) _
                    Handles chk_verlZiSchein.CheckedChanged
        ' The start-of-interest and first coupon date fields are visible only while the
        ' extended-coupon box is checked.
        txtdZinslaufAb.Visible = chk_verlZiSchein.Checked
        lbl_ZinslaufAb.Visible = chk_verlZiSchein.Checked
        txtdErsterZinstermin.Visible = chk_verlZiSchein.Checked
        Label1Zinstermin.Visible = chk_verlZiSchein.Checked
    End Sub
    Private Sub But_InfoVerlZinskupon_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles But_InfoVerlZinskupon.Click
        ' Shows a help text anchored to the extended-coupon checkbox.
        oForm.FeldInfo("Info verlängerter Zinskupon", _
        "Wenn zwischen Emmissionstermin des Wertpapiers (Zinslauf ab) und" & _
        " dem ersten Zinstermin mehr als ein normaler Kuponzeitraum (i.d.R. 1 Jahr) liegt." & _
        Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
        " Beispiel für Papier mit erstem verlängerten Zinsschein: Bundesobligation", chk_verlZiSchein)
    End Sub

    Private Sub Txt_UrlKursAkt_Validated( _
                    ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) _
                    Handles Txt_UrlKursAkt.Validated
        ' For any currency code other than EUR or an empty code, a hint says the price query must
        ' return prices in that currency.
        If Not oWP.waehrungskuerzel = ("EUR") And Not oWP.waehrungskuerzel = ("") Then
            LabelKursAktWHinweis.Text = "Abfrage muss Kurs in " & oWP.waehrungskuerzel & " zurückgeben!"
            LabelKursAktWHinweis.Visible = True
        Else
            LabelKursAktWHinweis.Text = ""
            LabelKursAktWHinweis.Visible = False
        End If
    End Sub

    Private Sub LabelKursAkt_Click( _
                    ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) _
                    Handles LabelKursAkt.Click
        ' Clicking the label toggles the checkbox and so fires its CheckedChanged handler.
        chk_KursAktualisierung.Checked = Not chk_KursAktualisierung.Checked
    End Sub

    Private Sub chk_KursAktualisierung_CheckedChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles chk_KursAktualisierung.CheckedChanged
        ' The group of text-before-price settings is enabled only while automatic price updating
        ' is checked.
        GroupControlTextVorKurs.Enabled = CType(sender, System.Windows.Forms.CheckBox).Checked
    End Sub

    Private Sub but_ZwiAbl_textvorkurs_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles but_ZwiAbl_textvorkurs.Click
        ' Pastes clipboard text into the price-query URL box. With autoConvert set to True, data
        ' convertible to text is also accepted, and nothing happens when the clipboard holds no
        ' text.
        Dim iData As IDataObject = Clipboard.GetDataObject()
        If Not IsNothing(iData) Then
            If iData.GetDataPresent(DataFormats.Text, True) Then
                Txt_UrlKursAkt.Text = iData.GetData(DataFormats.Text)
            End If
        End If
    End Sub

    Private Sub but_ZwiAbl_WPInfo_Click( _
                    ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) _
                    Handles but_ZwiAbl_WPInfo.Click
        ' Same clipboard paste as above, targeting the security info URL box.
        Dim iData As IDataObject = Clipboard.GetDataObject()
        If Not IsNothing(iData) Then
            If iData.GetDataPresent(DataFormats.Text, True) Then
                Txt_UrlWPInfo.Text = iData.GetData(DataFormats.Text)
            End If
        End If
    End Sub

End Class
