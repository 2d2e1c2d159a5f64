' Lets the user enter a loan's start data in a separate dialog, and shows the current state and
' the list of changes of a stored loan. Start values go as text into Form_DarlehenBerechnen and
' come back into this form's labels only when the dialog returns OK. Darlehenstyp_einrichten then
' switches the layout between fixed and annuity loan, and Tilgungsplan_berechnen runs. Numbers
' live in each label's Tag, where Double.MinValue marks a value not yet set, and
' RestlicheDatenBerechnen derives percentages and amounts from those Tags. The change list is
' built only for a saved loan, and all buttons and menu items lead into a few shared change
' routines.
Partial Public Class Form_ImmoAnnuDarlehen
    Inherits System.Windows.Forms.Form

#Region "Darlehen berechnen"
    Private Sub But_Darlehen_berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Darlehen_berechnen.Click
        ' The dialog is created fresh on each click and disposed at the end, so nothing typed
        ' there survives a cancelled dialog.
        Dim Form_DB As New Form_DarlehenBerechnen

        ' Values are handed over only after a first successful round. Before that the dialog opens
        ' with its own defaults, and only the loan type is passed.
        If StartDarlDaten_berechnet = True Then
            Form_DB.ZBM = ZBM
            Form_DB.txtwStartwert.Text = lblwStartwert.Text
            Form_DB.txtpDisagioP.Text = lblpDisagioP.Text
            Form_DB.txtwDisagio.Text = lblwDisagio.Text
            Form_DB.txtpAuszahlungP.Text = lblpAuszahlungP.Text
            Form_DB.lblwAuszahlung.Text = lblwAuszahlung.Text
            Form_DB.txtpGebuehrP1A.Text = lblpGebuehrP1A.Text
            Form_DB.txtpGebuehrP1B.Text = lblpGebuehrP1B.Text
            Form_DB.txtwGebuehr1A.Text = lblwGebuehr1A.Text
            Form_DB.txtwGebuehr1B.Text = lblwGebuehr1B.Text
            Form_DB.txtpStartzinssatz.Text = lblpStartzinssatz.Text
            Form_DB.txtdStartZinsFestBis.Text = lbldStartZinsFestBis.Text
            ' If no entry is selected here (index -1), the dialog gets the first entry instead,
            ' because -1 is not handed on.
            Form_DB.comiZinsberechnungsart.SelectedIndex = CInt(IIf(comiZinsberechnungsart.SelectedIndex = -1, 0, comiZinsberechnungsart.SelectedIndex))
            Form_DB.txtpStartEffektivzins.Text = lblpStartEffektivzins.Text
            Form_DB.txtpAnfangstilgungP1.Text = lblpAnfangstilgungP1.Text
            Form_DB.txtwStartAnnuitaet.Text = lblwStartAnnuitaet.Text
            Form_DB.comiStartIntervall.SelectedIndex = CInt(IIf(comiStartIntervall.SelectedIndex = -1, 0, comiStartIntervall.SelectedIndex))
            Form_DB.txtdfaellig1.Text = lbldfaellig1.Text
            Form_DB.txtdVertragsende.Text = lbldVertragsende.Text
        End If
        Form_DB.comiDarlTyp.Text = comiDarlTyp.Text
        Form_DB.ShowDialog()

        ' Every value is copied back only on OK. Cancelling leaves this form's labels, ZBM and
        ' Darlehensart exactly as they were.
        If Form_DB.Get_Result = M_Prog.eAenderArt.OK Then
            ZBM = Form_DB.ZBM
            comiDarlTyp.SelectedIndex = Form_DB.comiDarlTyp.SelectedIndex
            ' Darlehensart follows the code in the combo's SelectedValue. Any other value leaves
            ' Darlehensart unchanged, and so it also leaves the layout set by
            ' Darlehenstyp_einrichten unchanged.
            If comiDarlTyp.SelectedValue = 301020000 Then Darlehensart = DarlArt.Festdarlehen
            If comiDarlTyp.SelectedValue = 301010000 Then Darlehensart = DarlArt.Annuitaetendarlehen
            lblwStartwert.Text = Form_DB.txtwStartwert.Text
            lblpDisagioP.Text = Form_DB.txtpDisagioP.Text
            lblwDisagio.Text = Form_DB.txtwDisagio.Text
            lblpAuszahlungP.Text = Form_DB.txtpAuszahlungP.Text
            lblwAuszahlung.Text = Form_DB.lblwAuszahlung.Text
            lblpGebuehrP1A.Text = Form_DB.txtpGebuehrP1A.Text
            lblpGebuehrP1B.Text = Form_DB.txtpGebuehrP1B.Text
            lblwGebuehr1A.Text = Form_DB.txtwGebuehr1A.Text
            lblwGebuehr1B.Text = Form_DB.txtwGebuehr1B.Text
            lblpStartzinssatz.Text = Form_DB.txtpStartzinssatz.Text
            lbldStartZinsFestBis.Text = Form_DB.txtdStartZinsFestBis.Text
            comiZinsberechnungsart.SelectedIndex = Form_DB.comiZinsberechnungsart.SelectedIndex
            lblpStartEffektivzins.Text = Form_DB.txtpStartEffektivzins.Text
            lblpAnfangstilgungP1.Text = Form_DB.txtpAnfangstilgungP1.Text
            lblwStartAnnuitaet.Text = Form_DB.txtwStartAnnuitaet.Text
            comiStartIntervall.SelectedIndex = Form_DB.comiStartIntervall.SelectedIndex
            lbldfaellig1.Text = Form_DB.txtdfaellig1.Text
            lbldVertragsende.Text = Form_DB.txtdVertragsende.Text
            oForm.STEtoTag()
            ' The combo texts are copied into plain labels so the report can print them.
            lbl_DarlTyp.Text = comiDarlTyp.Text       ' für Bericht 
            lbl_Zinsberechnungsart.Text = comiZinsberechnungsart.Text

            lbl_StartIntervall.Text = comiStartIntervall.Text
            ' The order matters. The layout and the StartDarlDaten_berechnet flag are set before
            ' the repayment plan is computed from the new values, and the flag makes the next
            ' click prefill the dialog.
            Darlehenstyp_einrichten()
            StartDarlDaten_berechnet = True
            Tilgungsplan_berechnen(True)
        End If
        Form_DB.Dispose()
    End Sub

    ''' <summary>
    ''' Shows, hides and relabels fields for the two loan kinds. A fixed loan has a single due date,
    ''' interest per term and a contract end. An annuity has a rate, an initial repayment and an
    ''' estimated end. For any other Darlehensart nothing is changed.
    ''' </summary>
    Private Sub Darlehenstyp_einrichten()
        If Darlehensart = DarlArt.Festdarlehen Then
            Lbl_Rate.Visible = False
            lblwStartAnnuitaet.BackColor = Color.WhiteSmoke
            lbl_Zinsen.Visible = True
            lbl_Darlehensende.Visible = True
            lblpAnfangstilgungP1.Visible = False
            Label_3.Visible = False
            Label_5.Text = "ein Zinstermin:"
            lbldVertragsende.Visible = True
            but_NeuRate.Visible = False
            Label_aktAnnZi.Text = "Zinsen"
            Label_aktTilgungssatz.Visible = False
            lblpTilgungssatzAkt.Visible = False
            Label32.Text = "Darlehensende"
        End If
        If Darlehensart = DarlArt.Annuitaetendarlehen Then
            lblwStartAnnuitaet.BackColor = Nothing
            lbl_Zinsen.Visible = False
            Lbl_Rate.Visible = True
            lbl_Darlehensende.Visible = False
            lblpAnfangstilgungP1.Visible = True
            Label_5.Text = "Datum erste Rate"
            Label_3.Visible = True
            lbldVertragsende.Visible = False
            Label_aktTilgungssatz.Visible = False
            lblpTilgungssatzAkt.Visible = False
            but_NeuRate.Visible = True
            Label_aktAnnZi.Text = "Annuität / Zins"
            Label32.Text = "vorauss. Darl.Ende"
        End If
    End Sub

    Private Sub RestlicheDatenBerechnen()

        oForm.STEtoTag() 'Comboboxen die noch fehlen
        '===========
        On Error Resume Next
        ' A missing disagio counts as 0, so the payout below equals the start value.
        If lblwDisagio.Tag Is Nothing Then
            lblwDisagio.Text = "0"
            lblwDisagio.Tag = 0
        End If

        If lblwDisagio.Tag <> Double.MinValue Then
            ' Percent of the start value, rounded to 6 places and shown with 3. For example, 4000
            ' on 200000 gives 2.000.
            lblpDisagioP.Tag = Class_KfmRechnen.KfmRunden(lblwDisagio.Tag * 100 / CDbl(lblwStartwert.Tag), 6)
            lblpDisagioP.Text = Format(lblpDisagioP.Tag, "#0.000")
        End If

        ' Continuing that example, 200000 minus 4000 gives a payout of 196000, which is 98.000
        ' percent.
        lblwAuszahlung.Tag = lblwStartwert.Tag - lblwDisagio.Tag
        lblwAuszahlung.Text = FormatNumber(lblwAuszahlung.Tag, -1)

        lblpAuszahlungP.Tag = Class_KfmRechnen.KfmRunden(lblwAuszahlung.Tag * 100 / CDbl(lblwStartwert.Tag), 6)
        lblpAuszahlungP.Text = Format(lblpAuszahlungP.Tag, "#0.000")

        ' A fee still marked unset is turned into 0. Because its Tag is then 0, the following
        ' block recomputes the percentage as 0.000 and overwrites the empty text set here.
        If lblwGebuehr1A.Tag = Double.MinValue = True Then
            lblwGebuehr1A.Text = "0"
            lblwGebuehr1A.Tag = 0
            lblpGebuehrP1A.Text = ""
            lblpGebuehrP1A.Tag = (Double.MinValue)
        End If '=> Aufruf aus Fk. DarlehneinAuslesen
        If lblwGebuehr1B.Tag = Double.MinValue = True Then
            lblwGebuehr1B.Text = "0"
            lblwGebuehr1B.Tag = 0
            lblpGebuehrP1B.Text = ""
            lblpGebuehrP1B.Tag = (Double.MinValue)
        End If '=> Aufruf aus Fk. DarlehneinAuslesen

        If lblwGebuehr1A.Tag <> Double.MinValue Then
            lblpGebuehrP1A.Tag = Class_KfmRechnen.KfmRunden(lblwGebuehr1A.Tag * 100 / CDbl(lblwStartwert.Tag), 6)
            lblpGebuehrP1A.Text = Format(lblpGebuehrP1A.Tag, "#0.000")
        End If

        If lblwGebuehr1B.Tag <> Double.MinValue Then
            lblpGebuehrP1B.Tag = Class_KfmRechnen.KfmRunden(lblwGebuehr1B.Tag * 100 / CDbl(lblwStartwert.Tag), 6)
            lblpGebuehrP1B.Text = Format(lblpGebuehrP1B.Tag, "#0.000")
        End If

        If Darlehensart = DarlArt.Annuitaetendarlehen Then
            If lblwStartAnnuitaet.Tag <> Double.MinValue Then
                ' The start annuity is turned into a yearly amount using the chosen payment
                ' interval.
                Dim Rate_p_Ziel As Double = M_EinAus.Get_JaehrlicherBetrag(CDbl(lblwStartAnnuitaet.Tag), M_EinAus.GetIntervallNr(comiStartIntervall.Text))
                lblpAnfangstilgungP1.Tag = Class_KfmRechnen.KfmRunden(Rate_p_Ziel * 100 / CDbl(lblwStartwert.Tag), 5)
                ' The initial repayment rate is the yearly rate as a percent of the loan minus the
                ' start interest rate. For example, a yearly 12000 on 200000 is 6.00000, and with
                ' 4 percent interest that leaves 2.000.
                lblpAnfangstilgungP1.Tag -= lblpStartzinssatz.Tag
                lblpAnfangstilgungP1.Text = Format(lblpAnfangstilgungP1.Tag, "#0.000")
            End If
        End If
        '--------------------
        If Darlehensart = DarlArt.Festdarlehen Then
            ' The two fixed dates span exactly one year, so this is a full year's interest on the
            ' start value, computed by the method in ZBM.
            lblwStartAnnuitaet.Tag = Class_KfmRechnen.Zins(ZBM, CDbl(lblwStartwert.Tag), CDbl(lblpStartzinssatz.Tag), #12/31/2001#, #12/31/2002#)

            ' The yearly interest is scaled by GetIntervallNr/12 to get the payment per term. For
            ' example, 8000 with 3 gives 2000.00.
            lblwStartAnnuitaet.Tag = Class_KfmRechnen.KfmRunden((lblwStartAnnuitaet.Tag / 12) * M_EinAus.GetIntervallNr(comiStartIntervall.Text), 2)
            lblwStartAnnuitaet.Text = FormatNumber(lblwStartAnnuitaet.Tag, -1)
        End If
        ' Restores normal error handling, so errors after this method are no longer swallowed.
        On Error GoTo 0

    End Sub

#End Region


    '============ DataGridView Darlehen ändern
#Region "Daten aus Hauptform hierhin auslesen"

    ''' <summary>
    ''' Refills the "current" group from the repayment plan object oDR.oTP. With nurFelderLoeschen
    ''' True, the fields are only emptied and reset, and no plan data is read.
    ''' </summary>
    Private Sub Aktuelle_Daten_Aus_TP_holen(ByVal nurFelderLoeschen As Boolean)

#Region "Präparationen: Ausgabefelder re und li  (...Text, ...Value und .tag) löschen"
        '//============ Präparationen: Ausgabe-Felder re und li löschen
        Dim c As Control
        For Each c In GroupControl_Aktuell.Controls
            ' Only labels with a Fixed3D border are treated as output fields, so captions in the
            ' same group keep their text.
            If (TypeOf c Is Label AndAlso DirectCast(c, Label).BorderStyle = BorderStyle.Fixed3D) = True Then
                c.Text = ""
                c.Tag = Nothing
            End If
        Next c

        lbl_Darlehensart.Text = comiDarlTyp.Text ' für Bericht 
#End Region

        '//============ StartFelder li, die Wert-Tags bilden  für die Berechnung des Tilgungsplans

        lblwWertAktuell.Tag = Nothing ' gemäß Form.Designer
        lblwWertAktuell.Text = 0 'gemäß Form.Designer

        Dim dplEnde As DateTime = DateTime.MinValue
        If nurFelderLoeschen = False Then
            ' The Tags and dplEnde are passed in and read back below. A Tag that stays Nothing
            ' leaves its label blank.
            oDR.oTP.AktuelleDatenZurueckgeben(lblwWertAktuell.Tag, lbldZinsFestBis.Tag, lbl_IntervallAllMon.Tag, lblpZinssatz.Tag, lblwBetrag.Tag, lblpTilgungssatzAkt.Tag, dplEnde, lbldvoraussDarlEnde.Tag)

            '//============ StartFelder, die Text bilden, die auch angezeigt werden
            If Not lblwWertAktuell.Tag Is Nothing Then
                lblwWertAktuell.Text = Format(lblwWertAktuell.Tag, "n")
            End If

            ' An unset date Tag converts to DateTime.MinValue, whose Ticks are 0, so that date
            ' stays blank instead of showing the year 1.
            If CDate(lbldZinsFestBis.Tag).Ticks <> 0 Then
                lbldZinsFestBis.Text = CDate(lbldZinsFestBis.Tag).ToShortDateString
            End If
            If Not lbl_IntervallAllMon.Tag Is Nothing And lbl_IntervallAllMon.Tag <> 0 Then
                lbl_IntervallAllMon.Text = M_EinAus.GetIntervall(CByte(lbl_IntervallAllMon.Tag))
            End If
            If Not lblpZinssatz.Tag Is Nothing Then
                lblpZinssatz.Text = Format(lblpZinssatz.Tag, "#0.00#")
            End If
            If Not lblwBetrag.Tag Is Nothing Then
                lblwBetrag.Text = Format(lblwBetrag.Tag, "n")
            End If
            'al dies gilt nur für Annuität 
            If Not lblpTilgungssatzAkt.Tag Is Nothing Then
                lblpTilgungssatzAkt.Text = Format(lblpTilgungssatzAkt.Tag, "#0.00#")
            End If


            If CDate(lbldvoraussDarlEnde.Tag).Ticks <> 0 Then
                lbldvoraussDarlEnde.Text = CDate(lbldvoraussDarlEnde.Tag).ToShortDateString
            End If
        End If

        '//============ lbldWertDatum füllen, das noch nicht da ist, 
        lbldWertDatum.Text = DateTime.Today.Date.ToShortDateString
        lbldWertDatum.Tag = DateTime.Today.Date
        ' A known plan end becomes the start (Ab) of oDR.oEinAus for both loan kinds. Only for a
        ' fixed loan is it also shown as the single due date.
        If Darlehensart = DarlArt.Festdarlehen And dplEnde <> DateTime.MinValue Then
            lbldfaellig1.Tag = dplEnde
            lbldfaellig1.Text = dplEnde.ToShortDateString
            oDR.oEinAus.Ab = dplEnde
        End If
        If Darlehensart = DarlArt.Annuitaetendarlehen And dplEnde <> DateTime.MinValue Then
            oDR.oEinAus.Ab = dplEnde
        End If

        ' The paid-out amount is always taken from the plan, even when the fields were only
        ' cleared.
        Ausbezahlt = oDR.oTP.AusbezahlterBetrag
    End Sub


#End Region

#Region "Handles"
    
    ''' <summary>
    ''' Runs on every entry of the tab, so the grid is rebound each time. An unsaved loan has no ID
    ''' yet, so the user is sent back to the first tab instead.
    ''' </summary>
    Private Sub TabPage_Aenddaten_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Aenddaten.Enter
        If AenderArt = M_Prog.eAenderArt.Neu Then
            MessageBox.Show("Bitte speichern Sie zuerst das Darlehen (Button 'Speichern' oder 'OK')." & vbCrLf & "Sie können anschließend die Auszahlung oder Darlehenänderungen erfassen.", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TabControl1.SelectedIndex = 0
        Else
            DGV_DarlAenderungen_Einrichten()
        End If
    End Sub

    Private Sub DGV_DarlAenderungen_Einrichten()
        ' The plan object gets this loan's ID before the data view is fetched, so the list below
        ' belongs to this loan.
        oDR.oTP.ID_VermVerb = oDR.oVermVerb.ID
        Dim col As DataGridViewColumn
        ' Mono's grid binds anew when its window is made, dropping the set-up below, so the window
        ' is made first.
        Dim Fenster As IntPtr = DGV_Aend.Handle
        With DGV_Aend
            .DataSource = oDR.oTP.Get_DV_Aenderungsdaten
            ' Every column is hidden first, so only date, type and amount are visible. Each column
            ' name used below must exist in the data view, or the With lines fail.
            For Each col In .Columns
                col.Visible = False
            Next col
            With .Columns("ID")
                .Visible = False
            End With
            With .Columns("ID__idVermVerb")
                .DisplayIndex = 1
                .Visible = False
            End With
            With .Columns("Dat_Datum")
                .DisplayIndex = 2
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Datum"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With
            With .Columns("byt_Art")
                .DisplayIndex = 3
                .Visible = False
            End With
            With .Columns("txt_Art")
                .DisplayIndex = 4
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Art"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            With .Columns("wae_Wert")
                .DisplayIndex = 5
                .Visible = True
                .Width = 100
                .HeaderText = "Betrag / Wert"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
            End With
            With .Columns("jn__Aend")
                .DisplayIndex = 6
                .Visible = False
            End With
            With .Columns("dat_DatumBis")
                .DisplayIndex = 7
                .Visible = False
            End With
            ' Changes are listed in date order, oldest first.
            .Sort(.Columns("Dat_Datum"), System.ComponentModel.ListSortDirection.Ascending)
        End With
    End Sub

    Private Sub DataGridView1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_Aend.CellMouseDown
        'Zeile über Rechtsklick auswählen
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                ' A right click on a header gives row index -1, which throws. The empty Catch
                ' simply ignores that click.
                DGV_Aend.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Context menu, double click and buttons all lead to the same three routines: change, delete
    ''' and new.
    ''' </summary>
    Private Sub AendernTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AendernTSMI.Click
        Darlehensaenderung_aendern()
    End Sub


    Private Sub DGV_Aend_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV_Aend.MouseDoubleClick
        Darlehensaenderung_aendern()
    End Sub

    Private Sub LoeschenTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoeschenTSMI.Click
        Darlehensaenderung_Loeschung()
    End Sub

    Private Sub NeuAnlegenTSMI_Click_(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuAnlegenTSMI.Click
        Darlehensaenderung_Neuanlage_Auswahl()
    End Sub

    Private Sub but_Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Aendern.Click
        Darlehensaenderung_aendern()
    End Sub

    Private Sub but_Loeschen_DAenderg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen_DAenderg.Click
        Darlehensaenderung_Loeschung()
    End Sub

    Private Sub but_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu.Click
        Darlehensaenderung_Neuanlage_Auswahl()
    End Sub

    ''' <summary>
    ''' Each button passes a fixed key naming the kind of change, so Darlehensaenderung_Neuanlage
    ''' must know these exact strings.
    ''' </summary>
    Private Sub but_NeuAuszahlung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuAuszahlung.Click
        Darlehensaenderung_Neuanlage("Auszahlung")
    End Sub

    Private Sub but_NeuDisagioGebuehr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuDisagioGebuehr.Click
        Darlehensaenderung_Neuanlage("DisagioGebuehr")
    End Sub

    Private Sub but_NeuZinssatz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuZinssatz.Click
        Darlehensaenderung_Neuanlage("Zinssatz")
    End Sub

    ''' <summary>
    ''' This button is shown only for annuity loans (see Darlehenstyp_einrichten), since only they
    ''' have a rate to change.
    ''' </summary>
    Private Sub but_NeuRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuRate.Click
        Darlehensaenderung_Neuanlage("Annuitaet")
    End Sub

    Private Sub but_NeuKontostand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuKontostand.Click
        Darlehensaenderung_Neuanlage("Kontostand")
    End Sub

    Private Sub but_NeuSondertilgung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuSondertilgung.Click
        Darlehensaenderung_Neuanlage("Sondertilgung")
    End Sub

    Private Sub Darlehensaenderung_Neuanlage_Auswahl()
        Dim Ergebnis As String

        ' Same guard as on the tab: changes need a saved loan.
        If AenderArt = M_Prog.eAenderArt.Neu Then
            MessageBox.Show("Das Darlehen wurde noch nicht angelegt." & vbCrLf & "Bitte speichern Sie zuerst das Darlehen mit dem Button [Speichern]", "Auszahlung, Darlehensänderung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        Dim Ausw As New Form_AnnAendWahl
        Ausw.ShowDialog()
        ' The choice is read after the modal dialog returns but before it is closed and disposed.
        ' It is passed on unchanged, whatever the user picked.
        Ergebnis = Ausw.Get_Ergebnis
        Ausw.Close()
        Ausw.Dispose()
        Darlehensaenderung_Neuanlage(Ergebnis)
    End Sub
#End Region

End Class
