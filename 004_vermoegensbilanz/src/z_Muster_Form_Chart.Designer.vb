<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class z_Muster_Form_Chart
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel1 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim OverlappingOptions1 As DevExpress.XtraCharts.OverlappingOptions = New DevExpress.XtraCharts.OverlappingOptions
        Dim PointOptions1 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim PointOptions2 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2010, 1, 1, 0, 0, 0, 0), New Object() {50})
        Dim SeriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2010, 2, 1, 0, 0, 0, 0), New Object() {1120})
        Dim SeriesPoint3 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2010, 3, 1, 0, 0, 0, 0), New Object() {60})
        Dim StackedBarSeriesView1 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel2 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim SeriesPoint4 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2010, 1, 1, 0, 0, 0, 0), New Object() {150})
        Dim SeriesPoint5 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2010, 2, 1, 0, 0, 0, 0), New Object() {230})
        Dim StackedBarSeriesView2 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim TrendLine1 As DevExpress.XtraCharts.TrendLine = New DevExpress.XtraCharts.TrendLine
        Dim TrendLine2 As DevExpress.XtraCharts.TrendLine = New DevExpress.XtraCharts.TrendLine
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel3 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim StackedBarSeriesView3 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel4 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim StackedBarSeriesView4 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim Series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel5 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim StackedBarSeriesView5 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel6 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim StackedBarSeriesView6 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim Series7 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel7 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim StackedBarSeriesView7 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim Series8 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel8 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim StackedBarSeriesView8 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim StackedBarSeriesLabel9 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions3 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim StackedBarSeriesView9 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(z_Muster_Form_Chart))
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.LabelVermVerb = New System.Windows.Forms.Label
        Me.chk_Filter = New System.Windows.Forms.CheckBox
        Me.Lbl_zeitraum = New System.Windows.Forms.Label
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Lbl_Name = New System.Windows.Forms.Label
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.but_HVE = New System.Windows.Forms.Button
        Me.but_ReportChart = New System.Windows.Forms.Button
        Me.but_PrintChart = New System.Windows.Forms.Button
        Me.But_DGV = New System.Windows.Forms.Button
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_Report_Zahlen = New System.Windows.Forms.Button
        Me.Chart = New DevExpress.XtraCharts.ChartControl
        Me.Panel_Filter = New System.Windows.Forms.Panel
        Me.chk_Startwert = New System.Windows.Forms.CheckBox
        Me.PanelKatDetails = New System.Windows.Forms.Panel
        Me.rad_Kategorien = New System.Windows.Forms.RadioButton
        Me.rad_Details = New System.Windows.Forms.RadioButton
        Me.chk_Trend = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.com_Pers = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Rad_Reinvermoegen = New System.Windows.Forms.RadioButton
        Me.rad_ReinV2 = New System.Windows.Forms.RadioButton
        Me.rad_Verbindlichkeiten = New System.Windows.Forms.RadioButton
        Me.rad_Vermoegen = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rad_Balken = New System.Windows.Forms.RadioButton
        Me.Rad_Flaechen = New System.Windows.Forms.RadioButton
        Me.Chk_Labels = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtp_bis = New System.Windows.Forms.DateTimePicker
        Me.dtp_ab = New System.Windows.Forms.DateTimePicker
        Me.PictureBox_close = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.PanelUEBS.SuspendLayout()
        Me.Panel_unten.SuspendLayout()
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(OverlappingOptions1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(TrendLine1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(TrendLine2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Filter.SuspendLayout()
        Me.PanelKatDetails.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelUEBS.Controls.Add(Me.LabelVermVerb)
        Me.PanelUEBS.Controls.Add(Me.chk_Filter)
        Me.PanelUEBS.Controls.Add(Me.Lbl_zeitraum)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Controls.Add(Me.Lbl_Name)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(795, 40)
        Me.PanelUEBS.TabIndex = 31
        '
        'LabelVermVerb
        '
        Me.LabelVermVerb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelVermVerb.AutoSize = True
        Me.LabelVermVerb.BackColor = System.Drawing.Color.Transparent
        Me.LabelVermVerb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LabelVermVerb.Location = New System.Drawing.Point(361, 15)
        Me.LabelVermVerb.Name = "LabelVermVerb"
        Me.LabelVermVerb.Size = New System.Drawing.Size(53, 13)
        Me.LabelVermVerb.TabIndex = 5
        Me.LabelVermVerb.Text = "VermVerb"
        '
        'chk_Filter
        '
        Me.chk_Filter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_Filter.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Filter.AutoSize = True
        Me.chk_Filter.BackColor = System.Drawing.Color.Transparent
        Me.chk_Filter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Filter.FlatAppearance.BorderSize = 0
        Me.chk_Filter.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.chk_Filter.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chk_Filter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.chk_Filter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_Filter.ForeColor = System.Drawing.Color.White
        Me.chk_Filter.Image = My.Resources.Resources.cog
        Me.chk_Filter.Location = New System.Drawing.Point(764, 10)
        Me.chk_Filter.Name = "chk_Filter"
        Me.chk_Filter.Size = New System.Drawing.Size(22, 22)
        Me.chk_Filter.TabIndex = 2
        Me.chk_Filter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_Filter.UseVisualStyleBackColor = False
        '
        'Lbl_zeitraum
        '
        Me.Lbl_zeitraum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl_zeitraum.AutoSize = True
        Me.Lbl_zeitraum.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_zeitraum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lbl_zeitraum.Location = New System.Drawing.Point(213, 15)
        Me.Lbl_zeitraum.Name = "Lbl_zeitraum"
        Me.Lbl_zeitraum.Size = New System.Drawing.Size(48, 13)
        Me.Lbl_zeitraum.TabIndex = 4
        Me.Lbl_zeitraum.Text = "Zeitraum"
        '
        'LabelUEBS
        '
        Me.LabelUEBS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(222, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Vermögensentwicklung"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Name
        '
        Me.Lbl_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lbl_Name.Location = New System.Drawing.Point(531, 15)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Name.TabIndex = 3
        Me.Lbl_Name.Text = "Name"
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.but_HVE)
        Me.Panel_unten.Controls.Add(Me.but_ReportChart)
        Me.Panel_unten.Controls.Add(Me.but_PrintChart)
        Me.Panel_unten.Controls.Add(Me.But_DGV)
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Controls.Add(Me.but_Report_Zahlen)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 626)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(795, 42)
        Me.Panel_unten.TabIndex = 32
        '
        'but_HVE
        '
        Me.but_HVE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_HVE.FlatAppearance.BorderSize = 0
        Me.but_HVE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_HVE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_HVE.Location = New System.Drawing.Point(41, 8)
        Me.but_HVE.Name = "but_HVE"
        Me.but_HVE.Size = New System.Drawing.Size(166, 25)
        Me.but_HVE.TabIndex = 220
        Me.but_HVE.TabStop = False
        Me.but_HVE.Text = "Datenbasis / manuell speichern"
        Me.but_HVE.UseVisualStyleBackColor = True
        '
        'but_ReportChart
        '
        Me.but_ReportChart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ReportChart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ReportChart.FlatAppearance.BorderSize = 0
        Me.but_ReportChart.Image = My.Resources.Resources.drucker_pdf
        Me.but_ReportChart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_ReportChart.Location = New System.Drawing.Point(702, 8)
        Me.but_ReportChart.Name = "but_ReportChart"
        Me.but_ReportChart.Size = New System.Drawing.Size(85, 25)
        Me.but_ReportChart.TabIndex = 218
        Me.but_ReportChart.TabStop = False
        Me.but_ReportChart.Text = "Chart"
        Me.but_ReportChart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_ReportChart.UseVisualStyleBackColor = True
        '
        'but_PrintChart
        '
        Me.but_PrintChart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_PrintChart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PrintChart.FlatAppearance.BorderSize = 0
        Me.but_PrintChart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_PrintChart.Location = New System.Drawing.Point(502, 8)
        Me.but_PrintChart.Name = "but_PrintChart"
        Me.but_PrintChart.Size = New System.Drawing.Size(103, 25)
        Me.but_PrintChart.TabIndex = 217
        Me.but_PrintChart.TabStop = False
        Me.but_PrintChart.Text = "angezeigter Chart"
        Me.but_PrintChart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_PrintChart.UseVisualStyleBackColor = True
        '
        'But_DGV
        '
        Me.But_DGV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_DGV.Location = New System.Drawing.Point(405, 8)
        Me.But_DGV.Name = "But_DGV"
        Me.But_DGV.Size = New System.Drawing.Size(91, 25)
        Me.But_DGV.TabIndex = 5
        Me.But_DGV.TabStop = False
        Me.But_DGV.Text = " Tabelle Zahlen"
        Me.But_DGV.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.FlatAppearance.BorderSize = 0
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(8, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(27, 25)
        Me.but_Hilfe.TabIndex = 216
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_Report_Zahlen
        '
        Me.but_Report_Zahlen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Report_Zahlen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Report_Zahlen.FlatAppearance.BorderSize = 0
        Me.but_Report_Zahlen.Image = My.Resources.Resources.drucker_pdf
        Me.but_Report_Zahlen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Report_Zahlen.Location = New System.Drawing.Point(611, 8)
        Me.but_Report_Zahlen.Name = "but_Report_Zahlen"
        Me.but_Report_Zahlen.Size = New System.Drawing.Size(85, 25)
        Me.but_Report_Zahlen.TabIndex = 28
        Me.but_Report_Zahlen.TabStop = False
        Me.but_Report_Zahlen.Text = "Zahlen"
        Me.but_Report_Zahlen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Report_Zahlen.UseVisualStyleBackColor = True
        '
        'Chart
        '
        Me.Chart.BorderOptions.Visible = False
        XyDiagram1.AxisX.DateTimeGridAlignment = DevExpress.XtraCharts.DateTimeMeasurementUnit.Month
        XyDiagram1.AxisX.DateTimeMeasureUnit = DevExpress.XtraCharts.DateTimeMeasurementUnit.Month
        XyDiagram1.AxisX.DateTimeOptions.Format = DevExpress.XtraCharts.DateTimeFormat.MonthAndYear
        XyDiagram1.AxisX.DateTimeOptions.FormatString = "MMM yyyy"
        XyDiagram1.AxisX.GridSpacingAuto = False
        XyDiagram1.AxisX.Label.Angle = 45
        XyDiagram1.AxisX.Label.Antialiasing = True
        XyDiagram1.AxisX.MinorCount = 1
        XyDiagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.Tickmarks.MinorVisible = False
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram1.AxisY.NumericOptions.Precision = 0
        XyDiagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.Chart.Diagram = XyDiagram1
        Me.Chart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Left
        Me.Chart.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.BottomOutside
        Me.Chart.Legend.BackColor = System.Drawing.Color.Transparent
        Me.Chart.Legend.Border.Visible = False
        Me.Chart.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.Chart.Location = New System.Drawing.Point(0, 110)
        Me.Chart.Name = "Chart"
        Series1.ArgumentDataMember = "dat_Datum"
        Series1.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        StackedBarSeriesLabel1.Border.Visible = False
        StackedBarSeriesLabel1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        OverlappingOptions1.Mode = DevExpress.XtraCharts.ResolveOverlappingMode.JustifyAroundPoint
        StackedBarSeriesLabel1.OverlappingOptions = OverlappingOptions1
        StackedBarSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        Series1.Label = StackedBarSeriesLabel1
        PointOptions1.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        PointOptions1.ValueNumericOptions.Precision = 0
        Series1.LegendPointOptions = PointOptions1
        Series1.Name = "Bargeld"
        PointOptions2.Pattern = "{S}: {V}"
        PointOptions2.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions2.ValueNumericOptions.Precision = 0
        Series1.PointOptions = PointOptions2
        Series1.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint1, SeriesPoint2, SeriesPoint3})
        Series1.SynchronizePointOptions = False
        Series1.View = StackedBarSeriesView1
        Series2.ArgumentDataMember = "dat_Datum"
        Series2.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        StackedBarSeriesLabel2.OverlappingOptionsTypeName = "OverlappingOptions"
        Series2.Label = StackedBarSeriesLabel2
        Series2.Name = "Bankguthaben"
        Series2.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint4, SeriesPoint5})
        TrendLine1.Name = "Trendline 1"
        TrendLine1.Point1.ArgumentSerializable = "01/01/2010 00:00:00.000"
        TrendLine1.Point2.ArgumentSerializable = "03/01/2010 00:00:00.000"
        TrendLine2.Name = "Trendline 2"
        TrendLine2.Point1.ArgumentSerializable = "01/01/2010 00:00:00.000"
        TrendLine2.Point2.ArgumentSerializable = "03/01/2010 00:00:00.000"
        StackedBarSeriesView2.FinancialIndicators.TrendLines.AddRange(New DevExpress.XtraCharts.TrendLine() {TrendLine1, TrendLine2})
        Series2.View = StackedBarSeriesView2
        Series3.ArgumentDataMember = "dat_Datum"
        Series3.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        StackedBarSeriesLabel3.OverlappingOptionsTypeName = "OverlappingOptions"
        Series3.Label = StackedBarSeriesLabel3
        Series3.Name = "Bausparverträge"
        Series3.View = StackedBarSeriesView3
        Series4.ArgumentDataMember = "dat_Datum"
        Series4.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        StackedBarSeriesLabel4.OverlappingOptionsTypeName = "OverlappingOptions"
        Series4.Label = StackedBarSeriesLabel4
        Series4.Name = "Lebensversicherungen"
        Series4.View = StackedBarSeriesView4
        Series5.ArgumentDataMember = "dat_Datum"
        Series5.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        StackedBarSeriesLabel5.OverlappingOptionsTypeName = "OverlappingOptions"
        Series5.Label = StackedBarSeriesLabel5
        Series5.Name = "Wertpapiere"
        Series5.SeriesPointsSorting = DevExpress.XtraCharts.SortingMode.Ascending
        Series5.View = StackedBarSeriesView5
        Series6.ArgumentDataMember = "dat_Datum"
        Series6.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        StackedBarSeriesLabel6.OverlappingOptionsTypeName = "OverlappingOptions"
        Series6.Label = StackedBarSeriesLabel6
        Series6.Name = "Immobilien"
        Series6.View = StackedBarSeriesView6
        Series7.ArgumentDataMember = "dat_Datum"
        Series7.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        StackedBarSeriesLabel7.OverlappingOptionsTypeName = "OverlappingOptions"
        Series7.Label = StackedBarSeriesLabel7
        Series7.Name = "Vermögensgegenstände"
        Series7.View = StackedBarSeriesView7
        Series8.ArgumentDataMember = "dat_Datum"
        Series8.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        StackedBarSeriesLabel8.OverlappingOptionsTypeName = "OverlappingOptions"
        Series8.Label = StackedBarSeriesLabel8
        Series8.Name = "Sonstiges"
        Series8.View = StackedBarSeriesView8
        Me.Chart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2, Series3, Series4, Series5, Series6, Series7, Series8}
        Me.Chart.SeriesTemplate.ArgumentDataMember = "dat_Datum"
        Me.Chart.SeriesTemplate.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        StackedBarSeriesLabel9.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.Chart.SeriesTemplate.Label = StackedBarSeriesLabel9
        PointOptions3.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions3.ValueNumericOptions.Precision = 0
        Me.Chart.SeriesTemplate.LegendPointOptions = PointOptions3
        Me.Chart.SeriesTemplate.SynchronizePointOptions = False
        Me.Chart.SeriesTemplate.View = StackedBarSeriesView9
        Me.Chart.Size = New System.Drawing.Size(795, 516)
        Me.Chart.TabIndex = 33
        '
        'Panel_Filter
        '
        Me.Panel_Filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Filter.Controls.Add(Me.chk_Startwert)
        Me.Panel_Filter.Controls.Add(Me.PanelKatDetails)
        Me.Panel_Filter.Controls.Add(Me.chk_Trend)
        Me.Panel_Filter.Controls.Add(Me.Label7)
        Me.Panel_Filter.Controls.Add(Me.Label6)
        Me.Panel_Filter.Controls.Add(Me.Label4)
        Me.Panel_Filter.Controls.Add(Me.Label3)
        Me.Panel_Filter.Controls.Add(Me.com_Pers)
        Me.Panel_Filter.Controls.Add(Me.Label2)
        Me.Panel_Filter.Controls.Add(Me.Panel2)
        Me.Panel_Filter.Controls.Add(Me.Panel1)
        Me.Panel_Filter.Controls.Add(Me.Chk_Labels)
        Me.Panel_Filter.Controls.Add(Me.Label1)
        Me.Panel_Filter.Controls.Add(Me.dtp_bis)
        Me.Panel_Filter.Controls.Add(Me.dtp_ab)
        Me.Panel_Filter.Controls.Add(Me.PictureBox_close)
        Me.Panel_Filter.Controls.Add(Me.Label5)
        Me.Panel_Filter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filter.Location = New System.Drawing.Point(0, 40)
        Me.Panel_Filter.Name = "Panel_Filter"
        Me.Panel_Filter.Size = New System.Drawing.Size(795, 70)
        Me.Panel_Filter.TabIndex = 34
        Me.Panel_Filter.Visible = False
        '
        'chk_Startwert
        '
        Me.chk_Startwert.AutoSize = True
        Me.chk_Startwert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Startwert.Location = New System.Drawing.Point(654, 6)
        Me.chk_Startwert.Name = "chk_Startwert"
        Me.chk_Startwert.Size = New System.Drawing.Size(86, 17)
        Me.chk_Startwert.TabIndex = 219
        Me.chk_Startwert.Text = "Startwertlinie"
        Me.chk_Startwert.UseVisualStyleBackColor = True
        '
        'PanelKatDetails
        '
        Me.PanelKatDetails.Controls.Add(Me.rad_Kategorien)
        Me.PanelKatDetails.Controls.Add(Me.rad_Details)
        Me.PanelKatDetails.Location = New System.Drawing.Point(470, 1)
        Me.PanelKatDetails.Name = "PanelKatDetails"
        Me.PanelKatDetails.Size = New System.Drawing.Size(84, 50)
        Me.PanelKatDetails.TabIndex = 31
        '
        'rad_Kategorien
        '
        Me.rad_Kategorien.AutoSize = True
        Me.rad_Kategorien.Checked = True
        Me.rad_Kategorien.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Kategorien.Location = New System.Drawing.Point(7, 5)
        Me.rad_Kategorien.Name = "rad_Kategorien"
        Me.rad_Kategorien.Size = New System.Drawing.Size(76, 17)
        Me.rad_Kategorien.TabIndex = 12
        Me.rad_Kategorien.TabStop = True
        Me.rad_Kategorien.Text = "Kategorien"
        Me.rad_Kategorien.UseVisualStyleBackColor = True
        '
        'rad_Details
        '
        Me.rad_Details.AutoSize = True
        Me.rad_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Details.Location = New System.Drawing.Point(7, 26)
        Me.rad_Details.Name = "rad_Details"
        Me.rad_Details.Size = New System.Drawing.Size(57, 17)
        Me.rad_Details.TabIndex = 11
        Me.rad_Details.Text = "Details"
        Me.rad_Details.UseVisualStyleBackColor = True
        '
        'chk_Trend
        '
        Me.chk_Trend.AutoSize = True
        Me.chk_Trend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Trend.Location = New System.Drawing.Point(563, 47)
        Me.chk_Trend.Name = "chk_Trend"
        Me.chk_Trend.Size = New System.Drawing.Size(59, 17)
        Me.chk_Trend.TabIndex = 219
        Me.chk_Trend.Text = "Trends"
        Me.chk_Trend.UseVisualStyleBackColor = True
        Me.chk_Trend.Visible = False
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(231, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(2, 70)
        Me.Label7.TabIndex = 30
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(380, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(2, 70)
        Me.Label6.TabIndex = 29
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(468, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(2, 70)
        Me.Label4.TabIndex = 28
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(555, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(2, 70)
        Me.Label3.TabIndex = 27
        '
        'com_Pers
        '
        Me.com_Pers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Pers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Pers.FormattingEnabled = True
        Me.com_Pers.Location = New System.Drawing.Point(621, 45)
        Me.com_Pers.Name = "com_Pers"
        Me.com_Pers.Size = New System.Drawing.Size(168, 23)
        Me.com_Pers.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Zeitraum:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Rad_Reinvermoegen)
        Me.Panel2.Controls.Add(Me.rad_ReinV2)
        Me.Panel2.Controls.Add(Me.rad_Verbindlichkeiten)
        Me.Panel2.Controls.Add(Me.rad_Vermoegen)
        Me.Panel2.Location = New System.Drawing.Point(234, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(144, 69)
        Me.Panel2.TabIndex = 25
        '
        'Rad_Reinvermoegen
        '
        Me.Rad_Reinvermoegen.AutoSize = True
        Me.Rad_Reinvermoegen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_Reinvermoegen.Location = New System.Drawing.Point(123, 7)
        Me.Rad_Reinvermoegen.Name = "Rad_Reinvermoegen"
        Me.Rad_Reinvermoegen.Size = New System.Drawing.Size(14, 13)
        Me.Rad_Reinvermoegen.TabIndex = 15
        Me.Rad_Reinvermoegen.UseVisualStyleBackColor = True
        '
        'rad_ReinV2
        '
        Me.rad_ReinV2.AutoSize = True
        Me.rad_ReinV2.Checked = True
        Me.rad_ReinV2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_ReinV2.Location = New System.Drawing.Point(5, 5)
        Me.rad_ReinV2.Name = "rad_ReinV2"
        Me.rad_ReinV2.Size = New System.Drawing.Size(111, 17)
        Me.rad_ReinV2.TabIndex = 16
        Me.rad_ReinV2.TabStop = True
        Me.rad_ReinV2.Text = "VV Reinvermögen"
        Me.rad_ReinV2.UseVisualStyleBackColor = True
        '
        'rad_Verbindlichkeiten
        '
        Me.rad_Verbindlichkeiten.AutoSize = True
        Me.rad_Verbindlichkeiten.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Verbindlichkeiten.Location = New System.Drawing.Point(5, 50)
        Me.rad_Verbindlichkeiten.Name = "rad_Verbindlichkeiten"
        Me.rad_Verbindlichkeiten.Size = New System.Drawing.Size(106, 17)
        Me.rad_Verbindlichkeiten.TabIndex = 13
        Me.rad_Verbindlichkeiten.Text = "Verbindlichkeiten"
        Me.rad_Verbindlichkeiten.UseVisualStyleBackColor = True
        '
        'rad_Vermoegen
        '
        Me.rad_Vermoegen.AutoSize = True
        Me.rad_Vermoegen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Vermoegen.Location = New System.Drawing.Point(5, 27)
        Me.rad_Vermoegen.Name = "rad_Vermoegen"
        Me.rad_Vermoegen.Size = New System.Drawing.Size(73, 17)
        Me.rad_Vermoegen.TabIndex = 14
        Me.rad_Vermoegen.Text = "Vermögen"
        Me.rad_Vermoegen.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rad_Balken)
        Me.Panel1.Controls.Add(Me.Rad_Flaechen)
        Me.Panel1.Location = New System.Drawing.Point(383, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(84, 51)
        Me.Panel1.TabIndex = 24
        '
        'rad_Balken
        '
        Me.rad_Balken.AutoSize = True
        Me.rad_Balken.Checked = True
        Me.rad_Balken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Balken.Location = New System.Drawing.Point(7, 5)
        Me.rad_Balken.Name = "rad_Balken"
        Me.rad_Balken.Size = New System.Drawing.Size(58, 17)
        Me.rad_Balken.TabIndex = 19
        Me.rad_Balken.TabStop = True
        Me.rad_Balken.Text = "Balken"
        Me.rad_Balken.UseVisualStyleBackColor = True
        '
        'Rad_Flaechen
        '
        Me.Rad_Flaechen.AutoSize = True
        Me.Rad_Flaechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_Flaechen.Location = New System.Drawing.Point(7, 26)
        Me.Rad_Flaechen.Name = "Rad_Flaechen"
        Me.Rad_Flaechen.Size = New System.Drawing.Size(63, 17)
        Me.Rad_Flaechen.TabIndex = 20
        Me.Rad_Flaechen.Text = "Flächen"
        Me.Rad_Flaechen.UseVisualStyleBackColor = True
        '
        'Chk_Labels
        '
        Me.Chk_Labels.AutoSize = True
        Me.Chk_Labels.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chk_Labels.Location = New System.Drawing.Point(563, 6)
        Me.Chk_Labels.Name = "Chk_Labels"
        Me.Chk_Labels.Size = New System.Drawing.Size(85, 17)
        Me.Chk_Labels.TabIndex = 23
        Me.Chk_Labels.Text = "Beschriftung"
        Me.Chk_Labels.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(105, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "bis"
        '
        'dtp_bis
        '
        Me.dtp_bis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_bis.Location = New System.Drawing.Point(125, 21)
        Me.dtp_bis.Name = "dtp_bis"
        Me.dtp_bis.Size = New System.Drawing.Size(93, 20)
        Me.dtp_bis.TabIndex = 21
        '
        'dtp_ab
        '
        Me.dtp_ab.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_ab.Location = New System.Drawing.Point(9, 21)
        Me.dtp_ab.Name = "dtp_ab"
        Me.dtp_ab.Size = New System.Drawing.Size(93, 20)
        Me.dtp_ab.TabIndex = 21
        '
        'PictureBox_close
        '
        Me.PictureBox_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_close.Image = CType(resources.GetObject("PictureBox_close.Image"), System.Drawing.Image)
        Me.PictureBox_close.Location = New System.Drawing.Point(763, 5)
        Me.PictureBox_close.Name = "PictureBox_close"
        Me.PictureBox_close.Size = New System.Drawing.Size(26, 22)
        Me.PictureBox_close.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_close.TabIndex = 18
        Me.PictureBox_close.TabStop = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(618, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "anzeigen für"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTipController1
        '
        Me.ToolTipController1.InitialDelay = 100
        '
        'z_Muster_Form_Chart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(795, 668)
        Me.Controls.Add(Me.Chart)
        Me.Controls.Add(Me.Panel_Filter)
        Me.Controls.Add(Me.Panel_unten)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Name = "z_Muster_Form_Chart"
        Me.Text = "z_Muster_Form_Chart"
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.Panel_unten.ResumeLayout(False)
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(OverlappingOptions1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TrendLine1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TrendLine2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Filter.ResumeLayout(False)
        Me.Panel_Filter.PerformLayout()
        Me.PanelKatDetails.ResumeLayout(False)
        Me.PanelKatDetails.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelVermVerb As System.Windows.Forms.Label
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_zeitraum As System.Windows.Forms.Label
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents but_HVE As System.Windows.Forms.Button
    Friend WithEvents but_ReportChart As System.Windows.Forms.Button
    Friend WithEvents but_PrintChart As System.Windows.Forms.Button
    Friend WithEvents But_DGV As System.Windows.Forms.Button
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents but_Report_Zahlen As System.Windows.Forms.Button
    Friend WithEvents Chart As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Panel_Filter As System.Windows.Forms.Panel
    Friend WithEvents chk_Startwert As System.Windows.Forms.CheckBox
    Friend WithEvents PanelKatDetails As System.Windows.Forms.Panel
    Friend WithEvents rad_Kategorien As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Details As System.Windows.Forms.RadioButton
    Friend WithEvents chk_Trend As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Rad_Reinvermoegen As System.Windows.Forms.RadioButton
    Friend WithEvents rad_ReinV2 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Verbindlichkeiten As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Vermoegen As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rad_Balken As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_Flaechen As System.Windows.Forms.RadioButton
    Friend WithEvents Chk_Labels As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtp_bis As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_ab As System.Windows.Forms.DateTimePicker
    Friend WithEvents PictureBox_close As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
End Class
