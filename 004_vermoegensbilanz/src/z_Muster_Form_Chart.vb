' Shows one customer's wealth development over a date range as a chart for a chosen person. On
' load it fills the person list, sets the range from the start of the previous year to today,
' reads the customer's data into oVE and builds the chart through Chart_aufbereiten. That routine
' resets the chart, takes the filtered rows from oVE as series and then draws the start-value
' line. The Start flag keeps change handlers from rebuilding the chart until loading is done.
' Other handlers open a table window, a print preview, reports, or an editing dialog after which
' the data is read again.
Partial Public Class z_Muster_Form_Chart

    Private oVE As New Class_Vermoegensentwicklung
    ''' <summary>
    ''' Stays True until the end of Form_Load, so the handlers that check it ignore the control
    ''' changes made while the form is set up.
    ''' </summary>
    Private Start As Boolean = True
    Dim DV As DataView
    Dim dT As DataTable
    Dim SuWert1 As Double


    Sub New()

        System.Windows.Forms.Application.DoEvents()
        InitializeComponent()
        ' Paints the header panel with a vertical gradient from a lighter to a darker blue.
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
    End Sub

    ''' <summary>
    ''' The order matters here: the data must be in oVE before Chart_aufbereiten, because that
    ''' routine filters oVE's data for the chart.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        M_Prog.Com_Pers_Fuellen(com_Pers)
        dtp_bis.Value = Today.Date
        ' Limiting MaxDate to today means no end date in the future can be picked.
        dtp_bis.MaxDate = Today.Date
        ' The range starts on 1 January of the previous year, so in 2024 it opens at 01.01.2023.
        dtp_ab.Value = New Date(Today.Year - 1, 1, 1)

        oVE.Daten_einlesenInDV(M_Prog.IDKunde)
        Me.Chart.SeriesTemplate.View = New DevExpress.XtraCharts.StackedBarSeriesView

        Chart_aufbereiten()
        Start = False
    End Sub


    Private Sub Form_VermEntw_Chart_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Restores the stored choice for showing the filter panel, then fills the header labels.
        chk_Filter.Checked = M_Prog.EinstellungenAnzeigen
        AnzeigeImHeader()
    End Sub

    ''' <summary>
    ''' Reads the person number from the last character of the list text, so "Muster 2" gives 2.
    ''' Only the numbers 0 to 9 fit, and a final character that is not a digit makes Convert.ToInt16
    ''' throw.
    ''' </summary>
    Private ReadOnly Property getPersNr()
        Get
            Return Convert.ToInt16(Microsoft.VisualBasic.Right(com_Pers.Text, 1))
        End Get
    End Property

    Public Sub AnzeigeImHeader()

        ' Entry 0 leaves the name empty. Any other entry shows its text without the trailing
        ' number digit that getPersNr reads.
        If com_Pers.SelectedIndex = 0 Then
            Lbl_Name.Text = ""
        Else
            Lbl_Name.Text = Trim(Microsoft.VisualBasic.Left(com_Pers.Text, com_Pers.Text.Length - 1))
        End If


        Lbl_zeitraum.Text = dtp_ab.Value.ToShortDateString + "-" + dtp_bis.Value.ToShortDateString

        ' Each radio button is checked on its own. If none is checked, the label keeps its earlier
        ' text.
        If rad_Vermoegen.Checked = True Then LabelVermVerb.Text = "Vermögen"
        If rad_Verbindlichkeiten.Checked = True Then LabelVermVerb.Text = "Verbindlichkeiten"
        If Rad_Reinvermoegen.Checked = True Then LabelVermVerb.Text = "Reinvermögen"

    End Sub

    ''' <summary>
    ''' Keeps the panel visibility, the header and the stored setting in step with the checkbox.
    ''' </summary>
    Private Sub chk_Filter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Panel_Filter.Visible = chk_Filter.Checked
        AnzeigeImHeader()
        M_Prog.EinstellungenAnzeigen = chk_Filter.Checked()
    End Sub

    Private Sub PictureBox_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_close.Click
        chk_Filter.Checked = False
    End Sub

    Private Sub LabelUEBS_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub

    Private Sub Lbl_ogV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub


    ''' <summary>
    ''' The start line comes last because it is added to the diagram's Y axis, and the diagram only
    ''' holds it once the series are in place.
    ''' </summary>
    Private Sub Chart_aufbereiten()

        Chart_einrichten(255)

        Chart_Daten(True)

        Startwertlinie_setzen(255)


    End Sub

    ''' <summary>
    ''' Has oVE filter its data for the selected person and date range into DT_Chart, then turns
    ''' DT_Chart into the chart's series.
    ''' </summary>
    Private Sub Chart_Daten(ByVal MANUELL_anbinden As Boolean)
        oVE.Daten_Chart_filtern(getPersNr, 1, dtp_ab.Value, dtp_bis.Value, rad_Kategorien.Checked, SuWert1, 3)

        With Chart
            ' With binding, the chart makes one series for each distinct txt_Beschreibung, with
            ' the dates as arguments and wae_Wert as the values.
            If MANUELL_anbinden = False Then
                .DataSource = oVE.DV_Chart
                .DataSource = oVE.DT_Chart
                .SeriesDataMember = "txt_Beschreibung"
                With .SeriesTemplate
                    .ArgumentDataMember = "dat_Datum"
                    .ValueDataMembers.AddRange(New String() {"wae_Wert"})
                End With
            End If

            ' Removes the old series and the binding before adding points by hand, so template
            ' series and manual series never appear together.
            If MANUELL_anbinden = True Then
                Chart.Series.Clear()
                .DataSource = Nothing

                Dim vmg As New DevExpress.XtraCharts.Series("Vermögen", If(rad_Balken.Checked, DevExpress.XtraCharts.ViewType.Bar, DevExpress.XtraCharts.ViewType.Area))
                Dim vbl As New DevExpress.XtraCharts.Series("Verbindlichkeiten", If(rad_Balken.Checked, DevExpress.XtraCharts.ViewType.Bar, DevExpress.XtraCharts.ViewType.Area))
                ' Net wealth is always drawn as a line over the bar or area series of assets and
                ' liabilities.
                Dim rvmg As New DevExpress.XtraCharts.Series("Reinvermögen", DevExpress.XtraCharts.ViewType.Line)

                ' Each row gives one point with the same date in each of the three series:
                ' wae_Wert1 for assets, wae_Wert2 for liabilities and wae_Wert for net wealth.
                For Each zeile As DataRow In oVE.DT_Chart.Rows
                    vmg.Points.Add(New DevExpress.XtraCharts.SeriesPoint(zeile.Item("dat_Datum"), New Object() {zeile.Item("wae_Wert1")}))
                    vbl.Points.Add(New DevExpress.XtraCharts.SeriesPoint(zeile.Item("dat_Datum"), New Object() {zeile.Item("wae_Wert2")}))

                    rvmg.Points.Add(New DevExpress.XtraCharts.SeriesPoint(zeile.Item("dat_Datum"), New Object() {zeile.Item("wae_Wert")}))

                Next
                Chart.Series.Add(vmg)
                Chart.Series.Add(vbl)
                Chart.Series.Add(rvmg)
            End If

        End With
    End Sub


    ''' <summary>
    ''' Puts the chart back into a known state before new data arrives: no binding, no series, no
    ''' constant lines, and a template that follows the controls.
    ''' </summary>
    Private Sub Chart_einrichten(ByVal ChartArt As Byte)
        With Chart
            .DataSource = Nothing
            .Series.Clear()
            ' The diagram can be Nothing while the chart has no series, so the constant lines are
            ' only cleared when it exists.
            If Not Chart.Diagram Is Nothing Then CType(Chart.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.ConstantLines.Clear()

            .PaletteName = "Nature Colors"

            .Legend.Visible = True


            With .SeriesTemplate
                .View = New DevExpress.XtraCharts.StackedBarSeriesView
                ' The template view follows the bar/area choice: stacked bars or stacked areas.
                .ChangeView(If(rad_Balken.Checked, DevExpress.XtraCharts.ViewType.StackedBar, DevExpress.XtraCharts.ViewType.StackedArea))
                .PointOptions.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
                .PointOptions.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent

                .PointOptions.ValueNumericOptions.Precision = 0

                .PointOptions.Pattern = "{V}"
                .PointOptions.Pattern = "{S}" + vbNewLine + "{V}"
                .PointOptions.Pattern = "{S}: {V}"


                .Label.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
                .Label.Border.Visible = False
                .Label.OverlappingOptions.ResolveOverlapping = True 'Bereits mit true beim Programmstart Überschneidungen auflösen
                .Label.TextColor = Color.FromArgb(64, 64, 64)
                ' Point labels follow the label checkbox each time the chart is rebuilt.
                .Label.Visible = Chk_Labels.Checked
            End With

            For Each serie As DevExpress.XtraCharts.Series In .Series

                With serie
                    .ChangeView(DevExpress.XtraCharts.ViewType.Bar)
                    .ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime

                    .PointOptions.Pattern = "{V}"
                    .PointOptions.Pattern = "{S}: {V}"
                    .PointOptions.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Currency
                    .PointOptions.ValueNumericOptions.Precision = 0


                    .Label.Visible = True
                    .Label.Border.Visible = False
                    .Label.LineVisible = False
                    .Label.OverlappingOptions.ResolveOverlapping = False
                    .LegendText = serie.Name
                    CType(.View, DevExpress.XtraCharts.StackedBarSeriesView).BarWidth = 0.6
                    CType(.View, DevExpress.XtraCharts.SideBySideBarSeriesView).ColorEach = True

                    CType(.View, DevExpress.XtraCharts.AreaSeriesView).Transparency = 140
                    CType(.View, DevExpress.XtraCharts.AreaSeriesView).Color = Color.DeepPink

                    .View.Color = Color.FromArgb(135, 205, 86, 51)

                End With

            Next
        End With
    End Sub

    ''' <summary>
    ''' When ChartArt is 2, a negative SuWert1 is made positive, so -5000 becomes 5000.
    ''' </summary>
    Private Sub Startwertlinie_setzen(ByVal ChartArt As Byte)
        With Chart
            If ChartArt = 2 Then
                If SuWert1 < 0 Then SuWert1 = SuWert1 * -1
            End If
            ' When checked, replaces any constant lines with a single green "Startwert" line at
            ' SuWert1 that also shows in the legend. When unchecked, it only removes the lines.
            If chk_Startwert.Checked = True Then
                CType(.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.ConstantLines.Clear()
                Dim cln As New DevExpress.XtraCharts.ConstantLine("Startwert", 0.0)
                With cln
                    .ShowBehind = False
                    .ShowInLegend = True
                    .Color = Color.Green
                    .Title.Alignment = DevExpress.XtraCharts.ConstantLineTitleAlignment.Near
                    .AxisValue = SuWert1
                End With
                CType(.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.ConstantLines.Add(cln)
            Else 'Startwertlinie löschen
                CType(.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.ConstantLines.Clear()
            End If
        End With
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Shows the series' legend text and the point's first value, for example "Vermögen: " followed
    ''' by the amount as formatted by FormatNumber. Leaving a point or any error hides the hint.
    ''' </summary>
    Private Sub chart_ObjectHotTracked(ByVal sender As Object, ByVal e As DevExpress.XtraCharts.HotTrackEventArgs) Handles Chart.ObjectHotTracked
        Dim point As DevExpress.XtraCharts.SeriesPoint = TryCast(e.AdditionalObject, DevExpress.XtraCharts.SeriesPoint)
        Try
            If Not point Is Nothing Then

                ToolTipController1.ShowHint(e.HitInfo.Series.LegendText + ": " + FormatNumber(point.Values(0)))
            Else
                ToolTipController1.HideHint()
            End If
        Catch ex As Exception
            ToolTipController1.HideHint()
        End Try
    End Sub

#Region "Bindungen wegen Chart"

    ''' <summary>
    ''' Switches the template view and then rebuilds the whole chart, so the manually built series
    ''' pick up the new bar or area type.
    ''' </summary>
    Private Sub rad_Balken_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad_Balken.CheckedChanged
        If Start = True Then Exit Sub

        If rad_Balken.Checked = False Then
            Chart.SeriesTemplate.ChangeView(DevExpress.XtraCharts.ViewType.StackedArea)
        Else
            Chart.SeriesTemplate.ChangeView(DevExpress.XtraCharts.ViewType.StackedBar)
        End If
        Chart_aufbereiten()

    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the chart for the new person, updates the header and remembers the selected index
    ''' in M_Prog.
    ''' </summary>
    Private Sub com_Pers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_Pers.SelectedIndexChanged
        If Start = True Then Exit Sub
        Chart_aufbereiten()
        AnzeigeImHeader()

        M_Prog.AnzeigeFuerPerson = com_Pers.SelectedIndex
    End Sub

#Region "Schalter aussen"

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        System.Windows.Forms.Help.ShowHelp(Me, M_Prog.HilfePfad, "vermentw.htm")
    End Sub


    ''' <summary>
    ''' Has oVE build a table view for the range, the asset-or-liability choice and the person.
    ''' MinDat and MaxDat, handed to that call, then give the period for the title and the new
    ''' window. If no view comes back, nothing opens.
    ''' </summary>
    Private Sub But_DGV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim MaxDat As Date
        Dim SuWert As Double = 0
        Dim MinDat As Date

        Dim DV As DataView = oVE.DV_fuer_VE_Tabelle_erstellen(dtp_ab.Value, dtp_bis.Value, MinDat, MaxDat, rad_Vermoegen.Checked, getPersNr, M_Prog.IDKunde, True, SuWert)

        If DV Is Nothing Then Exit Sub

        ' Sorts the rows by lon_Art before handing them to the table window.
        DV.Sort = "lon_Art"
        Dim Betreff As String

        If rad_Vermoegen.Checked = True Then
            Betreff = "Vermögensentwicklung"
        Else
            Betreff = "Entwicklung der Verbindlichkeiten"
        End If

        ' The title reads, for example, "Vermögensentwicklung vom 01.01.2023 bis 31.12.2023", with
        ' the person's name on the next line.
        Betreff = Betreff + " vom " + Format(MinDat, "dd.MM.yyyy") + " bis " + Format(MaxDat, "dd.MM.yyyy") + vbNewLine
        Betreff = Betreff + "für " + M_Prog.oPersonen.Get_Name(getPersNr)

        ' Opens the table without blocking this form and gives it the same height.
        Dim x As New Form_VermEntw_DGV("VermEntwicklung", DV, Betreff)
        x.Height = Me.Height
        x.StartDatum = MinDat
        x.Enddatum = MaxDat
        x.Text = "Vermögensentwicklung"
        x.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Zoom print mode scales the chart to fit the page before the preview opens.
        Chart.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Dim x As New Class_Druckvorschau(Chart, True, "", "")
        x.but_ZeigeDruckvorschau()
        x = Nothing

    End Sub

    Private Sub but_Report_Zahlen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        oVE.Report_VermEntwicklung(2, 3, getPersNr, 1, dtp_ab.Value, dtp_bis.Value)
    End Sub

    Private Sub but_ReportChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only the fourth argument changes between the three cases: 4 for rad_ReinV2, 3 for
        ' Rad_Reinvermoegen, and 2 otherwise.
        If rad_ReinV2.Checked Then
            oVE.Report_VermEntwicklung(2, 4, getPersNr, 4, dtp_ab.Value, dtp_bis.Value)
        ElseIf Rad_Reinvermoegen.Checked Then
            oVE.Report_VermEntwicklung(2, 4, getPersNr, 3, dtp_ab.Value, dtp_bis.Value)
        Else
            oVE.Report_VermEntwicklung(2, 4, getPersNr, 2, dtp_ab.Value, dtp_bis.Value)
        End If
    End Sub


    ''' <summary>
    ''' The dialog is modal. When it closes, the customer's data is read again and the chart
    ''' rebuilt, so changes made in the dialog show up.
    ''' </summary>
    Private Sub but_HVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim x As vermoegensbilanz.Form_Vermoegensentwicklung
        x = New vermoegensbilanz.Form_Vermoegensentwicklung()
        x.ShowDialog()
        x.Dispose()
        oVE.Daten_einlesenInDV(M_Prog.IDKunde)

        Chart_aufbereiten()
    End Sub

#End Region
End Class
