' Runs the savings-account form's secondary pages: the payment-plan chart, the documents tab, the
' information tab, tab paging and the balance calculation. The payment plan is rebuilt from the
' values held in the input controls' Tag properties and shown by a chart form embedded in a panel.
' The chart raises SteuerChanged to ask for a recalculation with a new selection and tax flag.
' Child forms are embedded as borderless, non-top-level forms docked to fill their container. The
' back and forward buttons are kept enabled or disabled to match the selected tab.
Option Strict On
Option Explicit On 
Imports DevExpress.XtraGauges.Win
Imports DevExpress.XtraGauges.Core.Model

Partial Public Class Form_Sparkonto
    Inherits System.Windows.Forms.Form

    '#################################################################################################################
#Region "Zahlungsplan zeichnen"

    Private Sub ChZP_einbetten()
        ' The handler is detached before the old chart is disposed, so the discarded instance can
        ' no longer trigger a recalculation on this form.
        If fDiaZP IsNot Nothing Then
            RemoveHandler fDiaZP.SteuerChanged, AddressOf Zahlungsplan_berechnen
            PanelDiaZP.Controls.Remove(fDiaZP)
            fDiaZP.Dispose()
        End If
        ' The new chart gets whatever oSp.oZP holds at this moment, so it must be embedded after
        ' the plan object it should show is in place.
        fDiaZP = New Form_ChartZP(oSp.oZP)
        AddHandler fDiaZP.SteuerChanged, AddressOf Zahlungsplan_berechnen
        With fDiaZP
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill
            Me.PanelDiaZP.Controls.Add(fDiaZP)
            fDiaZP.BringToFront()
            fDiaZP.Show()
            ' Processes pending messages so the embedded chart can paint before the caller
            ' continues.
            Application.DoEvents()
        End With
    End Sub

    ''' <summary>
    ''' Handles the chart's SteuerChanged event. The plan is recalculated before Aufruf, so the
    ''' chart redraws from the fresh data using the stored selection.
    ''' </summary>
    Private Sub Zahlungsplan_berechnen(ByVal czwahl1 As Byte, ByVal mitSteuer As Boolean)
        CZWahl = czwahl1
        Zahlungsplan_berechnen(mitSteuer)
        fDiaZP.Aufruf(CZWahl, False, False, True)
    End Sub
    ''' <summary>
    ''' Every input is read from a control's Tag, not its Text, so KontoStand_berechnen runs
    ''' STEtoTag first. A Tag that is Nothing or cannot be converted makes the CDbl, CDate or CByte
    ''' casts throw.
    ''' </summary>
    Private Sub Zahlungsplan_berechnen(ByVal mitSteuer As Boolean)
        Dim StFrei As Boolean
        Dim KiSt As Double
        Dim BezugKiSt As Boolean
        ' The contract owner's key comes from the combo box Tag. BezugKiSt and KiSt, as they stand
        ' after this call, go into the plan defaults.
        M_Prog.oPersonen.SteuerZastKirche(CByte(Me.comiVertragseigner.Tag), StFrei, BezugKiSt, KiSt)
        oSp.oZP.Vorgaben_Setzen(MitSteuer, True, BezugKiSt, False, KiSt, 0, 2000, 0)
        ' The savings-rate values are passed even when the checkbox is off; its Checked state is
        ' passed alongside them.
        Call oSp.Zahlungsplan_Fuellen( _
            CDbl(Me.txtwKontostand.Tag), _
            Me.dtp_DatumKtoStand.Value, _
            CDate(Me.TxtdAb.Tag), _
            CDate(Me.TxtdBis.Tag), _
            CDbl(Me.txtpHabenzinssatz.Tag), _
            12, _
            DateSerial(2000, 12, 30), _
            chk_Sparraten.Checked, _
            CDbl(Me.txtwRate.Tag), _
            CByte(Me.ComiIntervallAllMonRaten.Tag), _
            CDate(Me.txtdRateAb.Tag), _
            CDate(Me.txtdRateBis.Tag))
    End Sub

    Private Sub TabPageZPChart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageZPChart.Leave
        Try
            ' Keeps the chart's current selection in CZWahl when the tab is left; any failure is
            ' ignored.
            If Not fDiaZP Is Nothing Then CZWahl = fDiaZP.CZWahl
        Catch ex As Exception
        End Try
    End Sub

#End Region

    '#################################################################################################################
#Region "Dokumente"

    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter

        ' A new contract without an ID gets one here, so the documents form always has a key. In
        ' other edit modes an empty ID is reported and no form is shown.
        If Me.ID_Vertrag = Guid.Empty And AenderArt = M_Prog.eAenderArt.Neu Then
            Me.ID_Vertrag = Guid.NewGuid
        End If
        If Me.ID_Vertrag = Guid.Empty Then
            Class_Fehler.Fehler("Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString)
        Else
            ' A new documents form is built on each Enter, and Leave removes and disposes it, so
            ' the two handlers must stay paired.
            FDoc = New Form_Dokumente(ID_Vertrag)
            With FDoc
                .TopLevel = False
                .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                .Dock = DockStyle.Fill
                Me.TabPageDokumente.Controls.Add(FDoc)
                FDoc.BringToFront()
                FDoc.Show()
            End With
            Me.Activate()
        End If
    End Sub

    Private Sub TabPageDokumente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave
        Try
            ' If Enter created no form, FDoc is Nothing; the exception raised by Close is caught
            ' and ignored.
            Me.TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception
        End Try
    End Sub

#End Region

    '#################################################################################################################
#Region "Informationen"

    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter
        ' The information page is built only once. If construction throws, FInfo stays Nothing and
        ' the next Enter tries again.
        If FInfo Is Nothing Then
            Try
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(FormNr))
                With FInfo
                    .TopLevel = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    Me.TabPageInformationen.Controls.Add(FInfo)
                    FInfo.BringToFront()
                    FInfo.Show()
                End With
                Me.Activate()
            Catch Exp As Exception
                Class_Fehler.Fehler(Exp)
            End Try
        End If
    End Sub

#End Region

    Private Sub lbl_Sicherheit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_KreditSicherheit.Click
        Class_Sicherheiten.Sicherheit_anzeigen(oSp.oVermVerb.ID)
    End Sub

    Private Sub but_zurueck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_zurueck.Click
        blaettern(False)
    End Sub

    Private Sub but_weiter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_weiter.Click
        Blaettern(True)
    End Sub

    Private Sub but_weiter1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TabControl1.SelectedIndex = 2
    End Sub

    Private Sub but_zurueck2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TabControl1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Moves one tab and stops at either end. With five tabs, forward from index 4 changes nothing
    ''' and leaves forward disabled. The button states are set here as well because a move that
    ''' doesn't change the index raises no SelectedIndexChanged.
    ''' </summary>
    Private Sub blaettern(ByVal weiter As Boolean)
        With TabControl1
            If weiter Then
                If .SelectedIndex < .TabCount - 1 Then
                    .SelectedIndex = .SelectedIndex + 1
                End If
            Else
                If .SelectedIndex > 0 Then
                    .SelectedIndex = .SelectedIndex - 1
                End If
            End If

            If .SelectedIndex = 0 Then
                Me.but_zurueck.Enabled = False
            Else : Me.but_zurueck.Enabled = True
            End If

            If .SelectedIndex = .TabCount - 1 Then
                Me.but_weiter.Enabled = False
            Else : Me.but_weiter.Enabled = True
            End If
        End With
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If Me.TabControl1.SelectedIndex = 0 Then
            Me.but_zurueck.Enabled = False
        Else : Me.but_zurueck.Enabled = True
        End If

        If Me.TabControl1.SelectedIndex = Me.TabControl1.TabCount - 1 Then
            Me.but_weiter.Enabled = False
        Else : Me.but_weiter.Enabled = True
        End If
    End Sub

    Private Sub chk_Sparraten_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Sparraten.CheckedChanged
        ' The rate inputs are editable only while savings rates are switched on.
        GroupBox_Sparraten.Enabled = DirectCast(sender, CheckBox).Checked
    End Sub

    Private Sub TabControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TabControl1.KeyDown
        Try
            ' F12 shows the plan's data view in a modal grid. Nothing opens when there is no plan
            ' or no view, and the dialog is disposed after it closes.
            If e.KeyCode = Keys.F12 Then
                If Not IsNothing(Me.oSp.oZP) Then
                    If oSp.oZP.GetDV Is Nothing Then Exit Sub
                    Dim oRefForm As New Form_DataGridView(oSp.oZP.GetDV)
                    oRefForm.ShowDialog()
                    oRefForm.Dispose()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub but_RechnenKtoStand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_RechnenKtoStand.Click
        Cursor = Cursors.WaitCursor
        KontoStand_berechnen()
        Cursor = Cursors.Default
    End Sub

    Private Function KontoStand_berechnen() As Boolean
        ' Edited values are copied into the Tags before validation, because validation and the
        ' calculation read from them.
        oForm.STEtoTag()
        ' If validation fails, it returns False and leaves the existing plan untouched.
        If Not Validierung(True) Then Return False

        ' A fresh plan object is created for each calculation, so no results from an earlier run
        ' carry over.
        Me.oSp.oZP = New Class_Zahlungsplan

        Call Zahlungsplan_berechnen(False)
        ' Shows the calculated balance as of today.
        Me.lblwWertaktuell.Text = FormatNumber(Me.oSp.oZP.GetKontostand(Today.Date))
        Return True
    End Function

    Private Sub but_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the savings-account topic from the help file.
        Call Help.ShowHelp(Me, M_Prog.HilfePfad, "sparkonto.htm")
    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click

    End Sub
End Class
