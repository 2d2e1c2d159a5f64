' Calculates the fee, debit-interest and credit-interest figures on the current-account form, and
' handles its currency, close-account and OK buttons. Each calculation reads an amount and an
' interval number from M_EinAus.GetIntervallNr, where 13 means a week and 0 a one-time payment. It
' converts the amount to that interval and then to a monthly figure. Debit and credit interest
' also build a one-year payment schedule in Class_EffZiPAngV2000 to get an effective rate. Ende
' recalculates everything, validates, saves through oGK and then clears oGK and its sub-objects,
' so no code may use oGK after it runs.
Imports Vermoegensbilanz.M_One_2Bytes
Imports System.ComponentModel
Imports BenutzerdefElemente.TranspRichTextBox
Imports vb = Microsoft.VisualBasic

Partial Public Class Form_Girokonto
    Inherits System.Windows.Forms.Form

#Region "Eigene Variablen"

#End Region 'Eigene Variablen

#Region "Geldbetrag monatlich berechnen"

    ''' <summary>
    ''' Converts the fee amount into a monthly figure. Intervals other than 13 and 0 are divided as
    ''' a number of months: for example, 300 per quarter (3) gives 100.00. A non-numeric amount or
    ''' any exception shows 0.
    ''' </summary>
    Private Sub BetragMonatlichRechnenGeb()
        Dim decBetrag As Decimal
        Dim bytIntervallNr As Byte
        Try
            If IsNumeric(txtwBetragGeb.Text) Then
                decBetrag = txtwBetragGeb.Text
                bytIntervallNr = M_EinAus.GetIntervallNr(comiIntervallAllMonGeb.Text)
                Select Case bytIntervallNr
                    Case 13       'Woche
                        ' A week is scaled by 30/7, so 70 per week gives 300.00 per month.
                        LblwMonBetragGeb.Text = Format(Math.Round(decBetrag / 7 * 30, 2), "fixed")
                    Case 0
                        LblwMonBetragGeb.Text = 0                           'Einmalzahlung
                    Case Else
                        LblwMonBetragGeb.Text = Format(Math.Round(decBetrag / bytIntervallNr, 2), "fixed")
                End Select
            Else
                LblwMonBetragGeb.Text = 0
            End If
        Catch ex As Exception
            LblwMonBetragGeb.Text = 0
        End Try
    End Sub

    Private Sub txt_BetragGeb_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtwBetragGeb.Validating
        ' Runs on Validating, so the monthly label updates whenever focus leaves the amount field.
        BetragMonatlichRechnenGeb()
    End Sub

#End Region 'Geldbetrag monatlich berechnen

#Region "Zins Berechnen"

    ''' <summary>
    ''' All three calculate buttons do the same work: debit interest first, then credit interest.
    ''' </summary>
    Private Sub but_ZinsBerechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ZinsBerechnen.Click
        SollZinsRechnen()
        HabenZinsRechnen()
    End Sub
    Private Sub but_ZinsrechnenH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ZinsrechnenH.Click
        SollZinsRechnen()
        HabenZinsRechnen()
    End Sub
    Private Sub but_ZinsrechnenS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ZinsrechnenS.Click
        SollZinsRechnen()
        HabenZinsRechnen()
    End Sub

