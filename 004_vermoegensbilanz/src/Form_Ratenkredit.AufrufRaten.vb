' Edits an installment-credit contract in a modal dialog. The constructor builds the window helper
' and the Class_Ratenkredit object. AufrufNEU or Aufruf then sets mode and sender, fills the combo
' lists, loads data and shows the form. DatenLesen stores loaded values in control Tags, and
' oForm.TagToSTE moves them into the controls. Edits to start date, count or interval recompute
' the last installment date at once. The recalc button also derives the outstanding balance from
' that date, so Raten_berechnen must run before Stand_berechnen.
Imports vermoegensbilanz.M_Prog
Imports vermoegensbilanz.M_Konstanten
Imports DevExpress.XtraEditors
Imports vermoegensbilanz.M_Ueberweisung

Partial Public Class Form_Ratenkredit
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Starts as Abbruch, so a caller reading it after the dialog closes sees a cancel unless
    ''' something assigns another value.
    ''' </summary>
    Public Result As M_Prog.eAenderArt = eAenderArt.Abbruch

    Public Sub New()
        MyBase.New()
        FormNr = 110
        oForm = New Class_Fenster(Me)
        oRKr = New Class_Ratenkredit()
        InitializeComponent()
        oForm.FormStarten()
        Me.Text = " Ratenkredit"
        M_Prog.SetGradientToLabel(Lbl_Uebs, Color.FromArgb(-329227), Color.FromArgb(-4144984), 90)
        StartValidierung()
        oForm.ForSmallScreens(True)
    End Sub
    ''' <summary>
    ''' Opens the form for a new record. AenderArt is set to Neu before Listenladen, which uses it
    ''' to preselect monthly, and before DatenLesen, which then only obtains a new contract ID.
    ''' Delete and close-account buttons are hidden because nothing stored exists yet.
    ''' </summary>
    Friend Sub AufrufNEU(ByVal Absender_ As M_Prog.eAbsender, ByVal Kategorie As String, ByVal Art As String)
        Me.Text = Me.Text + " | Neuanlage"
        Absender = Absender_
        AenderArt = eAenderArt.Neu
        Listenladen()
        Dim Seite As Byte
        Service.Vertragseigner_Voreinstellung(comiVertragseigner)
        DatenLesen()
        ' Both branches choose page 1, so the sender does not change the start tab; the page
        ' number is 1-based, hence the minus one.
        If Absender = eAbsender.Vertrag Then
            Seite = 1
        Else
            Seite = 1
        End If
        TabControl1.SelectedIndex = Seite - 1
        but_loeschen.Visible = False
        but_KontoAufloesen.Visible = False
        Me.ShowDialog()
    End Sub

    Friend Sub Aufruf(ByVal ID_ As System.Guid, ByVal ID_Vertrag_ As System.Guid, ByVal AenderArt_ As String, ByVal DialogSeite As Byte, ByVal Absender_ As M_Prog.eAbsender)
        ID_Vertrag = ID_Vertrag_
        ' The mode arrives as text and CByte converts it; a non-numeric string raises an exception
        ' here.
        AenderArt = CByte(AenderArt_)
        Absender = Absender_
        Listenladen()
        DatenLesen()
        If AenderArt = M_Prog.eAenderArt.Aendern Then
            Me.Text = Me.Text + " | ändern"
        End If
        If AenderArt = M_Prog.eAenderArt.Anzeigen Then
            Me.Text = Me.Text + " | anzeigen"
        End If
        If AenderArt = M_Prog.eAenderArt.AnzeigenAendern Then
            Me.Text = Me.Text + " | anzeigen"
        End If
        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            Me.Text = Me.Text + " | löschen"
        End If
        ' Only Anzeigen changes the controls, hiding delete and OK and locking input; Aendern and
        ' Loeschen keep the defaults, and AnzeigenAendern matches no case.
        Select Case AenderArt
            Case eAenderArt.Aendern
            Case eAenderArt.Anzeigen
                but_loeschen.Visible = False
                but_OK.Visible = False
                oForm.ControlsSperren(True)
            Case eAenderArt.Loeschen
        End Select
        ' A closed account locks all controls but re-enables the check box, and partner selection
        ' is disabled, matching the early exit in but_WahlNeu_Click.
        If chk_KontoAufgeloest.Checked Then
            but_KontoAufloesen.Visible = False
            Lbl_Uebs.ForeColor = Color.DarkRed
            oForm.ControlsSperren(True)
            chk_KontoAufgeloest.Enabled = True
            but_VPWahlNeu.Enabled = False
        End If
        ' Built after DatenLesen so name, contract number and partner are already filled in.
        Lbl_Uebs.Text = " " + txt_Bezeichnung.Text + "  " + txtsVertragsnummer.Text + "  " + lbl_Vertragspartner.Text
        TabControl1.SelectedIndex = DialogSeite - 1
        Einstellungen()
        If chk_KontoAufgeloest.Checked Then Lbl_Uebs.Text += "  | erloschen"
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs once the form is visible, so the close or delete actions selected by the mode open over
    ''' the displayed dialog; Nothing is passed as sender and arguments.
    ''' </summary>
    Private Sub Form_Ratenkredit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If Not InformationsseitenAnzeigen Then TabControl1.TabPages.Remove(TabPageInformationen)
        If AenderArt = M_Prog.eAenderArt.aufloesen Then but_KontoAufloesen_Click(Nothing, Nothing)
        If AenderArt = M_Prog.eAenderArt.Loeschen Then but_loeschen_Click(Nothing, Nothing)
    End Sub

    Private Sub Einstellungen()

    End Sub

    ''' <summary>
    ''' Fills every combo box; it runs once per entry call, and "Jahr" is preselected at index 0
    ''' before loaded data can replace it.
    ''' </summary>
    Private Sub Listenladen()
        Service.ComboFuellen_Personen(comiVertragseigner, False, False)
        Service.ComboFuellen_KontoNr(comiKontoNR, True)
        comiProMoJa.Items.Add("Jahr")
        comiProMoJa.Items.Add("Monat")
        comiProMoJa.SelectedIndex = 0
        Dim oL As New cListen()
        oL.FuellenAusDB()
        Dim oLK As New cListenKategorie()
        oLK.FuellenAusDB()
        oL.ComboFuellen_Listen(comiIntervallAllMon, "Intervallow", False)
        If AenderArt = M_Prog.eAenderArt.Neu Then comiIntervallAllMon.Text = "monatlich"
        oLK.ComboFuellen_Listen(comiEAKategorie, "Ausgaben", "", True)
        oL.ComboFuellen_Listen(comiZahlungsart, "ZahlungsartoKarten", True)
        oL = Nothing
        oLK = Nothing
    End Sub

    '**************************************************************************
    '***         DATEN LESEN & ANZEIGEN
    '**************************************************************************
    Private Sub DatenLesen()
        ' For Neu the loader assigns a fresh contract ID, which is copied back so later saves
        ' refer to it.
        oRKr.Projektdaten_Laden(AenderArt, ID_Vertrag, Guid.Empty)
        If AenderArt = M_Prog.eAenderArt.Neu Then ID_Vertrag = oRKr.ID_Vertrag
        If AenderArt = M_Prog.eAenderArt.Neu Then
        Else
            ' Values go into Tags, not Text; TagToSTE transfers them to the controls afterwards,
            ' and any exception is reported through Class_Fehler while the dialog still opens.
            Try
                With oRKr.oVertrag
                    comiVertragseigner.Tag = .Vertragseigner
                    txt_Bezeichnung.Tag = .Vertragsbezeichnung
                    txtsVertragsnummer.Tag = .Vertragsnummer
                    txtdVertragsbeginn.Tag = .Vertragsbeginn
                    txtsMemo.Tag = .Memo
                    chk_KontoAufgeloest.Tag = .geloescht
                    chk_KontoAufgeloest.Visible = .geloescht
                End With
                With oRKr.oDetail
                    txtpZinssatz.Tag = .Zinssatz
                    comiProMoJa.Tag = .proMoJa
                    radJGebuehr1.Tag = .gebuehr1
                    radJGebuehr2.Tag = .gebuehr2
                    txtdDatGeb1.Tag = .datgeb1
                    txtdDatGeb2.Tag = .datgeb2
                    txtwgeb1.Tag = .geb1
                    txtwgeb2.Tag = .geb2
                    txtwAbwErsteRate.Tag = .AbwErsteRate
                    txtwAbwLetzteRate.Tag = .AbwLetzteRate
                    radJRSBerAuto.Tag = .RSBerAuto
                    txtiRatenanzahl.Tag = .Ratenanzahl
                End With
                With oRKr.oVermVerb
                    ' Later assignments to the same Tag replace earlier ones: the Bezeichnung here
                    ' replaces the contract name, and below Ab replaces Faellig and Bis replaces
                    ' this Enddatum.
                    txt_Bezeichnung.Tag = .Bezeichnung
                    txtdStartdatum.Tag = .Startdatum
                    txtwStartwert.Tag = .Startwert
                    txtdWertdatum.Tag = .Wertdatum
                    txtwWertAktuell.Tag = .WertAktuell
                    lbldbis.Tag = .Enddatum
                    lblpRendite.Tag = .Rendite
                End With
                With oRKr.oVP
                    ' The partner name is written directly to Text and cut to 30 characters, the
                    ' same limit used after choosing a new partner.
                    lbl_Vertragspartner.Text = Strings.Left(.Firma1, 30)
                End With
                With oRKr.oEinAus
                    comiEAKategorie.Tag = .bKat
                    txtwBetrag.Tag = .Betrag
                    comiIntervallAllMon.Tag = .Intervallallmon
                    txtdAb.Tag = .Faellig
                    txtdAb.Tag = .Ab
                    lbldbis.Tag = .Bis
                    comiZahlungsart.Tag = .Zahlungsart
                    comiKontoNR.Tag = .KontoNr
                End With
                oForm.TagToSTE()
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form LV, DatenEinlesen")
            End Try
        End If
    End Sub

    '**************************************************************************
    '***  EINGABEN ÜBERPRÜFEN & DB_ANPASSUNG
    '**************************************************************************
    Private Sub StartValidierung()

    End Sub
    ''' <summary>
    ''' Serves both the partner label and its button; a closed account ignores the click.
    ''' </summary>
    Private Sub but_WahlNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Vertragspartner.Click, but_VPWahlNeu.Click
        If chk_KontoAufgeloest.Checked Then Exit Sub
        Dim form As New Form_Vertragspartner_Liste()
        Dim x, y As Integer
        oForm.Position(lbl_Vertragspartner, x, y)
        form.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        ' Positions the list dialog 132 pixels left of the partner label's screen position.
        form.SetDesktopLocation(x - 132, y)
        'verhindert EmptyGUID 
        If oRKr.oVP.ID.ToString <> Guid.Empty.ToString Then
            form.ID = oRKr.oVP.ID
        End If
        form.Create(False, True, True, True, True, False, False)
        ' On OK the partner ID is replaced and its data reread from the database; afterwards the
        ' details button is enabled only if a name is shown.
        If form.Result = eAenderArt.OK Then
            lbl_Vertragspartner.Text = Strings.Left(form.ResultName, 30)
            oRKr.oVP.ID = form.ID
            oRKr.oVP.DatenLesenAusDB()
        End If
        form.Dispose()
        Buttons_VP_de_aktivieren()
    End Sub
    Private Sub but_Details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_VPDetails.Click

        ' Without a stored partner ID the details dialog cannot load anything, so the user is told
        ' and nothing opens.
        If oRKr.oVP.ID = Guid.Empty Then
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim form As New Form_Vertragspartner_Dialog()
        form.Aufruf(oRKr.oVP.ID, eAenderArt.Anzeigen)
        ' An edit in the details dialog refreshes the label from the dialog's firm field, without
        ' the 30-character cut.
        If form.Result = eAenderArt.Aendern Then
            lbl_Vertragspartner.Text = form.txt_Firma1.Text
        End If
        form.Close() : form.Dispose()
    End Sub
    Private Sub Buttons_VP_de_aktivieren()
        If lbl_Vertragspartner.Text = "" Then
            but_VPDetails.Enabled = False
        Else
            but_VPDetails.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Any change to start date, count or interval immediately recalculates the last installment
    ''' date.
    ''' </summary>
    Private Sub RateAb_Intervall_Ratenanzahl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdAb.TextChanged, txtiRatenanzahl.TextChanged, comiIntervallAllMon.TextChanged
        Raten_berechnen()
    End Sub
    Private Sub radJGebuehr1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radJGebuehr1.CheckedChanged
        ' Unchecking a fee option checks its RadJKV counterpart, so one of each pair stays
        ' selected.
        If Not radJGebuehr1.Checked Then RadJKV1.Checked = True
    End Sub

    Private Sub radJGebuehr2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radJGebuehr2.CheckedChanged
        If Not radJGebuehr2.Checked Then RadJKV2.Checked = True
    End Sub

    ''' <summary>
    ''' Order matters: Stand_berechnen reads the end date that Raten_berechnen has just written to
    ''' lbldbis.
    ''' </summary>
    Private Sub but_NeuBerechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuBerechnen.Click
        Raten_berechnen()
        Stand_berechnen()
        Rendite_berechnen()
    End Sub
    Public Sub Raten_berechnen()
        Dim dAb, dBis As DateTime
        Dim iIntervall As Integer = M_EinAus.GetIntervallNr(comiIntervallAllMon.Text)
        ' Every condition is evaluated because And does not short-circuit; an interval of 0 means
        ' the text was not recognised.
        If IsDate(txtdAb.Text) And IsNumeric(txtiRatenanzahl.Text) And iIntervall > 0 Then
            dAb = txtdAb.Text
            ' The interval is a number of months, as the DateAdd("m") below shows. One interval of
            ' 1 with 12 installments gives 1 * (12 - 1) = 11, so a start on 15.01 yields a last date
            ' of 15.12.
            Dim zahl = iIntervall * (CInt(txtiRatenanzahl.Text) - 1)
            dBis = DateAdd("m", zahl, dAb)
            lbldbis.Text = dBis.ToShortDateString
        Else
            ' An empty end date makes the IsDate check in Stand_berechnen fail, which then blanks
            ' the balance.
            lbldbis.Text = ""
        End If
    End Sub
    Public Sub Stand_berechnen()
        Dim dAb, dBis, dStartdat As DateTime
        Dim dDat As DateTime
        Dim dBetrag As Double = 0

        Dim iIntervall As Integer = M_EinAus.GetIntervallNr(comiIntervallAllMon.Text)

        ' The balance is recomputed only when automatic calculation is selected; otherwise the
        ' entered value stays.
        If Not radJRSBerAuto.Checked Then Exit Sub
        If IsDate(txtdStartdatum.Text) And IsDate(txtdAb.Text) And IsDate(lbldbis.Text) And iIntervall > 0 And IsNumeric(txtwBetrag.Text) Then
            'alles ok
            dAb = txtdAb.Text
            dBis = lbldbis.Text
            dStartdat = txtdStartdatum.Text
            txtdWertdatum.Text = Today.ToShortDateString
            ' A last installment already past means nothing remains outstanding.
            If dBis < Today Then
                'Wegen dem möglicherweise vorangehenden Planungskredit kann es sein, daß der letzte Rückzahlungstermin in der Vergangenheit liegt.
                txtwWertAktuell.Text = "0"
                txtwWertAktuell.Tag = 0
            ElseIf dAb > Today Then
                'Wegen dem möglicherweise vorangehenden Planungskredit kann es sein, daß der Ausgaberestkreditbetrag (geschätzt)
                'aufgeteilt in die zukünftig noch rückzuzahlenden Raten angesetzt ist.
                'Dies führt dazu, dass noch nicht mit der Rückzahlung begonnen wurde, da die erste Agiozahlung noch in der Zukunft liegt.
                If dStartdat <= Today Then
                    ' Before the first installment the full amount is due, with deviating first
                    ' and last rates replacing one regular rate each; for example, rate 100, 12
                    ' installments and a first rate of 150 give 1200 - 100 + 150 = 1250.
                    txtwWertAktuell.Tag = CDbl(txtwBetrag.Text) * CInt(txtiRatenanzahl.Text)
                    If IsNumeric(txtwAbwErsteRate.Text) Then
                        txtwWertAktuell.Tag -= CDbl(txtwBetrag.Text)
                        txtwWertAktuell.Tag += CDbl(txtwAbwErsteRate.Text)
                    End If
                    If IsNumeric(txtwAbwLetzteRate.Text) Then
                        txtwWertAktuell.Tag -= CDbl(txtwBetrag.Text)
                        txtwWertAktuell.Tag += CDbl(txtwAbwLetzteRate.Text)
                    End If
                    txtwWertAktuell.Text = Format(txtwWertAktuell.Tag, "#0.00")
                Else
                    txtwWertAktuell.Text = "0"
                    txtwWertAktuell.Tag = 0
                End If

            Else
                'ganz normaler ansatz -> berechnungsmodell geht davon aus, dass ein erstes agio gezahlt wurde
                Dim dSumme As Double = 0
                Dim iMonths As Long = 0
                Dim iIntervallAktuell As Integer = M_EinAus.GetIntervallNr(comiIntervallAllMon.Text)
                Dim dRateBetrag As Double = CDbl(txtwBetrag.Text)
                dDat = dAb
                ' Sums only installments after today. Each date is derived from dAb with the
                ' cumulative month count, so a day like the 31st is not shortened step by step.
                ' For example, start 15.01, end 15.12, interval 1, rate 100, today 20.06 counts
                ' 15.07 to 15.12, which is 600.
                Do While dDat <= dBis
                    If dDat > Today Then dSumme += dRateBetrag
                    iMonths += iIntervallAktuell
                    dDat = dAb.AddMonths(CInt(iMonths))
                Loop
                ' In this branch the first installment is already past, so only a deviating last
                ' rate still due replaces one regular rate.
                If IsNumeric(txtwAbwLetzteRate.Text) And dBis > Today Then
                    dSumme -= dRateBetrag
                    dSumme += CDbl(txtwAbwLetzteRate.Text)
                End If
                ' Rounded commercially to two decimals before display.
                txtwWertAktuell.Tag = Class_KfmRechnen.KfmRunden(dSumme, 2)
                txtwWertAktuell.Text = Format(txtwWertAktuell.Tag, "#0.00")

            End If

        Else
            'input date kann nicht ausgewertet werden
            txtwWertAktuell.Text = ""
            ' Unparseable input clears both the balance and its value date.
            txtwWertAktuell.Tag = Nothing
            txtdWertdatum.Text = ""
        End If
    End Sub

End Class
