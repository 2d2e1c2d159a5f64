' Validates the securities data form before it is saved, and copies the ISIN to the clipboard when
' its label is clicked. Validierung runs a fixed sequence of checks through a Validierung1 helper
' and Class_Fehler, and it returns False at the first check that fails. Which checks run depends
' on oWP.WPArt1, the asset flags and several checkboxes. Later steps read values from the Tag
' property of controls that were checked earlier, so the order of the checks matters.
' KursAktuUrl_Pruefen is called near the end to test that the price-update settings fit into one
' pipe-separated string.
Partial Public Class Form_Wertpapierdaten
    Inherits System.Windows.Forms.Form

    '================== Deklaration Optionen

    Public Delegate Sub Waehrung_ChangedEventHandler(ByVal data As String)

    ''' <summary>
    ''' Created lazily on the first ISIN click and then reused for every later click.
    ''' </summary>
    Private tltpISIN As System.Windows.Forms.ToolTip

    '----------------------------------------------------------------
    Public Function Validierung(ByVal TabControl1 As TabControl, ByVal TabSeite As Byte) As Boolean
        ' Setting the result to False first means every Exit Function below returns False, and
        ' only the last line can return True.
        Validierung = False
        Dim Val As New Validierung1
        ' The helper is told about the tab page only when a tab control exists, which matches the
        ' Nothing guards before each manual error below.
        If Not TabControl1 Is Nothing Then
            Val.TabCon = TabControl1
            Val.TabPageNr = TabSeite
        End If
        ' The label text is trimmed in place before the length check, so spaces around the ISIN
        ' are neither counted nor saved.
        lbl_ISIN.Text = Trim(lbl_ISIN.Text)
        ' A non-empty string returned by any Pruefe_ call means that check failed, and validation
        ' ends with False.
        If Val.Pruefe_Text(lbl_ISIN, True, 12, 12) <> "" Then
            Exit Function
        End If
        If Val.Pruefe_Text(txt_KennNr, False, 0, 6) <> "" Then
            Exit Function
        End If
        If Val.Pruefe_Text(txt_Bezeichnung, True, 1, 50) <> "" Then
            Exit Function
        End If
        If Val.Pruefe_comi(comiWPArt, True) <> "" Then
            Exit Function
        End If
        If Val.Pruefe_Text(txtswpkz1, False, 0, 20) <> "" Then
            Exit Function
        End If
        If Val.Pruefe_Text(txtswpkz2, False, 0, 20) <> "" Then
            Exit Function
        End If
        If Val.Pruefe_Text(txtswpkz3, False, 0, 20) <> "" Then
            Exit Function
        End If
        ' The combo boxes for currency, country and sector are checked by their text directly. On
        ' failure, the tab is switched first and then the error is tied to the control.
        If comzWaehrung.Text = "" Then
            If Not TabControl1 Is Nothing Then TabControl1.SelectedIndex = Val.TabPageNr
            Class_Fehler.Validierungsfehler(comzWaehrung, 1, "Währung", _
                      "Bitte wählen Sie eine Währung in der das Wertpapier notiert.")
            Exit Function
        End If
        ' The check depends on the WP_ART enum order: the end date is only required for types that
        ' rank above Investmentfonds.
        If oWP.WPArt1 > WP_ART.Investmentfonds Then
            If Val.Pruefe_Datum(txtdEnddatum, True, Date.MinValue, Date.MaxValue) <> "" Then
                Exit Function
            End If
        End If
        If Val.Pruefe_comi(comiSicherheit, True) <> "" Then
            Exit Function
        End If
        If comzLand.Text = "" Then
            If Not TabControl1 Is Nothing Then TabControl1.SelectedIndex = Val.TabPageNr
            Class_Fehler.Validierungsfehler(comzLand, 1, "Land", _
                      "Bitte wählen Sie ein Land.")
            Exit Function
        End If
        If ComzBranche.Text = "" Then
            If Not TabControl1 Is Nothing Then TabControl1.SelectedIndex = Val.TabPageNr
            Class_Fehler.Validierungsfehler(ComzBranche, 1, "Branche", _
                      "Bitte wählen Sie eine Branche.")
            Exit Function
        End If

        ' *** ASSETS ***
        If AssetErfassungErforderlich = False Then
            ' When no asset entry is needed, all four shares and their matching i fields are reset
            ' to 0, so no old split stays stored.
            oWP.bA1 = 0
            oWP.iA1 = 0
            oWP.bA2 = 0
            oWP.iA2 = 0
            oWP.bA3 = 0
            oWP.iA3 = 0
            oWP.bA4 = 0
            oWP.iA4 = 0
        Else
            'Hier wird geprüft ob bA1 bis bA4 vorhanden sind 
            If IsNumeric(oWP.bA1) = False OrElse IsNumeric(oWP.bA2) = False OrElse _
                IsNumeric(oWP.bA3) = False OrElse IsNumeric(oWP.bA4) = False Then
                ' **** Fehlermeldung
                If Not TabControl1 Is Nothing Then TabControl1.SelectedIndex = Val.TabPageNr
                ' VB gives Not higher precedence than And, so this reads as "not called from
                ' settings, and editing". In that case the user is sent to the settings page by a
                ' message box. Otherwise the error is tied to the asset button.
                If Not AufrufAusEinstellungen And Aenderart = M_Prog.eAenderArt.Aendern Then
                    MessageBox.Show("Bitte stellen Sie für dieses Wertpapier die Assetzuordnung " & _
                                    "im Bereich 'Einstellungen > Wertpapiere > (Wertpapierdetails)' ein.", _
                                    "Assetzuordnung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    Class_Fehler.Validierungsfehler(but_Assets, 1, "Assetzuordnung", _
                        "Bitte stellen Sie die Assetzuordnung ein.")
                    Exit Function
                End If
            End If

            ' The sum is computed inside Try so that an exception while adding the four shares is
            ' reported as the same asset error.
            Try
                ' The shares must add up to exactly 100. For example, 60+30+10+0 passes, and
                ' 60+30+10+5 = 105 fails.
                If oWP.bA1 + oWP.bA2 + oWP.bA3 + oWP.bA4 <> 100 Then
                    ' **** Fehlermeldung
                    If Not TabControl1 Is Nothing Then TabControl1.SelectedIndex = Val.TabPageNr
                    If Not AufrufAusEinstellungen And Aenderart = M_Prog.eAenderArt.Aendern Then
                        MessageBox.Show("Bitte stellen Sie für dieses Wertpapier die Assetzuordnung " & _
                                        "im Bereich 'Einstellungen > Wertpapiere > (Wertpapierdetails)' ein.", _
                                        "Assetzuordnung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        Class_Fehler.Validierungsfehler(but_Assets, 1, "Assetzuordnung", _
                            "Bitte stellen Sie die Assetzuordnung ein.")
                        Exit Function
                    End If
                End If

            Catch ex As Exception
                If Not TabControl1 Is Nothing Then TabControl1.SelectedIndex = Val.TabPageNr
                If Not AufrufAusEinstellungen And Aenderart = M_Prog.eAenderArt.Aendern Then
                    MessageBox.Show("Bitte stellen Sie für dieses Wertpapier die Assetzuordnung " & _
                                    "im Bereich 'Einstellungen > Wertpapiere > (Wertpapierdetails)' ein.", _
                                    "Assetzuordnung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    Class_Fehler.Validierungsfehler(but_Assets, 1, "Assetzuordnung", _
                        "Bitte stellen Sie die Assetzuordnung ein.")
                    Exit Function
                End If
            End Try

        End If
        ' **** ASSETS Ende ****

        If oWP.WPArt1 > WP_ART.Investmentfonds Then
            ' Interest rate, withholding tax rate and interval are required only for the types
            ' ranked above Investmentfonds.
            If Val.Pruefe_DoubleZahl(txtpZinssatz1, True, 1, 0, 0) <> "" Then
                Exit Function
            End If
            If Val.Pruefe_DoubleZahl(TxtpQSteuerPZINS, True, 1, 0, 0) <> "" Then
                Exit Function
            End If
            If Val.Pruefe_comi(comiIntervallAllMon, True) <> "" Then
                Exit Function
            End If
            ' Both coupon dates are required only while chk_verlZiSchein is checked.
            If Val.Pruefe_Datum(txtdZinslaufAb, chk_verlZiSchein.Checked, Date.MinValue, Date.MaxValue) <> "" Then
                Exit Function
            End If
            If Val.Pruefe_Datum(txtdErsterZinstermin, chk_verlZiSchein.Checked, Date.MinValue, Date.MaxValue) <> "" Then
                Exit Function
            End If
            ' AndAlso makes sure the Tags are converted to dates only when the checkbox is
            ' checked, which is when both dates were required above. Equal dates are rejected
            ' because the first coupon date must be strictly later.
            If (chk_verlZiSchein.Checked AndAlso CDate(txtdZinslaufAb.Tag) >= CDate(txtdErsterZinstermin.Tag)) Then
                If Not TabControl1 Is Nothing Then TabControl1.SelectedIndex = Val.TabPageNr
                Class_Fehler.Validierungsfehler(txtdErsterZinstermin, 1, "Erster Zinstermin", _
                                                "Erster Zinstermin muss nach dem ""Zinslauf ab"" liegen.")
                Exit Function
            End If
        End If
        If Val.Pruefe_Betrag(txtwDividende, False, 1, 0, 0) <> "" Then
            Exit Function
        End If
        ' The income date becomes required only when the dividend Tag is numeric and greater than
        ' 0. AndAlso skips the comparison when the Tag is not numeric.
        If Val.Pruefe_TTMMJJJJ(txttErtragsdatum, (IsNumeric(txtwDividende.Tag) AndAlso txtwDividende.Tag > 0)) <> "" Then
            Exit Function
        End If

        If Val.Pruefe_Betrag(lblwErtragEuro, False, 1, 0, 0) <> "" Then
            Exit Function
        End If
        If oWP.WPArt1 = WP_ART.Investmentfonds Then
            ' For investment funds, the dividend Tag is passed as the last argument of the
            ' taxable-share check.
            If Val.Pruefe_Betrag(txtwSteuerpflAnteil, False, 1, 0, txtwDividende.Tag) <> "" Then
                Exit Function
            End If
        End If
        If Val.Pruefe_DoubleZahl(TxtpQSteuerP, False, 1, 0, 0) <> "" Then
            Exit Function
        End If
        ' After their checks, a Tag that holds Double.MinValue is stored as 0 for these two
        ' fields.
        If TxtpQSteuerP.Tag = Double.MinValue Then
            TxtpQSteuerP.Tag = 0
        End If
        If txtwDividende.Tag = Double.MinValue Then
            txtwDividende.Tag = 0
        End If
        If Val.Pruefe_Text(txt_Memo, False, 0, 0) <> "" Then
            Exit Function
        End If

        If oWP.WPArt1 <> 4 Then     'kein Zertifikat
            ' The URL, the text before the price and the decimal separator are needed only when
            ' automatic price updates are switched on.
            If chk_KursAktualisierung.Checked Then
                If Val.Pruefe_Text(Txt_UrlKursAkt, True, 0, 510) <> "" Then
                    Exit Function
                End If
                If Val.Pruefe_Text(txt_TextVorKurs, True, 0, 50) <> "" Then
                    Exit Function
                End If
                If rad_DezKomma.Checked = False And rad_DezPunkt.Checked = False Then
                    If Not TabControl1 Is Nothing Then TabControl1.SelectedIndex = Val.TabPageNr
                    Class_Fehler.Validierungsfehler(rad_DezKomma, 1, "Dezimaltrennzeichen", _
                            "Bitte wählen Sie das Dezimaltrennzeichen im Kurs der Internetseite")
                    Exit Function
                End If

                ' The Tag of the URL box is passed here, not its Text.
                If KursAktuUrl_Pruefen(Txt_UrlKursAkt.Tag) = False Then
                    If Not TabControl1 Is Nothing Then TabControl1.SelectedIndex = Val.TabPageNr
                    Class_Fehler.Validierungsfehler(Txt_UrlKursAkt, 1, "URL", _
                            "URL entspricht nicht den Anforderungen (zu lang oder ungültige Zeichen |)")
                    Exit Function
                End If

            End If
            If Val.Pruefe_Text(Txt_UrlWPInfo, False, 0, 255) <> "" Then
                Exit Function
            End If
        End If

        ' Reaching this point means every check that applied has passed.
        Val = Nothing
        Validierung = True
    End Function

    ''' <summary>
    ''' Returns False when the URL, the text before the price and the decimal flag cannot be stored
    ''' as exactly three pipe-separated parts within 510 characters.
    ''' </summary>
    Private Function KursAktuUrl_Pruefen(ByVal URL As String) As Boolean
        Dim StrV1 As String
        Dim StrV2 As String
        Dim ECode() As String
        Dim Code As String
        Dim CodeErg As String

        KursAktuUrl_Pruefen = True
        URL = Trim(URL)

        ' Known identifiers are turned into placeholders before the length is measured. The ISIN
        ' is replaced first, so a symbol that is part of the ISIN does not split it.
        If Trim(lbl_ISIN.Text) <> "" Then URL = URL.Replace(Trim(lbl_ISIN.Text), "#isin#")
        If Trim(txt_KennNr.Text) <> "" Then URL = URL.Replace(Trim(txt_KennNr.Text), "#kennnr#")
        If Trim(txtswpkz3.Text) <> "" Then URL = URL.Replace(Trim(txtswpkz3.Text), "#symbol3#")
        If Trim(txtswpkz1.Text) <> "" Then URL = URL.Replace(Trim(txtswpkz1.Text), "#symbol1#")
        If Trim(txtswpkz2.Text) <> "" Then URL = URL.Replace(Trim(txtswpkz2.Text), "#symbol2#")

        ' For example, the URL "q?id=#isin#", the text "Kurs" and a checked comma button give
        ' "q?id=#isin#|Kurs|1". A period gives "0" instead.
        CodeErg = Trim(URL) & "|" & Trim(txt_TextVorKurs.Text) & "|" & IIf(rad_DezKomma.Checked, "1", "0")
        ' Any combined string longer than 510 characters fails before the split.
        If CodeErg.Length > 510 Then
            KursAktuUrl_Pruefen = False
        Else
            ' The string is cut into two parts of up to 255 characters each. A 300-character
            ' string gives 255 + 45, and joining the parts again rebuilds the original string.
            StrV1 = Strings.Left(CodeErg, 255)
            If CodeErg.Length > 255 Then
                StrV2 = Mid(CodeErg, 256, 255)
            Else
                StrV2 = ""
            End If
            Code = StrV1 & StrV2
            ' A "|" inside the URL or the text before the price adds extra parts. For example, the
            ' URL "a|b" yields four parts, so the check fails.
            ECode = Split(Code, "|")
            If ECode.Length <> 3 Then
                KursAktuUrl_Pruefen = False
            Else
                KursAktuUrl_Pruefen = True
            End If
        End If

    End Function

    '-------------------------------------------------------------------------
    ' S E T T E R / G E T T E R
    '-------------------------------------------------------------------------
    '--------------- Kopiert ISIN in Zwischenablage
    Private Sub lbl_ISIN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_ISIN.Click
        ' Any exception from the clipboard or the tooltip is ignored, so a click on the label
        ' never raises an error.
        Try
            Clipboard.SetDataObject(Trim(lbl_ISIN.Text))
            ' Adding the tooltip to the components container ties its disposal to the form.
            If tltpISIN Is Nothing Then tltpISIN = New System.Windows.Forms.ToolTip(Me.components)
            tltpISIN.ToolTipTitle = "ISIN wurde in die Zwischenablage kopiert"
            tltpISIN.ToolTipIcon = ToolTipIcon.Info
            ' The title carries the message, so the body is a single space. The tooltip appears at
            ' the label's top-left corner for 1500 ms.
            tltpISIN.Show(" ", Me.lbl_ISIN, 0, 0, 1500)
        Catch ex As Exception

        End Try
    End Sub
End Class
