' Validates and saves one income/expense entry together with its contract, and switches the form
' between viewing, editing and deleting. Choosing an entry type either starts a new contract or
' loads an existing one by its number in VNr. Amount and interval changes keep a monthly amount
' label up to date. OK runs Ende, which calls STEtoTag, then Validierung (whose checks read the
' controls' Tag values), then DatenSpeichernInDB; deleting takes the same path without validation.
' AenderArt is shared by all of these steps and decides both the save mode and the form's Result.
Imports vermoegensbilanz.M_Prog
Imports vermoegensbilanz.M_EinAus

Partial Public Class Form_VEA
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

#End Region

#Region "Bezeichnungen einlesen"

    Private Sub Bezeichnungen_einlesen()

        ' jnBezEinlesen stays True while the combo is refilled, so the SelectedIndexChanged events
        ' raised by the refill do not load a contract.
        jnBezEinlesen = True
        oLiKat.ComboFuellen_Listen(Me.comiEAArt, Me.comiEAKategorie.Text, "byt_Dialog=1 ", False)
        jnBezEinlesen = False

    End Sub

    Private Sub comiBezeichnung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiEAArt.SelectedIndexChanged
        ' Ignore selection changes caused by Bezeichnungen_einlesen or made while Start is set;
        ' only a user's choice reaches EABezeichnung_geaendert.
        If jnBezEinlesen = True Then Return

        If Start = True Then Exit Sub

        EABezeichnung_geaendert()
    End Sub

    ''' <summary>
    ''' Decides from the selected value's last two characters whether a new contract is being
    ''' started, e.g. a value of "1298" ends in "98" and counts as new. Any exception goes to
    ''' Class_Fehler.Fehler instead of reaching the event handler.
    ''' </summary>
    Private Sub EABezeichnung_geaendert()
        Try

            'einzige Möglichkeit herauszufinden neuer Vertrag ist SI.Text2 auslesen
            If Microsoft.VisualBasic.Right(CStr(comiEAArt.SelectedValue), 2) = "98" _
            Or Microsoft.VisualBasic.Right(CStr(comiEAArt.SelectedValue), 2) = "99" Then
                'neuer Vertrag
                txtsEABezeichnung.Text = ""
                ' VNr 0 stands for a contract that does not exist yet;
                ' Vertragsbezeichnung_Lesen(True) is told the same thing.
                VNr = 0
                Me.Vertragsbezeichnung_Lesen(True)
            Else
                ' Left caps the copied description at 50 characters, which is also the maximum
                ' length that Validierung allows for txtsEABezeichnung.
                txtsEABezeichnung.Text = Microsoft.VisualBasic.Left(comiEAArt.Text, 50)

                ' For an existing entry, the contract number comes from the Text2 of the selected
                ' cSSI item and is converted to Long.
                VNr = CType(DirectCast(comiEAArt.SelectedItem, cSSI).Text2, Long)

                Me.Vertragsbezeichnung_Lesen(False)
            End If


        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Unlocks the controls and sets AenderArt to Aendern, so a later OK validates and saves as a
    ''' change.
    ''' </summary>
    Private Sub But_Aenderungsmodus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Aenderungsmodus.Click
        Me.but_loeschen.Visible = True
        Me.but_OK.Visible = True
        Me.but_Aenderungsmodus.Visible = False
        oForm.ControlsSperren(False)
        Me.but_WahlNeu.Enabled = True
        Me.Text = " Ändern"
        AenderArt = M_Prog.eAenderArt.Aendern
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        ' The previous mode is kept so that it can be restored if the user declines the deletion.
        Dim AltArt As M_Prog.eAenderArt = AenderArt
        AenderArt = M_Prog.eAenderArt.Loeschen
        Dim dr As System.Windows.Forms.DialogResult
        ' The default button is No (Button2), so pressing Enter does not delete.
        dr = MessageBox.Show( _
        "Wirklich alle Daten dieses Vertrages mit Einnahme / Ausgabe unwiderrufbar löschen?", _
            "Löschen", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Warning, _
            MessageBoxDefaultButton.Button2 _
        )
        If dr = System.Windows.Forms.DialogResult.Yes Then
            ' With AenderArt set to Loeschen, Ende skips STEtoTag and Validierung and saves in
            ' delete mode.
            Me.but_OK_Click(sender, e)
            Exit Sub
        End If
        AenderArt = AltArt

    End Sub

#Region "Validierungsfehler auflösen"

    Private Sub txt_Betrag_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtwBetrag.Validating
        ' Validierungsfehler auflösen
        BetragMonatlichRechnen()

    End Sub

    Private Sub com_IntervallAllMon_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiIntervallAllMon.SelectedIndexChanged
        '  Validierungsfehler auflösen
        BetragMonatlichRechnen()
    End Sub

    ''' <summary>
    ''' Shows the monthly share of the amount for the interval number returned by GetIntervallNr. 13
    ''' multiplies by 4, e.g. 25 gives 100.00. 0 means a one-time payment and shows nothing. Any
    ''' other number divides, e.g. 120 with 12 gives 10.00 and with 3 gives 40.00. Math.Round on
    ''' Decimal rounds midpoints to even, and "fixed" always prints two decimals.
    ''' </summary>
    Private Sub BetragMonatlichRechnen()
        Try
            Dim _Betrag As Decimal = CDec(txtwBetrag.Text)
            Dim Intv As Byte = GetIntervallNr(comiIntervallAllMon.Text)

            Select Case Intv
                Case 13
                    lblwMonBetrag.Text = _
                        Format(Math.Round(_Betrag * 4, 2), "fixed")
                    lbl_mB.Visible = True
                Case 0 'einmalige Zahlung
                    lblwMonBetrag.Text = ""
                    lbl_mB.Visible = False
                Case Else
                    lblwMonBetrag.Text = Format(Math.Round(_Betrag / Intv, 2), "fixed")
                    lbl_mB.Visible = True
            End Select
        Catch ex As Exception
            ' Text that is not a number only hides lbl_mB; lblwMonBetrag keeps whatever it showed
            ' before.
            lbl_mB.Visible = False
        End Try
    End Sub

#End Region

    Private Sub txtdVertragsende_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdVertragsende.TextChanged
        Dim rot As Integer
        ' Only a valid date earlier than today turns red; today, future dates and text that is not
        ' a date use the normal text colour.
        If IsDate(Me.txtdVertragsende.Text) = True Then
            If CType(Me.txtdVertragsende.Text, Date) >= Today Then
                rot = 0
            Else
                rot = 1
            End If
        Else
            rot = 0
        End If
        Select Case rot
            Case 1
                txtdVertragsende.ForeColor = Color.DarkRed
            Case Else
                txtdVertragsende.ForeColor = SystemColors.WindowText
        End Select
    End Sub

#Region "Zwei Buttons"

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Closes without saving and reports Abbruch as the result.
        Result = M_Prog.eAenderArt.Abbruch
        Me.Close()
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Me.Ende()
    End Sub

    Private Sub Ende()
        With Me


            ' Deletion needs no valid input, so only adds and changes copy values into the Tags
            ' and validate; a failed check leaves the form open.
            If AenderArt <> eAenderArt.Loeschen Then
                oForm.STEtoTag()
                If Not Validierung() Then Exit Sub
            End If

            .Cursor = Cursors.WaitCursor

            DatenSpeichernInDB()

            .Cursor = Cursors.Default
            ' Result reports the mode that was actually saved (add, change or delete) to whoever
            ' opened the form.
            Me.Result = AenderArt
            ' The references are released only after a successful save; after this point, oVEA is
            ' Nothing.
            Me.oVEA.oVertrag = Nothing
            Me.oVEA.oVP = Nothing
            Me.oVEA.oEinAus = Nothing
            Me.oVEA = Nothing

            .Close()
        End With
    End Sub

#End Region

    Private Sub DatenSpeichernInDB()
        If AenderArt <> eAenderArt.Loeschen Then
            ' For a delete, the form data is not copied, and the object keeps what it already
            ' holds.
            Me.DatenFromFormToObj()
        End If

        Me.oVEA.Projektdaten_Speichern(AenderArt)
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. ok starts as False, so each Exit Function returns
    ''' False. A Pruefe_* call that returns a non-empty string marks a failed check. Checks run in
    ''' tab order (page 0, then page 1), then cross-field warnings, and stop at the first problem.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim ok As Boolean = False
        With Me
            Dim V As New Validierung1
            V.TabCon = TabControl1

            ' Seite 0
            V.TabPageNr = 0

            If V.Pruefe_comi(comiEAKategorie, True) <> "" Then Exit Function
            If V.Pruefe_comi(comiEAArt, True) <> "" Then Exit Function
            If V.Pruefe_Text(txtsEABezeichnung, txtsEABezeichnung.Visible, 2, 50) <> "" Then Exit Function
            If V.Pruefe_Betrag(txtwBetrag, True, 1, 0, 0) <> "" Then Exit Function
            ' A zero amount is allowed but gets a warning: Yes returns to the amount field, No
            ' goes on with validation.
            If Me.txtwBetrag.Tag = 0 Then
                TabControl1.SelectedIndex = 0
                Dim drBetrag As DialogResult = MessageBox.Show( _
                    "Wenn Sie keinen Betrag erfassen, erscheint diese Ausgabe/Einnahme nicht mehr unter 'Einnahmen/Ausgaben'." & vbCrLf _
                        & "Sie können den Vertrag nur noch über die Auswahl 'Verträge' aufrufen." & vbCrLf _
                        & vbCrLf & "Möchten Sie den Betrag jetzt abändern?" _
                    , "Hinweis", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1 _
                )
                If drBetrag = Windows.Forms.DialogResult.Yes Then
                    Me.txtwBetrag.Focus()
                    Exit Function
                End If
            End If

            If V.Pruefe_comi(comiIntervallAllMon, True) <> "" Then Exit Function
            If V.Pruefe_Betrag(lblwMonBetrag, True, 1, 0, 0) <> "" Then Exit Function

            If V.Pruefe_Datum(txtdAb, False, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
            If V.Pruefe_Datum(txtdBis, False, Date.MinValue, Date.MaxValue) <> "" Then Exit Function

            ' A date Tag equal to Date.MinValue counts as empty, so the order check runs only when
            ' both dates are filled in.
            If txtdAb.Tag > Date.MinValue _
            And txtdBis.Tag > Date.MinValue Then
                If CDate(txtdBis.Tag) < CDate(txtdAb.Tag) Then
                    Me.TabControl1.SelectedIndex = 0
                    Class_Fehler.Validierungsfehler(Me.txtdBis, 1, "bis", "Datum liegt vor dem AB-Datum")
                    Exit Function
                End If
            End If
            If V.Pruefe_comi(Me.comiZahlungsart, False) <> "" Then Exit Function
            ' Zahlungsart Tags 2, 3, 4 and 6 require an account; Tags 1 and 8 (cash or salary
            ' deduction, as the message says) must have none. Other Tags are not checked.
            If Me.comiZahlungsart.Tag = 2 _
                Or Me.comiZahlungsart.Tag = 3 Or Me.comiZahlungsart.Tag = 4 _
                Or Me.comiZahlungsart.Tag = 6 Then
                If Me.ComiKontoNr.Text = "" Then
                    Me.TabControl1.SelectedIndex = 0
                    Class_Fehler.Validierungsfehler(Me.ComiKontoNr, 1, "KontoNr", "Bei dieser Zahlungsart bitte ein Konto wählen.")
                    Exit Function
                End If
            End If
            If Me.comiZahlungsart.Tag = 1 _
                Or Me.comiZahlungsart.Tag = 8 Then
                If Me.ComiKontoNr.Text <> "" Then
                    Me.TabControl1.SelectedIndex = 0
                    Class_Fehler.Validierungsfehler(Me.ComiKontoNr, 1, "KontoNr", "Bei Barzahlung oder Gehaltsabzug KEINE KontoNr wählen.")
                    Exit Function
                End If
            End If

            ' Seite 1
            V.TabPageNr = 1
            If V.Pruefe_Text(lbl_Vertragspartner, True, 1, 50) <> "" Then Exit Function
            If V.Pruefe_comi(comiVKat, True) <> "" Then Exit Function
            If V.Pruefe_Text(txtsVBezeichnung, True, 1, 50) <> "" Then Exit Function
            If V.Pruefe_Text(txt_Vertragsnummer, False, 1, 50) <> "" Then Exit Function

            ' Contract dates are limited to the years 1899/1900 to 2200, unlike the payment dates,
            ' which accept any date.
            If V.Pruefe_Datum(txtdVertragsbeginn, False, #1/1/1899#, #12/31/2200#) <> "" Then Exit Function
            If V.Pruefe_Datum(txtdVertragsende, False, #1/2/1900#, #12/31/2200#) <> "" Then Exit Function

            If txtdVertragsbeginn.Tag > Date.MinValue _
                    And txtdVertragsende.Tag > Date.MinValue Then
                If txtdVertragsbeginn.Tag > txtdVertragsende.Tag Then
                    Me.TabControl1.SelectedIndex = 1
                    Class_Fehler.Validierungsfehler(Me.txtdVertragsende, 1, "Vertragsende", "Vertragsende liegt vor dem Vertragsbeginn")
                    Exit Function
                End If
            End If

            ' Automatic renewal needs a contract end date, because the end date is what gets
            ' extended.
            If chk_autoVerlg.Checked = True _
            AndAlso CDate(txtdVertragsende.Tag) = Date.MinValue Then
                Me.TabControl1.SelectedIndex = 1
                Class_Fehler.Validierungsfehler(Me.txtdVertragsende, 1, "Vertragsende", "Bei autom. Vertragsverlängerung muss Vertragsende erfasst werden.")
                Exit Function
            End If

            If V.Pruefe_Datum(txtdKuendFruehestens, False, #1/2/1900#, #12/31/2200#) <> "" Then Exit Function
            If V.Pruefe_GanzZahl(txtbKuendigungsfristMon, False, 1, 0, 250) <> "" Then Exit Function
            If V.Pruefe_Datum(txtdgekuendigtZum, False, #1/2/1900#, #12/31/2200#) <> "" Then Exit Function
            If V.Pruefe_Text(com_KueMoeglZum, False, 1, 50) <> "" Then Exit Function
            'Und schließlich: gekündigt am
            If V.Pruefe_Datum(txtdgekuendigtAm, False, #1/2/1900#, #12/30/2200#) <> "" Then Exit Function

            ' Memo is optional, and both length limits are passed as 0.
            If V.Pruefe_Text(txt_Memo, False, 0, 0) <> "" Then Exit Function

            ' nun übergreifend:

            Dim dr As DialogResult

            'Seite ... 0
            V.TabPageNr = 0
            'Vertragsbeginn ereicht: Zahlung ab  darf NICHT nach
            If txtdVertragsbeginn.Tag > Date.MinValue Then
                If txtdAb.Tag = Date.MinValue Then
                    ' These checks are only warnings: the comparison with Yes produces a Boolean
                    ' that is stored in dr, so If dr exits when the user chose to correct the data
                    ' and continues when they chose No.
                    dr = MessageBox.Show( _
                        "In 'Zahlung ab' sollte ein Datum (i.d.R. der Vertragsbeginn) erfasst werden, " _
                            & "wenn ein Vertragsbeginn erfasst wurde." & vbCrLf _
                        & vbCrLf & "Möchten Sie die Daten überprüfen oder korrigieren?" _
                        , "", MessageBoxButtons.YesNo _
                    ) = Windows.Forms.DialogResult.Yes
                    If dr Then Exit Function
                End If
                If txtdAb.Tag <> Date.MinValue _
                AndAlso txtdAb.Tag < txtdVertragsbeginn.Tag Then
                    dr = MessageBox.Show( _
                        "'Zahlung ab' liegt vor dem Vertragsbeginn." & vbCrLf _
                            & "Das ist ungewöhnlich." _
                        & vbCrLf & vbCrLf & "Möchten Sie die Daten überprüfen oder korrigieren?" _
                        , "", MessageBoxButtons.YesNo _
                    ) = Windows.Forms.DialogResult.Yes
                    If dr Then Exit Function
                End If

            End If

            'Vertragsende erreicht: Zahlungsende bis  darf NICHT vor
            If txtdVertragsende.Tag > Date.MinValue Then
                ' Also triggers when 'Zahlung bis' is empty, because an open-ended payment extends
                ' past the contract end.
                If txtdBis.Tag = Date.MinValue _
                OrElse txtdBis.Tag > txtdVertragsende.Tag Then
                    dr = MessageBox.Show( _
                        "'Zahlung bis' liegt nach dem Vertragsende." & vbCrLf _
                            & "Das ist ungewöhnlich." _
                        & vbCrLf & vbCrLf & "Möchten Sie die Daten überprüfen oder korrigieren?" _
                        , "", MessageBoxButtons.YesNo _
                        ) = Windows.Forms.DialogResult.Yes
                    If dr Then Exit Function
                End If
            End If

            'Seite 1
            V.TabPageNr = 1
            ' With renewal on, a 'Zahlung bis' that differs from the contract end (including an
            ' empty one) is reported as a warning.
            If chk_autoVerlg.Checked = True _
            AndAlso txtdVertragsende.Tag <> txtdBis.Tag Then
                dr = MessageBox.Show( _
                    "Bei der automatischen Vertragsverlängerung sollte das Datum 'Zahlung bis' mit dem Vertragsende identisch sein!" & vbCrLf _
                        & "Andernfalls wird bei der Vertragsverlängerung die Zahlung NICHT mit verlängert." _
                    & vbCrLf & vbCrLf & "Möchten Sie die Daten überprüfen oder korrigieren?" _
                    , "Automatische Vertragsverlängerung", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation _
                ) = Windows.Forms.DialogResult.Yes
                If dr Then Exit Function
            End If

            V = Nothing
            ok = True

        End With
        Return ok
    End Function

End Class
