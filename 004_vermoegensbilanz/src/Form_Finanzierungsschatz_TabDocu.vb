' Embeds child forms into tab pages and computes the payment plan of a federal financing treasury
' bill entered on this form. The documents and chart forms are rebuilt each time their tab is
' entered; the internet-info form is created once and kept. Zahlungsplan derives the start value
' from the end value, the interest rate and the term, then the effective rate and the interest
' earned, and passes these to oFS. It reads typed values from control Tags after oForm.STEtoTag
' has run. On a new record, a valid ISIN can take over the stored data of a matching security.
Option Explicit On
Imports DevExpress.XtraEditors
Imports vb = Microsoft.VisualBasic
Partial Public Class Form_Finanzierungsschatz
    Inherits System.Windows.Forms.Form

    '########################### Dokumentenmappe anzeigen ############################
    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter
        ' A new record has no ID yet, so one is generated here so that documents can be attached
        ' to it before it is saved.
        If (ID_Vertrag = Guid.Empty And AenderArt = eAenderArt.Neu) Then
            ID_Vertrag = Guid.NewGuid
        End If
        ' An empty ID can only remain here when the record is not new; the error is reported and
        ' no document form is shown.
        If Me.ID_Vertrag = Guid.Empty Then
            Class_Fehler.Fehler("Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString)
            Exit Sub

        End If
        ' Each Enter creates a fresh Form_Dokumente, and the Leave handler removes and disposes
        ' it, so the two handlers must stay paired.
        Me.FDoc = New Form_Dokumente(Me.ID_Vertrag)
        With Me.FDoc
            ' A Form can only be added to a control collection when it is not top-level.
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill
            Me.TabPageDokumente.Controls.Add(Me.FDoc)
            Me.FDoc.BringToFront()
            Me.FDoc.Show()
        End With
        Me.Activate()
    End Sub

    Private Sub TabPageDokumente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave
        ' If Enter exited early and FDoc is Nothing, FDoc.Close throws, and the empty Catch
        ' absorbs that.
        Try
            Me.TabPageDokumente.Controls.Remove(Me.FDoc)
            Me.FDoc.Close()
            Me.FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lbl_Sicherheit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_KreditSicherheit.Click
        Class_Sicherheiten.Sicherheit_anzeigen(Me.oFS.oVermVerb.ID)
    End Sub
    ''' <summary>
    ''' Counts the SICHERHEITEN rows for the current asset ID; a count of 3 gives True, while 0,
    ''' Nothing or a non-numeric result gives False.
    ''' </summary>
    Private ReadOnly Property JN_Kreditsicherheit() As Boolean
        Get
            Dim Result As Object
            ' The asset GUID is written into the SQL text as a {Guid {...}} literal rather than
            ' passed as a parameter.
            Dim SQl As String = "SELECT count(*) FROM SICHERHEITEN Where ID__Vermoegen = {Guid {" & Me.oFS.oVermVerb.ID.ToString & "}}"
            Result = Class_DBCmd.DB_Scalar(SQl, oDB.Conn)
            If Result Is Nothing Then Return False
            If vb.IsNumeric(Result) Then
                If CType(Result, Integer) > 0 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If


        End Get
    End Property


#Region " Info "
    '########################### Internetinfos anzeigen ############################
    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter
        ' Unlike the documents tab, FInfo is created only on the first Enter and stays embedded
        ' across later tab switches.
        If Me.FInfo Is Nothing Then
            Try
                ' The address shown depends on the form number.
                Me.FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(CInt(Me.FormNr)))
                With Me.FInfo
                    .TopLevel = False
                    .FormBorderStyle = FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    Me.TabPageInformationen.Controls.Add(Me.FInfo)
                    Me.FInfo.BringToFront()
                    Me.FInfo.Show()
                End With
                Me.Activate()
            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            End Try
        End If
    End Sub
#End Region


