<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_EinAusChart
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_EinAusChart))
        Dim Series9 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PieSeriesLabel5 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel
        Dim PiePointOptions13 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions
        Dim PieSeriesView9 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView
        Dim PieSeriesLabel6 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel
        Dim PiePointOptions14 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions
        Dim PiePointOptions15 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions
        Dim PieSeriesView10 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView
        Dim ChartTitle3 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim ChartTitle4 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim XyDiagram5 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel1 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim StackedBarSeriesView1 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim Series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel2 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions1 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim StackedBarSeriesView2 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim StackedBarSeriesLabel3 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions2 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim PointOptions3 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim StackedBarSeriesView3 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim ChartTitle5 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim ChartTitle6 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim XyDiagram6 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel4 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions4 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Einnahmen", New Object() {5000})
        Dim StackedBarSeriesView4 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions1 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series7 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel5 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions5 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Einnahmen", New Object() {300})
        Dim StackedBarSeriesView5 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions2 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series8 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel6 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions6 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint3 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Ausgaben", New Object() {3950})
        Dim StackedBarSeriesView6 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions3 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series10 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel7 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions7 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint4 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Ausgaben", New Object() {895})
        Dim StackedBarSeriesView7 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions4 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series11 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel8 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions8 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint5 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Ausgaben", New Object() {500})
        Dim StackedBarSeriesView8 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions5 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series12 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel9 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions9 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint6 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Einnahmen", New Object() {600})
        Dim StackedBarSeriesView9 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions6 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim StackedBarSeriesLabel10 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim StackedBarSeriesView10 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim ChartTitle2 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.Lbl_ogV = New System.Windows.Forms.Label
        Me.chk_Filter = New System.Windows.Forms.CheckBox
        Me.Lbl_Name = New System.Windows.Forms.Label
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.rad_Aus4 = New System.Windows.Forms.RadioButton
        Me.Rad_EA1 = New System.Windows.Forms.RadioButton
        Me.rad_EAKat2 = New System.Windows.Forms.RadioButton
        Me.rad_Ein3 = New System.Windows.Forms.RadioButton
        Me.HScrollBar1 = New DevExpress.XtraEditors.HScrollBar
        Me.rad_Innen2 = New System.Windows.Forms.RadioButton
        Me.rad_Aussen = New System.Windows.Forms.RadioButton
        Me.Rad_innen = New System.Windows.Forms.RadioButton
        Me.but_Drucken = New System.Windows.Forms.Button
        Me.chk_ZAST = New System.Windows.Forms.CheckBox
        Me.chk_ohneVarEA = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ChartControlPie = New DevExpress.XtraCharts.ChartControl
        Me.ChartControlBaEAKat = New DevExpress.XtraCharts.ChartControl
        Me.ChartControlEA = New DevExpress.XtraCharts.ChartControl
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.Panel_Filter = New System.Windows.Forms.Panel
        Me.PanelKuchenbeschriftung = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelKuchenBalken = New System.Windows.Forms.Panel
        Me.rad_Balken = New System.Windows.Forms.RadioButton
        Me.rad_Kuchen = New System.Windows.Forms.RadioButton
        Me.com_Pers = New System.Windows.Forms.ComboBox
        Me.PictureBox_close = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.chk_overlapping = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PanelUEBS.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.ChartControlPie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControlBaEAKat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControlEA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Filter.SuspendLayout()
        Me.PanelKuchenbeschriftung.SuspendLayout()
        Me.PanelKuchenBalken.SuspendLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_unten.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.Lbl_ogV)
        Me.PanelUEBS.Controls.Add(Me.chk_Filter)
        Me.PanelUEBS.Controls.Add(Me.Lbl_Name)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(831, 40)
        Me.PanelUEBS.TabIndex = 26
        '
        'Lbl_ogV
        '
        Me.Lbl_ogV.AutoSize = True
        Me.Lbl_ogV.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ogV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lbl_ogV.Image = My.Resources.Resources.Filter2HS
        Me.Lbl_ogV.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_ogV.Location = New System.Drawing.Point(350, 15)
        Me.Lbl_ogV.Name = "Lbl_ogV"
        Me.Lbl_ogV.Size = New System.Drawing.Size(59, 13)
        Me.Lbl_ogV.TabIndex = 49
        Me.Lbl_ogV.Text = "      gefiltert"
        Me.Lbl_ogV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_Filter
        '
        Me.chk_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.chk_Filter.Location = New System.Drawing.Point(797, 10)
        Me.chk_Filter.Name = "chk_Filter"
        Me.chk_Filter.Size = New System.Drawing.Size(22, 22)
        Me.chk_Filter.TabIndex = 48
        Me.chk_Filter.UseVisualStyleBackColor = False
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
        'LabelUEBS
        '
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 0)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(188, 40)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Ein Aus - Diagramme"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rad_Aus4
        '
        Me.rad_Aus4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rad_Aus4.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Aus4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Aus4.Location = New System.Drawing.Point(444, 6)
        Me.rad_Aus4.Name = "rad_Aus4"
        Me.rad_Aus4.Size = New System.Drawing.Size(116, 27)
        Me.rad_Aus4.TabIndex = 34
        Me.rad_Aus4.TabStop = True
        Me.rad_Aus4.Text = "Ausgaben"
        Me.rad_Aus4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_Aus4.UseVisualStyleBackColor = True
        '
        'Rad_EA1
        '
        Me.Rad_EA1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Rad_EA1.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_EA1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_EA1.Location = New System.Drawing.Point(3, 6)
        Me.Rad_EA1.Name = "Rad_EA1"
        Me.Rad_EA1.Size = New System.Drawing.Size(160, 27)
        Me.Rad_EA1.TabIndex = 31
        Me.Rad_EA1.TabStop = True
        Me.Rad_EA1.Text = "regelmäßig / variabel"
        Me.Rad_EA1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Rad_EA1.UseVisualStyleBackColor = True
        '
        'rad_EAKat2
        '
        Me.rad_EAKat2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rad_EAKat2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_EAKat2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_EAKat2.Location = New System.Drawing.Point(163, 6)
        Me.rad_EAKat2.Name = "rad_EAKat2"
        Me.rad_EAKat2.Size = New System.Drawing.Size(160, 27)
        Me.rad_EAKat2.TabIndex = 32
        Me.rad_EAKat2.TabStop = True
        Me.rad_EAKat2.Text = "Kategorien"
        Me.rad_EAKat2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_EAKat2.UseVisualStyleBackColor = True
        '
        'rad_Ein3
        '
        Me.rad_Ein3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rad_Ein3.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Ein3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Ein3.Location = New System.Drawing.Point(329, 6)
        Me.rad_Ein3.Name = "rad_Ein3"
        Me.rad_Ein3.Size = New System.Drawing.Size(116, 27)
        Me.rad_Ein3.TabIndex = 33
        Me.rad_Ein3.TabStop = True
        Me.rad_Ein3.Text = "Einnahmen"
        Me.rad_Ein3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_Ein3.UseVisualStyleBackColor = True
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(129, 7)
        Me.HScrollBar1.Maximum = 360
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(100, 17)
        Me.HScrollBar1.TabIndex = 42
        Me.HScrollBar1.Visible = False
        '
        'rad_Innen2
        '
        Me.rad_Innen2.AutoSize = True
        Me.rad_Innen2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Innen2.Location = New System.Drawing.Point(65, 12)
        Me.rad_Innen2.Name = "rad_Innen2"
        Me.rad_Innen2.Size = New System.Drawing.Size(51, 17)
        Me.rad_Innen2.TabIndex = 40
        Me.rad_Innen2.Text = "innen"
        Me.rad_Innen2.UseVisualStyleBackColor = True
        '
        'rad_Aussen
        '
        Me.rad_Aussen.AutoSize = True
        Me.rad_Aussen.Checked = True
        Me.rad_Aussen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Aussen.Location = New System.Drawing.Point(6, 12)
        Me.rad_Aussen.Name = "rad_Aussen"
        Me.rad_Aussen.Size = New System.Drawing.Size(55, 17)
        Me.rad_Aussen.TabIndex = 38
        Me.rad_Aussen.TabStop = True
        Me.rad_Aussen.Text = "außen"
        Me.rad_Aussen.UseVisualStyleBackColor = True
        '
        'Rad_innen
        '
        Me.Rad_innen.AutoSize = True
        Me.Rad_innen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_innen.Location = New System.Drawing.Point(183, 12)
        Me.Rad_innen.Name = "Rad_innen"
        Me.Rad_innen.Size = New System.Drawing.Size(122, 17)
        Me.Rad_innen.TabIndex = 39
        Me.Rad_innen.Text = "Beschriftung innen 2"
        Me.Rad_innen.UseVisualStyleBackColor = True
        Me.Rad_innen.Visible = False
        '
        'but_Drucken
        '
        Me.but_Drucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Drucken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Drucken.Image = My.Resources.Resources.printer
        Me.but_Drucken.Location = New System.Drawing.Point(773, 8)
        Me.but_Drucken.Name = "but_Drucken"
        Me.but_Drucken.Size = New System.Drawing.Size(50, 25)
        Me.but_Drucken.TabIndex = 37
        Me.but_Drucken.UseVisualStyleBackColor = True
        '
        'chk_ZAST
        '
        Me.chk_ZAST.AutoSize = True
        Me.chk_ZAST.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ZAST.Location = New System.Drawing.Point(467, 7)
        Me.chk_ZAST.Name = "chk_ZAST"
        Me.chk_ZAST.Size = New System.Drawing.Size(131, 17)
        Me.chk_ZAST.TabIndex = 34
        Me.chk_ZAST.Text = "Abzug von Abg.steuer"
        Me.chk_ZAST.UseVisualStyleBackColor = True
        '
        'chk_ohneVarEA
        '
        Me.chk_ohneVarEA.AutoSize = True
        Me.chk_ohneVarEA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ohneVarEA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ohneVarEA.Location = New System.Drawing.Point(239, 7)
        Me.chk_ohneVarEA.Name = "chk_ohneVarEA"
        Me.chk_ohneVarEA.Size = New System.Drawing.Size(223, 17)
        Me.chk_ohneVarEA.TabIndex = 27
        Me.chk_ohneVarEA.Text = "ohne Pauschalen für variable Einn./Ausg." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chk_ohneVarEA.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Info
        Me.Label2.Location = New System.Drawing.Point(621, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 110)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ChartControlPie)
        Me.Panel1.Controls.Add(Me.ChartControlBaEAKat)
        Me.Panel1.Controls.Add(Me.ChartControlEA)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 106)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(831, 560)
        Me.Panel1.TabIndex = 29
        '
        'ChartControlPie
        '
        Me.ChartControlPie.AppearanceName = "The Trees"
        Me.ChartControlPie.BorderOptions.Visible = False
        Me.ChartControlPie.Legend.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControlPie.Legend.Border.Color = System.Drawing.Color.Gray
        Me.ChartControlPie.Legend.EquallySpacedItems = False
        Me.ChartControlPie.Legend.Visible = False
        Me.ChartControlPie.Location = New System.Drawing.Point(10, 16)
        Me.ChartControlPie.Name = "ChartControlPie"
        Me.ChartControlPie.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Me.ChartControlPie.PaletteRepository.Add("Palette 1", New DevExpress.XtraCharts.Palette("Palette 1", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Green, System.Drawing.Color.Green), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Lime, System.Drawing.Color.Lime), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)))}))
        Me.ChartControlPie.PaletteRepository.Add("Palette 2", New DevExpress.XtraCharts.Palette("Palette 2", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(9, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(67, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(70, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(82, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(23, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(49, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(115, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(149, Byte), Integer)))}))
        PieSeriesLabel5.Antialiasing = True
        PieSeriesLabel5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        PieSeriesLabel5.LineVisible = True
        PieSeriesLabel5.OverlappingOptionsTypeName = "OverlappingOptions"
        PieSeriesLabel5.Position = DevExpress.XtraCharts.PieSeriesLabelPosition.Inside
        Series9.Label = PieSeriesLabel5
        Series9.Name = "Series 1"
        PiePointOptions13.Pattern = "{S}: {V}"
        PiePointOptions13.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        Series9.PointOptions = PiePointOptions13
        Series9.TopNOptions.Mode = DevExpress.XtraCharts.TopNMode.ThresholdPercent
        Series9.TopNOptions.OthersArgument = "sonstige"
        Series9.TopNOptions.ShowOthers = False
        Series9.TopNOptions.ThresholdPercent = 5
        PieSeriesView9.Border.Visible = False
        PieSeriesView9.RuntimeExploding = False
        Series9.View = PieSeriesView9
        Me.ChartControlPie.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series9}
        PieSeriesLabel6.BackColor = System.Drawing.Color.Transparent
        PieSeriesLabel6.Border.Visible = False
        PieSeriesLabel6.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        PieSeriesLabel6.LineVisible = True
        PieSeriesLabel6.OverlappingOptionsTypeName = "OverlappingOptions"
        PieSeriesLabel6.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChartControlPie.SeriesTemplate.Label = PieSeriesLabel6
        PiePointOptions14.Pattern = "{S}: {V}"
        PiePointOptions14.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PiePointOptions14.ValueNumericOptions.Precision = 0
        Me.ChartControlPie.SeriesTemplate.LegendPointOptions = PiePointOptions14
        PiePointOptions15.PercentOptions.ValueAsPercent = False
        PiePointOptions15.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        PiePointOptions15.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        Me.ChartControlPie.SeriesTemplate.PointOptions = PiePointOptions15
        Me.ChartControlPie.SeriesTemplate.SynchronizePointOptions = False
        PieSeriesView10.RuntimeExploding = False
        Me.ChartControlPie.SeriesTemplate.View = PieSeriesView10
        Me.ChartControlPie.Size = New System.Drawing.Size(434, 160)
        Me.ChartControlPie.TabIndex = 24
        ChartTitle3.Antialiasing = False
        ChartTitle3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle3.Text = "Einnahmen- und Ausgabenkategorien"
        ChartTitle4.Antialiasing = False
        ChartTitle4.Font = New System.Drawing.Font("Arial", 9.75!)
        ChartTitle4.Text = "Name"
        Me.ChartControlPie.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle3, ChartTitle4})
        Me.ChartControlPie.Visible = False
        '
        'ChartControlBaEAKat
        '
        Me.ChartControlBaEAKat.AppearanceName = "The Trees"
        Me.ChartControlBaEAKat.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControlBaEAKat.BorderOptions.Visible = False
        XyDiagram5.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram5.AxisX.Range.SideMarginsEnabled = True
        XyDiagram5.AxisX.Tickmarks.MinorVisible = False
        XyDiagram5.AxisX.Tickmarks.Visible = False
        XyDiagram5.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram5.AxisY.GridLines.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        XyDiagram5.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram5.AxisY.NumericOptions.Precision = 0
        XyDiagram5.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram5.AxisY.Range.SideMarginsEnabled = True
        XyDiagram5.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControlBaEAKat.Diagram = XyDiagram5
        Me.ChartControlBaEAKat.Legend.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControlBaEAKat.Legend.Border.Color = System.Drawing.Color.Gray
        Me.ChartControlBaEAKat.Legend.EquallySpacedItems = False
        Me.ChartControlBaEAKat.Legend.Visible = False
        Me.ChartControlBaEAKat.Location = New System.Drawing.Point(21, 217)
        Me.ChartControlBaEAKat.Name = "ChartControlBaEAKat"
        Me.ChartControlBaEAKat.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Me.ChartControlBaEAKat.PaletteRepository.Add("Palette 1", New DevExpress.XtraCharts.Palette("Palette 1", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Green, System.Drawing.Color.Green), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Lime, System.Drawing.Color.Lime), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)))}))
        Me.ChartControlBaEAKat.PaletteRepository.Add("Palette 2", New DevExpress.XtraCharts.Palette("Palette 2", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(9, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(67, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(70, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(82, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(23, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(49, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(115, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(149, Byte), Integer)))}))
        StackedBarSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        Series4.Label = StackedBarSeriesLabel1
        Series4.Name = "Series 1"
        Series4.View = StackedBarSeriesView1
        StackedBarSeriesLabel2.OverlappingOptionsTypeName = "OverlappingOptions"
        Series5.Label = StackedBarSeriesLabel2
        Series5.Name = "Series 2"
        PointOptions1.Pattern = "{S}: {V}"
        PointOptions1.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series5.PointOptions = PointOptions1
        Series5.View = StackedBarSeriesView2
        Me.ChartControlBaEAKat.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series4, Series5}
        StackedBarSeriesLabel3.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel3.Border.Visible = False
        StackedBarSeriesLabel3.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel3.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel3.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChartControlBaEAKat.SeriesTemplate.Label = StackedBarSeriesLabel3
        PointOptions2.Pattern = "{S}: {V}"
        PointOptions2.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions2.ValueNumericOptions.Precision = 0
        Me.ChartControlBaEAKat.SeriesTemplate.LegendPointOptions = PointOptions2
        PointOptions3.Pattern = "{S}: {V}"
        PointOptions3.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Me.ChartControlBaEAKat.SeriesTemplate.PointOptions = PointOptions3
        Me.ChartControlBaEAKat.SeriesTemplate.SynchronizePointOptions = False
        Me.ChartControlBaEAKat.SeriesTemplate.View = StackedBarSeriesView3
        Me.ChartControlBaEAKat.Size = New System.Drawing.Size(423, 412)
        Me.ChartControlBaEAKat.TabIndex = 23
        ChartTitle5.Antialiasing = False
        ChartTitle5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle5.Text = "Einnahmen- und Ausgabenkategorien"
        ChartTitle6.Antialiasing = False
        ChartTitle6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle6.Text = "Name"
        Me.ChartControlBaEAKat.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle5, ChartTitle6})
        '
        'ChartControlEA
        '
        Me.ChartControlEA.AppearanceName = "Chameleon"
        Me.ChartControlEA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControlEA.BorderOptions.Visible = False
        XyDiagram6.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram6.AxisX.Range.SideMarginsEnabled = True
        XyDiagram6.AxisX.Tickmarks.Visible = False
        XyDiagram6.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram6.AxisY.GridLines.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        XyDiagram6.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram6.AxisY.NumericOptions.Precision = 0
        XyDiagram6.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram6.AxisY.Range.SideMarginsEnabled = True
        XyDiagram6.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControlEA.Diagram = XyDiagram6
        Me.ChartControlEA.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Center
        Me.ChartControlEA.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.BottomOutside
        Me.ChartControlEA.Legend.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControlEA.Legend.Border.Color = System.Drawing.Color.Gray
        Me.ChartControlEA.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.ChartControlEA.Legend.EquallySpacedItems = False
        Me.ChartControlEA.Location = New System.Drawing.Point(3, 4)
        Me.ChartControlEA.Name = "ChartControlEA"
        Me.ChartControlEA.PaletteName = "Palette 2"
        Me.ChartControlEA.PaletteRepository.Add("Palette 1", New DevExpress.XtraCharts.Palette("Palette 1", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Green, System.Drawing.Color.Green), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Lime, System.Drawing.Color.Lime), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)))}))
        Me.ChartControlEA.PaletteRepository.Add("Palette 2", New DevExpress.XtraCharts.Palette("Palette 2", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(9, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(67, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(70, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(82, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(23, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(49, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(115, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(149, Byte), Integer)))}))
        StackedBarSeriesLabel4.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel4.Border.Visible = False
        StackedBarSeriesLabel4.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel4.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series6.Label = StackedBarSeriesLabel4
        Series6.Name = "regelm. Einn."
        PointOptions4.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series6.PointOptions = PointOptions4
        Series6.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint1})
        StackedBarSeriesView4.Color = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(36, Byte), Integer))
        StackedBarSeriesView4.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions1.Color2 = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(59, Byte), Integer))
        RectangleGradientFillOptions1.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView4.FillStyle.Options = RectangleGradientFillOptions1
        StackedBarSeriesView4.Shadow.Visible = True
        Series6.View = StackedBarSeriesView4
        StackedBarSeriesLabel5.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel5.Border.Visible = False
        StackedBarSeriesLabel5.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel5.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel5.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Series7.Label = StackedBarSeriesLabel5
        Series7.Name = "variable Einn."
        PointOptions5.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series7.PointOptions = PointOptions5
        Series7.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint2})
        StackedBarSeriesView5.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions2.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        RectangleGradientFillOptions2.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView5.FillStyle.Options = RectangleGradientFillOptions2
        StackedBarSeriesView5.Shadow.Visible = True
        Series7.View = StackedBarSeriesView5
        StackedBarSeriesLabel6.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel6.Border.Visible = False
        StackedBarSeriesLabel6.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel6.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel6.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series8.Label = StackedBarSeriesLabel6
        Series8.Name = "regelm. Ausg."
        PointOptions6.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series8.PointOptions = PointOptions6
        Series8.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint3})
        StackedBarSeriesView6.Color = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(122, Byte), Integer))
        StackedBarSeriesView6.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions3.Color2 = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(15, Byte), Integer), CType(CType(85, Byte), Integer))
        RectangleGradientFillOptions3.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.FromCenterHorizontal
        StackedBarSeriesView6.FillStyle.Options = RectangleGradientFillOptions3
        StackedBarSeriesView6.Shadow.Visible = True
        Series8.View = StackedBarSeriesView6
        StackedBarSeriesLabel7.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel7.Border.Visible = False
        StackedBarSeriesLabel7.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel7.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series10.Label = StackedBarSeriesLabel7
        Series10.Name = "variable Ausg."
        PointOptions7.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series10.PointOptions = PointOptions7
        Series10.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint4})
        StackedBarSeriesView7.Color = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(122, Byte), Integer))
        StackedBarSeriesView7.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions4.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        RectangleGradientFillOptions4.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView7.FillStyle.Options = RectangleGradientFillOptions4
        StackedBarSeriesView7.Shadow.Visible = True
        Series10.View = StackedBarSeriesView7
        StackedBarSeriesLabel8.Border.Visible = False
        StackedBarSeriesLabel8.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel8.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel8.TextColor = System.Drawing.Color.Green
        Series11.Label = StackedBarSeriesLabel8
        Series11.LegendText = "Überschuss"
        Series11.Name = "Ueberschuss"
        PointOptions8.Pattern = "Überschuss: {V}"
        PointOptions8.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series11.PointOptions = PointOptions8
        Series11.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint5})
        StackedBarSeriesView8.Border.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StackedBarSeriesView8.Color = System.Drawing.Color.Transparent
        StackedBarSeriesView8.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions5.Color2 = System.Drawing.Color.White
        RectangleGradientFillOptions5.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView8.FillStyle.Options = RectangleGradientFillOptions5
        Series11.View = StackedBarSeriesView8
        StackedBarSeriesLabel9.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel9.Border.Visible = False
        StackedBarSeriesLabel9.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel9.TextColor = System.Drawing.Color.Red
        Series12.Label = StackedBarSeriesLabel9
        Series12.LegendText = "Fehlbetrag"
        Series12.Name = "Fehlbetrag"
        PointOptions9.Pattern = "Fehlbetrag: {V}"
        PointOptions9.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series12.PointOptions = PointOptions9
        Series12.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint6})
        StackedBarSeriesView9.Color = System.Drawing.Color.MistyRose
        StackedBarSeriesView9.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions6.Color2 = System.Drawing.Color.White
        RectangleGradientFillOptions6.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView9.FillStyle.Options = RectangleGradientFillOptions6
        Series12.View = StackedBarSeriesView9
        Me.ChartControlEA.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series6, Series7, Series8, Series10, Series11, Series12}
        StackedBarSeriesLabel10.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.ChartControlEA.SeriesTemplate.Label = StackedBarSeriesLabel10
        Me.ChartControlEA.SeriesTemplate.View = StackedBarSeriesView10
        Me.ChartControlEA.Size = New System.Drawing.Size(607, 533)
        Me.ChartControlEA.TabIndex = 22
        ChartTitle1.Antialiasing = False
        ChartTitle1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle1.Text = "Regelmäßige und variable Einnahmen und Ausgaben"
        ChartTitle2.Antialiasing = False
        ChartTitle2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle2.Text = "Name"
        Me.ChartControlEA.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1, ChartTitle2})
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        Me.PrintingSystem1.ShowMarginsWarning = My.MySettings.Default.MyChartEAMain3D
        Me.PrintingSystem1.ShowPrintStatusDialog = My.MySettings.Default.MyChartEAMain3D
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.ChartControlEA
        Me.PrintableComponentLink1.CustomPaperSize = New System.Drawing.Size(0, 0)
        Me.PrintableComponentLink1.ImageStream = CType(resources.GetObject("PrintableComponentLink1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLink1.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLink1.PaperName = "DINA4"
        Me.PrintableComponentLink1.PrintingSystem = Me.PrintingSystem1
        Me.PrintableComponentLink1.VerticalContentSplitting = DevExpress.XtraPrinting.VerticalContentSplitting.Smart
        '
        'Panel_Filter
        '
        Me.Panel_Filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Filter.Controls.Add(Me.HScrollBar1)
        Me.Panel_Filter.Controls.Add(Me.PanelKuchenbeschriftung)
        Me.Panel_Filter.Controls.Add(Me.com_Pers)
        Me.Panel_Filter.Controls.Add(Me.PictureBox_close)
        Me.Panel_Filter.Controls.Add(Me.Label4)
        Me.Panel_Filter.Controls.Add(Me.chk_ohneVarEA)
        Me.Panel_Filter.Controls.Add(Me.chk_ZAST)
        Me.Panel_Filter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filter.Location = New System.Drawing.Point(0, 76)
        Me.Panel_Filter.Name = "Panel_Filter"
        Me.Panel_Filter.Size = New System.Drawing.Size(831, 30)
        Me.Panel_Filter.TabIndex = 29
        Me.Panel_Filter.Visible = False
        '
        'PanelKuchenbeschriftung
        '
        Me.PanelKuchenbeschriftung.Controls.Add(Me.Label1)
        Me.PanelKuchenbeschriftung.Controls.Add(Me.rad_Aussen)
        Me.PanelKuchenbeschriftung.Controls.Add(Me.rad_Innen2)
        Me.PanelKuchenbeschriftung.Enabled = False
        Me.PanelKuchenbeschriftung.Location = New System.Drawing.Point(4, 0)
        Me.PanelKuchenbeschriftung.Name = "PanelKuchenbeschriftung"
        Me.PanelKuchenbeschriftung.Size = New System.Drawing.Size(123, 30)
        Me.PanelKuchenbeschriftung.TabIndex = 227
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 12)
        Me.Label1.TabIndex = 226
        Me.Label1.Text = "Beschriftung"
        '
        'PanelKuchenBalken
        '
        Me.PanelKuchenBalken.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelKuchenBalken.BackColor = System.Drawing.Color.Transparent
        Me.PanelKuchenBalken.Controls.Add(Me.rad_Balken)
        Me.PanelKuchenBalken.Controls.Add(Me.rad_Kuchen)
        Me.PanelKuchenBalken.Location = New System.Drawing.Point(716, 3)
        Me.PanelKuchenBalken.Name = "PanelKuchenBalken"
        Me.PanelKuchenBalken.Size = New System.Drawing.Size(109, 30)
        Me.PanelKuchenBalken.TabIndex = 225
        Me.PanelKuchenBalken.Visible = False
        '
        'rad_Balken
        '
        Me.rad_Balken.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Balken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Balken.Image = My.Resources.Resources.chart_bar
        Me.rad_Balken.Location = New System.Drawing.Point(57, 4)
        Me.rad_Balken.Name = "rad_Balken"
        Me.rad_Balken.Size = New System.Drawing.Size(50, 23)
        Me.rad_Balken.TabIndex = 1
        Me.rad_Balken.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rad_Balken.UseVisualStyleBackColor = True
        '
        'rad_Kuchen
        '
        Me.rad_Kuchen.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Kuchen.Checked = True
        Me.rad_Kuchen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Kuchen.Image = My.Resources.Resources.PieChartHS
        Me.rad_Kuchen.Location = New System.Drawing.Point(6, 4)
        Me.rad_Kuchen.Name = "rad_Kuchen"
        Me.rad_Kuchen.Size = New System.Drawing.Size(50, 23)
        Me.rad_Kuchen.TabIndex = 0
        Me.rad_Kuchen.TabStop = True
        Me.rad_Kuchen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rad_Kuchen.UseVisualStyleBackColor = True
        '
        'com_Pers
        '
        Me.com_Pers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Pers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Pers.FormattingEnabled = True
        Me.com_Pers.Location = New System.Drawing.Point(603, 5)
        Me.com_Pers.Name = "com_Pers"
        Me.com_Pers.Size = New System.Drawing.Size(195, 21)
        Me.com_Pers.TabIndex = 223
        '
        'PictureBox_close
        '
        Me.PictureBox_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_close.ErrorImage = Nothing
        Me.PictureBox_close.Image = CType(resources.GetObject("PictureBox_close.Image"), System.Drawing.Image)
        Me.PictureBox_close.InitialImage = Nothing
        Me.PictureBox_close.Location = New System.Drawing.Point(799, 5)
        Me.PictureBox_close.Name = "PictureBox_close"
        Me.PictureBox_close.Size = New System.Drawing.Size(26, 22)
        Me.PictureBox_close.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_close.TabIndex = 222
        Me.PictureBox_close.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(606, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "anzeigen für"
        Me.Label4.Visible = False
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.Rad_innen)
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Controls.Add(Me.chk_overlapping)
        Me.Panel_unten.Controls.Add(Me.but_Drucken)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 666)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(831, 40)
        Me.Panel_unten.TabIndex = 32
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
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'chk_overlapping
        '
        Me.chk_overlapping.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_overlapping.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_overlapping.Location = New System.Drawing.Point(311, 12)
        Me.chk_overlapping.Name = "chk_overlapping"
        Me.chk_overlapping.Size = New System.Drawing.Size(114, 17)
        Me.chk_overlapping.TabIndex = 52
        Me.chk_overlapping.Text = "ohne Überlappung"
        Me.chk_overlapping.UseVisualStyleBackColor = True
        Me.chk_overlapping.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Rad_EA1)
        Me.Panel2.Controls.Add(Me.PanelKuchenBalken)
        Me.Panel2.Controls.Add(Me.rad_Aus4)
        Me.Panel2.Controls.Add(Me.rad_Ein3)
        Me.Panel2.Controls.Add(Me.rad_EAKat2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(831, 36)
        Me.Panel2.TabIndex = 33
        '
        'Form_EinAusChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(831, 706)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel_Filter)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel_unten)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Name = "Form_EinAusChart"
        Me.Text = "Form_EinAusChart"
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(PieSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControlPie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControlBaEAKat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControlEA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Filter.ResumeLayout(False)
        Me.Panel_Filter.PerformLayout()
        Me.PanelKuchenbeschriftung.ResumeLayout(False)
        Me.PanelKuchenbeschriftung.PerformLayout()
        Me.PanelKuchenBalken.ResumeLayout(False)
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_unten.ResumeLayout(False)
        Me.Panel_unten.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chk_ohneVarEA As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ChartControlEA As DevExpress.XtraCharts.ChartControl
    Friend WithEvents chk_ZAST As System.Windows.Forms.CheckBox
    Friend WithEvents but_Drucken As System.Windows.Forms.Button
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents ChartControlBaEAKat As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ChartControlPie As DevExpress.XtraCharts.ChartControl
    Friend WithEvents rad_Aussen As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_innen As System.Windows.Forms.RadioButton
    Friend WithEvents HScrollBar1 As DevExpress.XtraEditors.HScrollBar
    Friend WithEvents rad_Innen2 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel_Filter As System.Windows.Forms.Panel
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox_close As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents chk_overlapping As System.Windows.Forms.CheckBox
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents Rad_EA1 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_EAKat2 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Ein3 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Aus4 As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl_ogV As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PanelKuchenBalken As System.Windows.Forms.Panel
    Friend WithEvents rad_Balken As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Kuchen As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelKuchenbeschriftung As System.Windows.Forms.Panel
End Class
