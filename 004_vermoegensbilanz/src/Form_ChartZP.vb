' Embeds a chart form and a payment-plan form in the two panels of a split container, fills both
' from one payment-plan object and shows its return in a label. Aufruf must run after
' construction, because it creates both child forms before handing them data. Radio buttons pick
' which panels are visible and keep CZWahl in step. A tax checkbox passes CZWahl and its state
' outward through SteuerChanged and rebuilds the text that the details button shows.
Imports DevExpress.XtraNavBar

Public Class Form_ChartZP

    Dim fZP As Form_Zahlungsplan
    Dim fDia As Form_Chart
    Dim oZP As Class_Zahlungsplan

    ''' <summary>Nur Chart (1), nur ZP (2) oder sowohl ZP als auch Chart (3) anzeigen?</summary>
    Public CZWahl As Byte

    Sub New(ByVal ozp1 As Class_Zahlungsplan)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        oZP = ozp1
    End Sub

    Public Sub Aufruf(ByVal CZWahl1 As Byte, ByVal SpalteAuszahlungAnzeigen As Boolean, ByVal SpalteSteuerKursGewinnAnzeigen As Boolean, ByVal NoChartSteps As Boolean)
        CZWahl = CZWahl1

        Chart_einbetten()
        Zahlungsplan_einbetten()
        ' The fill and clear calls bracket only the chart call, so whatever the fill adds is there
        ' while fDia reads oZP and gone again before fZP reads it.
        oZP.TageAuffuellenFuerDiagramm()
        fDia.Aufruf(oZP, NoChartSteps)
        oZP.AufgefuellteTageWiederLeeren()
        fZP.ZeigeZahlungsplan(oZP, SpalteAuszahlungAnzeigen, SpalteSteuerKursGewinnAnzeigen)

        Dim dblRendite As Double = oZP.GetRendite
        ' A negative return blanks the label instead of showing a percentage.
        If dblRendite < 0 Then
            lbl_Rendite.Text = ""
        Else
            ' The value is rounded to three decimals and then shown with two, e.g. 4.5678 becomes
            ' 4.568 and is shown as "Rendite: 4.57%".
            dblRendite = Class_KfmRechnen.KfmRunden(dblRendite, 3)
            lbl_Rendite.Text = "Rendite: " & Format(dblRendite, "#0.00") & "%"
        End If

        ' Setting Checked raises CheckedChanged, which runs RadiobuttonsChanged and collapses the
        ' panels; a value outside 1 to 3 leaves every button and panel unchanged.
        Select Case CZWahl   'die wiederholung ist wichtig !
            Case 1
                rad_Chart.Checked = True
            Case 2
                rad_ZP.Checked = True
            Case 3
                rad_ChZP.Checked = True
        End Select
    End Sub

    Private Sub Zahlungsplan_einbetten()
        fZP = New Form_Zahlungsplan
        With fZP
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill
            Me.SplitC.Panel2.Controls.Add(fZP)
            fZP.BringToFront()
            fZP.Show()
        End With
    End Sub
    Private Sub Chart_einbetten()
        fDia = New Form_Chart
        With fDia
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill
            Me.SplitC.Panel1.Controls.Add(fDia)
            fDia.BringToFront()
            fDia.Show()
        End With
    End Sub

    Private Sub rad_Chart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Chart.CheckedChanged
        RadiobuttonsChanged()
    End Sub
    Private Sub rad_ChZP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_ChZP.CheckedChanged
        RadiobuttonsChanged()
    End Sub
    Private Sub rad_ZP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_ZP.CheckedChanged
        RadiobuttonsChanged()
    End Sub
    ''' <summary>
    ''' Each switch raises CheckedChanged on both the old and the new button, so this runs twice but
    ''' always reads the current state. A SplitContainer keeps at most one panel collapsed, so
    ''' collapsing one panel expands the other.
    ''' </summary>
    Private Sub RadiobuttonsChanged()
        If Me.rad_Chart.Checked Then
            Me.SplitC.Panel2Collapsed = True
            CZWahl = 1
        End If
        If Me.rad_ZP.Checked Then
            Me.SplitC.Panel1Collapsed = True
            CZWahl = 2
        End If
        If Me.rad_ChZP.Checked Then
            Me.SplitC.Panel1Collapsed = False
            Me.SplitC.Panel2Collapsed = False
            CZWahl = 3
        End If
    End Sub

    '----------------------------------------------------------------------------------------
    ''' <summary>Änderung nach außen geben</summary>
    Public Event SteuerChanged(ByVal czwahl As Byte, ByVal data As Boolean)
    ''' <summary>
    ''' The event goes out before stext is rebuilt, using the CZWahl that the radio buttons last
    ''' set.
    ''' </summary>
    Private Sub Chk_ZastAbzug_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_ZastAbzug.CheckedChanged
        RaiseEvent SteuerChanged(CZWahl, Chk_ZastAbzug.Checked)

        stext = "berücksichtigt wurden: "
        If oZP.ZASTAbSt = True Then
            stext &= vbNewLine & "- Zinsabschlagsteuer 30% (bis 2008) bzw. Zinsabgeltungssteuer 25% (ab 2009)"
            If oZP.Soli = True Then
                stext &= vbNewLine & "- Solidaritätszuschlag " & Format(oZP.GetSoliSatz, "#0.00") & "% (von ZAST/Abg.St.)"
            End If
            If oZP.KirSt = True Then
                stext &= vbNewLine & "- Kirchensteuer " & Format(oZP.KirStSatz, "#0.00") & "% (von Abg.St., ab 2009)"
            End If
            stext &= vbNewLine & "   (unabhängig von einem eventuell vorliegenden Freistellungsauftrag)"
        End If
        If oZP.QuSt = True Then
            stext &= vbNewLine & "- Quellensteuer " & FormatNumber(oZP.QuStSatz) & "%"
        End If
        ' If no tax flag added a line, the header alone stays, and it is replaced by an empty
        ' text.
        If stext = "berücksichtigt wurden: " Then
            stext = ""
        End If

        But_steuerdetails.Visible = oZP.ZASTAbSt
    End Sub
    ''' <summary>
    ''' Until the checkbox first changes, stext is Nothing, so the details button shows an empty
    ''' message.
    ''' </summary>
    Dim stext As String
    Private Sub But_steuerdetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_steuerdetails.Click
        MessageBox.Show(stext, "Steuerabzug")
    End Sub

End Class