#Region " Zahlungsplan mit Diagramm"
    Private Sub TabPageZPChart_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageZPChart.Enter
        ' The calculate button stays disabled while the chart tab is active; TabPage_Daten_Enter
        ' enables it again.
        but_Berechnen.Enabled = False
        oForm.STEtoTag()
        ' With invalid input the chart is not rebuilt and no calculation runs.
        If Not ValidierungZP() Then Exit Sub

        ChZP_einbetten()

        ' The first calculation on entering the tab runs without tax.
        Zahlungsplan_berechnen_1(False)


    End Sub
    Private Sub ChZP_einbetten()
        'Chart einbetten
        If Me.fDiaZP IsNot Nothing Then
            ' The handler is detached before disposal so the old chart can no longer trigger a
            ' recalculation.
            RemoveHandler fDiaZP.SteuerChanged, AddressOf Zahlungsplan_berechnen
            Me.PanelDiaZP.Controls.Remove(Me.fDiaZP)
            Me.fDiaZP.Dispose()
        End If
        Me.fDiaZP = New Form_ChartZP(Me.oFS.oZP)
        ' When the tax setting on the chart changes, Zahlungsplan_berechnen receives the chart
        ' selection and the tax flag.
        AddHandler fDiaZP.SteuerChanged, AddressOf Zahlungsplan_berechnen
        With Me.fDiaZP
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill
            Me.PanelDiaZP.Controls.Add(Me.fDiaZP)
            Me.fDiaZP.BringToFront()
            Me.fDiaZP.Show()

        End With
    End Sub
    Private Sub Zahlungsplan_berechnen(ByVal czwahl1 As Byte, ByVal mitSteuer As Boolean)
        ' The selection is stored so that it is handed back to the chart through Aufruf after the
        ' recalculation.
        CZWahl = czwahl1
        Zahlungsplan_berechnen_1(mitSteuer)
    End Sub
    Private Sub Zahlungsplan_berechnen_1(ByVal mitSteuer As Boolean)
        'Abgeltungssteuer K/N
        If Me.byt_Vertragseigner = 0 Then
            Me.byt_Vertragseigner = CByte(CType(Me.comiDepot.SelectedItem, cSSI).iZahl)
        End If

        Dim jnZastBefreit, jnKirSt As Boolean
        Dim KirStSatz As Double
        ' Fills the three ByRef variables with the owner's exemption, church-tax flag and
        ' church-tax rate.
        vermoegensbilanz.M_Prog.oPersonen.SteuerZastKirche(Me.byt_Vertragseigner, jnZastBefreit, jnKirSt, KirStSatz)

        'Steuersatzinfos + Angaben zur Steuerberechnung übergeben (automatische Einstellung anschließend)
        Me.oFS.oZP.Vorgaben_Setzen(mitSteuer, True, jnKirSt, False, KirStSatz, 0, 2000, 0)
        'Berechnung
        Zahlungsplan()
        ' Both callers shown run after ChZP_einbetten has created fDiaZP.
        fDiaZP.Aufruf(Me.CZWahl, False, False, False)
    End Sub
    Private Sub TabPageZPChart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageZPChart.Leave
        If fDiaZP IsNot Nothing Then
            ' Keeps the user's chart selection for the next time the tab is entered.
            Me.CZWahl = Me.fDiaZP.CZWahl
        End If
    End Sub
#End Region