#Region "Sollzins berechnen"
    ''' <summary>
    ''' Sets the debit interest for the chosen mode (none, flat amount or calculated) and then
    ''' derives the monthly figure from it.
    ''' </summary>
    Private Sub SollZinsRechnen()
        Dim hilfSZi As Decimal
        Try
            If rad_SollZinsKein.Checked Then
                hilfSZi = 0
                lblwMonBetragSZ.Text = "0,00"
                lblwSollzinsImIntervall.Text = "0,00"
                lblpRenditeSoll.Text = ""

            ElseIf rad_SollZinsPauschal.Checked Then
                ' Implicit conversion from text: if the text is non-numeric it throws, and the
                ' Catch block sets the monthly label to 0.
                hilfSZi = txtwSollzinsPausch.Text
                lblwSollzinsImIntervall.Text = FormatNumber(hilfSZi, , , , )
                lblpRenditeSoll.Text = ""
            End If
            If rad_SollzinsBerechnen.Checked Then
                ' In calculated mode, the function itself fills the interval and effective-rate
                ' labels; this method only adds the monthly figure.
                hilfSZi = SollZinsRechnen_Berechnen()
            End If
            Select Case M_EinAus.GetIntervallNr(comiIntervallAllMonSZ.Text)
                Case 13                                             'Woche
                    lblwMonBetragSZ.Text = FormatNumber(Math.Round(hilfSZi / 7 * 30, 2), , , , )

                Case 0
                    lblwMonBetragSZ.Text = "0,00"  'Einmalzahlung
                Case Else
                    ' The interval number is looked up a second time here instead of being reused
                    ' from the Select expression.
                    lblwMonBetragSZ.Text = FormatNumber(Math.Round(hilfSZi / M_EinAus.GetIntervallNr(comiIntervallAllMonSZ.Text), 2), , , , )
            End Select


        Catch ex As Exception
            lblwMonBetragSZ.Text = "0,00"
        End Try
    End Sub
    ''' <summary>
    ''' Computes the debit interest for one interval. The part of the overdraft inside the overdraft
    ''' limit is charged the limit rate, and any part beyond the limit is charged the overdraft
    ''' rate. For example, with a balance of -1500, a limit of 1000, rates of 12 and 18, and a
    ''' monthly interval: 1000*12/1200 = 10.00 and 500*18/1200 = 7.50, so the result is 17.50. On
    ''' error, Class_Fehler reports it and the function returns 0.
    ''' </summary>
    Private Function SollZinsRechnen_Berechnen() As Double
        Dim decDispo As Decimal
        Dim dblDispozinsen As Double
        Dim decUeberzImDispo As Decimal
        Dim decKtoStand As Decimal = 0
        Dim dblUeberzinsen As Double = 0
        Dim btIntervall As Byte = 0
        Dim decDispoZins As Decimal = 0
        Dim decUeberzZins As Decimal = 0
        Dim decUeberzUeberDispo As Decimal = 0
        Dim decSollZinsGes As Decimal = 0
        Dim EffZiPa As Double
        Try
            ' The balance comes from whichever source option is checked; if that text is
            ' non-numeric, it stays 0, which yields no interest.
            If rad_KtoStandAktSollZins.Checked Then
                If IsNumeric(txtwWertAktuell.Text) Then
                    decKtoStand = txtwWertAktuell.Text
                End If
            End If
            If rad_KtoStandDSSollZins.Checked Then
                If IsNumeric(TxtwDSKtoStandSollzins.Text) Then
                    decKtoStand = TxtwDSKtoStandSollzins.Text
                End If
            End If

            If IsNumeric(txtwDispo.Text) Then decDispo = txtwDispo.Text
            If IsNumeric(txtpDispozinssatz.Text) Then dblDispozinsen = txtpDispozinssatz.Text
            If IsNumeric(txtPUeberziehungszinssatz.Text) Then dblUeberzinsen = txtPUeberziehungszinssatz.Text
            btIntervall = M_EinAus.GetIntervallNr(comiIntervallAllMonSZ.Text)
            ' A one-time interval or a non-negative balance leaves both interest parts at 0.
            If btIntervall = 0 Then 'Einmalzahlung
            ElseIf decKtoStand >= 0 Then
            Else
                If decDispo > 0 Then  'Dispozinsen berechnen
                    If (decKtoStand * -1) > decDispo Then 'Dispo ist ausgeschöpft
                        decUeberzImDispo = decDispo
                    Else                                  'Dispo ist noch nicht ausgeschöpft
                        decUeberzImDispo = decKtoStand * -1
                    End If
                    ' Annual rate divided by 1200 gives the monthly amount. This part is rounded
                    ' commercially before being scaled to the interval.
                    decDispoZins = Class_KfmRechnen.KfmRunden(decUeberzImDispo * dblDispozinsen / 1200, 2)
                    If btIntervall < 13 Then
                        ' Intervals below 13 are counts of months. Values above 13 leave the
                        ' monthly amount unchanged.
                        decDispoZins = decDispoZins * btIntervall
                    ElseIf btIntervall = 13 Then  'Woche
                        ' A week takes 7/30 of the monthly amount.
                        decDispoZins = Class_KfmRechnen.KfmRunden(decDispoZins / 30 * 7, 2)
                    End If
                End If
                If (decKtoStand * -1) > decDispo Then
                    decUeberzUeberDispo = (decKtoStand * -1) - decDispo
                    ' Unlike the limit part, this part is scaled to the interval first and rounded
                    ' afterwards.
                    decUeberzZins = decUeberzUeberDispo * dblUeberzinsen / 1200
                    If btIntervall < 13 Then
                        decUeberzZins = decUeberzZins * btIntervall
                    ElseIf btIntervall = 13 Then  'Woche
                        decUeberzZins = decUeberzZins / 30 * 7
                    End If
                    decUeberzZins = Class_KfmRechnen.KfmRunden(decUeberzZins, 2)
                End If
            End If

            decSollZinsGes = decDispoZins + decUeberzZins
            ' Shows the sum even when it is 0, so the label is reset when the account is not
            ' overdrawn.
            lblwSollzinsImIntervall.Text = FormatNumber(decSollZinsGes, , , , )

            'Effektivzinssatz berechnen
            If decKtoStand <= -10 AndAlso btIntervall > 0 Then
                ' Balances under 10 in absolute value get no effective rate. The schedule starts
                ' at a fixed reference date with the overdraft as the opening amount and adds one
                ' interest charge per due date from Get_Termin. It stops at the first date on or
                ' after one year later, then adds the overdraft again at the one-year mark.
                With New Class_EffZiPAngV2000
                    Dim dates1 As DateTime
                    Dim dates As DateTime
                    Dim Nr As Integer

                    dates1 = #12/30/2000#
                    .Start(dates1, decKtoStand * -1)

                    Nr = 0
                    Do
                        Nr = Nr + 1
                        dates = Get_Termin(dates1, Nr, btIntervall)
                        .Hinzu(dates, decSollZinsGes)
                    Loop Until dates.CompareTo(dates1.AddYears(1)) >= 0
                    .Hinzu(dates1.AddYears(1), decKtoStand * -1)

                    EffZiPa = .GetEffzinssatz
                    ' GetEffzinssatz returns Double.MinValue when no rate could be found, and that
                    ' case clears the label.
                    If EffZiPa <> Double.MinValue Then
                        lblpRenditeSoll.Text = Format(EffZiPa, "#0.000")
                    Else
                        lblpRenditeSoll.Text = ""
                    End If
                End With
            Else
                lblpRenditeSoll.Text = ""
            End If

        Catch ex As Exception
            Call Class_Fehler.Fehler(ex)
            decSollZinsGes = 0
        End Try

        Return decSollZinsGes
    End Function


    Private Sub rad_SollZinsKein_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_SollZinsKein.CheckedChanged
        ' With no debit interest selected, the whole debit-interest detail group is hidden.
        GroupBoxSollZins2.Visible = Not rad_SollZinsKein.Checked
    End Sub

    Private Sub rad_SollZinsPauschal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_SollZinsPauschal.CheckedChanged
        ' A flat amount has no rate behind it, so the effective-rate label and its captions are
        ' hidden while this option is checked.
        PanelPauschbetrag.Visible = rad_SollZinsPauschal.Checked
        lblpRenditeSoll.Visible = Not rad_SollZinsPauschal.Checked
        LabelEffektivzinssatzCa.Visible = Not rad_SollZinsPauschal.Checked
        LabelProzEffziSollzi.Visible = Not rad_SollZinsPauschal.Checked
    End Sub
    Private Sub rad_SollzinsBerechnen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_SollzinsBerechnen.CheckedChanged
        PanelSollzins.Visible = rad_SollzinsBerechnen.Checked
    End Sub

#End Region 'Sollzins berechnen

#Region "Habenzins berechnen"

    Private Sub txt_Habenzinssatz_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtpHabenzinssatz.Validated
        HabenZinsRechnen()
    End Sub

    ''' <summary>
    ''' Fires when this option is checked or unchecked. It recalculates the credit interest and
    ''' enables the manual balance box only while the manual option is checked.
    ''' </summary>
    Private Sub rad_KtoStandAkt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_KtoStandAkt.CheckedChanged
        HabenZinsRechnen()

        If rad_KtoStandDS.Checked Then
            TxtwDSKtoStand.Enabled = True
        Else
            TxtwDSKtoStand.Enabled = False
        End If

    End Sub

    Private Sub TxtwDSKtoStand_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtwDSKtoStand.Validated
    End Sub

    Private Sub TxtwDSKtoStand_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtwDSKtoStand.TextChanged
        ' Recalculates on every keystroke, but only when the manually entered balance is the one
        ' in use.
        If rad_KtoStandDS.Checked Then HabenZinsRechnen()
    End Sub

    Private Sub com_IntervallAllMonHZ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiIntervallAllMonHZ.SelectedIndexChanged
        HabenZinsRechnen()
    End Sub
    ''' <summary>
    ''' Computes the credit interest for one interval, its monthly figure and an effective rate. A
    ''' one-time interval, a balance of 0 or less, or a rate of 0 or less all fall through to the
    ''' lines that show zeros and exit. Only the Else branch jumps past them to Berechnen.
    ''' </summary>
    Private Sub HabenZinsRechnen()
        Dim decHabenZinsIntervall As Decimal
        Dim decKtoStand As Decimal = 0
        Dim dblHabenzins As Double = 0
        Dim btIntervall As Byte = 0
        Dim decHabenZins As Decimal = 0

        Try
            If rad_KtoStandAkt.Checked Then
                If IsNumeric(txtwWertAktuell.Text) Then
                    decKtoStand = txtwWertAktuell.Text
                End If
            End If
            If rad_KtoStandDS.Checked Then
                If IsNumeric(TxtwDSKtoStand.Text) Then
                    decKtoStand = TxtwDSKtoStand.Text
                End If
            End If
            If IsNumeric(txtpHabenzinssatz.Text) Then dblHabenzins = txtpHabenzinssatz.Text
            btIntervall = M_EinAus.GetIntervallNr(comiIntervallAllMonHZ.Text)

            If btIntervall = 0 Then 'Einmalzahlung
            ElseIf decKtoStand <= 0 Then

            ElseIf dblHabenzins <= 0 Then
            Else 'Zinsen berechnen
                GoTo Berechnen
            End If
            lblwMonBetragHZi.Text = "0,00"
            lblwHabenZins.Text = "0,00"
            lblpRenditeHaben.Text = ""
            Exit Sub

