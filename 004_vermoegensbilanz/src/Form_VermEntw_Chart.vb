' Shows a DevExpress chart of asset, liability or net figures for a customer, filtered by person,
' date range, month interval and category or detail view. Form_Load loads all data into oVE once,
' and the Start flag keeps the control handlers idle until that load is done. After that, every
' filter change calls Chart_aufbereiten. It asks oVE to filter the data, then either binds the
' chart to oVE's filtered tables through the series template or, for the fourth measure choice,
' builds three series by hand. Buttons open a table view, print preview, reports and a dialog, and
' the data is reloaded after that dialog closes.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.ViewType

Public Class Form_VermEntw_Chart
    ''' <summary>
    ''' Holds the loaded data and the filtered DV_Chart and DT_Chart tables that Chart_aufbereiten
    ''' binds after calling Daten_Chart_filtern.
    ''' </summary>
    Private oVE As New Class_Vermoegensentwicklung
    ''' <summary>
    ''' Stays True until Form_Load has loaded the data, so handlers raised while controls are set
    ''' during load return early instead of building a chart from empty data.
    ''' </summary>
    Private Start As Boolean = True
    Private DV As DataView
    Private dT As DataTable


    Public Sub New()
        MyBase.New()
        System.Windows.Forms.Application.DoEvents()
        Me.InitializeComponent()
        M_Prog.SetGradientToPanel(Me.PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

    End Sub


    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        M_Prog.Com_Pers_Fuellen(com_Pers)
        ' Setting these pickers raises dtp_ab_ValueChanged, which Start blocks here. The start
        ' date becomes 1 January of the year before the current one.
        dtp_bis.Value = Today.Date
        dtp_bis.MaxDate = Today.Date
        dtp_ab.Value = New Date(Today.Year - 1, 1, 1)
        ' einmaliges einlesen der DB mit allen Daten in DV für Vermögensbilanz
        ' alle Personen und alle Daten
        oVE.Daten_einlesenInDV(M_Prog.IDKunde)
        ' Initial view only; Chart_aufbereiten sets the template view again from rad_Balken.
        Chart.SeriesTemplate.View = New StackedBarSeriesView
        Chart_aufbereiten()
        ' From here on, every control handler rebuilds the chart.
        Start = False
    End Sub

    Private Sub Form_VermEntw_Chart_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' CheckedChanged fires only if the stored setting differs from the current state, so the
        ' header is also filled explicitly below.
        chk_Filter.Checked = M_Prog.EinstellungenAnzeigen
        AnzeigeImHeader()
    End Sub
    Private ReadOnly Property getPersNr
        Get
            ' Takes the last character of the combo text as the person number, e.g. "Name 2" gives
            ' 2. Entries must end in a single digit, otherwise Convert.ToInt16 throws.
            Return Convert.ToInt16(Microsoft.VisualBasic.Right(com_Pers.Text, 1))
        End Get
    End Property
    Public Sub AnzeigeImHeader()
        ' Index 0 leaves the name blank. Other entries drop the trailing person digit and trim, so
        ' "Name 2" shows "Name".
        If com_Pers.SelectedIndex = 0 Then
            Lbl_Name.Text = ""
        Else
            Lbl_Name.Text = Trim(Microsoft.VisualBasic.Left(com_Pers.Text, com_Pers.Text.Length - 1))
        End If
        Lbl_zeitraum.Text = dtp_ab.Value.ToShortDateString & "-" & dtp_bis.Value.ToShortDateString
        ' With rad_ReinV2 selected none of these match, and the label keeps its previous text.
        If rad_Vermoegen.Checked Then LabelVermVerb.Text = "Vermögen"
        If rad_Verbindlichkeiten.Checked Then LabelVermVerb.Text = "Verbindlichkeiten"
        If Rad_Reinvermoegen.Checked Then LabelVermVerb.Text = "Reinvermögen"
    End Sub
    Private Sub chk_Filter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Filter.CheckedChanged
        Panel_Filter.Visible = chk_Filter.Checked
        AnzeigeImHeader()
        ' Stored so that Form_VermEntw_Chart_Shown restores the panel state next time.
        M_Prog.EinstellungenAnzeigen = chk_Filter.Checked
    End Sub


    Private Sub PictureBox_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_close.Click
        chk_Filter.Checked = False
    End Sub


    ''' <summary>
    ''' Clicking the header toggles the filter panel; the handler of chk_Filter does the showing and
    ''' hiding.
    ''' </summary>
    Private Sub LabelUEBS_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelUEBS.MouseClick, PanelUEBS.MouseClick
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub

    Private Sub Lbl_ogV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Name.Click, Lbl_zeitraum.Click
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub


    Private Sub Chart_aufbereiten()
        Dim Vermögen As Double
        Dim IntervallWert As Byte
        Dim ArgumentscaleTyp As Byte
        ' Maps the measure radios to 1 to 4; if none is checked the value stays 0 and none of the
        ' cases below apply.
        If rad_Vermoegen.Checked Then
            ArgumentscaleTyp = 1
        ElseIf rad_Verbindlichkeiten.Checked Then
            ArgumentscaleTyp = 2
        ElseIf Rad_Reinvermoegen.Checked Then
            ArgumentscaleTyp = 3
        ElseIf rad_ReinV2.Checked Then
            ArgumentscaleTyp = 4
        End If
        ' Interval in months: 3 for quarterly, 12 for yearly, 1 otherwise.
        If rad_vierteljährlich.Checked Then
            IntervallWert = 3
        ElseIf rad_jaehrlich.Checked Then
            IntervallWert = 12
        Else
            IntervallWert = 1
        End If
        ' Type 4 is passed on as 5, types 1 to 3 unchanged. Vermögen starts at 0; the start line
        ' below uses whatever value this call leaves in it.
        oVE.Daten_Chart_filtern(getPersNr, IIf(ArgumentscaleTyp = 4, 5, ArgumentscaleTyp), dtp_ab.Value, dtp_bis.Value, rad_Kategorien.Checked, Vermögen, IntervallWert)
        With Me.Chart
            ' Unbinding and clearing first keeps series from the previous filter from staying next
            ' to the new ones.
            .DataSource = Nothing
            .Series.Clear()
            'Alle vorhandenen ChartLines löschen
            If Not Chart.Diagram Is Nothing Then DirectCast(Chart.Diagram, XYDiagram).AxisY.ConstantLines.Clear()
            'so solls gehen-  alle vorhandenen Konstantlines im Diagramm löschen
            Panel1.Enabled = True
            ' Re-enabled on every rebuild so that leaving types 3 or 4 restores the panels hidden
            ' below.
            PanelKatDetails.Enabled = True
            PanelKatDetails.Visible = True

            Select Case ArgumentscaleTyp
                Case 1, 2
                Case 3, 4
                    ' If rad_Balken was not already checked, this raises
                    ' rad_Balken_CheckedChanged, which rebuilds the chart once more from inside
                    ' this call.
                    rad_Balken.Checked = True
                    Panel1.Enabled = False
                    PanelKatDetails.Visible = False
            End Select
            ' Palette festlegen je nach ArgumentScaleType
            Select Case ArgumentscaleTyp
                Case 1
                    ' Types 1 and 3 share a palette; with type 0 the previous palette stays.
                    Chart.PaletteName = "Nature Colors"
                Case 2
                    Chart.PaletteName = "Terracotta Pie"
                Case 3
                    Chart.PaletteName = "Nature Colors"
                Case 4
                    Chart.PaletteName = "Metro"
            End Select

            'Style festlegen: Seriestemplate.View für alle Serien
            'da wird alles gemacht außer Kategorien bei Vermögen und Verbindlichkeiten
            If rad_Balken.Checked Then
                Chart.SeriesTemplate.ChangeView(ViewType.StackedBar)
            Else
                Chart.SeriesTemplate.ChangeView(ViewType.StackedArea)
            End If
            ' Type 4 overrides the stacked view, although that branch later replaces all series
            ' with hand-built ones.
            If ArgumentscaleTyp = 4 Then Chart.SeriesTemplate.ChangeView(ViewType.Bar)
            If ArgumentscaleTyp <> 4 Then
                ' Falls nur Datensätze -> Chartdatasource auf dv_chart 
                If ArgumentscaleTyp <> 3 Then
                    ' wenn alles -> Detailliert angezeigt
                    If rad_Details.Checked Then
                        ' Detail view makes one series per txt_Beschreibung. The legend is hidden
                        ' for these per-description series.
                        .DataSource = oVE.DV_Chart
                        .SeriesDataMember = "txt_Beschreibung"
                        .Legend.Visible = False
                    Else
                        ' Category view makes one series per txt_Kategorie from DT_Chart.
                        .DataSource = oVE.DT_Chart
                        .SeriesDataMember = "txt_Kategorie"
                        .Legend.Visible = True
                    End If
                Else
                    ' Type 3 always uses categories, because its detail panel is hidden.
                    .DataSource = oVE.DT_Chart
                    .SeriesDataMember = "txt_Kategorie"
                    .Legend.Visible = True

                End If
                With .SeriesTemplate
                    .ArgumentDataMember = "dat_Datum"
                    .ValueDataMembers.AddRange(New String() {"wae_Wert"})
                    .PointOptions.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
                    .PointOptions.ValueNumericOptions.Precision = 0
                    ' Labels show only the value, as a number without decimals, e.g. 1234.56 shows
                    ' as 1,235 with culture-specific separators.
                    .PointOptions.Pattern = "{V}"
                    .Label.FillStyle.FillMode = FillMode.Empty
                    .Label.Border.Visible = False
                    .Label.OverlappingOptions.ResolveOverlapping = True
                    .Label.TextColor = Color.FromArgb(64, 64, 64)
                    .Label.Visible = Chk_Labels.Checked
                End With


                'Serien formatieren
                Dim s As Series
                For Each s In .Series
                    s.LegendText = s.Name
                    Try
                        ' The cast fails for any view other than stacked bar, and the empty Catch
                        ' then skips the width for that series.
                        If rad_Balken.Checked Then CType(s.View, StackedBarSeriesView).BarWidth = 0.6
                    Catch ex As Exception
                    End Try
                Next
            End If
            ' Bei Reinvermögen Vermögen und Verbindlichkeiten 
            If ArgumentscaleTyp = 4 Then
                ' DT_Chart rows carry wae_Wert1, wae_Wert2 and wae_Wert per date. These become two
                ' bar series and one line series sharing the date argument.
                .Series.Clear()
                .DataSource = Nothing
                Dim sVermögen As New Series("Vermögen", DevExpress.XtraCharts.ViewType.Bar)
                Dim sVerbindlichkeiten As New Series("Verbindlichkeiten", DevExpress.XtraCharts.ViewType.Bar)
                Dim sReinvermögen As New Series("Reinvermögen", ViewType.Line)

                Dim dr As DataRow
                For Each dr In oVE.DT_Chart.Rows
                    sVermögen.Points.Add(New SeriesPoint(dr("dat_Datum"), dr("wae_Wert1")))
                    sVerbindlichkeiten.Points.Add(New SeriesPoint(dr("dat_Datum"), dr("wae_Wert2")))
                    sReinvermögen.Points.Add(New SeriesPoint(dr("dat_Datum"), dr("wae_Wert")))
                Next
                .Series.Add(sVermögen)
                .Series.Add(sVerbindlichkeiten)
                .Series.Add(sReinvermögen)
                .Legend.Visible = True
                Dim s As Series
                For Each s In .Series
                    ' Points were added with dat_Datum as the argument, so a DateTime scale places
                    ' them on a time axis.
                    s.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
                    s.PointOptions.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
                    s.PointOptions.ValueNumericOptions.Precision = 0
                    s.PointOptions.Pattern = "{V}"
                    s.Label.Visible = Chk_Labels.Checked
                    s.LegendText = s.Name
                Next
            End If
            ' Bei Verbindlichkeiten: absoluten Wert anzeigen (nicht negativen)
            If ArgumentscaleTyp = 2 Then
                ' Liabilities come back negative; the start line uses the amount, e.g. -5000
                ' becomes 5000.
                If Vermögen < 0 Then Vermögen = Vermögen * (-1)
            End If
            ' Without series there is no diagram, and the axis settings below need an XYDiagram.
            If Chart.Diagram Is Nothing Then Exit Sub
            If chk_Startwert.Checked Then
                'waagrechte Linie mit Startwert einblenden
                ' Alle vorhandenen ChartLines löschen
                DirectCast(Chart.Diagram, XYDiagram).AxisY.ConstantLines.Clear()
                ' Created at 0 and moved to the start value through AxisValue.
                Dim st As New ConstantLine("Startwert", 0)
                With st
                    .ShowBehind = False
                    .ShowInLegend = True
                    .Color = Color.Green
                    .Title.Alignment = ConstantLineTitleAlignment.Near
                    .AxisValue = Vermögen
                End With
                DirectCast(Chart.Diagram, XYDiagram).AxisY.ConstantLines.Add(st)
            Else
                ' Startwertlinie löschen
                DirectCast(Chart.Diagram, XYDiagram).AxisY.ConstantLines.Clear()
            End If

            ' Quarterly and yearly both use quarter units on the X axis; only monthly uses months.
            If Not rad_monatlich.Checked Then
                'Quartelsunterteilungnormal
                CType(Chart.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.DateTimeMeasureUnit = DevExpress.XtraCharts.DateTimeMeasurementUnit.Quarter
                ' Achsenbeschriftung Tick
                CType(Chart.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.DateTimeGridAlignment = DevExpress.XtraCharts.DateTimeMeasurementUnit.Quarter
            Else
                CType(Chart.Diagram, XYDiagram).AxisX.DateTimeMeasureUnit = DevExpress.XtraCharts.DateTimeMeasurementUnit.Month
                'Monatsunterteilung
                CType(Chart.Diagram, XYDiagram).AxisX.DateTimeGridAlignment = DevExpress.XtraCharts.DateTimeMeasurementUnit.Month

            End If
        End With
    End Sub

    Private Sub chart_ObjectHotTracked(ByVal sender As Object, ByVal e As DevExpress.XtraCharts.HotTrackEventArgs) Handles Chart.ObjectHotTracked
        ' e.AdditionalObject is a SeriesPoint only when the mouse is over a point; otherwise the
        ' hint is hidden.
        Dim point As SeriesPoint = TryCast(e.AdditionalObject, SeriesPoint)
        Try

            If point IsNot Nothing Then
                ' Shows the series legend text and the point's first value. Any exception while
                ' building this hides the hint instead.
                ToolTipController1.ShowHint(e.HitInfo.Series.LegendText & ": " & FormatNumber(point.Values(0)))

            Else
                ToolTipController1.HideHint()
            End If
        Catch ex As Exception
            ToolTipController1.HideHint()
        End Try
    End Sub

    ' Chart aufbereiten

    Private Sub rad_Kategorien_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Kategorien.CheckedChanged
        ' Every rebuild handler returns while Start is True, so Form_Load controls when the first
        ' chart is drawn.
        If Start Then Exit Sub
        Chart_aufbereiten()

    End Sub
    Private Sub Chk_Labels_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Labels.CheckedChanged
        If Start Then Exit Sub
        Chart_aufbereiten()
    End Sub
    Private Sub rad_Balken_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Balken.CheckedChanged
        If Start Then Exit Sub
        ' Chart_aufbereiten sets the same template view again from rad_Balken.
        If rad_Balken.Checked = False Then
            Chart.SeriesTemplate.ChangeView(ViewType.StackedArea)
        Else
            Chart.SeriesTemplate.ChangeView(ViewType.StackedBar)
        End If
        Chart_aufbereiten()
    End Sub

    ''' <summary>
    ''' Both date pickers share this handler.
    ''' </summary>
    Private Sub dtp_ab_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_bis.ValueChanged, dtp_ab.ValueChanged
        If Start Then Exit Sub
        Chart_aufbereiten()
    End Sub


    Private Sub rad_Vermoegen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Verbindlichkeiten.CheckedChanged, rad_Vermoegen.CheckedChanged, Rad_Reinvermoegen.CheckedChanged, rad_ReinV2.CheckedChanged
        ' A radio switch raises this event for both the cleared and the newly checked button; only
        ' the checked one rebuilds, so the chart is drawn once.
        If CType(sender, RadioButton).Checked Then
            If Start Then Exit Sub
            ' Chart_aufbereiten sets this panel's visibility again for types 3 and 4.
            If Rad_Reinvermoegen.Checked Then PanelKatDetails.Visible = False Else PanelKatDetails.Visible = True
            Chart_aufbereiten()
        End If
        AnzeigeImHeader()
    End Sub

    Private Sub com_Pers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_Pers.SelectedIndexChanged
        If Start = True Then Exit Sub
        Chart_aufbereiten()
        AnzeigeImHeader()
        ' Remembers the selected person index in M_Prog.
        M_Prog.AnzeigeFuerPerson = com_Pers.SelectedIndex
    End Sub




    ''' <summary>
    ''' chk_Trend also triggers a rebuild, though Chart_aufbereiten reads only chk_Startwert.
    ''' </summary>
    Private Sub chk_Startwert_Trend_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Startwert.CheckedChanged, chk_Trend.CheckedChanged
        If Start Then Exit Sub
        Chart_aufbereiten()
    End Sub

    Private Sub rad_IntervallRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_monatlich.CheckedChanged, rad_jaehrlich.CheckedChanged, rad_vierteljährlich.CheckedChanged
        If Start Then Exit Sub
        ' einmaliges einlesen der DB mit allen Daten in DV für Vermögensbilanz
        ' alle Personen und alle Daten
        If CType(sender, RadioButton).Name <> "rad_jaehrlich" Then oVE.Daten_einlesenInDV(M_Prog.IDKunde)
        Chart_aufbereiten()
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the help page from the help file path held in M_Prog.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "vermentw.htm")
    End Sub
    Private Sub But_DGV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_DGV.Click
        Dim DV_Chart As DataView
        Dim Enddatum As Date
        Dim Startdatum As Date
        Dim GesamtP As Double = 0
        ' Startdatum and Enddatum start empty; the title below uses whatever values this call
        ' leaves in them. A Nothing result leaves the form unopened.
        DV_Chart = oVE.DV_fuer_VE_Tabelle_erstellen(dtp_ab.Value, dtp_bis.Value, Startdatum, Enddatum, rad_Vermoegen.Checked, getPersNr, M_Prog.IDKunde, True, GesamtP)
        If DV_Chart Is Nothing Then Exit Sub
        DV_Chart.Sort = "lon_Art"
        Dim strText As String
        ' Any choice other than rad_Vermoegen gets the liabilities title.
        If rad_Vermoegen.Checked Then
            strText = "Vermögensentwicklung"
        Else
            strText = "Entwicklung der Verbindlichkeiten"
        End If
        strText = strText & " vom " & Strings.Format(Startdatum, "dd.MM.yyyy") & " bis " & Strings.Format(Enddatum, "dd.MM.yyyy") & vbCrLf
        strText &= "für " & M_Prog.oPersonen.Get_Name(getPersNr)
        ' Shown non-modal with this form's height, so both windows stay usable.
        Dim DGV As New Form_VermEntw_DGV("VermEntwicklung", DV_Chart, strText)
        DGV.Height = Me.Height
        DGV.StartDatum = Startdatum
        DGV.Enddatum = Enddatum
        DGV.Text = "Vermögensentwicklung"
        DGV.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_PrintChart.Click
        ' Zoom scales the chart to the printed page.
        Chart.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        ' This local DV hides the DataView field of the same name.
        Dim DV As New Class_Druckvorschau(Chart, True, "", "")
        DV.but_ZeigeDruckvorschau()
        DV = Nothing
    End Sub
    Private Sub but_Report_Zahlen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Report_Zahlen.Click

        oVE.Report_VermEntwicklung(2, 3, getPersNr, 1, dtp_ab.Value, dtp_bis.Value)
    End Sub

    Private Sub but_ReportChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ReportChart.Click
        ' The fourth argument is 4 for rad_ReinV2, 3 for Rad_Reinvermoegen and 2 for the other
        ' choices.
        If rad_ReinV2.Checked Then
            oVE.Report_VermEntwicklung(2, 4, getPersNr, 4, dtp_ab.Value, dtp_bis.Value)
        Else
            If Rad_Reinvermoegen.Checked Then
                oVE.Report_VermEntwicklung(2, 4, getPersNr, 3, dtp_ab.Value, dtp_bis.Value)
            Else
                oVE.Report_VermEntwicklung(2, 4, getPersNr, 2, dtp_ab.Value, dtp_bis.Value)
            End If
        End If
    End Sub

    Private Sub but_HVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_HVE.Click
        ' The dialog is modal; after it closes the data is read in again and the chart rebuilt, so
        ' its changes appear here.
        Dim HVE As New Form_Vermoegensentwicklung
        HVE.ShowDialog()
        HVE.Dispose()
        oVE.Daten_einlesenInDV(M_Prog.IDKunde)
        Chart_aufbereiten()
    End Sub
End Class