#Region " Zahlungsplan "
    Private Sub but_berechnen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Berechnen.Click
        ' The button path resets the calculation defaults with every tax flag False and a
        ' church-tax rate of 0.
        Me.oFS.oZP.Vorgaben_Setzen(False, False, False, False, 0, 0, 2000, 0)
        Zahlungsplan()
    End Sub

    '############################ Abweichende Berechnungsparameter
    Public Sub Zahlungsplan()
        Try
            ' The Tag values read below are only current after STEtoTag has run.
            Me.oForm.STEtoTag()
            If Not ValidierungZP() Then Exit Sub

            Me.oForm.ValiDatum(Me.TxtdVertragsende)

            ' The term in years is the first character of the term combo text, so a text starting
            ' with "2" gives 2; only single-digit terms are possible.
            Me.LaufzeitJahre = CByte(vb.Left(Me.comiArt1.Text, 1))
            ' The standard start lies the term before the maturity date; for example, two years
            ' before it.
            Me.dat_StartStd = CType(Me.TxtdVertragsende.Tag, Date).AddYears(Me.LaufzeitJahre * -1)

            Dim TageDifferenz As Long = DateDiff(DateInterval.Day, Me.dat_StartStd, CType(Me.txtdStartdatum.Tag, Date))

            ' If the entered start differs from the standard start by more than 62 days in either
            ' direction, the first tab is shown and a validation error is raised.
            If TageDifferenz > 62 Or TageDifferenz < -62 Then
                Me.TabControl1.SelectedIndex = 0
                Class_Fehler.Validierungsfehler(TxtdVertragsende, eValiFehlerArt.Falsch_Datum, eTabellenSpalte.WPTermine_an, "Abrechnungsdatum / Standard-Laufzeitbeginn", "Bitte überprüfen Sie die Daten 'Abrechnungsdatum' und 'Fällig am' bzw. ggf. die Laufzeit anhand Ihrer Abrechnungen. Die Zeitdifferenz ist zu groß.")
                Exit Sub
            End If

            'Fiktiver Startwertberechnern lt. Kapialanlage
            Dim RestTage, Startdifferenz As Integer
            Dim ZinsMonatsZins, Zinsbetrag As Double

            Startdifferenz = CInt(DateDiff(DateInterval.Day, CType(Me.TxtdVertragsende.Tag, Date), Me.dat_StartStd))

            Try
                ' This is the daily interest on the end value; an end value of 10000 at 3 percent
                ' gives 10000*3/100/365, about 0.822.
                ZinsMonatsZins = CDbl(CDbl(Me.txtwEndWert.Tag) * CDbl(Me.TxtPZinssatz1.Tag) / 100 / 365)

                ' The number of days from the entered start to the standard start is positive when
                ' the entered start is earlier.
                RestTage = CInt(DateDiff(DateInterval.Day, CType(Me.txtdStartdatum.Tag, Date), Me.dat_StartStd))

                ' Continuing the example with 10 days: 10*0.822 rounds to 8.22.
                Zinsbetrag = Class_KfmRechnen.KfmRunden(RestTage * ZinsMonatsZins, 2)
                ' Start value = end value minus simple interest over the whole term; 10000 -
                ' 10000*3*2/100 gives 9400.
                Me.txtwStartwert.Tag = CType(Me.txtwEndWert.Tag, Double) - ((CDbl(Me.txtwEndWert.Tag) * (CDbl(Me.TxtPZinssatz1.Tag) * Me.LaufzeitJahre) / 100))
                ' The extra days' interest is then subtracted as well: 9400 - 8.22 gives 9391.78.
                Me.txtwStartwert.Tag = CDbl(Me.txtwStartwert.Tag) - Zinsbetrag

                Me.txtwStartwert.Text = vb.FormatNumber(Me.txtwStartwert.Tag, -1)
            Catch ex As Exception
                Class_Fehler.Fehler(ex)
                Exit Sub
            End Try

            '...............................Berechnung Effektivverzinsung aktuell
            Dim oEffZins As New Class_EffZiPAngV2000
            ' The effective rate is computed from just two cash flows: the start value on the
            ' start date and the end value on maturity.
            oEffZins.Start(CDate(Me.txtdStartdatum.Tag), CDbl(Me.txtwStartwert.Tag))
            oEffZins.Hinzu(CType(Me.TxtdVertragsende.Tag, Date), CDbl(Me.txtwEndWert.Tag))

            Me.txtpEffZins.Tag = oEffZins.GetEffzinssatz
            ' Double.MinValue signals that no rate could be determined, and the field is then left
            ' empty.
            If Me.txtpEffZins.Tag <> Double.MinValue Then
                Me.txtpEffZins.Tag = Class_KfmRechnen.KfmRunden(CDbl(Me.txtpEffZins.Tag), 2)
                Me.txtpEffZins.Text = vb.Format(Me.txtpEffZins.Tag, "#0.00")
            Else
                Me.txtpEffZins.Tag = Double.MinValue
                Me.txtpEffZins.Text = ""
            End If
            oEffZins = Nothing

            '............................VFB

            Me.txtwWertAktuell.Text = Me.txtwEndWert.Text

            ' The current value and its date are shown as the end value on the start date.
            Me.txtdWertdatum.Text = Me.txtdStartdatum.Text

            Me.lbl_WertEnde.Text = "Wert Laufzeitende am " & Me.TxtdVertragsende.Text
            Me.txtwEndwert2.Text = Me.txtwEndWert.Text
            Me.oForm.ValiBetrag(Me.txtwEndwert2)

            '...............................zu zahlender Betrag
            Me.txtwAnlage.Tag = Me.txtwStartwert.Tag
            ' The amount to invest equals the derived start value.
            Me.txtwAnlage.Text = vb.FormatNumber(Me.txtwAnlage.Tag, -1)

            '...............................im Zeitraum erh. Zinsen
            Me.txtwZinsen.Tag = Me.txtwEndwert2.Tag - Me.txtwAnlage.Tag
            ' The interest for the period is the end value minus the investment; in the example,
            ' 10000 - 9391.78 gives 608.22.
            Me.txtwZinsen.Text = vb.FormatNumber(Me.txtwZinsen.Tag, -1)

            ' The payment plan in oFS is rebuilt from the start date, start value, interest and
            ' maturity computed above.
            Me.oFS.Zahlungsplan_Fuellen(CDate(Me.txtdStartdatum.Tag), CDbl(Me.txtwStartwert.Tag), CDbl(Me.txtwZinsen.Tag), CDate(Me.TxtdVertragsende.Tag))

            ' The yield and balance are calculated only after the payment plan has been filled.
            Ertrag_Stand_Berechnen()

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Finanzierungsschatz > Zahlungsplan")
        End Try
    End Sub

    Private Sub TabPage_Daten_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Daten.Enter
        Me.but_Berechnen.Enabled = True
    End Sub