Berechnen:  'Habenzinsen berechnen
            Dim dat1 As Date = System.DateTime.MinValue
            If IsDate(TxtdAb.Text) Then dat1 = CDate(TxtdAb.Text)
            Dim dat2 As Date = System.DateTime.MinValue
            If IsDate(TxtdBis.Text) Then dat2 = CDate(TxtdBis.Text)

            ' Balance times annual rate divided by 1200 gives the monthly interest. For example,
            ' 12000 at 2.5 gives 25, and a quarterly interval (3) makes that 75.00. A week takes
            ' 7/30 of the monthly figure.
            decHabenZinsIntervall = decKtoStand * dblHabenzins / 1200
            If btIntervall = 13 Then  'Woche
                decHabenZinsIntervall = decHabenZinsIntervall / 30 * 7
            Else
                decHabenZinsIntervall = decHabenZinsIntervall * btIntervall
            End If
            lblwHabenZins.Text = FormatNumber(decHabenZinsIntervall, , , , )
            ' Tag holds the unformatted decimal so later code does not have to parse the display
            ' text.
            lblwHabenZins.Tag = decHabenZinsIntervall
            Dim decHabenZinsES As Decimal  'Zins pro Einzelschritt
            decHabenZinsES = decHabenZinsIntervall

            'Betrag pro monatlich berechnen
            Dim _bytIntervallNr As Byte = CByte(comiIntervallAllMonHZ.SelectedValue)
            ' This monthly figure uses the combo's SelectedValue, while the interval figure above
            ' uses the number derived from its text. With the example above, 75.00 / 3 gives
            ' 25.00.
            Select Case _bytIntervallNr
                Case 13       'Woche
                    lblwMonBetragHZi.Text = FormatNumber(Math.Round(decHabenZinsES / 7 * 30, 2), , , , )
                Case 0
                    lblwMonBetragHZi.Text = "0,00"                           'Einmalzahlung
                Case Else
                    lblwMonBetragHZi.Text = FormatNumber(Math.Round(decHabenZinsES / _bytIntervallNr, 2), , , , )
            End Select

            'effektive Rendite berechnen
            If decKtoStand >= 10 Then
                ' Same one-year schedule as for debit interest. The balance is paid in at the
                ' start and returned at the end, and each interval's credit interest is added on
                ' every due date. The interest is read back from the formatted label text.
                With New Class_EffZiPAngV2000
                    Dim dates1 As DateTime
                    Dim dates As DateTime
                    Dim Nr As Integer

                    dates1 = #12/30/2000#
                    .Start(dates1, decKtoStand) 'Start(Datum, Saldo)
                    Nr = 0
                    Do
                        Nr = Nr + 1
                        dates = Get_Termin(dates1, Nr, btIntervall)
                        .Hinzu(dates, CDbl(lblwHabenZins.Text))
                    Loop Until dates.CompareTo(dates1.AddYears(1)) >= 0
                    .Hinzu(dates1.AddYears(1), decKtoStand)
                    Dim dblEr As Double = .GetEffzinssatz
                    If dblEr <> Double.MinValue Then
                        lblpRenditeHaben.Text = Format(dblEr, "#0.000")
                    Else
                        lblpRenditeHaben.Text = ""
                    End If
                End With
            Else
                lblpRenditeHaben.Text = ""
            End If

        Catch ex As Exception
            lblwMonBetragHZi.Text = "0,00"
        End Try
    End Sub


    Private Sub chk_Habenzins_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Habenzins.CheckedChanged
        ' Unchecking clears the rate, so a later HabenZinsRechnen treats it as 0 and shows zeros.
        PanelHabenzins.Visible = DirectCast(sender, CheckBox).Checked
        If DirectCast(sender, CheckBox).Checked = False Then
            txtpHabenzinssatz.Text = ""
        End If
    End Sub

