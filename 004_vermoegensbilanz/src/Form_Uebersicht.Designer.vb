<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Uebersicht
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Uebersicht))
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel1 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions1 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Einnahmen", New Object() {CType(3000, Object)})
        Dim SeriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Ausgaben", New Object() {CType(5891.56, Object)})
        Dim SideBySideBarSeriesView1 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView
        Dim SideBySideBarSeriesLabel2 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim XyDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel1 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions2 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint3 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Einnahmen", New Object() {CType(5000, Object)})
        Dim StackedBarSeriesView1 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions1 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel2 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions3 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint4 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Einnahmen", New Object() {CType(300, Object)})
        Dim StackedBarSeriesView2 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions2 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel3 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions4 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint5 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Ausgaben", New Object() {CType(3950, Object)})
        Dim StackedBarSeriesView3 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions3 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel4 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions5 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint6 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Ausgaben", New Object() {CType(895, Object)})
        Dim StackedBarSeriesView4 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions4 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim StackedBarSeriesLabel5 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim StackedBarSeriesView5 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim XyDiagram3 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel3 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions6 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint7 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Vermögen", New Object() {CType(15000, Object)})
        Dim SideBySideBarSeriesView2 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView
        Dim RectangleGradientFillOptions5 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series7 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel4 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions7 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint8 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Verbindlichkeiten", New Object() {CType(5000, Object)})
        Dim SideBySideBarSeriesView3 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView
        Dim RectangleGradientFillOptions6 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim SideBySideBarSeriesLabel5 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim ChartTitle2 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Me.MI_Anpassen = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PanelAO = New System.Windows.Forms.Panel
        Me.LabelAO = New System.Windows.Forms.Label
        Me.PanelAU = New System.Windows.Forms.Panel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.PanelAFinanztermine = New System.Windows.Forms.Panel
        Me.LabelTermine = New System.Windows.Forms.Label
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.PanelHaushaltsbuch = New System.Windows.Forms.Panel
        Me.PanelHH = New System.Windows.Forms.Panel
        Me.ChartControlHH = New DevExpress.XtraCharts.ChartControl
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.LabelUebsHH = New System.Windows.Forms.Label
        Me.Panel_Termine = New System.Windows.Forms.Panel
        Me.PanelVertriebsPartner = New System.Windows.Forms.Panel
        Me.LabelVertrPText = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.PanelEinAus = New System.Windows.Forms.Panel
        Me.PanelEA = New System.Windows.Forms.Panel
        Me.ChartControlEA = New DevExpress.XtraCharts.ChartControl
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.PanelVermVerb = New System.Windows.Forms.Panel
        Me.PanelVV = New System.Windows.Forms.Panel
        Me.ChartControlVV = New DevExpress.XtraCharts.ChartControl
        Me.LabelVV = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelAuswertungen = New System.Windows.Forms.Panel
        Me.PanelAuswInnen = New System.Windows.Forms.Panel
        Me.Lbl_AuswertungenB = New System.Windows.Forms.Label
        Me.Lbl_Auswertungen = New System.Windows.Forms.Label
        Me.PanelAW = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        Me.PanelAO.SuspendLayout()
        Me.PanelAU.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PanelAFinanztermine.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.PanelHaushaltsbuch.SuspendLayout()
        Me.PanelHH.SuspendLayout()
        CType(Me.ChartControlHH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.Panel_Termine.SuspendLayout()
        Me.PanelVertriebsPartner.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.PanelEinAus.SuspendLayout()
        Me.PanelEA.SuspendLayout()
        CType(Me.ChartControlEA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.PanelVermVerb.SuspendLayout()
        Me.PanelVV.SuspendLayout()
        CType(Me.ChartControlVV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelAuswertungen.SuspendLayout()
        Me.PanelAuswInnen.SuspendLayout()
        Me.PanelAW.SuspendLayout()
        Me.SuspendLayout()
        '
        'MI_Anpassen
        '
        Me.MI_Anpassen.Name = "MI_Anpassen"
        Me.MI_Anpassen.Size = New System.Drawing.Size(220, 22)
        Me.MI_Anpassen.Text = "Scalierung VV+EA anpassen"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MI_Anpassen})
        Me.ContextMenuStrip1.Name = "ContextMenuStripEA"
        Me.ContextMenuStrip1.ShowCheckMargin = True
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(221, 26)
        '
        'PanelAO
        '
        Me.PanelAO.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelAO.Controls.Add(Me.LabelAO)
        Me.PanelAO.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelAO.Location = New System.Drawing.Point(0, 0)
        Me.PanelAO.Name = "PanelAO"
        Me.PanelAO.Size = New System.Drawing.Size(1284, 40)
        Me.PanelAO.TabIndex = 8
        '
        'LabelAO
        '
        Me.LabelAO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelAO.BackColor = System.Drawing.Color.Transparent
        Me.LabelAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAO.ForeColor = System.Drawing.Color.White
        Me.LabelAO.Location = New System.Drawing.Point(5, 5)
        Me.LabelAO.Name = "LabelAO"
        Me.LabelAO.Size = New System.Drawing.Size(1275, 30)
        Me.LabelAO.TabIndex = 1
        Me.LabelAO.Text = " Übersicht"
        Me.LabelAO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelAU
        '
        Me.PanelAU.BackColor = System.Drawing.Color.White
        Me.PanelAU.Controls.Add(Me.TableLayoutPanel1)
        Me.PanelAU.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelAU.Location = New System.Drawing.Point(0, 40)
        Me.PanelAU.Name = "PanelAU"
        Me.PanelAU.Size = New System.Drawing.Size(1284, 966)
        Me.PanelAU.TabIndex = 9
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel1.Controls.Add(Me.PanelAFinanztermine, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelHaushaltsbuch, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel_Termine, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelEinAus, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelVermVerb, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelAuswertungen, 2, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1284, 966)
        Me.TableLayoutPanel1.TabIndex = 11
        '
        'PanelAFinanztermine
        '
        Me.PanelAFinanztermine.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelAFinanztermine.Controls.Add(Me.LabelTermine)
        Me.PanelAFinanztermine.Controls.Add(Me.Panel13)
        Me.PanelAFinanztermine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelAFinanztermine.Location = New System.Drawing.Point(8, 486)
        Me.PanelAFinanztermine.Name = "PanelAFinanztermine"
        Me.PanelAFinanztermine.Size = New System.Drawing.Size(418, 472)
        Me.PanelAFinanztermine.TabIndex = 22
        '
        'LabelTermine
        '
        Me.LabelTermine.BackColor = System.Drawing.Color.Transparent
        Me.LabelTermine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTermine.ForeColor = System.Drawing.Color.DimGray
        Me.LabelTermine.Location = New System.Drawing.Point(0, 27)
        Me.LabelTermine.Name = "LabelTermine"
        Me.LabelTermine.Padding = New System.Windows.Forms.Padding(7)
        Me.LabelTermine.Size = New System.Drawing.Size(418, 445)
        Me.LabelTermine.TabIndex = 23
        '
        'Panel13
        '
        Me.Panel13.BackgroundImage = CType(resources.GetObject("Panel13.BackgroundImage"), System.Drawing.Image)
        Me.Panel13.Controls.Add(Me.Label11)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(418, 27)
        Me.Panel13.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(0, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(418, 27)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Aktuelle Finanztermine"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelHaushaltsbuch
        '
        Me.PanelHaushaltsbuch.BackColor = System.Drawing.Color.Transparent
        Me.PanelHaushaltsbuch.Controls.Add(Me.PanelHH)
        Me.PanelHaushaltsbuch.Controls.Add(Me.Panel10)
        Me.PanelHaushaltsbuch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelHaushaltsbuch.Location = New System.Drawing.Point(856, 8)
        Me.PanelHaushaltsbuch.Name = "PanelHaushaltsbuch"
        Me.PanelHaushaltsbuch.Size = New System.Drawing.Size(420, 472)
        Me.PanelHaushaltsbuch.TabIndex = 9
        '
        'PanelHH
        '
        Me.PanelHH.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelHH.Controls.Add(Me.ChartControlHH)
        Me.PanelHH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelHH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelHH.Location = New System.Drawing.Point(0, 27)
        Me.PanelHH.Name = "PanelHH"
        Me.PanelHH.Size = New System.Drawing.Size(420, 445)
        Me.PanelHH.TabIndex = 3
        '
        'ChartControlHH
        '
        Me.ChartControlHH.AppearanceName = "Gray"
        Me.ChartControlHH.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControlHH.BorderOptions.Visible = False
        XyDiagram1.AxisX.Label.TextColor = System.Drawing.Color.Gray
        XyDiagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.Tickmarks.Visible = False
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.GridLines.Color = System.Drawing.Color.Gray
        XyDiagram1.AxisY.GridLines.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        XyDiagram1.AxisY.Label.TextColor = System.Drawing.Color.Gray
        XyDiagram1.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram1.AxisY.NumericOptions.Precision = 0
        XyDiagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControlHH.Diagram = XyDiagram1
        Me.ChartControlHH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControlHH.Legend.Visible = False
        Me.ChartControlHH.Location = New System.Drawing.Point(0, 0)
        Me.ChartControlHH.Name = "ChartControlHH"
        Me.ChartControlHH.PaletteName = "Metro"
        SideBySideBarSeriesLabel1.BackColor = System.Drawing.Color.Transparent
        SideBySideBarSeriesLabel1.Border.Visible = False
        SideBySideBarSeriesLabel1.LineLength = 3
        SideBySideBarSeriesLabel1.LineVisible = False
        SideBySideBarSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        Series1.Label = SideBySideBarSeriesLabel1
        Series1.Name = "Series 1"
        PointOptions1.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions1.ValueNumericOptions.Precision = 0
        Series1.PointOptions = PointOptions1
        Series1.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint1, SeriesPoint2})
        SideBySideBarSeriesView1.ColorEach = True
        Series1.View = SideBySideBarSeriesView1
        Me.ChartControlHH.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        SideBySideBarSeriesLabel2.LineVisible = True
        SideBySideBarSeriesLabel2.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.ChartControlHH.SeriesTemplate.Label = SideBySideBarSeriesLabel2
        Me.ChartControlHH.Size = New System.Drawing.Size(420, 445)
        Me.ChartControlHH.TabIndex = 20
        ChartTitle1.Antialiasing = False
        ChartTitle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle1.Text = "Monat Jahr"
        ChartTitle1.TextColor = System.Drawing.Color.Black
        Me.ChartControlHH.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1})
        '
        'Panel10
        '
        Me.Panel10.BackgroundImage = CType(resources.GetObject("Panel10.BackgroundImage"), System.Drawing.Image)
        Me.Panel10.Controls.Add(Me.LabelUebsHH)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(420, 27)
        Me.Panel10.TabIndex = 22
        '
        'LabelUebsHH
        '
        Me.LabelUebsHH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelUebsHH.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUebsHH.Location = New System.Drawing.Point(0, 0)
        Me.LabelUebsHH.Name = "LabelUebsHH"
        Me.LabelUebsHH.Size = New System.Drawing.Size(420, 27)
        Me.LabelUebsHH.TabIndex = 1
        Me.LabelUebsHH.Text = "Haushaltsbuch"
        Me.LabelUebsHH.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Termine
        '
        Me.Panel_Termine.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Termine.Controls.Add(Me.PanelVertriebsPartner)
        Me.Panel_Termine.Controls.Add(Me.Panel11)
        Me.Panel_Termine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Termine.Location = New System.Drawing.Point(432, 486)
        Me.Panel_Termine.Name = "Panel_Termine"
        Me.Panel_Termine.Size = New System.Drawing.Size(418, 472)
        Me.Panel_Termine.TabIndex = 5
        '
        'PanelVertriebsPartner
        '
        Me.PanelVertriebsPartner.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PanelVertriebsPartner.Controls.Add(Me.LabelVertrPText)
        Me.PanelVertriebsPartner.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelVertriebsPartner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVertriebsPartner.Location = New System.Drawing.Point(0, 27)
        Me.PanelVertriebsPartner.Name = "PanelVertriebsPartner"
        Me.PanelVertriebsPartner.Size = New System.Drawing.Size(418, 445)
        Me.PanelVertriebsPartner.TabIndex = 23
        '
        'LabelVertrPText
        '
        Me.LabelVertrPText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelVertrPText.BackColor = System.Drawing.Color.Transparent
        Me.LabelVertrPText.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVertrPText.Location = New System.Drawing.Point(3, 3)
        Me.LabelVertrPText.Name = "LabelVertrPText"
        Me.LabelVertrPText.Size = New System.Drawing.Size(412, 78)
        Me.LabelVertrPText.TabIndex = 24
        Me.LabelVertrPText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel11
        '
        Me.Panel11.BackgroundImage = CType(resources.GetObject("Panel11.BackgroundImage"), System.Drawing.Image)
        Me.Panel11.Controls.Add(Me.Label8)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(418, 27)
        Me.Panel11.TabIndex = 21
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(418, 27)
        Me.Label8.TabIndex = 1
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelEinAus
        '
        Me.PanelEinAus.BackColor = System.Drawing.Color.Transparent
        Me.PanelEinAus.Controls.Add(Me.PanelEA)
        Me.PanelEinAus.Controls.Add(Me.Panel5)
        Me.PanelEinAus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEinAus.Location = New System.Drawing.Point(432, 8)
        Me.PanelEinAus.Name = "PanelEinAus"
        Me.PanelEinAus.Size = New System.Drawing.Size(418, 472)
        Me.PanelEinAus.TabIndex = 4
        '
        'PanelEA
        '
        Me.PanelEA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelEA.Controls.Add(Me.ChartControlEA)
        Me.PanelEA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEA.Location = New System.Drawing.Point(0, 27)
        Me.PanelEA.Name = "PanelEA"
        Me.PanelEA.Size = New System.Drawing.Size(418, 445)
        Me.PanelEA.TabIndex = 12
        '
        'ChartControlEA
        '
        Me.ChartControlEA.AppearanceName = "Light"
        Me.ChartControlEA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControlEA.BorderOptions.Visible = False
        Me.ChartControlEA.ContextMenuStrip = Me.ContextMenuStrip1
        XyDiagram2.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram2.AxisX.Range.SideMarginsEnabled = True
        XyDiagram2.AxisX.Visible = False
        XyDiagram2.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram2.AxisY.GridLines.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        XyDiagram2.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram2.AxisY.NumericOptions.Precision = 0
        XyDiagram2.AxisY.Range.Auto = False
        XyDiagram2.AxisY.Range.MaxValueSerializable = "5830"
        XyDiagram2.AxisY.Range.MinValueSerializable = "0"
        XyDiagram2.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram2.AxisY.Range.SideMarginsEnabled = True
        XyDiagram2.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControlEA.Diagram = XyDiagram2
        Me.ChartControlEA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControlEA.Legend.Visible = False
        Me.ChartControlEA.Location = New System.Drawing.Point(0, 0)
        Me.ChartControlEA.Name = "ChartControlEA"
        Me.ChartControlEA.PaletteName = "Palette 2"
        Me.ChartControlEA.PaletteRepository.Add("Palette 1", New DevExpress.XtraCharts.Palette("Palette 1", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Green, System.Drawing.Color.Green), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Lime, System.Drawing.Color.Lime), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)))}))
        Me.ChartControlEA.PaletteRepository.Add("Palette 2", New DevExpress.XtraCharts.Palette("Palette 2", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(9, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(67, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(70, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(82, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(23, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(49, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(115, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(149, Byte), Integer)))}))
        StackedBarSeriesLabel1.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel1.Border.Visible = False
        StackedBarSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel1.Visible = False
        Series2.Label = StackedBarSeriesLabel1
        Series2.Name = "EinReg"
        PointOptions2.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series2.PointOptions = PointOptions2
        Series2.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint3})
        StackedBarSeriesView1.Color = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(36, Byte), Integer))
        StackedBarSeriesView1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions1.Color2 = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(59, Byte), Integer))
        RectangleGradientFillOptions1.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView1.FillStyle.Options = RectangleGradientFillOptions1
        Series2.View = StackedBarSeriesView1
        StackedBarSeriesLabel2.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel2.Border.Visible = False
        StackedBarSeriesLabel2.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel2.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel2.Visible = False
        Series3.Label = StackedBarSeriesLabel2
        Series3.Name = "EinVar"
        PointOptions3.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions3.ValueNumericOptions.Precision = 0
        Series3.PointOptions = PointOptions3
        Series3.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint4})
        StackedBarSeriesView2.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions2.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        RectangleGradientFillOptions2.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView2.FillStyle.Options = RectangleGradientFillOptions2
        Series3.View = StackedBarSeriesView2
        StackedBarSeriesLabel3.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel3.Border.Visible = False
        StackedBarSeriesLabel3.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel3.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        StackedBarSeriesLabel3.Visible = False
        Series4.Label = StackedBarSeriesLabel3
        Series4.Name = "AusReg"
        PointOptions4.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series4.PointOptions = PointOptions4
        Series4.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint5})
        StackedBarSeriesView3.Color = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(122, Byte), Integer))
        StackedBarSeriesView3.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions3.Color2 = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(15, Byte), Integer), CType(CType(85, Byte), Integer))
        RectangleGradientFillOptions3.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.FromCenterHorizontal
        StackedBarSeriesView3.FillStyle.Options = RectangleGradientFillOptions3
        Series4.View = StackedBarSeriesView3
        StackedBarSeriesLabel4.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel4.Border.Visible = False
        StackedBarSeriesLabel4.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel4.Visible = False
        Series5.Label = StackedBarSeriesLabel4
        Series5.Name = "AusVar"
        PointOptions5.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series5.PointOptions = PointOptions5
        Series5.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint6})
        StackedBarSeriesView4.Color = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(122, Byte), Integer))
        StackedBarSeriesView4.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions4.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        RectangleGradientFillOptions4.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView4.FillStyle.Options = RectangleGradientFillOptions4
        Series5.View = StackedBarSeriesView4
        Me.ChartControlEA.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series2, Series3, Series4, Series5}
        StackedBarSeriesLabel5.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.ChartControlEA.SeriesTemplate.Label = StackedBarSeriesLabel5
        Me.ChartControlEA.SeriesTemplate.View = StackedBarSeriesView5
        Me.ChartControlEA.Size = New System.Drawing.Size(418, 445)
        Me.ChartControlEA.TabIndex = 21
        '
        'Panel5
        '
        Me.Panel5.BackgroundImage = CType(resources.GetObject("Panel5.BackgroundImage"), System.Drawing.Image)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(418, 27)
        Me.Panel5.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(418, 27)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Einnahmen / Ausgaben"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelVermVerb
        '
        Me.PanelVermVerb.BackColor = System.Drawing.Color.Transparent
        Me.PanelVermVerb.Controls.Add(Me.PanelVV)
        Me.PanelVermVerb.Controls.Add(Me.Panel1)
        Me.PanelVermVerb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVermVerb.Location = New System.Drawing.Point(8, 8)
        Me.PanelVermVerb.Name = "PanelVermVerb"
        Me.PanelVermVerb.Size = New System.Drawing.Size(418, 472)
        Me.PanelVermVerb.TabIndex = 3
        '
        'PanelVV
        '
        Me.PanelVV.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelVV.Controls.Add(Me.ChartControlVV)
        Me.PanelVV.Controls.Add(Me.LabelVV)
        Me.PanelVV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVV.Location = New System.Drawing.Point(0, 27)
        Me.PanelVV.Name = "PanelVV"
        Me.PanelVV.Size = New System.Drawing.Size(418, 445)
        Me.PanelVV.TabIndex = 11
        '
        'ChartControlVV
        '
        Me.ChartControlVV.AppearanceName = "Light"
        Me.ChartControlVV.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControlVV.BorderOptions.Visible = False
        Me.ChartControlVV.ContextMenuStrip = Me.ContextMenuStrip1
        XyDiagram3.AxisX.Label.TextColor = System.Drawing.Color.Gray
        XyDiagram3.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram3.AxisX.Range.SideMarginsEnabled = True
        XyDiagram3.AxisX.Tickmarks.Visible = False
        XyDiagram3.AxisX.Visible = False
        XyDiagram3.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram3.AxisY.GridLines.Color = System.Drawing.Color.Gray
        XyDiagram3.AxisY.GridLines.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        XyDiagram3.AxisY.Label.TextColor = System.Drawing.Color.Black
        XyDiagram3.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram3.AxisY.NumericOptions.Precision = 0
        XyDiagram3.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram3.AxisY.Range.SideMarginsEnabled = True
        XyDiagram3.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControlVV.Diagram = XyDiagram3
        Me.ChartControlVV.Legend.Visible = False
        Me.ChartControlVV.Location = New System.Drawing.Point(5, 6)
        Me.ChartControlVV.Name = "ChartControlVV"
        Me.ChartControlVV.PaletteName = "Palette 1"
        Me.ChartControlVV.PaletteRepository.Add("Palette 1", New DevExpress.XtraCharts.Palette("Palette 1", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(11, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(11, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)))}))
        SideBySideBarSeriesLabel3.Border.Visible = False
        SideBySideBarSeriesLabel3.LineLength = 3
        SideBySideBarSeriesLabel3.LineVisible = False
        SideBySideBarSeriesLabel3.OverlappingOptionsTypeName = "OverlappingOptions"
        Series6.Label = SideBySideBarSeriesLabel3
        Series6.Name = "Verm"
        PointOptions6.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions6.ValueNumericOptions.Precision = 0
        Series6.PointOptions = PointOptions6
        Series6.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint7})
        SideBySideBarSeriesView2.ColorEach = True
        SideBySideBarSeriesView2.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions5.Color2 = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(0, Byte), Integer))
        RectangleGradientFillOptions5.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        SideBySideBarSeriesView2.FillStyle.Options = RectangleGradientFillOptions5
        Series6.View = SideBySideBarSeriesView2
        SideBySideBarSeriesLabel4.Border.Visible = False
        SideBySideBarSeriesLabel4.LineLength = 3
        SideBySideBarSeriesLabel4.LineVisible = False
        SideBySideBarSeriesLabel4.OverlappingOptionsTypeName = "OverlappingOptions"
        Series7.Label = SideBySideBarSeriesLabel4
        Series7.Name = "Verb"
        PointOptions7.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions7.ValueNumericOptions.Precision = 0
        Series7.PointOptions = PointOptions7
        Series7.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint8})
        SideBySideBarSeriesView3.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions6.Color2 = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        RectangleGradientFillOptions6.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        SideBySideBarSeriesView3.FillStyle.Options = RectangleGradientFillOptions6
        Series7.View = SideBySideBarSeriesView3
        Me.ChartControlVV.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series6, Series7}
        SideBySideBarSeriesLabel5.LineVisible = True
        SideBySideBarSeriesLabel5.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.ChartControlVV.SeriesTemplate.Label = SideBySideBarSeriesLabel5
        Me.ChartControlVV.Size = New System.Drawing.Size(167, 176)
        Me.ChartControlVV.TabIndex = 26
        ChartTitle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle2.Text = ""
        ChartTitle2.TextColor = System.Drawing.Color.Black
        Me.ChartControlVV.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle2})
        '
        'LabelVV
        '
        Me.LabelVV.BackColor = System.Drawing.Color.Transparent
        Me.LabelVV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVV.ForeColor = System.Drawing.Color.Gray
        Me.LabelVV.Location = New System.Drawing.Point(96, 104)
        Me.LabelVV.Name = "LabelVV"
        Me.LabelVV.Size = New System.Drawing.Size(160, 158)
        Me.LabelVV.TabIndex = 25
        Me.LabelVV.Text = resources.GetString("LabelVV.Text")
        Me.LabelVV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(418, 27)
        Me.Panel1.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(418, 27)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Vermögen / Verbindlichkeiten"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelAuswertungen
        '
        Me.PanelAuswertungen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelAuswertungen.Controls.Add(Me.PanelAuswInnen)
        Me.PanelAuswertungen.Controls.Add(Me.PanelAW)
        Me.PanelAuswertungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelAuswertungen.Location = New System.Drawing.Point(856, 486)
        Me.PanelAuswertungen.Name = "PanelAuswertungen"
        Me.PanelAuswertungen.Size = New System.Drawing.Size(420, 472)
        Me.PanelAuswertungen.TabIndex = 10
        '
        'PanelAuswInnen
        '
        Me.PanelAuswInnen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PanelAuswInnen.Controls.Add(Me.Lbl_AuswertungenB)
        Me.PanelAuswInnen.Controls.Add(Me.Lbl_Auswertungen)
        Me.PanelAuswInnen.Location = New System.Drawing.Point(93, 134)
        Me.PanelAuswInnen.Name = "PanelAuswInnen"
        Me.PanelAuswInnen.Size = New System.Drawing.Size(236, 236)
        Me.PanelAuswInnen.TabIndex = 22
        Me.PanelAuswInnen.Visible = False
        '
        'Lbl_AuswertungenB
        '
        Me.Lbl_AuswertungenB.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_AuswertungenB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_AuswertungenB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AuswertungenB.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_AuswertungenB.Location = New System.Drawing.Point(132, 3)
        Me.Lbl_AuswertungenB.Name = "Lbl_AuswertungenB"
        Me.Lbl_AuswertungenB.Size = New System.Drawing.Size(104, 230)
        Me.Lbl_AuswertungenB.TabIndex = 27
        Me.Lbl_AuswertungenB.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl_Auswertungen
        '
        Me.Lbl_Auswertungen.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Auswertungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Auswertungen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Auswertungen.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_Auswertungen.Location = New System.Drawing.Point(3, 3)
        Me.Lbl_Auswertungen.Name = "Lbl_Auswertungen"
        Me.Lbl_Auswertungen.Size = New System.Drawing.Size(129, 230)
        Me.Lbl_Auswertungen.TabIndex = 26
        '
        'PanelAW
        '
        Me.PanelAW.BackgroundImage = CType(resources.GetObject("PanelAW.BackgroundImage"), System.Drawing.Image)
        Me.PanelAW.Controls.Add(Me.Label9)
        Me.PanelAW.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelAW.Location = New System.Drawing.Point(0, 0)
        Me.PanelAW.Name = "PanelAW"
        Me.PanelAW.Size = New System.Drawing.Size(420, 27)
        Me.PanelAW.TabIndex = 22
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(420, 27)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Auswertungen"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTipController1
        '
        Me.ToolTipController1.CloseOnClick = DevExpress.Utils.DefaultBoolean.[True]
        Me.ToolTipController1.ToolTipLocation = DevExpress.Utils.ToolTipLocation.TopLeft
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Blue"
        Me.DefaultLookAndFeel1.LookAndFeel.UseWindowsXPTheme = True
        '
        'Form_Uebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1284, 1006)
        Me.Controls.Add(Me.PanelAU)
        Me.Controls.Add(Me.PanelAO)
        Me.Name = "Form_Uebersicht"
        Me.Text = "FormUebersicht2"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.PanelAO.ResumeLayout(False)
        Me.PanelAU.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.PanelAFinanztermine.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.PanelHaushaltsbuch.ResumeLayout(False)
        Me.PanelHH.ResumeLayout(False)
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControlHH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel_Termine.ResumeLayout(False)
        Me.PanelVertriebsPartner.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.PanelEinAus.ResumeLayout(False)
        Me.PanelEA.ResumeLayout(False)
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControlEA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.PanelVermVerb.ResumeLayout(False)
        Me.PanelVV.ResumeLayout(False)
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControlVV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.PanelAuswertungen.ResumeLayout(False)
        Me.PanelAuswInnen.ResumeLayout(False)
        Me.PanelAW.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MI_Anpassen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PanelAO As System.Windows.Forms.Panel
    Friend WithEvents LabelAO As System.Windows.Forms.Label
    Friend WithEvents PanelAU As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelAFinanztermine As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PanelHaushaltsbuch As System.Windows.Forms.Panel
    Friend WithEvents PanelHH As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents LabelUebsHH As System.Windows.Forms.Label
    Friend WithEvents Panel_Termine As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PanelEinAus As System.Windows.Forms.Panel
    Friend WithEvents PanelEA As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PanelVermVerb As System.Windows.Forms.Panel
    Friend WithEvents PanelVV As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelAuswertungen As System.Windows.Forms.Panel
    Friend WithEvents PanelAW As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LabelVV As System.Windows.Forms.Label
    Friend WithEvents Lbl_Auswertungen As System.Windows.Forms.Label
    Friend WithEvents Lbl_AuswertungenB As System.Windows.Forms.Label
    Friend WithEvents PanelAuswInnen As System.Windows.Forms.Panel
    Friend WithEvents ChartControlHH As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ChartControlEA As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ChartControlVV As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents PanelVertriebsPartner As System.Windows.Forms.Panel
    Friend WithEvents LabelVertrPText As System.Windows.Forms.Label
    Friend WithEvents LabelTermine As System.Windows.Forms.Label

End Class
