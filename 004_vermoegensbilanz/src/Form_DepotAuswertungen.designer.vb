Partial Class Form_DepotAuswertungen
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_DepotAuswertungen))
        Dim XYDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel1 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions1 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel2 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions2 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel3 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions3 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel4 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions4 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SideBySideBarSeriesLabel5 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim ChartTitle2 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim XYDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel6 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions5 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Siemens", New Object() {CType(1050, Object)})
        Dim SeriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("BMW", New Object() {CType(1850, Object)})
        Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel7 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions6 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint3 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Siemens", New Object() {CType(4390, Object)})
        Dim SeriesPoint4 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("BMW", New Object() {CType(9000, Object)})
        Dim Series7 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel8 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions7 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint5 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Siemens", New Object() {CType(1000, Object)})
        Dim SeriesPoint6 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("BMW", New Object() {CType(0, Object)})
        Dim Series8 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel9 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions8 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint7 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Siemens", New Object() {CType(0, Object)})
        Dim SeriesPoint8 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("BMW", New Object() {CType(-1000, Object)})
        Dim SideBySideBarSeriesView1 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView
        Dim RectangleGradientFillOptions1 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim SideBySideBarSeriesLabel10 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim ChartTitle3 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim ChartTitle4 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim XYDiagram3 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series9 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PointSeriesLabel1 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel
        Dim SeriesPoint9 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2009, 1, 1, 0, 0, 0, 0), New Object() {CType(1, Object)})
        Dim SeriesPoint10 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2009, 2, 1, 0, 0, 0, 0), New Object() {CType(2, Object)})
        Dim AreaSeriesView1 As DevExpress.XtraCharts.AreaSeriesView = New DevExpress.XtraCharts.AreaSeriesView
        Dim Series10 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PointSeriesLabel2 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel
        Dim SeriesPoint11 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2009, 1, 1, 0, 0, 0, 0), New Object() {CType(1, Object)})
        Dim SeriesPoint12 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2009, 2, 1, 0, 0, 0, 0), New Object() {CType(2, Object)})
        Dim AreaSeriesView2 As DevExpress.XtraCharts.AreaSeriesView = New DevExpress.XtraCharts.AreaSeriesView
        Dim PointSeriesLabel3 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel
        Dim AreaSeriesView3 As DevExpress.XtraCharts.AreaSeriesView = New DevExpress.XtraCharts.AreaSeriesView
        Dim ChartTitle5 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim ChartTitle6 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim ChartTitle7 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim Series11 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PieSeriesLabel1 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel
        Dim OverlappingOptions1 As DevExpress.XtraCharts.OverlappingOptions = New DevExpress.XtraCharts.OverlappingOptions
        Dim PiePointOptions1 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions
        Dim PiePointOptions2 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions
        Dim SeriesPoint13 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Metall", New Object() {CType(500, Object)}, 0)
        Dim SeriesPoint14 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Erde", New Object() {CType(600, Object)}, 1)
        Dim SeriesPoint15 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Automobile", New Object() {CType(700, Object)}, 2)
        Dim SeriesPoint16 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Bau", New Object() {CType(800, Object)}, 3)
        Dim PieSeriesView1 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView
        Dim SeriesTitle1 As DevExpress.XtraCharts.SeriesTitle = New DevExpress.XtraCharts.SeriesTitle
        Dim Series12 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PieSeriesLabel2 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel
        Dim OverlappingOptions2 As DevExpress.XtraCharts.OverlappingOptions = New DevExpress.XtraCharts.OverlappingOptions
        Dim PiePointOptions3 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions
        Dim SeriesPoint17 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Deutschland", New Object() {CType(500, Object)}, 0)
        Dim SeriesPoint18 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Frankreich", New Object() {CType(600, Object)}, 2)
        Dim SeriesPoint19 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("England", New Object() {CType(800, Object)}, 3)
        Dim PieSeriesView2 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView(New Integer(-1) {})
        Dim SeriesTitle2 As DevExpress.XtraCharts.SeriesTitle = New DevExpress.XtraCharts.SeriesTitle
        Dim Series13 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PieSeriesLabel3 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel
        Dim OverlappingOptions3 As DevExpress.XtraCharts.OverlappingOptions = New DevExpress.XtraCharts.OverlappingOptions
        Dim PiePointOptions4 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions
        Dim PiePointOptions5 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions
        Dim SeriesPoint20 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Sehr sicher", New Object() {CType(800, Object)}, 0)
        Dim SeriesPoint21 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("sicher", New Object() {CType(100, Object)}, 1)
        Dim SeriesPoint22 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("etwas risikoreich", New Object() {CType(200, Object)}, 2)
        Dim SeriesPoint23 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("risikoreich", New Object() {CType(300, Object)}, 3)
        Dim SeriesPoint24 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("hochspekulativ", New Object() {CType(500, Object)}, 4)
        Dim PieSeriesView3 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView
        Dim SeriesTitle3 As DevExpress.XtraCharts.SeriesTitle = New DevExpress.XtraCharts.SeriesTitle
        Dim Series14 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PieSeriesLabel4 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel
        Dim OverlappingOptions4 As DevExpress.XtraCharts.OverlappingOptions = New DevExpress.XtraCharts.OverlappingOptions
        Dim PiePointOptions6 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions
        Dim PieSeriesView4 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView
        Dim SeriesTitle4 As DevExpress.XtraCharts.SeriesTitle = New DevExpress.XtraCharts.SeriesTitle
        Dim Series15 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PieSeriesLabel5 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel
        Dim OverlappingOptions5 As DevExpress.XtraCharts.OverlappingOptions = New DevExpress.XtraCharts.OverlappingOptions
        Dim PiePointOptions7 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions
        Dim PieSeriesView5 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView
        Dim SeriesTitle5 As DevExpress.XtraCharts.SeriesTitle = New DevExpress.XtraCharts.SeriesTitle
        Dim PieSeriesLabel6 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel
        Dim OverlappingOptions6 As DevExpress.XtraCharts.OverlappingOptions = New DevExpress.XtraCharts.OverlappingOptions
        Dim PieSeriesView6 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView
        Dim ChartTitle8 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim ChartTitle9 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.TSB_WPs = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_DE = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Wertpapiere = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_WPArt = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Branchen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Laender = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Risikogliederung = New System.Windows.Forms.ToolStripButton
        Me.Platzhalter = New System.Windows.Forms.ToolStripSeparator
        Me.TSProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.TSB_BLR = New System.Windows.Forms.ToolStripButton
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage_WPs = New System.Windows.Forms.TabPage
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.ChartControl3 = New DevExpress.XtraCharts.ChartControl
        Me.ChartControlWPs = New DevExpress.XtraCharts.ChartControl
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.chk_GChart = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Chk_Betragsanzeige = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.but_wps_DruckExport = New System.Windows.Forms.Button
        Me.chk_LabelGrad = New System.Windows.Forms.CheckBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.rad_wpsInvSt = New System.Windows.Forms.RadioButton
        Me.rad_wpsBeides = New System.Windows.Forms.RadioButton
        Me.rad_wpsGV = New System.Windows.Forms.RadioButton
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.rad_sortBez = New System.Windows.Forms.RadioButton
        Me.Rad_SortGV = New System.Windows.Forms.RadioButton
        Me.rad_SortGVP = New System.Windows.Forms.RadioButton
        Me.chk_GZahlen = New System.Windows.Forms.CheckBox
        Me.TabPage_DE = New System.Windows.Forms.TabPage
        Me.ChartControl_DE = New DevExpress.XtraCharts.ChartControl
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.but_DE_DruckExport = New System.Windows.Forms.Button
        Me.but_DruckExport = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.rad_Beides = New System.Windows.Forms.RadioButton
        Me.rad_GewinnVerlust = New System.Windows.Forms.RadioButton
        Me.rad_Depotentwicklung = New System.Windows.Forms.RadioButton
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.rad_2Mon = New System.Windows.Forms.RadioButton
        Me.rad_Alles = New System.Windows.Forms.RadioButton
        Me.rad_5J = New System.Windows.Forms.RadioButton
        Me.rad_10J = New System.Windows.Forms.RadioButton
        Me.rad_3J = New System.Windows.Forms.RadioButton
        Me.rad_6Mon = New System.Windows.Forms.RadioButton
        Me.rad_1J = New System.Windows.Forms.RadioButton
        Me.rad_2J = New System.Windows.Forms.RadioButton
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.Button_Tabelle_DE = New System.Windows.Forms.Button
        Me.TabPage_LBS = New System.Windows.Forms.TabPage
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl
        Me.ContextMenuStrip_LBS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AussenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InnenRadialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LiV_Liste = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chk_LSB_schraeg = New System.Windows.Forms.CheckBox
        Me.but_DruckExport_Branche = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.chk_BalkenBR = New System.Windows.Forms.CheckBox
        Me.Label_Uebs_BLS = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Label5 = New System.Windows.Forms.Label
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage_WPs.SuspendLayout()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XYDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControlWPs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XYDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabPage_DE.SuspendLayout()
        CType(Me.ChartControl_DE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XYDiagram3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(AreaSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(AreaSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(AreaSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabPage_LBS.SuspendLayout()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(OverlappingOptions1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(OverlappingOptions2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(OverlappingOptions3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(OverlappingOptions4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(OverlappingOptions5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(OverlappingOptions6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_LBS.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.TSB_WPs, Me.ToolStripSeparator2, Me.TSB_DE, Me.ToolStripSeparator5, Me.TSB_Wertpapiere, Me.ToolStripSeparator3, Me.TSB_WPArt, Me.ToolStripSeparator6, Me.TSB_Branchen, Me.ToolStripSeparator4, Me.TSB_Laender, Me.ToolStripSeparator1, Me.TSB_Risikogliederung, Me.Platzhalter, Me.TSProgressBar, Me.TSB_BLR})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.ShowItemToolTips = False
        Me.ToolStrip1.Size = New System.Drawing.Size(1009, 25)
        Me.ToolStrip1.TabIndex = 3
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(10, 22)
        Me.ToolStripLabel1.Text = " "
        '
        'TSB_WPs
        '
        Me.TSB_WPs.BackColor = System.Drawing.Color.Transparent
        Me.TSB_WPs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_WPs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_WPs.Image = CType(resources.GetObject("TSB_WPs.Image"), System.Drawing.Image)
        Me.TSB_WPs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_WPs.Name = "TSB_WPs"
        Me.TSB_WPs.Size = New System.Drawing.Size(101, 22)
        Me.TSB_WPs.Text = "Wertentwicklung"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_DE
        '
        Me.TSB_DE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_DE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_DE.Image = CType(resources.GetObject("TSB_DE.Image"), System.Drawing.Image)
        Me.TSB_DE.Name = "TSB_DE"
        Me.TSB_DE.Size = New System.Drawing.Size(204, 22)
        Me.TSB_DE.Text = "Depotentwicklung, G/V-Entwicklung"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Wertpapiere
        '
        Me.TSB_Wertpapiere.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Wertpapiere.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_Wertpapiere.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Wertpapiere.Name = "TSB_Wertpapiere"
        Me.TSB_Wertpapiere.Size = New System.Drawing.Size(75, 22)
        Me.TSB_Wertpapiere.Text = "Wertpapiere"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_WPArt
        '
        Me.TSB_WPArt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_WPArt.Image = CType(resources.GetObject("TSB_WPArt.Image"), System.Drawing.Image)
        Me.TSB_WPArt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_WPArt.Name = "TSB_WPArt"
        Me.TSB_WPArt.Size = New System.Drawing.Size(50, 22)
        Me.TSB_WPArt.Text = "WP-Art"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Branchen
        '
        Me.TSB_Branchen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Branchen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_Branchen.Image = CType(resources.GetObject("TSB_Branchen.Image"), System.Drawing.Image)
        Me.TSB_Branchen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Branchen.Name = "TSB_Branchen"
        Me.TSB_Branchen.Size = New System.Drawing.Size(61, 22)
        Me.TSB_Branchen.Text = "Branchen"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Laender
        '
        Me.TSB_Laender.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Laender.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_Laender.Image = CType(resources.GetObject("TSB_Laender.Image"), System.Drawing.Image)
        Me.TSB_Laender.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Laender.Name = "TSB_Laender"
        Me.TSB_Laender.Size = New System.Drawing.Size(47, 22)
        Me.TSB_Laender.Text = "Länder"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Risikogliederung
        '
        Me.TSB_Risikogliederung.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Risikogliederung.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_Risikogliederung.Image = CType(resources.GetObject("TSB_Risikogliederung.Image"), System.Drawing.Image)
        Me.TSB_Risikogliederung.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Risikogliederung.Name = "TSB_Risikogliederung"
        Me.TSB_Risikogliederung.Size = New System.Drawing.Size(42, 22)
        Me.TSB_Risikogliederung.Text = "Risiko"
        '
        'Platzhalter
        '
        Me.Platzhalter.Name = "Platzhalter"
        Me.Platzhalter.Size = New System.Drawing.Size(6, 25)
        '
        'TSProgressBar
        '
        Me.TSProgressBar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSProgressBar.AutoSize = False
        Me.TSProgressBar.Name = "TSProgressBar"
        Me.TSProgressBar.Size = New System.Drawing.Size(200, 16)
        Me.TSProgressBar.Visible = False
        '
        'TSB_BLR
        '
        Me.TSB_BLR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_BLR.Image = CType(resources.GetObject("TSB_BLR.Image"), System.Drawing.Image)
        Me.TSB_BLR.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_BLR.Name = "TSB_BLR"
        Me.TSB_BLR.Size = New System.Drawing.Size(140, 22)
        Me.TSB_BLR.Text = "Branchen, Länder, Risiko"
        '
        'TabControl
        '
        Me.TabControl.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabControl.Controls.Add(Me.TabPage_WPs)
        Me.TabControl.Controls.Add(Me.TabPage_DE)
        Me.TabControl.Controls.Add(Me.TabPage_LBS)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ItemSize = New System.Drawing.Size(62, 22)
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl.Multiline = True
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1009, 649)
        Me.TabControl.TabIndex = 4
        '
        'TabPage_WPs
        '
        Me.TabPage_WPs.BackColor = System.Drawing.Color.White
        Me.TabPage_WPs.Controls.Add(Me.SplitContainer5)
        Me.TabPage_WPs.Controls.Add(Me.Panel9)
        Me.TabPage_WPs.Location = New System.Drawing.Point(4, 4)
        Me.TabPage_WPs.Name = "TabPage_WPs"
        Me.TabPage_WPs.Size = New System.Drawing.Size(1001, 619)
        Me.TabPage_WPs.TabIndex = 0
        Me.TabPage_WPs.Text = "WPs"
        Me.TabPage_WPs.UseVisualStyleBackColor = True
        '
        'SplitContainer5
        '
        Me.SplitContainer5.BackColor = System.Drawing.Color.Silver
        Me.SplitContainer5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer5.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer5.Name = "SplitContainer5"
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.Panel8)
        Me.SplitContainer5.Panel1.Margin = New System.Windows.Forms.Padding(0, 0, 20, 0)
        '
        'SplitContainer5.Panel2
        '
        Me.SplitContainer5.Panel2.Controls.Add(Me.ChartControlWPs)
        Me.SplitContainer5.Size = New System.Drawing.Size(1001, 577)
        Me.SplitContainer5.SplitterDistance = 250
        Me.SplitContainer5.SplitterWidth = 1
        Me.SplitContainer5.TabIndex = 7
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.SplitContainer4)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(250, 577)
        Me.Panel8.TabIndex = 24
        '
        'SplitContainer4
        '
        Me.SplitContainer4.BackColor = System.Drawing.Color.Silver
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.DGV1)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.ChartControl3)
        Me.SplitContainer4.Size = New System.Drawing.Size(250, 577)
        Me.SplitContainer4.SplitterDistance = 113
        Me.SplitContainer4.SplitterWidth = 1
        Me.SplitContainer4.TabIndex = 23
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.DGV1.Size = New System.Drawing.Size(113, 577)
        Me.DGV1.TabIndex = 7
        Me.DGV1.TabStop = False
        '
        'ChartControl3
        '
        Me.ChartControl3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControl3.BorderOptions.Color = System.Drawing.Color.DarkGray
        Me.ChartControl3.BorderOptions.Visible = False
        XYDiagram1.AxisX.Label.Angle = 30
        XYDiagram1.AxisX.Label.Antialiasing = True
        XYDiagram1.AxisX.Label.Font = New System.Drawing.Font("Tahoma", 9.0!)
        XYDiagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XYDiagram1.AxisX.Range.SideMarginsEnabled = True
        XYDiagram1.AxisX.Tickmarks.Length = 4
        XYDiagram1.AxisX.Tickmarks.MinorVisible = False
        XYDiagram1.AxisX.Tickmarks.Visible = False
        XYDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XYDiagram1.AxisY.GridLines.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        XYDiagram1.AxisY.MinorCount = 4
        XYDiagram1.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Currency
        XYDiagram1.AxisY.NumericOptions.Precision = 0
        XYDiagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XYDiagram1.AxisY.Range.SideMarginsEnabled = True
        XYDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        XYDiagram1.Margins.Bottom = 10
        XYDiagram1.Margins.Left = 10
        XYDiagram1.Margins.Right = 10
        Me.ChartControl3.Diagram = XYDiagram1
        Me.ChartControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl3.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Right
        Me.ChartControl3.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.BottomOutside
        Me.ChartControl3.Legend.BackColor = System.Drawing.Color.Transparent
        Me.ChartControl3.Legend.Border.Visible = False
        Me.ChartControl3.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.ChartControl3.Legend.EquallySpacedItems = False
        Me.ChartControl3.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl3.Name = "ChartControl3"
        Me.ChartControl3.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Me.ChartControl3.PaletteRepository.Add("Nature Colors Rot", New DevExpress.XtraCharts.Palette("Nature Colors Rot", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(27, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(72, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(58, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(76, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(70, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(82, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(23, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(49, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(27, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(0, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(113, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(141, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(104, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(134, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(181, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(115, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(149, Byte), Integer)))}))
        SideBySideBarSeriesLabel1.BackColor = System.Drawing.Color.Transparent
        SideBySideBarSeriesLabel1.Border.Visible = False
        SideBySideBarSeriesLabel1.LineLength = 2
        SideBySideBarSeriesLabel1.LineVisible = False
        SideBySideBarSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        Series1.Label = SideBySideBarSeriesLabel1
        Series1.LegendText = "Investiert"
        Series1.Name = "Investiert"
        PointOptions1.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Currency
        PointOptions1.ValueNumericOptions.Precision = 0
        Series1.PointOptions = PointOptions1
        SideBySideBarSeriesLabel2.BackColor = System.Drawing.Color.Transparent
        SideBySideBarSeriesLabel2.Border.Visible = False
        SideBySideBarSeriesLabel2.LineLength = 2
        SideBySideBarSeriesLabel2.LineVisible = False
        SideBySideBarSeriesLabel2.OverlappingOptionsTypeName = "OverlappingOptions"
        Series2.Label = SideBySideBarSeriesLabel2
        Series2.LegendText = "Stand"
        Series2.Name = "Stand"
        PointOptions2.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Currency
        PointOptions2.ValueNumericOptions.Precision = 0
        Series2.PointOptions = PointOptions2
        SideBySideBarSeriesLabel3.BackColor = System.Drawing.Color.Transparent
        SideBySideBarSeriesLabel3.Border.Visible = False
        SideBySideBarSeriesLabel3.LineLength = 2
        SideBySideBarSeriesLabel3.LineVisible = False
        SideBySideBarSeriesLabel3.OverlappingOptionsTypeName = "OverlappingOptions"
        Series3.Label = SideBySideBarSeriesLabel3
        Series3.LegendText = "Gewinn"
        Series3.Name = "Gewinn"
        PointOptions3.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Currency
        PointOptions3.ValueNumericOptions.Precision = 0
        Series3.PointOptions = PointOptions3
        SideBySideBarSeriesLabel4.BackColor = System.Drawing.Color.Transparent
        SideBySideBarSeriesLabel4.Border.Visible = False
        SideBySideBarSeriesLabel4.LineLength = 2
        SideBySideBarSeriesLabel4.LineVisible = False
        SideBySideBarSeriesLabel4.OverlappingOptionsTypeName = "OverlappingOptions"
        Series4.Label = SideBySideBarSeriesLabel4
        Series4.LegendText = "Verlust"
        Series4.Name = "Verlust"
        PointOptions4.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Currency
        PointOptions4.ValueNumericOptions.Precision = 0
        Series4.PointOptions = PointOptions4
        Me.ChartControl3.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2, Series3, Series4}
        Me.ChartControl3.SeriesSorting = DevExpress.XtraCharts.SortingMode.Ascending
        SideBySideBarSeriesLabel5.LineVisible = True
        SideBySideBarSeriesLabel5.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.ChartControl3.SeriesTemplate.Label = SideBySideBarSeriesLabel5
        Me.HelpProvider1.SetShowHelp(Me.ChartControl3, False)
        Me.ChartControl3.Size = New System.Drawing.Size(136, 577)
        Me.ChartControl3.TabIndex = 22
        ChartTitle1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle1.Text = vbCrLf & "Gesamtentwicklung"
        ChartTitle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle2.Text = "Veränderung 00,00%"
        Me.ChartControl3.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1, ChartTitle2})
        '
        'ChartControlWPs
        '
        Me.ChartControlWPs.BorderOptions.Visible = False
        XYDiagram2.AxisX.Label.Angle = 30
        XYDiagram2.AxisX.Label.Antialiasing = True
        XYDiagram2.AxisX.Label.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XYDiagram2.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XYDiagram2.AxisX.Range.SideMarginsEnabled = True
        XYDiagram2.AxisX.Tickmarks.Length = 4
        XYDiagram2.AxisX.Tickmarks.MinorVisible = False
        XYDiagram2.AxisX.VisibleInPanesSerializable = "-1"
        XYDiagram2.AxisY.GridLines.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        XYDiagram2.AxisY.MinorCount = 4
        XYDiagram2.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Currency
        XYDiagram2.AxisY.NumericOptions.Precision = 0
        XYDiagram2.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XYDiagram2.AxisY.Range.SideMarginsEnabled = True
        XYDiagram2.AxisY.VisibleInPanesSerializable = "-1"
        XYDiagram2.Margins.Left = 50
        Me.ChartControlWPs.Diagram = XYDiagram2
        Me.ChartControlWPs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControlWPs.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Right
        Me.ChartControlWPs.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.BottomOutside
        Me.ChartControlWPs.Legend.BackColor = System.Drawing.Color.White
        Me.ChartControlWPs.Legend.Border.Visible = False
        Me.ChartControlWPs.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.ChartControlWPs.Legend.EquallySpacedItems = False
        Me.ChartControlWPs.Location = New System.Drawing.Point(0, 0)
        Me.ChartControlWPs.Name = "ChartControlWPs"
        Me.ChartControlWPs.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Me.ChartControlWPs.PaletteName = "WPs"
        Me.ChartControlWPs.PaletteRepository.Add("Palette 1", New DevExpress.XtraCharts.Palette("Palette 1", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(30, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(88, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(9, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(67, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(27, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(72, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(58, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(76, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(70, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(82, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(23, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(49, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(27, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(0, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(113, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(141, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(104, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(134, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(181, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(115, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(149, Byte), Integer)))}))
        Me.ChartControlWPs.PaletteRepository.Add("WPs", New DevExpress.XtraCharts.Palette("WPs", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(30, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(88, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(23, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(49, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(113, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(141, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red)}))
        Me.ChartControlWPs.PaletteRepository.Add("WPs2", New DevExpress.XtraCharts.Palette("WPs2", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(113, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(141, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red)}))
        SideBySideBarSeriesLabel6.BackColor = System.Drawing.Color.Transparent
        SideBySideBarSeriesLabel6.Border.Visible = False
        SideBySideBarSeriesLabel6.LineLength = 5
        SideBySideBarSeriesLabel6.LineVisible = False
        SideBySideBarSeriesLabel6.OverlappingOptionsTypeName = "OverlappingOptions"
        Series5.Label = SideBySideBarSeriesLabel6
        Series5.LegendText = "Investiert"
        Series5.Name = "Investiert"
        PointOptions5.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Currency
        PointOptions5.ValueNumericOptions.Precision = 0
        Series5.PointOptions = PointOptions5
        Series5.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint1, SeriesPoint2})
        SideBySideBarSeriesLabel7.BackColor = System.Drawing.Color.Transparent
        SideBySideBarSeriesLabel7.Border.Visible = False
        SideBySideBarSeriesLabel7.LineLength = 5
        SideBySideBarSeriesLabel7.LineVisible = False
        SideBySideBarSeriesLabel7.OverlappingOptionsTypeName = "OverlappingOptions"
        Series6.Label = SideBySideBarSeriesLabel7
        Series6.LegendText = "Stand"
        Series6.Name = "Stand"
        PointOptions6.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Currency
        PointOptions6.ValueNumericOptions.Precision = 0
        Series6.PointOptions = PointOptions6
        Series6.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint3, SeriesPoint4})
        SideBySideBarSeriesLabel8.BackColor = System.Drawing.Color.Transparent
        SideBySideBarSeriesLabel8.Border.Visible = False
        SideBySideBarSeriesLabel8.LineLength = 5
        SideBySideBarSeriesLabel8.LineVisible = False
        SideBySideBarSeriesLabel8.OverlappingOptionsTypeName = "OverlappingOptions"
        Series7.Label = SideBySideBarSeriesLabel8
        Series7.LegendText = "Gewinn"
        Series7.Name = "Gewinn"
        PointOptions7.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Currency
        PointOptions7.ValueNumericOptions.Precision = 0
        Series7.PointOptions = PointOptions7
        Series7.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint5, SeriesPoint6})
        SideBySideBarSeriesLabel9.BackColor = System.Drawing.Color.Transparent
        SideBySideBarSeriesLabel9.Border.Visible = False
        SideBySideBarSeriesLabel9.LineLength = 5
        SideBySideBarSeriesLabel9.LineVisible = False
        SideBySideBarSeriesLabel9.OverlappingOptionsTypeName = "OverlappingOptions"
        Series8.Label = SideBySideBarSeriesLabel9
        Series8.LegendText = "Verlust"
        Series8.Name = "Verlust"
        PointOptions8.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Currency
        PointOptions8.ValueNumericOptions.Precision = 0
        Series8.PointOptions = PointOptions8
        Series8.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint7, SeriesPoint8})
        SideBySideBarSeriesView1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions1.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        RectangleGradientFillOptions1.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        SideBySideBarSeriesView1.FillStyle.Options = RectangleGradientFillOptions1
        Series8.View = SideBySideBarSeriesView1
        Me.ChartControlWPs.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series5, Series6, Series7, Series8}
        Me.ChartControlWPs.SeriesSorting = DevExpress.XtraCharts.SortingMode.Ascending
        SideBySideBarSeriesLabel10.LineVisible = True
        SideBySideBarSeriesLabel10.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.ChartControlWPs.SeriesTemplate.Label = SideBySideBarSeriesLabel10
        Me.ChartControlWPs.Size = New System.Drawing.Size(750, 577)
        Me.ChartControlWPs.TabIndex = 6
        ChartTitle3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle3.Text = vbCrLf & "Wertentwicklung der Wertpapiere im Bestand"
        ChartTitle4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle4.Text = "   "
        Me.ChartControlWPs.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle3, ChartTitle4})
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel9.Controls.Add(Me.Label13)
        Me.Panel9.Controls.Add(Me.chk_GChart)
        Me.Panel9.Controls.Add(Me.Label10)
        Me.Panel9.Controls.Add(Me.Label9)
        Me.Panel9.Controls.Add(Me.Chk_Betragsanzeige)
        Me.Panel9.Controls.Add(Me.Label2)
        Me.Panel9.Controls.Add(Me.but_wps_DruckExport)
        Me.Panel9.Controls.Add(Me.chk_LabelGrad)
        Me.Panel9.Controls.Add(Me.Panel7)
        Me.Panel9.Controls.Add(Me.rad_sortBez)
        Me.Panel9.Controls.Add(Me.Rad_SortGV)
        Me.Panel9.Controls.Add(Me.rad_SortGVP)
        Me.Panel9.Controls.Add(Me.chk_GZahlen)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel9.Location = New System.Drawing.Point(0, 577)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1001, 42)
        Me.Panel9.TabIndex = 25
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(3, 3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 12)
        Me.Label13.TabIndex = 420
        Me.Label13.Text = "Anzeige:"
        '
        'chk_GChart
        '
        Me.chk_GChart.AutoSize = True
        Me.chk_GChart.Checked = True
        Me.chk_GChart.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_GChart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_GChart.Location = New System.Drawing.Point(64, 20)
        Me.chk_GChart.Name = "chk_GChart"
        Me.chk_GChart.Size = New System.Drawing.Size(59, 17)
        Me.chk_GChart.TabIndex = 418
        Me.chk_GChart.Text = "GChart"
        Me.chk_GChart.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(941, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 12)
        Me.Label10.TabIndex = 417
        Me.Label10.Text = "Dokument"
        Me.Label10.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(331, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 12)
        Me.Label9.TabIndex = 416
        Me.Label9.Text = "Anzeige:"
        '
        'Chk_Betragsanzeige
        '
        Me.Chk_Betragsanzeige.AutoSize = True
        Me.Chk_Betragsanzeige.Checked = True
        Me.Chk_Betragsanzeige.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Betragsanzeige.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chk_Betragsanzeige.Location = New System.Drawing.Point(676, 20)
        Me.Chk_Betragsanzeige.Name = "Chk_Betragsanzeige"
        Me.Chk_Betragsanzeige.Size = New System.Drawing.Size(99, 17)
        Me.Chk_Betragsanzeige.TabIndex = 3
        Me.Chk_Betragsanzeige.Text = "Betragsanzeige"
        Me.Chk_Betragsanzeige.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(137, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 12)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Sortierung:"
        '
        'but_wps_DruckExport
        '
        Me.but_wps_DruckExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_wps_DruckExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_wps_DruckExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_wps_DruckExport.Image = My.Resources.Resources.printer
        Me.but_wps_DruckExport.Location = New System.Drawing.Point(943, 16)
        Me.but_wps_DruckExport.Name = "but_wps_DruckExport"
        Me.but_wps_DruckExport.Size = New System.Drawing.Size(50, 23)
        Me.but_wps_DruckExport.TabIndex = 415
        Me.but_wps_DruckExport.TabStop = False
        Me.ToolTipController1.SetToolTip(Me.but_wps_DruckExport, "sichtbaren Chart drucken")
        Me.but_wps_DruckExport.UseVisualStyleBackColor = True
        '
        'chk_LabelGrad
        '
        Me.chk_LabelGrad.AutoSize = True
        Me.chk_LabelGrad.Checked = True
        Me.chk_LabelGrad.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_LabelGrad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_LabelGrad.Location = New System.Drawing.Point(592, 20)
        Me.chk_LabelGrad.Name = "chk_LabelGrad"
        Me.chk_LabelGrad.Size = New System.Drawing.Size(82, 17)
        Me.chk_LabelGrad.TabIndex = 24
        Me.chk_LabelGrad.Text = "Bez. schräg"
        Me.chk_LabelGrad.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.rad_wpsInvSt)
        Me.Panel7.Controls.Add(Me.rad_wpsBeides)
        Me.Panel7.Controls.Add(Me.rad_wpsGV)
        Me.Panel7.Controls.Add(Me.CheckBox7)
        Me.Panel7.Location = New System.Drawing.Point(331, 14)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(255, 26)
        Me.Panel7.TabIndex = 23
        '
        'rad_wpsInvSt
        '
        Me.rad_wpsInvSt.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_wpsInvSt.AutoSize = True
        Me.rad_wpsInvSt.Checked = True
        Me.rad_wpsInvSt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_wpsInvSt.Location = New System.Drawing.Point(3, 2)
        Me.rad_wpsInvSt.Name = "rad_wpsInvSt"
        Me.rad_wpsInvSt.Size = New System.Drawing.Size(93, 23)
        Me.rad_wpsInvSt.TabIndex = 40
        Me.rad_wpsInvSt.TabStop = True
        Me.rad_wpsInvSt.Text = "Investiert/Stand"
        Me.rad_wpsInvSt.UseVisualStyleBackColor = True
        '
        'rad_wpsBeides
        '
        Me.rad_wpsBeides.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_wpsBeides.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_wpsBeides.Location = New System.Drawing.Point(193, 2)
        Me.rad_wpsBeides.Name = "rad_wpsBeides"
        Me.rad_wpsBeides.Size = New System.Drawing.Size(57, 23)
        Me.rad_wpsBeides.TabIndex = 42
        Me.rad_wpsBeides.Text = "beides"
        Me.rad_wpsBeides.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_wpsBeides.UseVisualStyleBackColor = True
        '
        'rad_wpsGV
        '
        Me.rad_wpsGV.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_wpsGV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_wpsGV.Location = New System.Drawing.Point(99, 2)
        Me.rad_wpsGV.Name = "rad_wpsGV"
        Me.rad_wpsGV.Size = New System.Drawing.Size(91, 23)
        Me.rad_wpsGV.TabIndex = 41
        Me.rad_wpsGV.Text = "Gewinn/Verlust"
        Me.rad_wpsGV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_wpsGV.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox7.Location = New System.Drawing.Point(270, -70)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(104, 23)
        Me.CheckBox7.TabIndex = 37
        Me.CheckBox7.Text = "nur Depotstand"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'rad_sortBez
        '
        Me.rad_sortBez.AutoSize = True
        Me.rad_sortBez.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_sortBez.ForeColor = System.Drawing.Color.Black
        Me.rad_sortBez.Location = New System.Drawing.Point(254, 19)
        Me.rad_sortBez.Name = "rad_sortBez"
        Me.rad_sortBez.Size = New System.Drawing.Size(75, 17)
        Me.rad_sortBez.TabIndex = 9
        Me.rad_sortBez.Text = "Bezeichng"
        Me.rad_sortBez.UseVisualStyleBackColor = True
        '
        'Rad_SortGV
        '
        Me.Rad_SortGV.AutoSize = True
        Me.Rad_SortGV.Checked = True
        Me.Rad_SortGV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_SortGV.ForeColor = System.Drawing.Color.Black
        Me.Rad_SortGV.Location = New System.Drawing.Point(199, 19)
        Me.Rad_SortGV.Name = "Rad_SortGV"
        Me.Rad_SortGV.Size = New System.Drawing.Size(54, 17)
        Me.Rad_SortGV.TabIndex = 11
        Me.Rad_SortGV.TabStop = True
        Me.Rad_SortGV.Text = "G/V €"
        Me.Rad_SortGV.UseVisualStyleBackColor = True
        '
        'rad_SortGVP
        '
        Me.rad_SortGVP.AutoSize = True
        Me.rad_SortGVP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_SortGVP.ForeColor = System.Drawing.Color.Black
        Me.rad_SortGVP.Location = New System.Drawing.Point(142, 19)
        Me.rad_SortGVP.Name = "rad_SortGVP"
        Me.rad_SortGVP.Size = New System.Drawing.Size(56, 17)
        Me.rad_SortGVP.TabIndex = 10
        Me.rad_SortGVP.Text = "G/V %"
        Me.rad_SortGVP.UseVisualStyleBackColor = True
        '
        'chk_GZahlen
        '
        Me.chk_GZahlen.AutoSize = True
        Me.chk_GZahlen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_GZahlen.Location = New System.Drawing.Point(5, 20)
        Me.chk_GZahlen.Name = "chk_GZahlen"
        Me.chk_GZahlen.Size = New System.Drawing.Size(59, 17)
        Me.chk_GZahlen.TabIndex = 419
        Me.chk_GZahlen.Text = "Zahlen"
        Me.chk_GZahlen.UseVisualStyleBackColor = True
        '
        'TabPage_DE
        '
        Me.TabPage_DE.Controls.Add(Me.ChartControl_DE)
        Me.TabPage_DE.Controls.Add(Me.Panel4)
        Me.TabPage_DE.Location = New System.Drawing.Point(4, 4)
        Me.TabPage_DE.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_DE.Name = "TabPage_DE"
        Me.TabPage_DE.Size = New System.Drawing.Size(1001, 619)
        Me.TabPage_DE.TabIndex = 8
        Me.TabPage_DE.Text = "Depotentwicklung"
        Me.TabPage_DE.UseVisualStyleBackColor = True
        '
        'ChartControl_DE
        '
        Me.ChartControl_DE.AppearanceName = "In A Fog"
        Me.ChartControl_DE.BorderOptions.Visible = False
        XYDiagram3.AxisX.Interlaced = True
        XYDiagram3.AxisX.Label.Angle = 45
        XYDiagram3.AxisX.Label.Antialiasing = True
        XYDiagram3.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XYDiagram3.AxisX.Range.SideMarginsEnabled = True
        XYDiagram3.AxisX.VisibleInPanesSerializable = "-1"
        XYDiagram3.AxisY.MinorCount = 1
        XYDiagram3.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Currency
        XYDiagram3.AxisY.NumericOptions.Precision = 0
        XYDiagram3.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XYDiagram3.AxisY.Range.SideMarginsEnabled = True
        XYDiagram3.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControl_DE.Diagram = XYDiagram3
        Me.ChartControl_DE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl_DE.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Right
        Me.ChartControl_DE.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.TopOutside
        Me.ChartControl_DE.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.ChartControl_DE.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl_DE.Name = "ChartControl_DE"
        Me.ChartControl_DE.PaletteName = "Palette 1"
        Me.ChartControl_DE.PaletteRepository.Add("Palette 1", New DevExpress.XtraCharts.Palette("Palette 1", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(51, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(101, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(68, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(103, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(12, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(31, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(138, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(188, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(127, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(203, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(82, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(156, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(113, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(148, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(102, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(137, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(68, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(94, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(68, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(220, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(182, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(225, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(165, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(207, Byte), Integer)))}))
        Series9.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        PointSeriesLabel1.LineVisible = True
        PointSeriesLabel1.OverlappingOptionsTypeName = "PointOverlappingOptions"
        PointSeriesLabel1.Visible = False
        Series9.Label = PointSeriesLabel1
        Series9.LegendText = "Depotentwicklung (Stand)"
        Series9.Name = "DP"
        Series9.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint9, SeriesPoint10})
        AreaSeriesView1.MarkerOptions.Visible = False
        Series9.View = AreaSeriesView1
        Series10.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        PointSeriesLabel2.LineVisible = True
        PointSeriesLabel2.OverlappingOptionsTypeName = "PointOverlappingOptions"
        PointSeriesLabel2.Visible = False
        Series10.Label = PointSeriesLabel2
        Series10.LegendText = "Gewinn / Verlust"
        Series10.Name = "GV"
        Series10.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint11, SeriesPoint12})
        AreaSeriesView2.MarkerOptions.Visible = False
        Series10.View = AreaSeriesView2
        Me.ChartControl_DE.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series9, Series10}
        PointSeriesLabel3.LineVisible = True
        PointSeriesLabel3.OverlappingOptionsTypeName = "PointOverlappingOptions"
        Me.ChartControl_DE.SeriesTemplate.Label = PointSeriesLabel3
        AreaSeriesView3.Transparency = CType(0, Byte)
        Me.ChartControl_DE.SeriesTemplate.View = AreaSeriesView3
        Me.ChartControl_DE.Size = New System.Drawing.Size(1001, 577)
        Me.ChartControl_DE.TabIndex = 0
        ChartTitle5.Antialiasing = False
        ChartTitle5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle5.Text = "Depotentwicklung"
        ChartTitle6.Antialiasing = False
        ChartTitle6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle6.Text = "Depot 70044"
        ChartTitle7.Antialiasing = False
        ChartTitle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle7.Text = "ohne Zinserträge bei Anleihen"
        ChartTitle7.TextColor = System.Drawing.Color.Gray
        Me.ChartControl_DE.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle5, ChartTitle6, ChartTitle7})
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.but_DE_DruckExport)
        Me.Panel4.Controls.Add(Me.but_DruckExport)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Controls.Add(Me.CheckBox5)
        Me.Panel4.Controls.Add(Me.Button_Tabelle_DE)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 577)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1001, 42)
        Me.Panel4.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(340, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 12)
        Me.Label12.TabIndex = 418
        Me.Label12.Text = "Zeitraum:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(2, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 12)
        Me.Label11.TabIndex = 417
        Me.Label11.Text = "Anzeige:"
        '
        'but_DE_DruckExport
        '
        Me.but_DE_DruckExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_DE_DruckExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.but_DE_DruckExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_DE_DruckExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_DE_DruckExport.Image = My.Resources.Resources.printer
        Me.but_DE_DruckExport.Location = New System.Drawing.Point(943, 16)
        Me.but_DE_DruckExport.Name = "but_DE_DruckExport"
        Me.but_DE_DruckExport.Size = New System.Drawing.Size(50, 23)
        Me.but_DE_DruckExport.TabIndex = 416
        Me.but_DE_DruckExport.TabStop = False
        Me.but_DE_DruckExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipController1.SetToolTip(Me.but_DE_DruckExport, "sichtbarer Chart")
        Me.but_DE_DruckExport.UseVisualStyleBackColor = True
        '
        'but_DruckExport
        '
        Me.but_DruckExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_DruckExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_DruckExport.Location = New System.Drawing.Point(431, -347)
        Me.but_DruckExport.Name = "but_DruckExport"
        Me.but_DruckExport.Size = New System.Drawing.Size(77, 23)
        Me.but_DruckExport.TabIndex = 414
        Me.but_DruckExport.Text = "Druck Export"
        Me.but_DruckExport.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.rad_Beides)
        Me.Panel5.Controls.Add(Me.rad_GewinnVerlust)
        Me.Panel5.Controls.Add(Me.rad_Depotentwicklung)
        Me.Panel5.Controls.Add(Me.CheckBox6)
        Me.Panel5.Location = New System.Drawing.Point(3, 14)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(327, 25)
        Me.Panel5.TabIndex = 2
        '
        'rad_Beides
        '
        Me.rad_Beides.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Beides.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Beides.Location = New System.Drawing.Point(262, 2)
        Me.rad_Beides.Name = "rad_Beides"
        Me.rad_Beides.Size = New System.Drawing.Size(57, 23)
        Me.rad_Beides.TabIndex = 42
        Me.rad_Beides.Text = "beides"
        Me.rad_Beides.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_Beides.UseVisualStyleBackColor = True
        '
        'rad_GewinnVerlust
        '
        Me.rad_GewinnVerlust.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_GewinnVerlust.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_GewinnVerlust.Location = New System.Drawing.Point(109, 2)
        Me.rad_GewinnVerlust.Name = "rad_GewinnVerlust"
        Me.rad_GewinnVerlust.Size = New System.Drawing.Size(149, 23)
        Me.rad_GewinnVerlust.TabIndex = 41
        Me.rad_GewinnVerlust.Text = "Gewinn-Verlust Entwicklung"
        Me.rad_GewinnVerlust.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_GewinnVerlust.UseVisualStyleBackColor = True
        '
        'rad_Depotentwicklung
        '
        Me.rad_Depotentwicklung.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Depotentwicklung.AutoSize = True
        Me.rad_Depotentwicklung.Checked = True
        Me.rad_Depotentwicklung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Depotentwicklung.Location = New System.Drawing.Point(2, 2)
        Me.rad_Depotentwicklung.Name = "rad_Depotentwicklung"
        Me.rad_Depotentwicklung.Size = New System.Drawing.Size(103, 23)
        Me.rad_Depotentwicklung.TabIndex = 40
        Me.rad_Depotentwicklung.TabStop = True
        Me.rad_Depotentwicklung.Text = "Depotentwicklung"
        Me.rad_Depotentwicklung.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox6.Location = New System.Drawing.Point(342, -71)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(104, 23)
        Me.CheckBox6.TabIndex = 37
        Me.CheckBox6.Text = "nur Depotstand"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.rad_2Mon)
        Me.Panel6.Controls.Add(Me.rad_Alles)
        Me.Panel6.Controls.Add(Me.rad_5J)
        Me.Panel6.Controls.Add(Me.rad_10J)
        Me.Panel6.Controls.Add(Me.rad_3J)
        Me.Panel6.Controls.Add(Me.rad_6Mon)
        Me.Panel6.Controls.Add(Me.rad_1J)
        Me.Panel6.Controls.Add(Me.rad_2J)
        Me.Panel6.Location = New System.Drawing.Point(339, 14)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(372, 26)
        Me.Panel6.TabIndex = 3
        '
        'rad_2Mon
        '
        Me.rad_2Mon.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_2Mon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_2Mon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_2Mon.Location = New System.Drawing.Point(3, 2)
        Me.rad_2Mon.Name = "rad_2Mon"
        Me.rad_2Mon.Size = New System.Drawing.Size(50, 23)
        Me.rad_2Mon.TabIndex = 2
        Me.rad_2Mon.Text = "2 Mon."
        Me.rad_2Mon.UseVisualStyleBackColor = True
        '
        'rad_Alles
        '
        Me.rad_Alles.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Alles.Checked = True
        Me.rad_Alles.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Alles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Alles.Location = New System.Drawing.Point(331, 2)
        Me.rad_Alles.Name = "rad_Alles"
        Me.rad_Alles.Size = New System.Drawing.Size(39, 23)
        Me.rad_Alles.TabIndex = 9
        Me.rad_Alles.TabStop = True
        Me.rad_Alles.Text = "alles"
        Me.rad_Alles.UseVisualStyleBackColor = True
        '
        'rad_5J
        '
        Me.rad_5J.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_5J.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_5J.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_5J.Location = New System.Drawing.Point(243, 2)
        Me.rad_5J.Name = "rad_5J"
        Me.rad_5J.Size = New System.Drawing.Size(40, 23)
        Me.rad_5J.TabIndex = 7
        Me.rad_5J.Text = "5 J."
        Me.rad_5J.UseVisualStyleBackColor = True
        '
        'rad_10J
        '
        Me.rad_10J.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_10J.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_10J.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_10J.Location = New System.Drawing.Point(287, 2)
        Me.rad_10J.Name = "rad_10J"
        Me.rad_10J.Size = New System.Drawing.Size(40, 23)
        Me.rad_10J.TabIndex = 8
        Me.rad_10J.Text = "10 J."
        Me.rad_10J.UseVisualStyleBackColor = True
        '
        'rad_3J
        '
        Me.rad_3J.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_3J.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_3J.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_3J.Location = New System.Drawing.Point(199, 2)
        Me.rad_3J.Name = "rad_3J"
        Me.rad_3J.Size = New System.Drawing.Size(40, 23)
        Me.rad_3J.TabIndex = 6
        Me.rad_3J.Text = "3 J."
        Me.rad_3J.UseVisualStyleBackColor = True
        '
        'rad_6Mon
        '
        Me.rad_6Mon.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_6Mon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_6Mon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_6Mon.Location = New System.Drawing.Point(57, 2)
        Me.rad_6Mon.Name = "rad_6Mon"
        Me.rad_6Mon.Size = New System.Drawing.Size(50, 23)
        Me.rad_6Mon.TabIndex = 3
        Me.rad_6Mon.Text = "6 Mon."
        Me.rad_6Mon.UseVisualStyleBackColor = True
        '
        'rad_1J
        '
        Me.rad_1J.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_1J.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_1J.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_1J.Location = New System.Drawing.Point(111, 2)
        Me.rad_1J.Name = "rad_1J"
        Me.rad_1J.Size = New System.Drawing.Size(40, 23)
        Me.rad_1J.TabIndex = 4
        Me.rad_1J.Text = "1 J."
        Me.rad_1J.UseVisualStyleBackColor = True
        '
        'rad_2J
        '
        Me.rad_2J.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_2J.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_2J.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_2J.Location = New System.Drawing.Point(155, 2)
        Me.rad_2J.Name = "rad_2J"
        Me.rad_2J.Size = New System.Drawing.Size(40, 23)
        Me.rad_2J.TabIndex = 5
        Me.rad_2J.Text = "2 J."
        Me.rad_2J.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox5.Location = New System.Drawing.Point(1016, -54)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(104, 23)
        Me.CheckBox5.TabIndex = 37
        Me.CheckBox5.Text = "nur Depotstand"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'Button_Tabelle_DE
        '
        Me.Button_Tabelle_DE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Tabelle_DE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Tabelle_DE.Location = New System.Drawing.Point(840, 2)
        Me.Button_Tabelle_DE.Name = "Button_Tabelle_DE"
        Me.Button_Tabelle_DE.Size = New System.Drawing.Size(60, 23)
        Me.Button_Tabelle_DE.TabIndex = 40
        Me.Button_Tabelle_DE.Text = "Tabelle"
        Me.Button_Tabelle_DE.UseVisualStyleBackColor = True
        Me.Button_Tabelle_DE.Visible = False
        '
        'TabPage_LBS
        '
        Me.TabPage_LBS.BackColor = System.Drawing.Color.White
        Me.TabPage_LBS.Controls.Add(Me.ChartControl1)
        Me.TabPage_LBS.Controls.Add(Me.LiV_Liste)
        Me.TabPage_LBS.Controls.Add(Me.Panel1)
        Me.TabPage_LBS.Controls.Add(Me.Label_Uebs_BLS)
        Me.TabPage_LBS.Location = New System.Drawing.Point(4, 4)
        Me.TabPage_LBS.Name = "TabPage_LBS"
        Me.TabPage_LBS.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_LBS.Size = New System.Drawing.Size(1001, 619)
        Me.TabPage_LBS.TabIndex = 3
        Me.TabPage_LBS.Text = "BranchenLaenderSicherheit"
        Me.TabPage_LBS.UseVisualStyleBackColor = True
        '
        'ChartControl1
        '
        Me.ChartControl1.BorderOptions.Visible = False
        Me.ChartControl1.ContextMenuStrip = Me.ContextMenuStrip_LBS
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.LeftOutside
        Me.ChartControl1.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.Center
        Me.ChartControl1.Legend.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartControl1.Legend.MarkerVisible = False
        Me.ChartControl1.Legend.Visible = False
        Me.ChartControl1.Location = New System.Drawing.Point(331, 49)
        Me.ChartControl1.Name = "ChartControl1"
        PieSeriesLabel1.BackColor = System.Drawing.Color.Transparent
        PieSeriesLabel1.Border.Visible = False
        PieSeriesLabel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PieSeriesLabel1.LineVisible = True
        OverlappingOptions1.ResolveOverlapping = True
        PieSeriesLabel1.OverlappingOptions = OverlappingOptions1
        PieSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        Series11.Label = PieSeriesLabel1
        PiePointOptions1.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        PiePointOptions1.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        Series11.LegendPointOptions = PiePointOptions1
        Series11.Name = "Branchen"
        PiePointOptions2.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        PiePointOptions2.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        PiePointOptions2.ValueNumericOptions.Precision = 0
        Series11.PointOptions = PiePointOptions2
        Series11.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint13, SeriesPoint14, SeriesPoint15, SeriesPoint16})
        Series11.ShowInLegend = False
        Series11.SynchronizePointOptions = False
        PieSeriesView1.RuntimeExploding = True
        PieSeriesView1.Titles.AddRange(New DevExpress.XtraCharts.SeriesTitle() {SeriesTitle1})
        Series11.View = PieSeriesView1
        PieSeriesLabel2.BackColor = System.Drawing.Color.Transparent
        PieSeriesLabel2.Border.Visible = False
        PieSeriesLabel2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PieSeriesLabel2.LineVisible = True
        OverlappingOptions2.ResolveOverlapping = True
        PieSeriesLabel2.OverlappingOptions = OverlappingOptions2
        PieSeriesLabel2.OverlappingOptionsTypeName = "OverlappingOptions"
        Series12.Label = PieSeriesLabel2
        Series12.Name = "Laender"
        PiePointOptions3.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        PiePointOptions3.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        PiePointOptions3.ValueNumericOptions.Precision = 0
        Series12.PointOptions = PiePointOptions3
        Series12.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint17, SeriesPoint18, SeriesPoint19})
        PieSeriesView2.ExplodeMode = DevExpress.XtraCharts.PieExplodeMode.UsePoints
        PieSeriesView2.RuntimeExploding = True
        PieSeriesView2.Titles.AddRange(New DevExpress.XtraCharts.SeriesTitle() {SeriesTitle2})
        Series12.View = PieSeriesView2
        PieSeriesLabel3.BackColor = System.Drawing.Color.Transparent
        PieSeriesLabel3.Border.Visible = False
        PieSeriesLabel3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PieSeriesLabel3.LineVisible = True
        OverlappingOptions3.ResolveOverlapping = True
        PieSeriesLabel3.OverlappingOptions = OverlappingOptions3
        PieSeriesLabel3.OverlappingOptionsTypeName = "OverlappingOptions"
        Series13.Label = PieSeriesLabel3
        PiePointOptions4.ValueNumericOptions.Precision = 0
        Series13.LegendPointOptions = PiePointOptions4
        Series13.Name = "Sicherheit"
        PiePointOptions5.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        PiePointOptions5.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        Series13.PointOptions = PiePointOptions5
        Series13.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint20, SeriesPoint21, SeriesPoint22, SeriesPoint23, SeriesPoint24})
        Series13.ShowInLegend = False
        Series13.SynchronizePointOptions = False
        PieSeriesView3.RuntimeExploding = True
        PieSeriesView3.Titles.AddRange(New DevExpress.XtraCharts.SeriesTitle() {SeriesTitle3})
        Series13.View = PieSeriesView3
        PieSeriesLabel4.Antialiasing = True
        PieSeriesLabel4.BackColor = System.Drawing.Color.Transparent
        PieSeriesLabel4.Border.Visible = False
        PieSeriesLabel4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PieSeriesLabel4.LineVisible = True
        OverlappingOptions4.ResolveOverlapping = True
        PieSeriesLabel4.OverlappingOptions = OverlappingOptions4
        PieSeriesLabel4.OverlappingOptionsTypeName = "OverlappingOptions"
        Series14.Label = PieSeriesLabel4
        Series14.Name = "Wertpapiere"
        PiePointOptions6.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        PiePointOptions6.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        PiePointOptions6.ValueNumericOptions.Precision = 0
        Series14.PointOptions = PiePointOptions6
        PieSeriesView4.RuntimeExploding = True
        PieSeriesView4.Titles.AddRange(New DevExpress.XtraCharts.SeriesTitle() {SeriesTitle4})
        Series14.View = PieSeriesView4
        PieSeriesLabel5.Antialiasing = True
        PieSeriesLabel5.BackColor = System.Drawing.Color.Transparent
        PieSeriesLabel5.Border.Visible = False
        PieSeriesLabel5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PieSeriesLabel5.LineVisible = True
        OverlappingOptions5.ResolveOverlapping = True
        PieSeriesLabel5.OverlappingOptions = OverlappingOptions5
        PieSeriesLabel5.OverlappingOptionsTypeName = "OverlappingOptions"
        Series15.Label = PieSeriesLabel5
        Series15.Name = "WPArt"
        PiePointOptions7.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        PiePointOptions7.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        PiePointOptions7.ValueNumericOptions.Precision = 0
        Series15.PointOptions = PiePointOptions7
        PieSeriesView5.RuntimeExploding = True
        PieSeriesView5.Titles.AddRange(New DevExpress.XtraCharts.SeriesTitle() {SeriesTitle5})
        Series15.View = PieSeriesView5
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series11, Series12, Series13, Series14, Series15}
        PieSeriesLabel6.LineVisible = True
        OverlappingOptions6.ResolveOverlapping = True
        PieSeriesLabel6.OverlappingOptions = OverlappingOptions6
        PieSeriesLabel6.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.ChartControl1.SeriesTemplate.Label = PieSeriesLabel6
        PieSeriesView6.RuntimeExploding = False
        Me.ChartControl1.SeriesTemplate.View = PieSeriesView6
        Me.ChartControl1.Size = New System.Drawing.Size(667, 535)
        Me.ChartControl1.TabIndex = 17
        ChartTitle8.Antialiasing = False
        ChartTitle8.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle8.Text = "Branchengliederung"
        ChartTitle8.Visible = False
        ChartTitle9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle9.Text = " Depot /Portfolio"
        ChartTitle9.Visible = False
        Me.ChartControl1.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle8, ChartTitle9})
        '
        'ContextMenuStrip_LBS
        '
        Me.ContextMenuStrip_LBS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AussenToolStripMenuItem, Me.InnenToolStripMenuItem, Me.InnenRadialToolStripMenuItem})
        Me.ContextMenuStrip_LBS.Name = "ContextMenuStrip_LBS"
        Me.ContextMenuStrip_LBS.ShowImageMargin = False
        Me.ContextMenuStrip_LBS.Size = New System.Drawing.Size(123, 70)
        '
        'AussenToolStripMenuItem
        '
        Me.AussenToolStripMenuItem.Name = "AussenToolStripMenuItem"
        Me.AussenToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.AussenToolStripMenuItem.Text = "Aussen"
        '
        'InnenToolStripMenuItem
        '
        Me.InnenToolStripMenuItem.Name = "InnenToolStripMenuItem"
        Me.InnenToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.InnenToolStripMenuItem.Text = "Innen"
        '
        'InnenRadialToolStripMenuItem
        '
        Me.InnenRadialToolStripMenuItem.Name = "InnenRadialToolStripMenuItem"
        Me.InnenRadialToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.InnenRadialToolStripMenuItem.Text = "Innen - Radial"
        '
        'LiV_Liste
        '
        Me.LiV_Liste.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LiV_Liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LiV_Liste.Dock = System.Windows.Forms.DockStyle.Left
        Me.LiV_Liste.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Liste.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LiV_Liste.Location = New System.Drawing.Point(3, 49)
        Me.LiV_Liste.MultiSelect = False
        Me.LiV_Liste.Name = "LiV_Liste"
        Me.LiV_Liste.Size = New System.Drawing.Size(328, 535)
        Me.LiV_Liste.TabIndex = 0
        Me.LiV_Liste.TabStop = False
        Me.LiV_Liste.UseCompatibleStateImageBehavior = False
        Me.LiV_Liste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Bezeichnung"
        Me.ColumnHeader1.Width = 200
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Betrag"
        Me.ColumnHeader2.Width = 100
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.chk_LSB_schraeg)
        Me.Panel1.Controls.Add(Me.but_DruckExport_Branche)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.chk_BalkenBR)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 584)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(995, 32)
        Me.Panel1.TabIndex = 20
        '
        'chk_LSB_schraeg
        '
        Me.chk_LSB_schraeg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_LSB_schraeg.AutoSize = True
        Me.chk_LSB_schraeg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_LSB_schraeg.Location = New System.Drawing.Point(759, 9)
        Me.chk_LSB_schraeg.Name = "chk_LSB_schraeg"
        Me.chk_LSB_schraeg.Size = New System.Drawing.Size(120, 17)
        Me.chk_LSB_schraeg.TabIndex = 416
        Me.chk_LSB_schraeg.Text = "Beschriftung schräg"
        Me.chk_LSB_schraeg.UseVisualStyleBackColor = True
        Me.chk_LSB_schraeg.Visible = False
        '
        'but_DruckExport_Branche
        '
        Me.but_DruckExport_Branche.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_DruckExport_Branche.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_DruckExport_Branche.Image = My.Resources.Resources.printer
        Me.but_DruckExport_Branche.Location = New System.Drawing.Point(940, 5)
        Me.but_DruckExport_Branche.Name = "but_DruckExport_Branche"
        Me.but_DruckExport_Branche.Size = New System.Drawing.Size(50, 23)
        Me.but_DruckExport_Branche.TabIndex = 415
        Me.but_DruckExport_Branche.TabStop = False
        Me.but_DruckExport_Branche.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_DruckExport_Branche.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(252, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Beschriftung der Kuchendiagramme -> Kontextmenü"
        '
        'chk_BalkenBR
        '
        Me.chk_BalkenBR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_BalkenBR.AutoSize = True
        Me.chk_BalkenBR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_BalkenBR.Location = New System.Drawing.Point(638, 9)
        Me.chk_BalkenBR.Name = "chk_BalkenBR"
        Me.chk_BalkenBR.Size = New System.Drawing.Size(104, 17)
        Me.chk_BalkenBR.TabIndex = 15
        Me.chk_BalkenBR.Text = "Balkendiagramm"
        Me.chk_BalkenBR.UseVisualStyleBackColor = True
        '
        'Label_Uebs_BLS
        '
        Me.Label_Uebs_BLS.BackColor = System.Drawing.Color.White
        Me.Label_Uebs_BLS.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_Uebs_BLS.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Uebs_BLS.Location = New System.Drawing.Point(3, 3)
        Me.Label_Uebs_BLS.Name = "Label_Uebs_BLS"
        Me.Label_Uebs_BLS.Size = New System.Drawing.Size(995, 46)
        Me.Label_Uebs_BLS.TabIndex = 12
        Me.Label_Uebs_BLS.Text = "Branchengliederung"
        Me.Label_Uebs_BLS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 439)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Kursgewinn Depot:"
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(344, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(480, 22)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Wertentwicklung der Wertpapiere im Bestand"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Location = New System.Drawing.Point(180, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(816, 606)
        Me.Panel2.TabIndex = 13
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ColumnHeadersVisible = False
        Me.DataGridView1.GridColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.Location = New System.Drawing.Point(6, 71)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridView1.Size = New System.Drawing.Size(169, 339)
        Me.DataGridView1.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(8, 630)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Sortierung"
        '
        'RadioButton1
        '
        Me.RadioButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.ForeColor = System.Drawing.Color.Gray
        Me.RadioButton1.Location = New System.Drawing.Point(166, 628)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(79, 17)
        Me.RadioButton1.TabIndex = 11
        Me.RadioButton1.Text = "Gew/Verl €"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.ForeColor = System.Drawing.Color.Gray
        Me.RadioButton2.Location = New System.Drawing.Point(79, 628)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(81, 17)
        Me.RadioButton2.TabIndex = 10
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Gew/Verl %"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.ForeColor = System.Drawing.Color.Gray
        Me.RadioButton3.Location = New System.Drawing.Point(251, 628)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(87, 17)
        Me.RadioButton3.TabIndex = 9
        Me.RadioButton3.Text = "Bezeichnung"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox1.Location = New System.Drawing.Point(897, 633)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(99, 17)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "Betragsanzeige"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox2.Location = New System.Drawing.Point(814, 633)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "3D-Ansicht"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox3.Location = New System.Drawing.Point(897, 633)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(99, 17)
        Me.CheckBox3.TabIndex = 3
        Me.CheckBox3.Text = "Betragsanzeige"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox4.Location = New System.Drawing.Point(814, 633)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox4.TabIndex = 2
        Me.CheckBox4.Text = "3D-Ansicht"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.ColumnHeadersVisible = False
        Me.DataGridView2.GridColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView2.Location = New System.Drawing.Point(6, 71)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView2.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView2.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView2.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridView2.Size = New System.Drawing.Size(169, 339)
        Me.DataGridView2.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 439)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Kursgewinn Depot:"
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(344, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(480, 22)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Wertentwicklung der Wertpapiere im Bestand"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.AutoScroll = True
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.Location = New System.Drawing.Point(180, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(816, 606)
        Me.Panel3.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(8, 630)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Sortierung"
        '
        'RadioButton4
        '
        Me.RadioButton4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.ForeColor = System.Drawing.Color.Gray
        Me.RadioButton4.Location = New System.Drawing.Point(166, 628)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(79, 17)
        Me.RadioButton4.TabIndex = 11
        Me.RadioButton4.Text = "Gew/Verl €"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Checked = True
        Me.RadioButton5.ForeColor = System.Drawing.Color.Gray
        Me.RadioButton5.Location = New System.Drawing.Point(79, 628)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(81, 17)
        Me.RadioButton5.TabIndex = 10
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Gew/Verl %"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.ForeColor = System.Drawing.Color.Gray
        Me.RadioButton6.Location = New System.Drawing.Point(251, 628)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(87, 17)
        Me.RadioButton6.TabIndex = 9
        Me.RadioButton6.Text = "Bezeichnung"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "wkdepot.chm"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(71, 13)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(46, 47)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 15
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(71, 13)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(46, 47)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 15
        Me.PictureBox3.TabStop = False
        '
        'ToolTipController1
        '
        Me.ToolTipController1.InitialDelay = 100
        '
        'Form_DepotAuswertungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1009, 649)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TabControl)
        Me.HelpProvider1.SetHelpKeyword(Me, "auswertungen.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MinimizeBox = False
        Me.Name = "Form_DepotAuswertungen"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Depot-Auswertungen"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage_WPs.ResumeLayout(False)
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        Me.SplitContainer5.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XYDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XYDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControlWPs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TabPage_DE.ResumeLayout(False)
        CType(XYDiagram3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(AreaSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(AreaSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(AreaSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl_DE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.TabPage_LBS.ResumeLayout(False)
        CType(OverlappingOptions1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(OverlappingOptions2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(OverlappingOptions3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(OverlappingOptions4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(OverlappingOptions5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(OverlappingOptions6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_LBS.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