#End Region 'Habenzins berechnen


#End Region

#Region "WKurs nachziehen"
    ''' <summary>
    ''' While the lists are being loaded, bListenLaden suppresses the update so the currency is not
    ''' applied to a half-filled form.
    ''' </summary>
    Private Sub comzWaehrung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comzWaehrung.SelectedIndexChanged
        'WKurs berechnen
        If bListenLaden Then Exit Sub
        Call Waehrung_Setzen()
    End Sub

    ''' <summary>
    ''' Reads the currency code and exchange rate from the selected data row and then updates the
    ''' euro amount. The rate must be stored in lblwWKurs.Tag before
    ''' EURO_Betrag_berechnen_bei_auslWHRG runs, because that method reads it from there.
    ''' </summary>
    Private Sub Waehrung_Setzen()
        UeberschriftSetzen()

        'Fremdwährung auslesen
        Waehrung = DirectCast(comzWaehrung.SelectedItem, DataRowView).Item("whrg").ToString.Trim.ToUpper
        LabelWHRG1.Text = Waehrung


        ' A selected value of 0 hides the euro amount and the rate along with their captions; any
        ' other value shows them.
        lblwBetragEURO.Visible = comzWaehrung.SelectedValue <> 0
        Label42.Visible = comzWaehrung.SelectedValue <> 0
        Label37.Visible = comzWaehrung.SelectedValue <> 0
        lblwWKurs.Visible = comzWaehrung.SelectedValue <> 0

        Waehrung_geaendert_DGV_anpassen()


        Try
            ' If the row has no usable rate, the Catch block leaves the rate text empty.
            lblwWKurs.Tag = DirectCast(comzWaehrung.SelectedItem, DataRowView).Item("KursBrief")
            lblwWKurs.Text = Format(lblwWKurs.Tag, "#0.0000")
        Catch ex As Exception
            lblwWKurs.Text = ""
        End Try

        EURO_Betrag_berechnen_bei_auslWHRG()
    End Sub

    Private Sub txtwWertAktuell_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtwWertAktuell.Validated
        EURO_Betrag_berechnen_bei_auslWHRG()
    End Sub
    ''' <summary>
    ''' Converts the current balance to euros with the rate stored in lblwWKurs.Tag. If no foreign
    ''' currency is selected or the balance is non-numeric, the euro label keeps its previous value.
    ''' </summary>
    Private Sub EURO_Betrag_berechnen_bei_auslWHRG()
        'w - EURO- Berechnung
        If comzWaehrung.SelectedValue <> 0 AndAlso IsNumeric(txtwWertAktuell.Text) Then
            lblwBetragEURO.Tag = Class_KfmRechnen.WaehrungToEuro(txtwWertAktuell.Text, lblwWKurs.Tag)
            lblwBetragEURO.Text = FormatNumber(lblwBetragEURO.Tag, , , , )
        End If
    End Sub

#End Region 'WKurs ausrechnen


#Region " Knöpfe OK Aufloesen "

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Call Ende()
    End Sub

    ''' <summary>
    ''' Closes the account unless it serves as the clearing account for other entries. Otherwise the
    ''' user picks a closing date, which then becomes the end date of the contract, the fee entry
    ''' and the debit-interest entry.
    ''' </summary>
    Private Sub but_KontoAufloesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KontoAufloesen.Click
        Dim AlleKorrespondenzkonten As String = ""
        Dim Meld As String
        Dim dat As Date

        AenderArt = M_Prog.eAenderArt.Aendern  'sicherheitshalber
        ' The string passed in is shown as the list of dependent accounts in the message below.
        If oGK.IstGiroKontoEinKorrespondenzkonto(AlleKorrespondenzkonten) Then
            Meld = "Das Konto dient als Verrechnungskonto für " & vbCrLf & vbCrLf & _
                   AlleKorrespondenzkonten & vbCrLf & _
                   "Es kann daher nicht aufgelöst werden." & vbCrLf & _
                   "Ändern Sie ggf. das Verrechnungskonto bei der Einnahme/Ausgabe bzw. dem Vertrag."
            MessageBox.Show(Meld, "Konto kann nicht aufgelöst werden", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim Aufl As New Form_Vertragsaufloesung(1)
            Aufl.ShowDialog()
            ' The date and the result are read before Dispose, because the dialog's controls
            ' cannot be used afterwards.
            dat = Aufl.dtp_aufloesungsdatum.Value
            Dim bAbgebrochen As Boolean = (Aufl.Result = M_Prog.eAenderArt.Abbruch)
            Aufl.Dispose()
            ' ValiDatum is expected to put the parsed end date into TxtdBis.Tag, which the next
            ' test compares against the closing date.
            oForm.ValiDatum(TxtdBis)

            ' A closing date before a set end date stops the closing, so the user must change the
            ' end date first.
            If Not bAbgebrochen AndAlso TxtdBis.Tag <> Date.MinValue AndAlso dat < TxtdBis.Tag Then
                Call MessageBox.Show("Das Auflösungsdatum liegt vor dem Ende der Geldanlage." & vbCrLf & _
                      "Ändern Sie ggf. das Ablaufdatum der Geldanlage.", _
                      "Kontoauflösung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If bAbgebrochen Then
                Exit Sub
            End If
            chk_KontoAufgeloest.Checked = True
            oGK.oVertrag.Vertragsende = dat
            oGK.oEinAus_Geb.Bis = dat
            oGK.oEinAus_SollZi.Bis = dat
            ' If no end date is set, the closing date is also shown as the end date.
            If TxtdBis.Tag = Date.MinValue Then
                TxtdBis.Text = dat.ToShortDateString
            End If

            Call Ende()
        End If
    End Sub

    ''' <summary>
    ''' Recalculates all three figures first, so the labels are current even if no field was left
    ''' before clicking. Validation runs for every action except deletion. The form is only hidden,
    ''' not closed, so the caller can still read Result. All oGK references are dropped after
    ''' saving.
    ''' </summary>
    Private Sub Ende()
        'berechnen nur bei Beendigung, wenn man direkt beim Beginnen/Ändern/Auflösen auf Ende klickt
        BetragMonatlichRechnenGeb()
        HabenZinsRechnen()
        SollZinsRechnen()

        If AenderArt <> M_Prog.eAenderArt.Loeschen Then
            'mögliche div. Magic-Eingaben vor Validierung in Tag-Strings/Dates übertragen
            oForm.STEtoTag()
            ' When validation fails, nothing is saved and the form stays open.
            If Not Validierung() Then Exit Sub ' wenn Validierung fehlschlägt -> keine Speicherung
        End If
        Call DatenSpeichernInDB()
        Result = AenderArt
        oGK.oVertrag = Nothing
        oGK.oVP = Nothing
        oGK.oDetail = Nothing
        oGK.oEinAus_Geb = Nothing
        oGK.oEinAus_HabenZi = Nothing
        oGK.oEinAus_SollZi = Nothing
        oGK = Nothing
        Call Me.Hide()
    End Sub

    ''' <summary>
    ''' For a deletion, the form values are not copied into the object; the object is passed to
    ''' Projektdaten_Speichern as it is, together with the action.
    ''' </summary>
    Private Sub DatenSpeichernInDB()
        '------ Neue Daten dem Objekt zuweisen
        If AenderArt <> M_Prog.eAenderArt.Loeschen Then
            Call DatenFromFormToObj()
        End If
        Call oGK.Projektdaten_Speichern(AenderArt)
    End Sub

#End Region

End Class
