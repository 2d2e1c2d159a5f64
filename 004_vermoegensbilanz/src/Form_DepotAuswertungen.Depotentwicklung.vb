' Handlers and helpers for two chart areas of the depot analysis form. One area is the
' per-security charts ChartControlWPs and ChartControl3, whose series visibility, value labels,
' sort order, label angle, hover hints and print preview follow the form's controls. The other is
' the depot development chart ChartControl_DE. Chart_Depotentwicklung loads DT_DE once, binds it
' to the DP and GV series, then builds a date axis whose start depends on the chosen period radio
' button. Most handlers return at once while the form's Start field is set, so control changes
' during that phase do not touch the charts.
Imports ChartFX.Lite
Imports DevExpress.XtraCharts

Partial Public Class Form_DepotAuswertungen
    Inherits System.Windows.Forms.Form

    'Class Dep-Ent


    Private Sub rad_wpsEinst_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad_wpsInvSt.CheckedChanged, rad_wpsGV.CheckedChanged, rad_wpsBeides.CheckedChanged
        If Start Then Exit Sub
        ' CheckedChanged fires for the button being cleared as well as the one being set, so only
        ' the newly checked button proceeds.
        If CType(sender, RadioButton).Checked = False Then Exit Sub
        ' Relies on ChartControlWPs and ChartControl3 each having series named Investiert, Stand,
        ' Gewinn and Verlust, and both charts get identical visibility.
        With ChartControlWPs

            Select Case CType(sender, RadioButton).Name
                Case "rad_wpsInvSt"
                    .Series("Investiert").Visible = True
                    .Series("Stand").Visible = True
                    .Series("Gewinn").Visible = False
                    .Series("Verlust").Visible = False
                Case "rad_wpsGV"
                    .Series("Investiert").Visible = False
                    .Series("Stand").Visible = False
                    .Series("Gewinn").Visible = True
                    .Series("Verlust").Visible = True
                Case "rad_wpsBeides"
                    .Series("Investiert").Visible = True
                    .Series("Stand").Visible = True
                    .Series("Gewinn").Visible = True
                    .Series("Verlust").Visible = True
            End Select
        End With
        With ChartControl3
            Select Case CType(sender, RadioButton).Name
                Case "rad_wpsInvSt"
                    .Series("Investiert").Visible = True
                    .Series("Stand").Visible = True
                    .Series("Gewinn").Visible = False
                    .Series("Verlust").Visible = False
                Case "rad_wpsGV"
                    .Series("Investiert").Visible = False
                    .Series("Stand").Visible = False
                    .Series("Gewinn").Visible = True
                    .Series("Verlust").Visible = True
                Case "rad_wpsBeides"
                    .Series("Investiert").Visible = True
                    .Series("Stand").Visible = True
                    .Series("Gewinn").Visible = True
                    .Series("Verlust").Visible = True
            End Select
        End With
    End Sub


    Private Sub Chk_Betragsanzeige_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_Betragsanzeige.CheckedChanged
        If Start Then Exit Sub
        ' Every series in both charts gets its value labels shown or hidden to match the checkbox,
        ' including series that are currently invisible.
        For Each oSeries As DevExpress.XtraCharts.Series In Me.ChartControlWPs.Series
            oSeries.Label.Visible = Chk_Betragsanzeige.Checked
        Next
        For Each oSeries As DevExpress.XtraCharts.Series In Me.ChartControl3.Series
            oSeries.Label.Visible = Chk_Betragsanzeige.Checked
        Next
        Me.ChartControlWPs.Update()
        Me.ChartControl3.Update()
    End Sub
    Private Sub Rad_Sortierung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad_sortBez.CheckedChanged, rad_SortGVP.CheckedChanged, Rad_SortGV.CheckedChanged
        If Start Then Exit Sub
        If CType(sender, RadioButton).Checked = False Then Exit Sub
        ' The name is lower-cased before matching, so the cases are written in lower case
        ' regardless of how the controls are named.
        Select Case CType(sender, RadioButton).Name.ToLower
            Case "rad_sortgv"
                ' The sort expressions name columns of the view DV, and the DESC sorts put the
                ' largest gain or return first.
                DV.Sort = "wae_GewinnVerlust DESC"
            Case "rad_sortbez"
                DV.Sort = "txt_Bezeichnung"
            Case "rad_sortgvp"
                DV.Sort = "dbl_Rendite DESC"
        End Select
        ' Reassigning the same DataView as data source makes the chart take up the new row order;
        ' only ChartControlWPs is re-sorted, not ChartControl3.
        Me.ChartControlWPs.DataSource = DV
        Me.ChartControlWPs.Update()
    End Sub

    Private Sub chk_LabelGrad_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_LabelGrad.CheckedChanged
        If Start Then Exit Sub
        ' Only the x-axis labels of ChartControlWPs are tilted, to 30 degrees with antialiasing,
        ' or reset to horizontal.
        If Me.chk_LabelGrad.Checked Then
            CType(Me.ChartControlWPs.Diagram, XYDiagram).AxisX.Label.Angle = 30
            CType(CType(Me.ChartControlWPs.Diagram, XYDiagram).AxisX.Label, DevExpress.XtraCharts.TitleBase).Antialiasing = True
        Else
            CType(Me.ChartControlWPs.Diagram, XYDiagram).AxisX.Label.Angle = 0
            CType(CType(Me.ChartControlWPs.Diagram, XYDiagram).AxisX.Label, DevExpress.XtraCharts.TitleBase).Antialiasing = False
        End If
    End Sub

    Private Sub chartControl2_ObjectHotTracked(ByVal sender As Object, ByVal e As DevExpress.XtraCharts.HotTrackEventArgs) Handles ChartControlWPs.ObjectHotTracked
        ' AdditionalObject is a SeriesPoint only when the pointer is over a data point; anything
        ' else hides the hint.
        Dim p As DevExpress.XtraCharts.SeriesPoint = TryCast(e.AdditionalObject, DevExpress.XtraCharts.SeriesPoint)
        Try
            If p IsNot Nothing Then
                ' The hint shows the point's argument, then the series legend text and its first
                ' value formatted with FormatNumber. Any exception while building it, such as a
                ' missing series in HitInfo, just hides the hint.
                ToolTipController1.ShowHint(p.Argument.ToString & vbCrLf & e.HitInfo.Series.LegendText & ": " & FormatNumber(p.Values(0)))
            Else
                ToolTipController1.HideHint()
            End If
        Catch ex As Exception
            ToolTipController1.HideHint()
        End Try
    End Sub
    Private Sub chartControl3_ObjectHotTracked(ByVal sender As Object, ByVal e As DevExpress.XtraCharts.HotTrackEventArgs) Handles ChartControl3.ObjectHotTracked
        Dim p As DevExpress.XtraCharts.SeriesPoint = TryCast(e.AdditionalObject, DevExpress.XtraCharts.SeriesPoint)
        Try
            If p IsNot Nothing Then
                ' Same as the ChartControlWPs handler, but without the point's argument in the
                ' hint.
                ToolTipController1.ShowHint(e.HitInfo.Series.LegendText & ": " & FormatNumber(p.Values(0)))
            Else
                ToolTipController1.HideHint()
            End If
        Catch ex As Exception
            ToolTipController1.HideHint()
        End Try
    End Sub

    Private Sub but_wps_DruckExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_wps_DruckExport.Click
        With Me.ChartControlWPs
            ' Settings are changed on the visible chart itself, so titles 0 and 1 stay visible on
            ' screen after the preview. The chart needs at least two titles.
            .OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom

            .Titles(1).Text = Me.Ueberschrift
            .Titles(0).Visible = True
            CType(.Titles(1), DevExpress.XtraCharts.TitleBase).Visible = True

            .Update()
            Dim oDruck As New Class_Druckvorschau(Me.ChartControlWPs, True, "", "")
            oDruck.but_ZeigeDruckvorschau()
        End With
    End Sub


    Private Sub Chart_Depotentwicklung()
        ' The order matters: DT_DE must be bound before x_Datumsachse_einrichten runs, because
        ' StartDatum_ermitteln reads the chart's DataSource to find the earliest date.
        Me.Cursor = Cursors.WaitCursor
        Me.TabControl.SelectedTab = Me.TabControl.TabPages.Item("TabPage_DE")
        ' DT_DE is fetched only once through oDE, with TSProgressBar passed in; later calls reuse
        ' the cached table until Daten_DE_geladen is reset.
        If Not Daten_DE_geladen Then
            DT_DE = oDE.Daten_Depotentwicklung_ermitteln(TSProgressBar)
            Daten_DE_geladen = True
        End If
        Depotentwicklung_DiagrammAnDTanbinden()
        x_Datumsachse_einrichten()
        Me.ChartControl_DE.RefreshData()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Depotentwicklung_DiagrammAnDTanbinden()
        ' Bind chart to data table
        With Me.ChartControl_DE
            CType(.Titles(0), DevExpress.XtraCharts.Title).Text = "Depotentwicklung"
            CType(.Titles(1), DevExpress.XtraCharts.Title).Text = Ueberschrift
            .Legend.Visible = True
            CType(.Titles(2), DevExpress.XtraCharts.Title).Text = "ohne Zinserträge bei Anleihen"

            CType(.Diagram, XYDiagram).AxisY.Title.Visible = False
            CType(CType(.Diagram, XYDiagram).AxisY.Title, DevExpress.XtraCharts.Title).Text = ""

            ' Clearing the value members first keeps repeated binding from appending Summe1 or
            ' Summe2 a second time.
            For Each serie As DevExpress.XtraCharts.Series In .Series
                serie.ValueDataMembers.Clear()
            Next
            ' Without data the method stops here, leaving both series unbound and their visibility
            ' unchanged.
            If DT_DE Is Nothing Then Exit Sub
            .DataSource = DT_DE

            ' DP plots Summe1 and GV plots Summe2 against Datum as area series. Both start hidden
            ' and are shown below according to the three view radio buttons.
            With .Series("DP")
                .Visible = False
                .ArgumentScaleType = ScaleType.DateTime
                .ArgumentDataMember = "Datum"
                .ValueDataMembers.AddRange(New String() {"Summe1"})
                .ValueScaleType = ScaleType.Numerical
                CType(.View, AreaSeriesView).Transparency = 135
                .View.Color = Color.FromArgb(135, 97, 175, 32)
            End With
            With .Series("GV")
                .Visible = False
                .ArgumentScaleType = ScaleType.DateTime
                .ArgumentDataMember = "Datum"
                .ValueDataMembers.AddRange(New String() {"Summe2"})
                .ValueScaleType = ScaleType.Numerical
                CType(.View, AreaSeriesView).Transparency = 140
                .View.Color = Color.FromArgb(135, 205, 86, 51)
            End With


            If rad_Depotentwicklung.Checked Then .Series("DP").Visible = True
            If rad_GewinnVerlust.Checked Then .Series("GV").Visible = True
            If rad_Beides.Checked Then
                .Series("DP").Visible = True
                .Series("GV").Visible = True
            End If
        End With
    End Sub

    Private Sub but_Zeitraum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad_1J.CheckedChanged, rad_10J.CheckedChanged, rad_2J.CheckedChanged, rad_3J.CheckedChanged, rad_5J.CheckedChanged, rad_2Mon.CheckedChanged, rad_6Mon.CheckedChanged
        If Start Then Exit Sub
        ' sender is used late-bound here, and only the button that became checked continues, so
        ' each period change redraws once.
        If sender.checked = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        With Me.ChartControl_DE
            x_Datumsachse_einrichten()
            .RefreshData()
            .Refresh()
        End With
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns the earliest Datum in the bound table, moved forward to today minus the chosen
    ''' period when that is later. For example, with data beginning eight years back and 1 year
    ''' selected, the start becomes one year before today. With data beginning four months back and
    ''' 1 year selected, the earliest row's date is kept.
    ''' </summary>
    Private Function StartDatum_ermitteln() As Date
        Dim StartDatum As Date = #12:00:00 AM#
        With Me.ChartControl_DE
            ' Startdatum ermitteln
            If TypeOf .DataSource Is DataTable Then
                Dim arrData() As DataRow = .DataSource.Select("", "Datum")
                ' With no rows the function leaves here and returns today's date, not a period
                ' start.
                If arrData.Length = 0 Then Return Today.Date
                StartDatum = arrData(0)("Datum")
            End If
            If rad_Alles.Checked Then
                '   StartDatum automatisch ermittelt
            End If
            If rad_2Mon.Checked Then If Today.Date.AddMonths(-2) > StartDatum Then StartDatum = Today.Date.AddMonths(-2)
            If rad_6Mon.Checked Then If Today.Date.AddMonths(-6) > StartDatum Then StartDatum = Today.Date.AddMonths(-6)
            If rad_1J.Checked Then If Today.Date.AddYears(-1) > StartDatum Then StartDatum = Today.Date.AddYears(-1)
            If rad_2J.Checked Then If Today.Date.AddYears(-2) > StartDatum Then StartDatum = Today.Date.AddYears(-2)
            If rad_3J.Checked Then If Today.Date.AddYears(-3) > StartDatum Then StartDatum = Today.Date.AddYears(-3)
            If rad_5J.Checked Then If Today.Date.AddYears(-5) > StartDatum Then StartDatum = Today.Date.AddYears(-5)
            If rad_10J.Checked Then If Today.Date.AddYears(-10) > StartDatum Then StartDatum = Today.Date.AddYears(-10)
        End With
        Return StartDatum
    End Function
    Private Sub x_Datumsachse_einrichten()
        With Me.ChartControl_DE
            If Start Then Exit Sub
            CType(.Diagram, XYDiagram).AxisX.CustomLabels.Clear()

            Dim StartDatum As Date = StartDatum_ermitteln()
            'MinorsAnzeigen als labels sonst nur MajorLabels
            Dim MajorLabelsAnzeigen As Boolean
            Dim Xdate As Date = StartDatum
            Dim Endedate As Date = Today.Date
            ' Spans under 20 months get monthly labels starting on the first of the start month;
            ' longer spans get yearly labels starting on January 1 of the start year. For example,
            ' a start 14 months back gives about 15 monthly labels, while a start eight years back
            ' gives about nine yearly ones.
            If StartDatum.AddMonths(20) > Endedate Then
                MajorLabelsAnzeigen = True
                Xdate = DateSerial(Xdate.Year, Xdate.Month, 1)
            Else
                MajorLabelsAnzeigen = False
                Xdate = DateSerial(Xdate.Year, 1, 1)
            End If

            ' The axis minimum is the rounded-down label start, so the first label sits at the
            ' left edge even if data begin mid-month or mid-year.
            CType(.Diagram, XYDiagram).AxisX.Range.MinValue = Xdate
            CType(.Diagram, XYDiagram).AxisX.CustomLabels.Clear()
            ' The loop body runs at least once, and it ends with Xdate at the first label position
            ' after today.
            Do
                Dim Label As New CustomAxisLabel
                Label.Name = Xdate.ToShortDateString
                Label.AxisValue = Xdate
                CType(.Diagram, XYDiagram).AxisX.CustomLabels.Add(Label)
                If MajorLabelsAnzeigen Then
                    Xdate = Xdate.AddMonths(1)
                Else
                    Xdate = Xdate.AddYears(1)
                End If
            Loop Until Xdate > Endedate
            CType(CType(.Diagram, XYDiagram).AxisX.Label, DevExpress.XtraCharts.TitleBase).Visible = True

            '    ' minorLabels
            If MajorLabelsAnzeigen Then
                ' In monthly mode one more label is added at that first position after today and
                ' used as the axis maximum, so the last month is closed by a label.
                Dim Label As New CustomAxisLabel
                Label.Name = Xdate.ToShortDateString
                Label.AxisValue = Xdate
                CType(.Diagram, XYDiagram).AxisX.CustomLabels.Add(Label)
                CType(.Diagram, XYDiagram).AxisX.Tickmarks.MinorVisible = False
                CType(.Diagram, XYDiagram).AxisX.MinorCount = 2
                CType(.Diagram, XYDiagram).AxisX.Range.MaxValue = Xdate
            End If
            If Not MajorLabelsAnzeigen Then
                CType(.Diagram, XYDiagram).AxisX.Tickmarks.MinorVisible = True
                CType(.Diagram, XYDiagram).AxisX.MinorCount = 5
                ' In yearly mode the axis ends one month after today instead of at the next
                ' January, so the right edge is not stretched by up to a year.
                CType(.Diagram, XYDiagram).AxisX.Range.MaxValue = Endedate.AddMonths(1)
            End If
        End With
    End Sub

    Private Sub rad_GewinnVerlust_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad_Beides.CheckedChanged, rad_GewinnVerlust.CheckedChanged, rad_Depotentwicklung.CheckedChanged
        If Start Then Exit Sub
        ' There is no Checked guard, so this runs for both the cleared and the newly set button;
        ' it reads the current states, so both calls give the same result.
        With Me.ChartControl_DE
            If rad_Depotentwicklung.Checked Then
                .Series("DP").Visible = True
                .Series("GV").Visible = False
            End If
            If rad_GewinnVerlust.Checked Then
                .Series("DP").Visible = False
                .Series("GV").Visible = True
            End If
            If rad_Beides.Checked Then
                .Series("DP").Visible = True
                .Series("GV").Visible = True
            End If
            ' Title 0 follows the view choice, and title 1 is refreshed from Ueberschrift each
            ' time.
            If rad_Depotentwicklung.Checked Then CType(.Titles.Item(0), DevExpress.XtraCharts.Title).Text = "Depotentwicklung"
            If rad_GewinnVerlust.Checked Then CType(.Titles.Item(0), DevExpress.XtraCharts.Title).Text = "Gewinn / Verlust"
            If rad_Beides.Checked Then CType(.Titles.Item(0), DevExpress.XtraCharts.Title).Text = "Depotentwicklung - Gewinn/Verlust"

            CType(.Titles.Item(1), DevExpress.XtraCharts.Title).Text = Ueberschrift
            .Refresh()
        End With

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Tabelle_DE.Click
        ' Opens a separate grid window on the cached DT_DE table; it is shown modelessly, so the
        ' form stays usable.
        Dim TabelleFenster As New Form_DataGridView(DT_DE)
        TabelleFenster.Show()

    End Sub


    Private Sub but_DE_DruckExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_DE_DruckExport.Click
        Dim ChartClone As ChartControl
        ' Printing works on a clone, so the zoom print mode is never set on the on-screen chart.
        ChartClone = CType(Me.ChartControl_DE.Clone, ChartControl)
        With ChartClone
            .OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
            .Update()
            Dim oDruck As New Class_Druckvorschau(ChartClone, True, "", "")
            oDruck.but_ZeigeDruckvorschau()
            ' The clone is disposed right after but_ZeigeDruckvorschau returns, so it exists only
            ' for the length of that call.
            ChartClone.Dispose()
        End With
    End Sub
End Class
