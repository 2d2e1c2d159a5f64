<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Verm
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
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Bankguthaben", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("ListViewGroup", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"ETW Ismaning 3 Zi", "", "", "1", "139.528.123,58"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Girokonto", "123456789012", "SSKM", "1", "528,35"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Cashkonto", "87654321", "Ing-DiBa", "1", "17891,12"}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Gemälde", " ", "", "1", "25.000,00"}, -1)
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PieSeriesLabel1 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel
        Dim SeriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("aa", New Object() {CType(100, Object)}, 0)
        Dim SeriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("bb", New Object() {CType(130, Object)}, 1)
        Dim SeriesPoint3 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("cc", New Object() {CType(150, Object)}, 2)
        Dim SeriesPoint4 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("dd", New Object() {CType(80, Object)}, 3)
        Dim SeriesPoint5 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("ee", New Object() {CType(110, Object)}, 4)
        Dim SeriesPoint6 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("ff", New Object() {CType(50, Object)}, 5)
        Dim PieSeriesView1 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView
        Dim PieSeriesLabel2 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel
        Dim PiePointOptions1 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions
        Dim PieSeriesView2 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Verm))
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.chk_Filter = New System.Windows.Forms.CheckBox
        Me.Lbl_ogV = New System.Windows.Forms.Label
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Lbl_Name = New System.Windows.Forms.Label
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Rad_ChartOnly = New System.Windows.Forms.RadioButton
        Me.Rad_ListeChart = New System.Windows.Forms.RadioButton
        Me.Rad_ListeOnly = New System.Windows.Forms.RadioButton
        Me.but_ExcelExport = New System.Windows.Forms.Button
        Me.But_Report = New System.Windows.Forms.Button
        Me.but_neu = New System.Windows.Forms.Button
        Me.but_WPKurse = New System.Windows.Forms.Button
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.ContextMenuStripHilfe = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_Texthilfe = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Videohilfe = New System.Windows.Forms.ToolStripMenuItem
        Me.but_Schnellerfassung = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LiV_Vermoegen = New System.Windows.Forms.ListView
        Me.Vermoegen = New System.Windows.Forms.ColumnHeader
        Me.KontoNr = New System.Windows.Forms.ColumnHeader
        Me.VP = New System.Windows.Forms.ColumnHeader
        Me.Inhaber = New System.Windows.Forms.ColumnHeader
        Me.Wert = New System.Windows.Forms.ColumnHeader
        Me.CHAnteil = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AufloesenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Lbl_SummeVermoegen = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Rad_Balken = New System.Windows.Forms.RadioButton
        Me.Rad_Kuchen = New System.Windows.Forms.RadioButton
        Me.chk_LSB_schraeg = New System.Windows.Forms.CheckBox
        Me.ContextMenuStripReportwahl = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Standard_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Details_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel_Filter = New System.Windows.Forms.Panel
        Me.but_EinstOhneKZ = New System.Windows.Forms.Button
        Me.chk_WPimDepot = New System.Windows.Forms.CheckBox
        Me.PictureBox_close = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chk_ohneKZ = New System.Windows.Forms.CheckBox
        Me.rad_Details = New System.Windows.Forms.RadioButton
        Me.com_Pers = New System.Windows.Forms.ComboBox
        Me.rad_Kategorien = New System.Windows.Forms.RadioButton
        Me.PanelUEBS.SuspendLayout()
        Me.Panel_unten.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.ContextMenuStripHilfe.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ContextMenuStripReportwahl.SuspendLayout()
        Me.Panel_Filter.SuspendLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.chk_Filter)
        Me.PanelUEBS.Controls.Add(Me.Lbl_ogV)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Controls.Add(Me.Lbl_Name)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(1210, 40)
        Me.PanelUEBS.TabIndex = 5
        '
        'chk_Filter
        '
        Me.chk_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.chk_Filter.Location = New System.Drawing.Point(1179, 10)
        Me.chk_Filter.Name = "chk_Filter"
        Me.chk_Filter.Size = New System.Drawing.Size(22, 22)
        Me.chk_Filter.TabIndex = 5
        Me.chk_Filter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_Filter.UseVisualStyleBackColor = False
        '
        'Lbl_ogV
        '
        Me.Lbl_ogV.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ogV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lbl_ogV.Image = My.Resources.Resources.Filter2HS
        Me.Lbl_ogV.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_ogV.Location = New System.Drawing.Point(350, 15)
        Me.Lbl_ogV.Name = "Lbl_ogV"
        Me.Lbl_ogV.Size = New System.Drawing.Size(59, 13)
        Me.Lbl_ogV.TabIndex = 4
        Me.Lbl_ogV.Text = "      gefiltert"
        Me.Lbl_ogV.Visible = False
        '
        'LabelUEBS
        '
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(160, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Vermögen"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Name
        '
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lbl_Name.Location = New System.Drawing.Point(450, 15)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(22, 13)
        Me.Lbl_Name.TabIndex = 3
        Me.Lbl_Name.Text = "xxx"
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.Panel6)
        Me.Panel_unten.Controls.Add(Me.but_ExcelExport)
        Me.Panel_unten.Controls.Add(Me.But_Report)
        Me.Panel_unten.Controls.Add(Me.but_neu)
        Me.Panel_unten.Controls.Add(Me.but_WPKurse)
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Controls.Add(Me.but_Schnellerfassung)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HelpProvider1.SetHelpKeyword(Me.Panel_unten, "verm.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.Panel_unten, System.Windows.Forms.HelpNavigator.Topic)
        Me.Panel_unten.Location = New System.Drawing.Point(0, 619)
        Me.Panel_unten.Name = "Panel_unten"
        Me.HelpProvider1.SetShowHelp(Me.Panel_unten, True)
        Me.Panel_unten.Size = New System.Drawing.Size(1210, 40)
        Me.Panel_unten.TabIndex = 14
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.Controls.Add(Me.Rad_ChartOnly)
        Me.Panel6.Controls.Add(Me.Rad_ListeChart)
        Me.Panel6.Controls.Add(Me.Rad_ListeOnly)
        Me.Panel6.Location = New System.Drawing.Point(1029, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(181, 40)
        Me.Panel6.TabIndex = 227
        '
        'Rad_ChartOnly
        '
        Me.Rad_ChartOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_ChartOnly.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_ChartOnly.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_ChartOnly.Image = My.Resources.Resources.chart_bar
        Me.Rad_ChartOnly.Location = New System.Drawing.Point(122, 8)
        Me.Rad_ChartOnly.Name = "Rad_ChartOnly"
        Me.Rad_ChartOnly.Size = New System.Drawing.Size(40, 25)
        Me.Rad_ChartOnly.TabIndex = 227
        Me.Rad_ChartOnly.UseVisualStyleBackColor = True
        '
        'Rad_ListeChart
        '
        Me.Rad_ListeChart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_ListeChart.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_ListeChart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Rad_ListeChart.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Rad_ListeChart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_ListeChart.Image = CType(resources.GetObject("Rad_ListeChart.Image"), System.Drawing.Image)
        Me.Rad_ListeChart.Location = New System.Drawing.Point(76, 8)
        Me.Rad_ListeChart.Name = "Rad_ListeChart"
        Me.Rad_ListeChart.Size = New System.Drawing.Size(40, 25)
        Me.Rad_ListeChart.TabIndex = 223
        Me.Rad_ListeChart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Rad_ListeChart.UseVisualStyleBackColor = True
        '
        'Rad_ListeOnly
        '
        Me.Rad_ListeOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_ListeOnly.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_ListeOnly.Checked = True
        Me.Rad_ListeOnly.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_ListeOnly.Image = My.Resources.Resources.text_align_left
        Me.Rad_ListeOnly.Location = New System.Drawing.Point(30, 8)
        Me.Rad_ListeOnly.Name = "Rad_ListeOnly"
        Me.Rad_ListeOnly.Size = New System.Drawing.Size(40, 25)
        Me.Rad_ListeOnly.TabIndex = 224
        Me.Rad_ListeOnly.TabStop = True
        Me.Rad_ListeOnly.UseVisualStyleBackColor = True
        '
        'but_ExcelExport
        '
        Me.but_ExcelExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ExcelExport.FlatAppearance.BorderSize = 0
        Me.but_ExcelExport.Image = My.Resources.Resources.page_excel
        Me.but_ExcelExport.Location = New System.Drawing.Point(495, 8)
        Me.but_ExcelExport.Name = "but_ExcelExport"
        Me.but_ExcelExport.Size = New System.Drawing.Size(50, 25)
        Me.but_ExcelExport.TabIndex = 219
        Me.but_ExcelExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_ExcelExport.UseVisualStyleBackColor = True
        '
        'But_Report
        '
        Me.But_Report.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Report.FlatAppearance.BorderSize = 0
        Me.But_Report.Image = My.Resources.Resources.drucker_pdf
        Me.But_Report.Location = New System.Drawing.Point(439, 8)
        Me.But_Report.Name = "But_Report"
        Me.But_Report.Size = New System.Drawing.Size(50, 25)
        Me.But_Report.TabIndex = 218
        Me.But_Report.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Report.UseVisualStyleBackColor = True
        '
        'but_neu
        '
        Me.but_neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_neu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_neu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_neu.Location = New System.Drawing.Point(41, 8)
        Me.but_neu.Name = "but_neu"
        Me.but_neu.Size = New System.Drawing.Size(50, 25)
        Me.but_neu.TabIndex = 217
        Me.but_neu.Text = "neu"
        Me.but_neu.UseVisualStyleBackColor = True
        '
        'but_WPKurse
        '
        Me.but_WPKurse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WPKurse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_WPKurse.Image = My.Resources.Resources.GRAPH01
        Me.but_WPKurse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_WPKurse.Location = New System.Drawing.Point(253, 8)
        Me.but_WPKurse.Name = "but_WPKurse"
        Me.but_WPKurse.Size = New System.Drawing.Size(180, 25)
        Me.but_WPKurse.TabIndex = 217
        Me.but_WPKurse.Text = "Wertpapier- und Devisenkurse"
        Me.but_WPKurse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_WPKurse.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.ContextMenuStrip = Me.ContextMenuStripHilfe
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.FlatAppearance.BorderSize = 0
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(8, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(27, 25)
        Me.but_Hilfe.TabIndex = 216
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'ContextMenuStripHilfe
        '
        Me.ContextMenuStripHilfe.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_Texthilfe, Me.TSMI_Videohilfe})
        Me.ContextMenuStripHilfe.Name = "ContextMenuStripReportwahl"
        Me.ContextMenuStripHilfe.Size = New System.Drawing.Size(105, 48)
        '
        'TSMI_Texthilfe
        '
        Me.TSMI_Texthilfe.Image = My.Resources.Resources.DocumentHS
        Me.TSMI_Texthilfe.Name = "TSMI_Texthilfe"
        Me.TSMI_Texthilfe.Size = New System.Drawing.Size(104, 22)
        Me.TSMI_Texthilfe.Text = "Text"
        '
        'TSMI_Videohilfe
        '
        Me.TSMI_Videohilfe.Image = CType(resources.GetObject("TSMI_Videohilfe.Image"), System.Drawing.Image)
        Me.TSMI_Videohilfe.Name = "TSMI_Videohilfe"
        Me.TSMI_Videohilfe.Size = New System.Drawing.Size(104, 22)
        Me.TSMI_Videohilfe.Text = "Video"
        '
        'but_Schnellerfassung
        '
        Me.but_Schnellerfassung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Schnellerfassung.Image = My.Resources.Resources.page_white_edit
        Me.but_Schnellerfassung.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Schnellerfassung.Location = New System.Drawing.Point(97, 8)
        Me.but_Schnellerfassung.Name = "but_Schnellerfassung"
        Me.but_Schnellerfassung.Size = New System.Drawing.Size(150, 25)
        Me.but_Schnellerfassung.TabIndex = 25
        Me.but_Schnellerfassung.Text = "Kontostände und Werte"
        Me.but_Schnellerfassung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Schnellerfassung.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.LiV_Vermoegen)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.Panel2.Size = New System.Drawing.Size(725, 549)
        Me.Panel2.TabIndex = 16
        '
        'LiV_Vermoegen
        '
        Me.LiV_Vermoegen.BackColor = System.Drawing.Color.White
        Me.LiV_Vermoegen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Vermoegen, Me.KontoNr, Me.VP, Me.Inhaber, Me.Wert, Me.CHAnteil})
        Me.LiV_Vermoegen.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LiV_Vermoegen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LiV_Vermoegen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Vermoegen.FullRowSelect = True
        ListViewGroup1.Header = "Bankguthaben"
        ListViewGroup1.Name = "Bankguthaben"
        ListViewGroup2.Header = "ListViewGroup"
        ListViewGroup2.Name = "ListViewGroup1"
        Me.LiV_Vermoegen.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2})
        Me.LiV_Vermoegen.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem1.Group = ListViewGroup1
        ListViewItem1.StateImageIndex = 0
        ListViewItem2.Group = ListViewGroup1
        ListViewItem2.StateImageIndex = 0
        ListViewItem3.Group = ListViewGroup1
        ListViewItem3.StateImageIndex = 0
        ListViewItem4.Group = ListViewGroup1
        ListViewItem4.Tag = ""
        Me.LiV_Vermoegen.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4})
        Me.LiV_Vermoegen.Location = New System.Drawing.Point(2, 30)
        Me.LiV_Vermoegen.MultiSelect = False
        Me.LiV_Vermoegen.Name = "LiV_Vermoegen"
        Me.LiV_Vermoegen.Size = New System.Drawing.Size(719, 485)
        Me.LiV_Vermoegen.TabIndex = 7
        Me.LiV_Vermoegen.UseCompatibleStateImageBehavior = False
        Me.LiV_Vermoegen.View = System.Windows.Forms.View.Details
        '
        'Vermoegen
        '
        Me.Vermoegen.Text = "Bezeichnung"
        Me.Vermoegen.Width = 117
        '
        'KontoNr
        '
        Me.KontoNr.Text = "Vertr. Nr"
        Me.KontoNr.Width = 98
        '
        'VP
        '
        Me.VP.Text = "VPartner"
        Me.VP.Width = 78
        '
        'Inhaber
        '
        Me.Inhaber.Text = "I"
        Me.Inhaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Inhaber.Width = 20
        '
        'Wert
        '
        Me.Wert.Text = "Wert"
        Me.Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Wert.Width = 100
        '
        'CHAnteil
        '
        Me.CHAnteil.Text = "Anteil"
        Me.CHAnteil.Width = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnzeigenToolStripMenuItem, Me.ToolStripSeparator2, Me.NeuToolStripMenuItem, Me.AufloesenToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(144, 98)
        '
        'AnzeigenToolStripMenuItem
        '
        Me.AnzeigenToolStripMenuItem.Name = "AnzeigenToolStripMenuItem"
        Me.AnzeigenToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.AnzeigenToolStripMenuItem.Text = "Anzeigen, Ändern"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(140, 6)
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'AufloesenToolStripMenuItem
        '
        Me.AufloesenToolStripMenuItem.Name = "AufloesenToolStripMenuItem"
        Me.AufloesenToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.AufloesenToolStripMenuItem.Text = "Auflösen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Lbl_SummeVermoegen)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(2, 515)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(719, 30)
        Me.Panel1.TabIndex = 6
        '
        'Lbl_SummeVermoegen
        '
        Me.Lbl_SummeVermoegen.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SummeVermoegen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SummeVermoegen.Location = New System.Drawing.Point(630, 0)
        Me.Lbl_SummeVermoegen.Name = "Lbl_SummeVermoegen"
        Me.Lbl_SummeVermoegen.Size = New System.Drawing.Size(143, 29)
        Me.Lbl_SummeVermoegen.TabIndex = 9
        Me.Lbl_SummeVermoegen.Text = "263.485,13"
        Me.Lbl_SummeVermoegen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 30)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Summe Vermögen"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(719, 30)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "  Vermögen"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 70)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel5)
        Me.SplitContainer1.Size = New System.Drawing.Size(1210, 549)
        Me.SplitContainer1.SplitterDistance = 725
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 17
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.ChartControl1)
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(483, 549)
        Me.Panel5.TabIndex = 8
        '
        'ChartControl1
        '
        Me.ChartControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChartControl1.AppearanceName = "In A Fog"
        Me.ChartControl1.BorderOptions.Color = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.ChartControl1.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Center
        Me.ChartControl1.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.BottomOutside
        Me.ChartControl1.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.ChartControl1.Location = New System.Drawing.Point(0, 30)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PaletteName = "Nature Colors"
        Me.ChartControl1.PaletteRepository.Add("Laufzeiten", New DevExpress.XtraCharts.Palette("Laufzeiten", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(157, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(157, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(149, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(93, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(149, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(93, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(171, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(171, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(105, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(105, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(71, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(71, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(127, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(127, Byte), Integer)))}))
        Me.ChartControl1.PaletteRepository.Add("Risikoklassen", New DevExpress.XtraCharts.Palette("Risikoklassen", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(0, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(70, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(70, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(104, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(134, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red)}))
        Me.ChartControl1.PaletteRepository.Add("Verwendungszweck", New DevExpress.XtraCharts.Palette("Verwendungszweck", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(190, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(220, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(58, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(105, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(89, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(121, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(143, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(244, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(255, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(65, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(104, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(184, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(209, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(172, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(227, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(219, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(161, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(160, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(126, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(145, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(198, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(224, Byte), Integer)))}))
        PieSeriesLabel1.Antialiasing = True
        PieSeriesLabel1.Border.Visible = False
        PieSeriesLabel1.Font = New System.Drawing.Font("Arial", 9.0!)
        PieSeriesLabel1.LineVisible = True
        PieSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        PieSeriesLabel1.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Series1.Label = PieSeriesLabel1
        Series1.Name = "Series 1"
        Series1.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint1, SeriesPoint2, SeriesPoint3, SeriesPoint4, SeriesPoint5, SeriesPoint6})
        PieSeriesView1.RuntimeExploding = False
        Series1.View = PieSeriesView1
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        PieSeriesLabel2.Antialiasing = True
        PieSeriesLabel2.Border.Visible = False
        PieSeriesLabel2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PieSeriesLabel2.LineVisible = True
        PieSeriesLabel2.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.ChartControl1.SeriesTemplate.Label = PieSeriesLabel2
        PiePointOptions1.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        Me.ChartControl1.SeriesTemplate.LegendPointOptions = PiePointOptions1
        Me.ChartControl1.SeriesTemplate.SynchronizePointOptions = False
        PieSeriesView2.RuntimeExploding = False
        Me.ChartControl1.SeriesTemplate.View = PieSeriesView2
        Me.ChartControl1.Size = New System.Drawing.Size(479, 485)
        Me.ChartControl1.TabIndex = 7
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 515)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(479, 30)
        Me.Panel3.TabIndex = 3
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.RadioButton1)
        Me.Panel4.Controls.Add(Me.Rad_Balken)
        Me.Panel4.Controls.Add(Me.Rad_Kuchen)
        Me.Panel4.Controls.Add(Me.chk_LSB_schraeg)
        Me.Panel4.Location = New System.Drawing.Point(278, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(198, 30)
        Me.Panel4.TabIndex = 7
        '
        'RadioButton1
        '
        Me.RadioButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton1.Location = New System.Drawing.Point(29, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(40, 25)
        Me.RadioButton1.TabIndex = 418
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Visible = False
        '
        'Rad_Balken
        '
        Me.Rad_Balken.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_Balken.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_Balken.Checked = True
        Me.Rad_Balken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_Balken.Image = My.Resources.Resources.graphhs
        Me.Rad_Balken.Location = New System.Drawing.Point(75, 3)
        Me.Rad_Balken.Name = "Rad_Balken"
        Me.Rad_Balken.Size = New System.Drawing.Size(40, 25)
        Me.Rad_Balken.TabIndex = 1
        Me.Rad_Balken.TabStop = True
        Me.Rad_Balken.UseVisualStyleBackColor = True
        '
        'Rad_Kuchen
        '
        Me.Rad_Kuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_Kuchen.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_Kuchen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_Kuchen.Image = My.Resources.Resources.PieChartHS
        Me.Rad_Kuchen.Location = New System.Drawing.Point(121, 3)
        Me.Rad_Kuchen.Name = "Rad_Kuchen"
        Me.Rad_Kuchen.Size = New System.Drawing.Size(40, 25)
        Me.Rad_Kuchen.TabIndex = 0
        Me.Rad_Kuchen.UseVisualStyleBackColor = True
        '
        'chk_LSB_schraeg
        '
        Me.chk_LSB_schraeg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_LSB_schraeg.AutoSize = True
        Me.chk_LSB_schraeg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_LSB_schraeg.Location = New System.Drawing.Point(177, 11)
        Me.chk_LSB_schraeg.Name = "chk_LSB_schraeg"
        Me.chk_LSB_schraeg.Size = New System.Drawing.Size(15, 14)
        Me.chk_LSB_schraeg.TabIndex = 417
        Me.chk_LSB_schraeg.UseVisualStyleBackColor = True
        Me.chk_LSB_schraeg.Visible = False
        '
        'ContextMenuStripReportwahl
        '
        Me.ContextMenuStripReportwahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Standard_ToolStripMenuItem, Me.Details_ToolStripMenuItem})
        Me.ContextMenuStripReportwahl.Name = "ContextMenuStripReportwahl"
        Me.ContextMenuStripReportwahl.Size = New System.Drawing.Size(169, 48)
        '
        'Standard_ToolStripMenuItem
        '
        Me.Standard_ToolStripMenuItem.Image = My.Resources.Resources.DocumentHS
        Me.Standard_ToolStripMenuItem.Name = "Standard_ToolStripMenuItem"
        Me.Standard_ToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.Standard_ToolStripMenuItem.Text = "Standard (Zahlen)"
        '
        'Details_ToolStripMenuItem
        '
        Me.Details_ToolStripMenuItem.Image = My.Resources.Resources.DocumentHS
        Me.Details_ToolStripMenuItem.Name = "Details_ToolStripMenuItem"
        Me.Details_ToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.Details_ToolStripMenuItem.Text = "Details (Zahlen)"
        '
        'Panel_Filter
        '
        Me.Panel_Filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Filter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Filter.Controls.Add(Me.but_EinstOhneKZ)
        Me.Panel_Filter.Controls.Add(Me.chk_WPimDepot)
        Me.Panel_Filter.Controls.Add(Me.PictureBox_close)
        Me.Panel_Filter.Controls.Add(Me.Label5)
        Me.Panel_Filter.Controls.Add(Me.chk_ohneKZ)
        Me.Panel_Filter.Controls.Add(Me.rad_Details)
        Me.Panel_Filter.Controls.Add(Me.com_Pers)
        Me.Panel_Filter.Controls.Add(Me.rad_Kategorien)
        Me.Panel_Filter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filter.Location = New System.Drawing.Point(0, 40)
        Me.Panel_Filter.Name = "Panel_Filter"
        Me.Panel_Filter.Size = New System.Drawing.Size(1210, 30)
        Me.Panel_Filter.TabIndex = 13
        Me.Panel_Filter.Visible = False
        '
        'but_EinstOhneKZ
        '
        Me.but_EinstOhneKZ.AutoSize = True
        Me.but_EinstOhneKZ.BackgroundImage = My.Resources.Resources.PropertiesHS
        Me.but_EinstOhneKZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.but_EinstOhneKZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_EinstOhneKZ.FlatAppearance.BorderSize = 0
        Me.but_EinstOhneKZ.Location = New System.Drawing.Point(315, 3)
        Me.but_EinstOhneKZ.Name = "but_EinstOhneKZ"
        Me.but_EinstOhneKZ.Size = New System.Drawing.Size(22, 23)
        Me.but_EinstOhneKZ.TabIndex = 221
        Me.but_EinstOhneKZ.UseVisualStyleBackColor = True
        '
        'chk_WPimDepot
        '
        Me.chk_WPimDepot.BackColor = System.Drawing.Color.Transparent
        Me.chk_WPimDepot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_WPimDepot.Location = New System.Drawing.Point(360, 1)
        Me.chk_WPimDepot.Name = "chk_WPimDepot"
        Me.chk_WPimDepot.Size = New System.Drawing.Size(129, 28)
        Me.chk_WPimDepot.TabIndex = 20
        Me.chk_WPimDepot.Text = "Wertpapiere im Depot"
        Me.chk_WPimDepot.UseVisualStyleBackColor = False
        '
        'PictureBox_close
        '
        Me.PictureBox_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_close.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_close.Image = CType(resources.GetObject("PictureBox_close.Image"), System.Drawing.Image)
        Me.PictureBox_close.Location = New System.Drawing.Point(1180, 5)
        Me.PictureBox_close.Name = "PictureBox_close"
        Me.PictureBox_close.Size = New System.Drawing.Size(26, 22)
        Me.PictureBox_close.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_close.TabIndex = 18
        Me.PictureBox_close.TabStop = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(907, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 28)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "anzeigen für"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_ohneKZ
        '
        Me.chk_ohneKZ.BackColor = System.Drawing.Color.Transparent
        Me.chk_ohneKZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ohneKZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ohneKZ.Location = New System.Drawing.Point(172, 2)
        Me.chk_ohneKZ.Name = "chk_ohneKZ"
        Me.chk_ohneKZ.Size = New System.Drawing.Size(148, 28)
        Me.chk_ohneKZ.TabIndex = 7
        Me.chk_ohneKZ.Text = "ohne gekennz. Vermögen"
        Me.chk_ohneKZ.UseVisualStyleBackColor = False
        '
        'rad_Details
        '
        Me.rad_Details.BackColor = System.Drawing.Color.Transparent
        Me.rad_Details.Checked = True
        Me.rad_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Details.Location = New System.Drawing.Point(12, 1)
        Me.rad_Details.Name = "rad_Details"
        Me.rad_Details.Size = New System.Drawing.Size(61, 28)
        Me.rad_Details.TabIndex = 11
        Me.rad_Details.TabStop = True
        Me.rad_Details.Text = "Details"
        Me.rad_Details.UseVisualStyleBackColor = False
        '
        'com_Pers
        '
        Me.com_Pers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.com_Pers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Pers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Pers.FormattingEnabled = True
        Me.com_Pers.Location = New System.Drawing.Point(982, 4)
        Me.com_Pers.Name = "com_Pers"
        Me.com_Pers.Size = New System.Drawing.Size(195, 23)
        Me.com_Pers.TabIndex = 17
        '
        'rad_Kategorien
        '
        Me.rad_Kategorien.BackColor = System.Drawing.Color.Transparent
        Me.rad_Kategorien.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Kategorien.Location = New System.Drawing.Point(75, 1)
        Me.rad_Kategorien.Name = "rad_Kategorien"
        Me.rad_Kategorien.Size = New System.Drawing.Size(77, 28)
        Me.rad_Kategorien.TabIndex = 12
        Me.rad_Kategorien.TabStop = True
        Me.rad_Kategorien.Text = "Kategorien"
        Me.rad_Kategorien.UseVisualStyleBackColor = False
        '
        'Form_Verm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Cornsilk
        Me.ClientSize = New System.Drawing.Size(1210, 659)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel_unten)
        Me.Controls.Add(Me.Panel_Filter)
        Me.Controls.Add(Me.PanelUEBS)
        Me.HelpProvider1.SetHelpKeyword(Me, "verm.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Form_Verm"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Vermögen"
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.Panel_unten.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ContextMenuStripHilfe.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(PieSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ContextMenuStripReportwahl.ResumeLayout(False)
        Me.Panel_Filter.ResumeLayout(False)
        Me.Panel_Filter.PerformLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents Lbl_ogV As System.Windows.Forms.Label
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel_Filter As System.Windows.Forms.Panel
    Friend WithEvents PictureBox_close As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents chk_ohneKZ As System.Windows.Forms.CheckBox
    Friend WithEvents rad_Details As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Kategorien As System.Windows.Forms.RadioButton
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents but_Schnellerfassung As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LiV_Vermoegen As System.Windows.Forms.ListView
    Friend WithEvents Vermoegen As System.Windows.Forms.ColumnHeader
    Friend WithEvents KontoNr As System.Windows.Forms.ColumnHeader
    Friend WithEvents VP As System.Windows.Forms.ColumnHeader
    Friend WithEvents Inhaber As System.Windows.Forms.ColumnHeader
    Friend WithEvents Wert As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_SummeVermoegen As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CHAnteil As System.Windows.Forms.ColumnHeader
    Friend WithEvents chk_WPimDepot As System.Windows.Forms.CheckBox
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_WPKurse As System.Windows.Forms.Button
    Friend WithEvents AufloesenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents But_Report As System.Windows.Forms.Button
    Friend WithEvents but_ExcelExport As System.Windows.Forms.Button
    Friend WithEvents but_neu As System.Windows.Forms.Button
    Friend WithEvents but_EinstOhneKZ As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Rad_Balken As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_Kuchen As System.Windows.Forms.RadioButton
    Friend WithEvents chk_LSB_schraeg As System.Windows.Forms.CheckBox
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Rad_ChartOnly As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_ListeChart As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_ListeOnly As System.Windows.Forms.RadioButton
    Friend WithEvents ContextMenuStripReportwahl As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Standard_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Details_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripHilfe As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_Texthilfe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Videohilfe As System.Windows.Forms.ToolStripMenuItem
End Class
