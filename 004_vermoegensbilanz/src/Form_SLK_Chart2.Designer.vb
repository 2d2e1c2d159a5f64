<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_SLK_Chart2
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
        Me.components = New System.ComponentModel.Container()
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("nix", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("ss", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("s", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("m", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup5 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("r", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup6 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("rr", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Aktien", "", "139.528.123,58"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Immobilien", "", "123.523,11", "10%"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Schiffe, Flugzeuge", "", "17891,12", "25%"}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Private Equity", " ", "25.000,00", "100%"}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Agrarrohstoffe")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Fossile Energieträger")
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Industriemetalle")
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Seltenmetalle")
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Edelmetalle")
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Kunst")
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("sonstige")
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("sonstige")
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("sonstige")
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Kontoguthaben")
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Wertpapiere")
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Versicherungen")
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"sonstige", "58000"}, -1)
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PieSeriesLabel3 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel
        Dim OverlappingOptions1 As DevExpress.XtraCharts.OverlappingOptions = New DevExpress.XtraCharts.OverlappingOptions
        Dim SeriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("aa", New Object() {CType(100, Object)}, 0)
        Dim SeriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("bb", New Object() {CType(130, Object)}, 1)
        Dim SeriesPoint3 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("cc", New Object() {CType(150, Object)}, 2)
        Dim SeriesPoint4 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("dd", New Object() {CType(80, Object)}, 3)
        Dim SeriesPoint5 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("ee", New Object() {CType(110, Object)}, 4)
        Dim SeriesPoint6 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("ff", New Object() {CType(50, Object)}, 5)
        Dim PieStaticSeriesView3 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView
        Dim PieSeriesLabel1 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel
        Dim PiePointOptions1 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions
        Dim PieExplodedSeriesView1 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_SLK_Chart2))
        Me.LiV = New System.Windows.Forms.ListView
        Me.Vermoegen = New System.Windows.Forms.ColumnHeader
        Me.Unter = New System.Windows.Forms.ColumnHeader
        Me.Wert = New System.Windows.Forms.ColumnHeader
        Me.Prozent = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AufrufenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Label2 = New System.Windows.Forms.Label
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Rad_Balken = New System.Windows.Forms.RadioButton
        Me.Rad_Kuchen = New System.Windows.Forms.RadioButton
        Me.chk_LSB_schraeg = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel_VV = New System.Windows.Forms.Panel
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.Rad_ChartOnly = New System.Windows.Forms.RadioButton
        Me.Rad_ListeChart = New System.Windows.Forms.RadioButton
        Me.Rad_ListeOnly = New System.Windows.Forms.RadioButton
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_ExcelExport = New System.Windows.Forms.Button
        Me.Lbl_ogV = New System.Windows.Forms.Label
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.But_ReportBalkendiagramme = New System.Windows.Forms.Button
        Me.But_Chart = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.But_Report = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.but_EinstOhneKZ = New System.Windows.Forms.Button
        Me.PictureBox_close = New System.Windows.Forms.PictureBox
        Me.chk_Filter = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.com_Pers = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chk_ohneKZ = New System.Windows.Forms.CheckBox
        Me.Panel_Filter = New System.Windows.Forms.Panel
        Me.chk_WPimDepot = New System.Windows.Forms.CheckBox
        Me.ContextMenuStripVerwZweck = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.VerwendungszweckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemVermoegen2 = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Lbl_Name = New System.Windows.Forms.Label
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(OverlappingOptions1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieStaticSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieExplodedSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel_VV.SuspendLayout()
        Me.Panel_unten.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Filter.SuspendLayout()
        Me.ContextMenuStripVerwZweck.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.SuspendLayout()
        '
        'LiV
        '
        Me.LiV.BackColor = System.Drawing.Color.White
        Me.LiV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LiV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Vermoegen, Me.Unter, Me.Wert, Me.Prozent})
        Me.LiV.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LiV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LiV.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV.FullRowSelect = True
        Me.LiV.GridLines = True
        ListViewGroup1.Header = "nix"
        ListViewGroup1.Name = "nix"
        ListViewGroup2.Header = "ss"
        ListViewGroup2.Name = "ss"
        ListViewGroup3.Header = "s"
        ListViewGroup3.Name = "s"
        ListViewGroup4.Header = "m"
        ListViewGroup4.Name = "m"
        ListViewGroup5.Header = "r"
        ListViewGroup5.Name = "r"
        ListViewGroup6.Header = "rr"
        ListViewGroup6.Name = "rr"
        Me.LiV.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3, ListViewGroup4, ListViewGroup5, ListViewGroup6})
        Me.LiV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem1.Group = ListViewGroup2
        ListViewItem1.StateImageIndex = 0
        ListViewItem2.Group = ListViewGroup2
        ListViewItem2.StateImageIndex = 0
        ListViewItem3.Group = ListViewGroup2
        ListViewItem3.StateImageIndex = 0
        ListViewItem4.Group = ListViewGroup2
        ListViewItem4.StateImageIndex = 0
        ListViewItem4.Tag = ""
        ListViewItem5.Group = ListViewGroup3
        ListViewItem5.StateImageIndex = 0
        ListViewItem6.Group = ListViewGroup3
        ListViewItem6.StateImageIndex = 0
        ListViewItem7.Group = ListViewGroup3
        ListViewItem7.StateImageIndex = 0
        ListViewItem8.Group = ListViewGroup3
        ListViewItem8.StateImageIndex = 0
        ListViewItem9.Group = ListViewGroup4
        ListViewItem9.StateImageIndex = 0
        ListViewItem10.Group = ListViewGroup4
        ListViewItem10.StateImageIndex = 0
        ListViewItem11.Group = ListViewGroup5
        ListViewItem11.StateImageIndex = 0
        ListViewItem12.Group = ListViewGroup3
        ListViewItem12.StateImageIndex = 0
        ListViewItem13.Group = ListViewGroup2
        ListViewItem13.StateImageIndex = 0
        ListViewItem14.Group = ListViewGroup1
        ListViewItem14.StateImageIndex = 0
        ListViewItem15.Group = ListViewGroup6
        ListViewItem15.StateImageIndex = 0
        ListViewItem16.Group = ListViewGroup1
        ListViewItem16.StateImageIndex = 0
        ListViewItem17.Group = ListViewGroup1
        ListViewItem17.StateImageIndex = 0
        ListViewItem17.Tag = ""
        Me.LiV.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14, ListViewItem15, ListViewItem16, ListViewItem17})
        Me.LiV.Location = New System.Drawing.Point(0, 2)
        Me.LiV.MultiSelect = False
        Me.LiV.Name = "LiV"
        Me.LiV.Size = New System.Drawing.Size(366, 590)
        Me.LiV.TabIndex = 4
        Me.LiV.UseCompatibleStateImageBehavior = False
        Me.LiV.View = System.Windows.Forms.View.Details
        '
        'Vermoegen
        '
        Me.Vermoegen.Text = "Bezeichnung"
        Me.Vermoegen.Width = 230
        '
        'Unter
        '
        Me.Unter.Text = ""
        Me.Unter.Width = 0
        '
        'Wert
        '
        Me.Wert.Text = "Wert"
        Me.Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Wert.Width = 115
        '
        'Prozent
        '
        Me.Prozent.Text = "%"
        Me.Prozent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Prozent.Width = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AufrufenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(120, 26)
        '
        'AufrufenToolStripMenuItem
        '
        Me.AufrufenToolStripMenuItem.Name = "AufrufenToolStripMenuItem"
        Me.AufrufenToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.AufrufenToolStripMenuItem.Text = "aufrufen"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(2, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel1.Controls.Add(Me.LiV)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel2.Controls.Add(Me.ChartControl1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Size = New System.Drawing.Size(825, 592)
        Me.SplitContainer1.SplitterDistance = 366
        Me.SplitContainer1.SplitterIncrement = 2
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(366, 2)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "  Vermögen"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChartControl1
        '
        Me.ChartControl1.AppearanceName = "In A Fog"
        Me.ChartControl1.BorderOptions.Color = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.ChartControl1.BorderOptions.Visible = False
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Center
        Me.ChartControl1.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.BottomOutside
        Me.ChartControl1.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.ChartControl1.Location = New System.Drawing.Point(0, 2)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PaletteName = "Verwendungszweck"
        Me.ChartControl1.PaletteRepository.Add("Laufzeiten", New DevExpress.XtraCharts.Palette("Laufzeiten", DevExpress.XtraCharts.PaletteScaleMode.Repetitive, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(157, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(157, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(149, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(93, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(149, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(93, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(171, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(171, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(105, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(105, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(71, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(71, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(127, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(127, Byte), Integer)))}))
        Me.ChartControl1.PaletteRepository.Add("Risikoklassen", New DevExpress.XtraCharts.Palette("Risikoklassen", DevExpress.XtraCharts.PaletteScaleMode.Repetitive, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(0, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(70, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(70, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(104, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(134, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red)}))
        Me.ChartControl1.PaletteRepository.Add("Verwendungszweck", New DevExpress.XtraCharts.Palette("Verwendungszweck", DevExpress.XtraCharts.PaletteScaleMode.Repetitive, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(190, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(220, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(58, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(105, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(89, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(121, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(143, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(244, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(255, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(65, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(104, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(184, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(209, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(172, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(227, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(219, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(161, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(160, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(126, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(145, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(198, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(224, Byte), Integer)))}))
        PieSeriesLabel3.Antialiasing = True
        PieSeriesLabel3.BackColor = System.Drawing.Color.Transparent
        PieSeriesLabel3.Border.Visible = False
        PieSeriesLabel3.Font = New System.Drawing.Font("Arial", 9.0!)
        PieSeriesLabel3.LineVisible = True
        OverlappingOptions1.ResolveOverlapping = True
        PieSeriesLabel3.OverlappingOptions = OverlappingOptions1
        PieSeriesLabel3.OverlappingOptionsTypeName = "OverlappingOptions"
        PieSeriesLabel3.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Series1.Label = PieSeriesLabel3
        Series1.Name = "Series 1"
        Series1.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint1, SeriesPoint2, SeriesPoint3, SeriesPoint4, SeriesPoint5, SeriesPoint6})
        PieStaticSeriesView3.RuntimeExploding = False
        Series1.View = PieStaticSeriesView3
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        PieSeriesLabel1.Antialiasing = True
        PieSeriesLabel1.Border.Visible = False
        PieSeriesLabel1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PieSeriesLabel1.LineVisible = True
        PieSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.ChartControl1.SeriesTemplate.Label = PieSeriesLabel1
        PiePointOptions1.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        Me.ChartControl1.SeriesTemplate.LegendPointOptions = PiePointOptions1
        Me.ChartControl1.SeriesTemplate.SynchronizePointOptions = False
        PieExplodedSeriesView1.RuntimeExploding = False
        Me.ChartControl1.SeriesTemplate.View = PieExplodedSeriesView1
        Me.ChartControl1.Size = New System.Drawing.Size(457, 560)
        Me.ChartControl1.TabIndex = 6
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 562)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(457, 30)
        Me.Panel2.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Rad_Balken)
        Me.Panel1.Controls.Add(Me.Rad_Kuchen)
        Me.Panel1.Controls.Add(Me.chk_LSB_schraeg)
        Me.Panel1.Location = New System.Drawing.Point(326, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(127, 30)
        Me.Panel1.TabIndex = 7
        '
        'Rad_Balken
        '
        Me.Rad_Balken.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_Balken.Checked = True
        Me.Rad_Balken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_Balken.Image = My.Resources.Resources.graphhs
        Me.Rad_Balken.Location = New System.Drawing.Point(16, 3)
        Me.Rad_Balken.Name = "Rad_Balken"
        Me.Rad_Balken.Size = New System.Drawing.Size(40, 25)
        Me.Rad_Balken.TabIndex = 1
        Me.Rad_Balken.TabStop = True
        Me.ToolTipController1.SetToolTip(Me.Rad_Balken, "Balkendiagramm")
        Me.Rad_Balken.UseVisualStyleBackColor = True
        '
        'Rad_Kuchen
        '
        Me.Rad_Kuchen.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_Kuchen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_Kuchen.Image = My.Resources.Resources.PieChartHS
        Me.Rad_Kuchen.Location = New System.Drawing.Point(62, 3)
        Me.Rad_Kuchen.Name = "Rad_Kuchen"
        Me.Rad_Kuchen.Size = New System.Drawing.Size(40, 25)
        Me.Rad_Kuchen.TabIndex = 0
        Me.ToolTipController1.SetToolTip(Me.Rad_Kuchen, "Kuchendiagramm")
        Me.Rad_Kuchen.UseVisualStyleBackColor = True
        '
        'chk_LSB_schraeg
        '
        Me.chk_LSB_schraeg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_LSB_schraeg.AutoSize = True
        Me.chk_LSB_schraeg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_LSB_schraeg.Location = New System.Drawing.Point(106, 8)
        Me.chk_LSB_schraeg.Name = "chk_LSB_schraeg"
        Me.chk_LSB_schraeg.Size = New System.Drawing.Size(15, 14)
        Me.chk_LSB_schraeg.TabIndex = 417
        Me.ToolTip1.SetToolTip(Me.chk_LSB_schraeg, "Bezeichnung schräg")
        Me.chk_LSB_schraeg.UseVisualStyleBackColor = True
        Me.chk_LSB_schraeg.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(457, 2)
        Me.Label3.TabIndex = 5
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_VV
        '
        Me.Panel_VV.BackColor = System.Drawing.Color.Transparent
        Me.Panel_VV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel_VV.Controls.Add(Me.SplitContainer1)
        Me.Panel_VV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_VV.Location = New System.Drawing.Point(0, 70)
        Me.Panel_VV.Name = "Panel_VV"
        Me.Panel_VV.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.Panel_VV.Size = New System.Drawing.Size(831, 596)
        Me.Panel_VV.TabIndex = 19
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AutoPopDelay = 500000
        '
        'Rad_ChartOnly
        '
        Me.Rad_ChartOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_ChartOnly.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_ChartOnly.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_ChartOnly.Image = My.Resources.Resources.chart_bar
        Me.Rad_ChartOnly.Location = New System.Drawing.Point(118, 8)
        Me.Rad_ChartOnly.Name = "Rad_ChartOnly"
        Me.Rad_ChartOnly.Size = New System.Drawing.Size(40, 25)
        Me.Rad_ChartOnly.TabIndex = 227
        Me.ToolTipController1.SetToolTip(Me.Rad_ChartOnly, "nur Diagramm")
        Me.Rad_ChartOnly.UseVisualStyleBackColor = True
        '
        'Rad_ListeChart
        '
        Me.Rad_ListeChart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_ListeChart.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_ListeChart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Rad_ListeChart.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Rad_ListeChart.Checked = True
        Me.Rad_ListeChart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_ListeChart.Image = CType(resources.GetObject("Rad_ListeChart.Image"), System.Drawing.Image)
        Me.Rad_ListeChart.Location = New System.Drawing.Point(26, 8)
        Me.Rad_ListeChart.Name = "Rad_ListeChart"
        Me.Rad_ListeChart.Size = New System.Drawing.Size(40, 25)
        Me.Rad_ListeChart.TabIndex = 223
        Me.Rad_ListeChart.TabStop = True
        Me.Rad_ListeChart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipController1.SetToolTip(Me.Rad_ListeChart, "Liste mit Diagramm")
        Me.Rad_ListeChart.UseVisualStyleBackColor = True
        '
        'Rad_ListeOnly
        '
        Me.Rad_ListeOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_ListeOnly.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_ListeOnly.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_ListeOnly.Image = My.Resources.Resources.text_align_left
        Me.Rad_ListeOnly.Location = New System.Drawing.Point(72, 8)
        Me.Rad_ListeOnly.Name = "Rad_ListeOnly"
        Me.Rad_ListeOnly.Size = New System.Drawing.Size(40, 25)
        Me.Rad_ListeOnly.TabIndex = 224
        Me.ToolTipController1.SetToolTip(Me.Rad_ListeOnly, "nur Liste")
        Me.Rad_ListeOnly.UseVisualStyleBackColor = True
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
        Me.but_Hilfe.TabIndex = 215
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipController1.SetToolTip(Me.but_Hilfe, "Hilfe")
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_ExcelExport
        '
        Me.but_ExcelExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ExcelExport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.but_ExcelExport.Image = My.Resources.Resources.page_excel
        Me.but_ExcelExport.Location = New System.Drawing.Point(153, 8)
        Me.but_ExcelExport.Name = "but_ExcelExport"
        Me.but_ExcelExport.Size = New System.Drawing.Size(50, 25)
        Me.but_ExcelExport.TabIndex = 32
        Me.but_ExcelExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipController1.SetToolTip(Me.but_ExcelExport, "Excel-Export")
        Me.but_ExcelExport.UseVisualStyleBackColor = True
        Me.but_ExcelExport.Visible = False
        '
        'Lbl_ogV
        '
        Me.Lbl_ogV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ogV.AutoSize = True
        Me.Lbl_ogV.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ogV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lbl_ogV.Image = My.Resources.Resources.Filter2HS
        Me.Lbl_ogV.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_ogV.Location = New System.Drawing.Point(350, 15)
        Me.Lbl_ogV.Name = "Lbl_ogV"
        Me.Lbl_ogV.Size = New System.Drawing.Size(59, 13)
        Me.Lbl_ogV.TabIndex = 4
        Me.Lbl_ogV.Text = "      gefiltert"
        Me.Lbl_ogV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTipController1.SetToolTip(Me.Lbl_ogV, "Vermögen Verbindlichkeiten sind gefiltert")
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.But_ReportBalkendiagramme)
        Me.Panel_unten.Controls.Add(Me.But_Chart)
        Me.Panel_unten.Controls.Add(Me.Panel4)
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Controls.Add(Me.but_ExcelExport)
        Me.Panel_unten.Controls.Add(Me.But_Report)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 666)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(831, 40)
        Me.Panel_unten.TabIndex = 21
        '
        'But_ReportBalkendiagramme
        '
        Me.But_ReportBalkendiagramme.AutoSize = True
        Me.But_ReportBalkendiagramme.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_ReportBalkendiagramme.FlatAppearance.BorderSize = 0
        Me.But_ReportBalkendiagramme.Image = My.Resources.Resources.drucker_pdf
        Me.But_ReportBalkendiagramme.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_ReportBalkendiagramme.Location = New System.Drawing.Point(209, 8)
        Me.But_ReportBalkendiagramme.Name = "But_ReportBalkendiagramme"
        Me.But_ReportBalkendiagramme.Size = New System.Drawing.Size(84, 25)
        Me.But_ReportBalkendiagramme.TabIndex = 449
        Me.But_ReportBalkendiagramme.Text = "R+L+V"
        Me.But_ReportBalkendiagramme.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.But_ReportBalkendiagramme, "3 Balkendiagramme Risiko/Liquidität/Verwendung")
        Me.But_ReportBalkendiagramme.UseVisualStyleBackColor = True
        Me.But_ReportBalkendiagramme.Visible = False
        '
        'But_Chart
        '
        Me.But_Chart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Chart.FlatAppearance.BorderSize = 0
        Me.But_Chart.Image = My.Resources.Resources.printer
        Me.But_Chart.Location = New System.Drawing.Point(97, 8)
        Me.But_Chart.Name = "But_Chart"
        Me.But_Chart.Size = New System.Drawing.Size(50, 25)
        Me.But_Chart.TabIndex = 227
        Me.But_Chart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.But_Chart, "sichtbarer Chart")
        Me.But_Chart.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.Rad_ChartOnly)
        Me.Panel4.Controls.Add(Me.Rad_ListeChart)
        Me.Panel4.Controls.Add(Me.Rad_ListeOnly)
        Me.Panel4.Location = New System.Drawing.Point(667, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(163, 40)
        Me.Panel4.TabIndex = 226
        '
        'But_Report
        '
        Me.But_Report.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Report.FlatAppearance.BorderSize = 0
        Me.But_Report.Image = My.Resources.Resources.drucker_pdf
        Me.But_Report.Location = New System.Drawing.Point(41, 8)
        Me.But_Report.Name = "But_Report"
        Me.But_Report.Size = New System.Drawing.Size(50, 25)
        Me.But_Report.TabIndex = 32
        Me.But_Report.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.But_Report, "Standardreport (Diagramm u. Liste)")
        Me.But_Report.UseVisualStyleBackColor = True
        '
        'but_EinstOhneKZ
        '
        Me.but_EinstOhneKZ.AutoSize = True
        Me.but_EinstOhneKZ.BackgroundImage = My.Resources.Resources.PropertiesHS
        Me.but_EinstOhneKZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.but_EinstOhneKZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_EinstOhneKZ.FlatAppearance.BorderSize = 0
        Me.but_EinstOhneKZ.Location = New System.Drawing.Point(218, 3)
        Me.but_EinstOhneKZ.Name = "but_EinstOhneKZ"
        Me.but_EinstOhneKZ.Size = New System.Drawing.Size(22, 23)
        Me.but_EinstOhneKZ.TabIndex = 220
        Me.ToolTip1.SetToolTip(Me.but_EinstOhneKZ, "Hier einstellen, welches Vermögen nicht angezeigt werden soll.")
        Me.but_EinstOhneKZ.UseVisualStyleBackColor = True
        '
        'PictureBox_close
        '
        Me.PictureBox_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_close.Image = CType(resources.GetObject("PictureBox_close.Image"), System.Drawing.Image)
        Me.PictureBox_close.Location = New System.Drawing.Point(799, 5)
        Me.PictureBox_close.Name = "PictureBox_close"
        Me.PictureBox_close.Size = New System.Drawing.Size(26, 22)
        Me.PictureBox_close.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_close.TabIndex = 18
        Me.PictureBox_close.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox_close, "schließen")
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
        Me.chk_Filter.Location = New System.Drawing.Point(800, 10)
        Me.chk_Filter.Name = "chk_Filter"
        Me.chk_Filter.Size = New System.Drawing.Size(22, 22)
        Me.chk_Filter.TabIndex = 2
        Me.chk_Filter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chk_Filter, "Filter und Einstellungen")
        Me.chk_Filter.UseVisualStyleBackColor = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 500000
        Me.ToolTip2.InitialDelay = 5
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ReshowDelay = 100
        '
        'com_Pers
        '
        Me.com_Pers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Pers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Pers.FormattingEnabled = True
        Me.com_Pers.Location = New System.Drawing.Point(603, 4)
        Me.com_Pers.Name = "com_Pers"
        Me.com_Pers.Size = New System.Drawing.Size(195, 23)
        Me.com_Pers.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(538, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 21)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "anzeigen für"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_ohneKZ
        '
        Me.chk_ohneKZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ohneKZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ohneKZ.Location = New System.Drawing.Point(7, 5)
        Me.chk_ohneKZ.Name = "chk_ohneKZ"
        Me.chk_ohneKZ.Size = New System.Drawing.Size(233, 21)
        Me.chk_ohneKZ.TabIndex = 7
        Me.chk_ohneKZ.Text = "ohne gekennz. Vermögen/Verbindlichk."
        Me.chk_ohneKZ.UseVisualStyleBackColor = True
        '
        'Panel_Filter
        '
        Me.Panel_Filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Filter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Filter.Controls.Add(Me.but_EinstOhneKZ)
        Me.Panel_Filter.Controls.Add(Me.chk_WPimDepot)
        Me.Panel_Filter.Controls.Add(Me.com_Pers)
        Me.Panel_Filter.Controls.Add(Me.PictureBox_close)
        Me.Panel_Filter.Controls.Add(Me.Label5)
        Me.Panel_Filter.Controls.Add(Me.chk_ohneKZ)
        Me.Panel_Filter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filter.Location = New System.Drawing.Point(0, 40)
        Me.Panel_Filter.Name = "Panel_Filter"
        Me.Panel_Filter.Size = New System.Drawing.Size(831, 30)
        Me.Panel_Filter.TabIndex = 20
        Me.Panel_Filter.Visible = False
        '
        'chk_WPimDepot
        '
        Me.chk_WPimDepot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_WPimDepot.Location = New System.Drawing.Point(268, 1)
        Me.chk_WPimDepot.Name = "chk_WPimDepot"
        Me.chk_WPimDepot.Size = New System.Drawing.Size(129, 28)
        Me.chk_WPimDepot.TabIndex = 221
        Me.chk_WPimDepot.Text = "Wertpapiere im Depot"
        Me.chk_WPimDepot.UseVisualStyleBackColor = True
        '
        'ContextMenuStripVerwZweck
        '
        Me.ContextMenuStripVerwZweck.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerwendungszweckToolStripMenuItem, Me.ToolStripMenuItemVermoegen2, Me.NeuToolStripMenuItem})
        Me.ContextMenuStripVerwZweck.Name = "ContextMenuStrip1"
        Me.ContextMenuStripVerwZweck.Size = New System.Drawing.Size(179, 70)
        '
        'VerwendungszweckToolStripMenuItem
        '
        Me.VerwendungszweckToolStripMenuItem.Name = "VerwendungszweckToolStripMenuItem"
        Me.VerwendungszweckToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.VerwendungszweckToolStripMenuItem.Text = "Verwendungszweck"
        '
        'ToolStripMenuItemVermoegen2
        '
        Me.ToolStripMenuItemVermoegen2.Name = "ToolStripMenuItemVermoegen2"
        Me.ToolStripMenuItemVermoegen2.Size = New System.Drawing.Size(178, 22)
        Me.ToolStripMenuItemVermoegen2.Text = "Vermögen"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.BackgroundImage = CType(resources.GetObject("PanelUEBS.BackgroundImage"), System.Drawing.Image)
        Me.PanelUEBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelUEBS.Controls.Add(Me.chk_Filter)
        Me.PanelUEBS.Controls.Add(Me.Lbl_ogV)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Controls.Add(Me.Lbl_Name)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(831, 40)
        Me.PanelUEBS.TabIndex = 18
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
        Me.LabelUEBS.Size = New System.Drawing.Size(312, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Vermögen"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Name
        '
        Me.Lbl_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lbl_Name.Location = New System.Drawing.Point(450, 15)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(22, 13)
        Me.Lbl_Name.TabIndex = 3
        Me.Lbl_Name.Text = "xxx"
        '
        'Form_SLK_Chart2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(831, 706)
        Me.Controls.Add(Me.Panel_VV)
        Me.Controls.Add(Me.Panel_unten)
        Me.Controls.Add(Me.Panel_Filter)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Name = "Form_SLK_Chart2"
        Me.Text = "Form_SLK_Chart2"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(OverlappingOptions1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieStaticSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieExplodedSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel_VV.ResumeLayout(False)
        Me.Panel_unten.ResumeLayout(False)
        Me.Panel_unten.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Filter.ResumeLayout(False)
        Me.Panel_Filter.PerformLayout()
        Me.ContextMenuStripVerwZweck.ResumeLayout(False)
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LiV As System.Windows.Forms.ListView
    Friend WithEvents Vermoegen As System.Windows.Forms.ColumnHeader
    Friend WithEvents Unter As System.Windows.Forms.ColumnHeader
    Friend WithEvents Wert As System.Windows.Forms.ColumnHeader
    Friend WithEvents Prozent As System.Windows.Forms.ColumnHeader
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Rad_Balken As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_Kuchen As System.Windows.Forms.RadioButton
    Friend WithEvents chk_LSB_schraeg As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel_VV As System.Windows.Forms.Panel
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents But_Chart As System.Windows.Forms.Button
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents but_ExcelExport As System.Windows.Forms.Button
    Friend WithEvents But_Report As System.Windows.Forms.Button
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Rad_ChartOnly As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_ListeChart As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_ListeOnly As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox_close As System.Windows.Forms.PictureBox
    Friend WithEvents but_EinstOhneKZ As System.Windows.Forms.Button
    Friend WithEvents Lbl_ogV As System.Windows.Forms.Label
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chk_ohneKZ As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_Filter As System.Windows.Forms.Panel
    Friend WithEvents But_ReportBalkendiagramme As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AufrufenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripVerwZweck As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents VerwendungszweckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemVermoegen2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chk_WPimDepot As System.Windows.Forms.CheckBox
End Class