#End Region

#Region " Übernahme von Stammdaten durch Eingabe der ISIN "
    Private Sub txt_ISIN_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txt_ISIN.Validating
        'Überprüfen, ob gültige ISIN eingegeben wurde
        Dim oPruefziffer As New Class_Pruefziffern()
        ' The text is trimmed before the check; an empty field is allowed.
        Me.Txt_ISIN.Text = vb.Trim(Me.Txt_ISIN.Text)
        If Me.Txt_ISIN.Text <> "" Then
            If Not oPruefziffer.isISINok(Me.Txt_ISIN.Text) Then
                MessageBox.Show("ungültige ISIN" & vb.vbNewLine & vb.vbNewLine & "Geben Sie eine richtige ISIN ein oder löschen Sie das Feld.", "ISIN", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                ' Cancelling the event keeps focus in the ISIN field until the input is valid or
                ' cleared.
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub txt_ISIN_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_ISIN.Validated

        ' Stored data is only taken over when a new record is being created.
        If Me.AenderArt <> eAenderArt.Neu Then
            Exit Sub 'nur bei Neuanlage
        End If

        If Me.Txt_ISIN.Text = "" Then Exit Sub
        Dim Result As Boolean
        Result = WPinWPTabelleSuchen()
    End Sub
    ''' <summary>
    ''' Returns True only when stored data was loaded for a security of the treasury kind; every
    ''' early Exit Function returns False.
    ''' </summary>
    Private Function WPinWPTabelleSuchen() As Boolean
        If Me.AenderArt <> eAenderArt.Neu Then
            Exit Function 'nur bei Neuanlage
        End If

        If Me.Txt_ISIN.Text = "" Then Exit Function
        Dim Result As Boolean
        Result = Me.oFS.WP_Daten_Laden_Bei_Neuanlage(vb.Trim(Me.Txt_ISIN.Text))
        If Result Then
            'Wenn Wertpapier-Bestand schon im Bestand, aber nicht als Schatz
            With Me.oFS.oWP
                ' When the number exists as a different kind of security, the ISIN and the
                ' takeover flag are cleared and nothing is copied.
                If .WPArt1 <> CType(eWPArt1.Sparbrief, Long) Then
                    MessageBox.Show("Die erfasste ISIN/Nr: " & Me.Txt_ISIN.Text & " wurde bereits verwendet, aber nicht als Finanzierungsschatz des Bundes." & vb.vbNewLine & "Bitte überprüfen Sie die Nummer. Die gespeicherten Daten zu diesem Wertpapier werden nicht übernommen.", "Datenübernahme", MessageBoxButtons.OK)
                    Me.oFS.WPbeiNeuVorhanden = False
                    Me.Txt_ISIN.Text = ""
                    Exit Function
                End If
                Me.lbl_Bezeichnung.Text = .Bezeichnung
                ' A designation ending in "2 Jahre" selects the second entry of the term combo.
                If .Bezeichnung.EndsWith("2 Jahre") Then
                    Me.comiArt1.SelectedIndex = 1
                End If
                ' Up to four decimal places of the stored rate are kept.
                Me.TxtPZinssatz1.Text = vb.Format(.Zinssatz1, "#0.0###")
                Me.TxtdVertragsende.Text = .faellig.ToShortDateString

                Return True

            End With
        Else
            Return False
        End If
    End Function
#End Region
End Class
