<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_VermVerbChart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_VermVerbChart))
        Dim XyDiagram3 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel6 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions7 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim PointOptions8 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint9 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Vermoegen", New Object() {2500})
        Dim StackedBarSeriesView10 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions11 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series12 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel13 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions14 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint15 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Vermoegen", New Object() {450})
        Dim StackedBarSeriesView16 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions17 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series18 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel19 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions20 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint21 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Vermoegen", New Object() {3950})
        Dim StackedBarSeriesView22 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions23 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series24 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel25 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions26 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint27 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Vermoegen", New Object() {895})
        Dim StackedBarSeriesView28 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions29 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series30 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel31 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions32 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint33 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Vermoegen", New Object() {8000})
        Dim StackedBarSeriesView34 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions35 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series36 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel37 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions38 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim PointOptions39 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint40 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Vermoegen", New Object() {1000})
        Dim StackedBarSeriesView41 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions42 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series43 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel44 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions45 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint46 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Vermoegen", New Object() {2750})
        Dim StackedBarSeriesView47 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions48 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series49 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel50 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions51 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint52 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Vermoegen", New Object() {10000})
        Dim StackedBarSeriesView53 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions54 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series55 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel56 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions57 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint58 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Vermoegen", New Object() {3000})
        Dim StackedBarSeriesView59 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions60 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series61 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel62 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions63 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint64 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Verbindlichkeiten", New Object() {3000})
        Dim StackedBarSeriesView65 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions66 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series67 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel68 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions69 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint70 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Verbindlichkeiten", New Object() {3000})
        Dim StackedBarSeriesView71 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions72 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series73 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel74 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions75 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint76 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Verbindlichkeiten", New Object() {3000})
        Dim StackedBarSeriesView77 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions78 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim StackedBarSeriesLabel81 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim StackedBarSeriesView80 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim ChartControlEA_Title1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim ChartControlEA_Title2 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim ChartControlBarVV_XyDiagram As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim RectangleGradientFillOptions94 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series85 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel88 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim OverlappingOptions82 As DevExpress.XtraCharts.OverlappingOptions = New DevExpress.XtraCharts.OverlappingOptions
        Dim StackedBarSeriesView84 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim Series86 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel90 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions92 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim StackedBarSeriesView93 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim StackedBarSeriesLabel89 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions5 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim PointOptions6 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim StackedBarSeriesView5 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim ChartControlBarVV_Title1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim ChartControlBarVV_Title2 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim ChartControlPie_XyDiagram As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel1 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim OverlappingOptions1 As DevExpress.XtraCharts.OverlappingOptions = New DevExpress.XtraCharts.OverlappingOptions
        Dim PointOptions1 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SideBySideBarSeriesView1 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView
        Dim SideBySideBarSeriesLabel2 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions3 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim PointOptions4 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim ChartControlPie_Title1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim ChartControlPie_Title2 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.Lbl_ogV = New System.Windows.Forms.Label
        Me.Lbl_Name = New System.Windows.Forms.Label
        Me.chk_Filter = New System.Windows.Forms.CheckBox
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.rad_Verb = New System.Windows.Forms.RadioButton
        Me.rad_Verm = New System.Windows.Forms.RadioButton
        Me.rad_VerbKat = New System.Windows.Forms.RadioButton
        Me.rad_VermKat = New System.Windows.Forms.RadioButton
        Me.rad_VV = New System.Windows.Forms.RadioButton
        Me.Panel_Filter = New System.Windows.Forms.Panel
        Me.PanelKuchenBalken = New System.Windows.Forms.Panel
        Me.rad_Balken = New System.Windows.Forms.RadioButton
        Me.rad_Kuchen = New System.Windows.Forms.RadioButton
        Me.but_EinstOhneKZ = New System.Windows.Forms.Button
        Me.PanelKuchenBeschriftung = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.rad_Innen2 = New System.Windows.Forms.RadioButton
        Me.rad_Aussen = New System.Windows.Forms.RadioButton
        Me.Rad_innen = New System.Windows.Forms.RadioButton
        Me.com_Pers = New System.Windows.Forms.ComboBox
        Me.PictureBox_close = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chk_ohneKZ = New System.Windows.Forms.CheckBox
        Me.HScrollBar1 = New DevExpress.XtraEditors.HScrollBar
        Me.chk_overlapping = New System.Windows.Forms.CheckBox
        Me.but_Drucken = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ChartControlEA = New DevExpress.XtraCharts.ChartControl
        Me.ChartControlBarVV = New DevExpress.XtraCharts.ChartControl
        Me.ChartControlPie = New DevExpress.XtraCharts.ChartControl
        Me.Lbl_Uebs = New System.Windows.Forms.Label
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PanelUEBS.SuspendLayout()
        Me.Panel_Filter.SuspendLayout()
        Me.PanelKuchenBalken.SuspendLayout()
        Me.PanelKuchenBeschriftung.SuspendLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.ChartControlEA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView77, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel81, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView80, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControlBarVV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(ChartControlBarVV_XyDiagram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series85, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel88, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(OverlappingOptions82, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView84, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series86, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView93, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel89, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControlPie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(ChartControlPie_XyDiagram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(OverlappingOptions1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_unten.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.Lbl_ogV)
        Me.PanelUEBS.Controls.Add(Me.Lbl_Name)
        Me.PanelUEBS.Controls.Add(Me.chk_Filter)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(831, 40)
        Me.PanelUEBS.TabIndex = 27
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
        Me.Lbl_ogV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.chk_Filter.Location = New System.Drawing.Point(800, 10)
        Me.chk_Filter.Name = "chk_Filter"
        Me.chk_Filter.Size = New System.Drawing.Size(22, 22)
        Me.chk_Filter.TabIndex = 2
        Me.chk_Filter.UseVisualStyleBackColor = False
        '
        'LabelUEBS
        '
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(214, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Verm Verb - Diagramme"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rad_Verb
        '
        Me.rad_Verb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rad_Verb.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Verb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Verb.Location = New System.Drawing.Point(593, 6)
        Me.rad_Verb.Name = "rad_Verb"
        Me.rad_Verb.Size = New System.Drawing.Size(100, 27)
        Me.rad_Verb.TabIndex = 53
        Me.rad_Verb.Text = "Verbindlichkeiten"
        Me.rad_Verb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_Verb.UseVisualStyleBackColor = True
        '
        'rad_Verm
        '
        Me.rad_Verm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rad_Verm.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Verm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Verm.Location = New System.Drawing.Point(493, 6)
        Me.rad_Verm.Name = "rad_Verm"
        Me.rad_Verm.Size = New System.Drawing.Size(100, 27)
        Me.rad_Verm.TabIndex = 53
        Me.rad_Verm.Text = "Vermögen"
        Me.rad_Verm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_Verm.UseVisualStyleBackColor = True
        '
        'rad_VerbKat
        '
        Me.rad_VerbKat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rad_VerbKat.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_VerbKat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_VerbKat.Location = New System.Drawing.Point(328, 6)
        Me.rad_VerbKat.Name = "rad_VerbKat"
        Me.rad_VerbKat.Size = New System.Drawing.Size(160, 27)
        Me.rad_VerbKat.TabIndex = 53
        Me.rad_VerbKat.Text = "Verbindlichkeiten (Kategorien)"
        Me.rad_VerbKat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_VerbKat.UseVisualStyleBackColor = True
        '
        'rad_VermKat
        '
        Me.rad_VermKat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rad_VermKat.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_VermKat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_VermKat.Location = New System.Drawing.Point(168, 6)
        Me.rad_VermKat.Name = "rad_VermKat"
        Me.rad_VermKat.Size = New System.Drawing.Size(160, 27)
        Me.rad_VermKat.TabIndex = 53
        Me.rad_VermKat.Text = "Vermögen (Kategorien)"
        Me.rad_VermKat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_VermKat.UseVisualStyleBackColor = True
        '
        'rad_VV
        '
        Me.rad_VV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rad_VV.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_VV.Checked = True
        Me.rad_VV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_VV.Location = New System.Drawing.Point(3, 6)
        Me.rad_VV.Name = "rad_VV"
        Me.rad_VV.Size = New System.Drawing.Size(160, 27)
        Me.rad_VV.TabIndex = 53
        Me.rad_VV.TabStop = True
        Me.rad_VV.Text = "Vermögen + Verbindlichkeiten"
        Me.rad_VV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rad_VV.UseVisualStyleBackColor = True
        '
        'Panel_Filter
        '
        Me.Panel_Filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Filter.Controls.Add(Me.but_EinstOhneKZ)
        Me.Panel_Filter.Controls.Add(Me.PanelKuchenBeschriftung)
        Me.Panel_Filter.Controls.Add(Me.HScrollBar1)
        Me.Panel_Filter.Controls.Add(Me.com_Pers)
        Me.Panel_Filter.Controls.Add(Me.PictureBox_close)
        Me.Panel_Filter.Controls.Add(Me.Label5)
        Me.Panel_Filter.Controls.Add(Me.chk_ohneKZ)
        Me.Panel_Filter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filter.Location = New System.Drawing.Point(0, 76)
        Me.Panel_Filter.Name = "Panel_Filter"
        Me.Panel_Filter.Size = New System.Drawing.Size(831, 30)
        Me.Panel_Filter.TabIndex = 28
        Me.Panel_Filter.Visible = False
        '
        'PanelKuchenBalken
        '
        Me.PanelKuchenBalken.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelKuchenBalken.BackColor = System.Drawing.Color.Transparent
        Me.PanelKuchenBalken.Controls.Add(Me.rad_Balken)
        Me.PanelKuchenBalken.Controls.Add(Me.rad_Kuchen)
        Me.PanelKuchenBalken.Location = New System.Drawing.Point(710, 3)
        Me.PanelKuchenBalken.Name = "PanelKuchenBalken"
        Me.PanelKuchenBalken.Size = New System.Drawing.Size(118, 30)
        Me.PanelKuchenBalken.TabIndex = 224
        '
        'rad_Balken
        '
        Me.rad_Balken.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Balken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Balken.Image = My.Resources.Resources.chart_bar
        Me.rad_Balken.Location = New System.Drawing.Point(65, 4)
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
        Me.rad_Kuchen.Location = New System.Drawing.Point(9, 4)
        Me.rad_Kuchen.Name = "rad_Kuchen"
        Me.rad_Kuchen.Size = New System.Drawing.Size(50, 23)
        Me.rad_Kuchen.TabIndex = 0
        Me.rad_Kuchen.TabStop = True
        Me.rad_Kuchen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rad_Kuchen.UseVisualStyleBackColor = True
        '
        'but_EinstOhneKZ
        '
        Me.but_EinstOhneKZ.AutoSize = True
        Me.but_EinstOhneKZ.BackgroundImage = My.Resources.Resources.PropertiesHS
        Me.but_EinstOhneKZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.but_EinstOhneKZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_EinstOhneKZ.FlatAppearance.BorderSize = 0
        Me.but_EinstOhneKZ.Location = New System.Drawing.Point(484, 4)
        Me.but_EinstOhneKZ.Name = "but_EinstOhneKZ"
        Me.but_EinstOhneKZ.Size = New System.Drawing.Size(22, 23)
        Me.but_EinstOhneKZ.TabIndex = 221
        Me.but_EinstOhneKZ.TabStop = False
        Me.but_EinstOhneKZ.UseVisualStyleBackColor = True
        '
        'PanelKuchenBeschriftung
        '
        Me.PanelKuchenBeschriftung.Controls.Add(Me.Label1)
        Me.PanelKuchenBeschriftung.Controls.Add(Me.rad_Innen2)
        Me.PanelKuchenBeschriftung.Controls.Add(Me.rad_Aussen)
        Me.PanelKuchenBeschriftung.Controls.Add(Me.Rad_innen)
        Me.PanelKuchenBeschriftung.Enabled = False
        Me.PanelKuchenBeschriftung.Location = New System.Drawing.Point(6, 0)
        Me.PanelKuchenBeschriftung.Name = "PanelKuchenBeschriftung"
        Me.PanelKuchenBeschriftung.Size = New System.Drawing.Size(185, 30)
        Me.PanelKuchenBeschriftung.TabIndex = 223
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Beschriftung"
        '
        'rad_Innen2
        '
        Me.rad_Innen2.AutoSize = True
        Me.rad_Innen2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Innen2.Location = New System.Drawing.Point(125, 7)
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
        Me.rad_Aussen.Location = New System.Drawing.Point(71, 7)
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
        Me.Rad_innen.Location = New System.Drawing.Point(185, 7)
        Me.Rad_innen.Name = "Rad_innen"
        Me.Rad_innen.Size = New System.Drawing.Size(62, 17)
        Me.Rad_innen.TabIndex = 39
        Me.Rad_innen.Text = "innenW"
        Me.Rad_innen.UseVisualStyleBackColor = True
        Me.Rad_innen.Visible = False
        '
        'com_Pers
        '
        Me.com_Pers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Pers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Pers.FormattingEnabled = True
        Me.com_Pers.Location = New System.Drawing.Point(604, 5)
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
        Me.PictureBox_close.Location = New System.Drawing.Point(799, 4)
        Me.PictureBox_close.Name = "PictureBox_close"
        Me.PictureBox_close.Size = New System.Drawing.Size(26, 22)
        Me.PictureBox_close.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_close.TabIndex = 222
        Me.PictureBox_close.TabStop = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(536, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "anzeigen für"
        Me.Label5.Visible = False
        '
        'chk_ohneKZ
        '
        Me.chk_ohneKZ.AutoSize = True
        Me.chk_ohneKZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ohneKZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ohneKZ.Location = New System.Drawing.Point(329, 8)
        Me.chk_ohneKZ.Name = "chk_ohneKZ"
        Me.chk_ohneKZ.Size = New System.Drawing.Size(160, 17)
        Me.chk_ohneKZ.TabIndex = 27
        Me.chk_ohneKZ.Text = "ohne gekennz. Verm/Verbk."
        Me.chk_ohneKZ.UseVisualStyleBackColor = True
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(197, 8)
        Me.HScrollBar1.Maximum = 360
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(109, 15)
        Me.HScrollBar1.TabIndex = 222
        Me.HScrollBar1.Visible = False
        '
        'chk_overlapping
        '
        Me.chk_overlapping.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_overlapping.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_overlapping.Location = New System.Drawing.Point(184, 13)
        Me.chk_overlapping.Name = "chk_overlapping"
        Me.chk_overlapping.Size = New System.Drawing.Size(114, 17)
        Me.chk_overlapping.TabIndex = 52
        Me.chk_overlapping.Text = "ohne Überlappung"
        Me.chk_overlapping.UseVisualStyleBackColor = True
        Me.chk_overlapping.Visible = False
        '
        'but_Drucken
        '
        Me.but_Drucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Drucken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Drucken.Image = My.Resources.Resources.printer
        Me.but_Drucken.Location = New System.Drawing.Point(773, 8)
        Me.but_Drucken.Name = "but_Drucken"
        Me.but_Drucken.Size = New System.Drawing.Size(50, 25)
        Me.but_Drucken.TabIndex = 41
        Me.but_Drucken.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Info
        Me.Label2.Location = New System.Drawing.Point(393, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(424, 95)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ChartControlEA)
        Me.Panel1.Controls.Add(Me.ChartControlBarVV)
        Me.Panel1.Controls.Add(Me.ChartControlPie)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Lbl_Uebs)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 106)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(831, 560)
        Me.Panel1.TabIndex = 30
        '
        'ChartControlEA
        '
        Me.ChartControlEA.AppearanceName = "Pastel Kit"
        Me.ChartControlEA.BorderOptions.Visible = False
        XyDiagram3.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram3.AxisX.Range.SideMarginsEnabled = True
        XyDiagram3.AxisX.Tickmarks.Visible = False
        XyDiagram3.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram3.AxisY.GridLines.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        XyDiagram3.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram3.AxisY.NumericOptions.Precision = 0
        XyDiagram3.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram3.AxisY.Range.SideMarginsEnabled = True
        XyDiagram3.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControlEA.Diagram = XyDiagram3
        Me.ChartControlEA.Legend.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControlEA.Legend.Border.Color = System.Drawing.Color.Gray
        Me.ChartControlEA.Legend.EquallySpacedItems = False
        Me.ChartControlEA.Legend.Visible = False
        Me.ChartControlEA.Location = New System.Drawing.Point(16, 52)
        Me.ChartControlEA.Name = "ChartControlEA"
        Me.ChartControlEA.PaletteBaseColorNumber = 1
        Me.ChartControlEA.PaletteRepository.Add("Palette 1", New DevExpress.XtraCharts.Palette("Palette 1", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Green, System.Drawing.Color.Green), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Lime, System.Drawing.Color.Lime), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)))}))
        Me.ChartControlEA.PaletteRepository.Add("Palette 2", New DevExpress.XtraCharts.Palette("Palette 2", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(9, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(67, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(70, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(82, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(23, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(49, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(115, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(149, Byte), Integer)))}))
        StackedBarSeriesLabel6.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel6.Border.Visible = False
        StackedBarSeriesLabel6.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel6.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series4.Label = StackedBarSeriesLabel6
        PointOptions7.Pattern = "{V} {S}"
        PointOptions7.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series4.LegendPointOptions = PointOptions7
        Series4.Name = "Bargeld"
        PointOptions8.Pattern = "{S}: {V}"
        PointOptions8.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series4.PointOptions = PointOptions8
        Series4.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint9})
        Series4.SynchronizePointOptions = False
        StackedBarSeriesView10.Color = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(36, Byte), Integer))
        StackedBarSeriesView10.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions11.Color2 = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(59, Byte), Integer))
        RectangleGradientFillOptions11.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView10.FillStyle.Options = RectangleGradientFillOptions11
        StackedBarSeriesView10.Shadow.Visible = True
        Series4.View = StackedBarSeriesView10
        StackedBarSeriesLabel13.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel13.Border.Visible = False
        StackedBarSeriesLabel13.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel13.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel13.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Series12.Label = StackedBarSeriesLabel13
        Series12.Name = "Bankguthaben"
        PointOptions14.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series12.PointOptions = PointOptions14
        Series12.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint15})
        StackedBarSeriesView16.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions17.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        RectangleGradientFillOptions17.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView16.FillStyle.Options = RectangleGradientFillOptions17
        StackedBarSeriesView16.Shadow.Visible = True
        Series12.View = StackedBarSeriesView16
        StackedBarSeriesLabel19.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel19.Border.Visible = False
        StackedBarSeriesLabel19.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel19.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel19.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series18.Label = StackedBarSeriesLabel19
        Series18.Name = "Lebens- Rentenversichg"
        PointOptions20.Pattern = "{S}: {V}"
        PointOptions20.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series18.PointOptions = PointOptions20
        Series18.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint21})
        StackedBarSeriesView22.Color = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(122, Byte), Integer))
        StackedBarSeriesView22.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions23.Color2 = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(15, Byte), Integer), CType(CType(85, Byte), Integer))
        RectangleGradientFillOptions23.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.FromCenterHorizontal
        StackedBarSeriesView22.FillStyle.Options = RectangleGradientFillOptions23
        StackedBarSeriesView22.Shadow.Visible = True
        Series18.View = StackedBarSeriesView22
        StackedBarSeriesLabel25.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel25.Border.Visible = False
        StackedBarSeriesLabel25.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel25.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series24.Label = StackedBarSeriesLabel25
        Series24.Name = "Bausparguthaben"
        PointOptions26.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series24.PointOptions = PointOptions26
        Series24.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint27})
        StackedBarSeriesView28.Color = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(122, Byte), Integer))
        StackedBarSeriesView28.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions29.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        RectangleGradientFillOptions29.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView28.FillStyle.Options = RectangleGradientFillOptions29
        StackedBarSeriesView28.Shadow.Visible = True
        Series24.View = StackedBarSeriesView28
        StackedBarSeriesLabel31.Border.Visible = False
        StackedBarSeriesLabel31.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel31.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel31.TextColor = System.Drawing.Color.Green
        Series30.Label = StackedBarSeriesLabel31
        Series30.Name = "Wertpapiere"
        PointOptions32.Pattern = "{S}: {V}"
        PointOptions32.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions32.ValueNumericOptions.Precision = 0
        Series30.PointOptions = PointOptions32
        Series30.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint33})
        StackedBarSeriesView34.Border.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StackedBarSeriesView34.Border.Visible = False
        StackedBarSeriesView34.Color = System.Drawing.Color.SaddleBrown
        StackedBarSeriesView34.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions35.Color2 = System.Drawing.Color.SandyBrown
        RectangleGradientFillOptions35.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView34.FillStyle.Options = RectangleGradientFillOptions35
        StackedBarSeriesView34.Shadow.Visible = True
        Series30.View = StackedBarSeriesView34
        StackedBarSeriesLabel37.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel37.Border.Visible = False
        StackedBarSeriesLabel37.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel37.TextColor = System.Drawing.Color.Red
        Series36.Label = StackedBarSeriesLabel37
        PointOptions38.Pattern = "{S}: {V}"
        PointOptions38.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series36.LegendPointOptions = PointOptions38
        Series36.LegendText = "Fehlbetrag"
        Series36.Name = "sonstige Forderungen"
        PointOptions39.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        PointOptions39.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series36.PointOptions = PointOptions39
        Series36.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint40})
        Series36.SynchronizePointOptions = False
        StackedBarSeriesView41.Color = System.Drawing.Color.MistyRose
        StackedBarSeriesView41.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions42.Color2 = System.Drawing.Color.White
        RectangleGradientFillOptions42.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView41.FillStyle.Options = RectangleGradientFillOptions42
        StackedBarSeriesView41.Shadow.Visible = True
        Series36.View = StackedBarSeriesView41
        StackedBarSeriesLabel44.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel44.Border.Visible = False
        StackedBarSeriesLabel44.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel44.TextColor = System.Drawing.Color.Red
        Series43.Label = StackedBarSeriesLabel44
        Series43.LegendText = "Fehlbetrag"
        Series43.Name = "sonstige Beteiligungen"
        PointOptions45.Pattern = "Fehlbetrag: {V}"
        PointOptions45.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series43.PointOptions = PointOptions45
        Series43.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint46})
        StackedBarSeriesView47.Color = System.Drawing.Color.Tomato
        StackedBarSeriesView47.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions48.Color2 = System.Drawing.Color.MistyRose
        RectangleGradientFillOptions48.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView47.FillStyle.Options = RectangleGradientFillOptions48
        StackedBarSeriesView47.Shadow.Visible = True
        Series43.View = StackedBarSeriesView47
        StackedBarSeriesLabel50.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel50.Border.Visible = False
        StackedBarSeriesLabel50.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel50.TextColor = System.Drawing.Color.Red
        Series49.Label = StackedBarSeriesLabel50
        Series49.LegendText = "Fehlbetrag"
        Series49.Name = "Haus- und Grundbesitz"
        PointOptions51.Pattern = "Fehlbetrag: {V}"
        PointOptions51.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series49.PointOptions = PointOptions51
        Series49.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint52})
        StackedBarSeriesView53.Color = System.Drawing.Color.MistyRose
        StackedBarSeriesView53.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions54.Color2 = System.Drawing.Color.White
        RectangleGradientFillOptions54.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView53.FillStyle.Options = RectangleGradientFillOptions54
        StackedBarSeriesView53.Shadow.Visible = True
        Series49.View = StackedBarSeriesView53
        StackedBarSeriesLabel56.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel56.Border.Visible = False
        StackedBarSeriesLabel56.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel56.TextColor = System.Drawing.Color.Red
        Series55.Label = StackedBarSeriesLabel56
        Series55.LegendText = "Fehlbetrag"
        Series55.Name = "Vermögensgegenstände"
        PointOptions57.Pattern = "Fehlbetrag: {V}"
        PointOptions57.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series55.PointOptions = PointOptions57
        Series55.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint58})
        StackedBarSeriesView59.Color = System.Drawing.Color.MistyRose
        StackedBarSeriesView59.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions60.Color2 = System.Drawing.Color.White
        RectangleGradientFillOptions60.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView59.FillStyle.Options = RectangleGradientFillOptions60
        StackedBarSeriesView59.Shadow.Visible = True
        Series55.View = StackedBarSeriesView59
        StackedBarSeriesLabel62.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel62.Border.Visible = False
        StackedBarSeriesLabel62.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel62.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel62.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Series61.Label = StackedBarSeriesLabel62
        Series61.Name = "Immobiliendarlehen"
        PointOptions63.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series61.PointOptions = PointOptions63
        Series61.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint64})
        StackedBarSeriesView65.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions66.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        RectangleGradientFillOptions66.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView65.FillStyle.Options = RectangleGradientFillOptions66
        StackedBarSeriesView65.Shadow.Visible = True
        Series61.View = StackedBarSeriesView65
        StackedBarSeriesLabel68.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel68.Border.Visible = False
        StackedBarSeriesLabel68.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel68.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel68.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Series67.Label = StackedBarSeriesLabel68
        Series67.Name = "sonstige Kredite u. Darlehen"
        PointOptions69.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series67.PointOptions = PointOptions69
        Series67.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint70})
        StackedBarSeriesView71.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions72.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        RectangleGradientFillOptions72.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView71.FillStyle.Options = RectangleGradientFillOptions72
        StackedBarSeriesView71.Shadow.Visible = True
        Series67.View = StackedBarSeriesView71
        StackedBarSeriesLabel74.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel74.Border.Visible = False
        StackedBarSeriesLabel74.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel74.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel74.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Series73.Label = StackedBarSeriesLabel74
        Series73.Name = "Leasing"
        PointOptions75.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series73.PointOptions = PointOptions75
        Series73.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint76})
        StackedBarSeriesView77.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions78.Color2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        RectangleGradientFillOptions78.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView77.FillStyle.Options = RectangleGradientFillOptions78
        StackedBarSeriesView77.Shadow.Visible = True
        Series73.View = StackedBarSeriesView77
        Me.ChartControlEA.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series4, Series12, Series18, Series24, Series30, Series36, Series43, Series49, Series55, Series61, Series67, Series73}
        StackedBarSeriesLabel81.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.ChartControlEA.SeriesTemplate.Label = StackedBarSeriesLabel81
        Me.ChartControlEA.SeriesTemplate.View = StackedBarSeriesView80
        Me.ChartControlEA.Size = New System.Drawing.Size(358, 236)
        Me.ChartControlEA.TabIndex = 34
        ChartControlEA_Title1.Antialiasing = False
        ChartControlEA_Title1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartControlEA_Title1.Text = "Vermögen und Verbindlichkeiten"
        ChartControlEA_Title2.Antialiasing = False
        ChartControlEA_Title2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartControlEA_Title2.Text = "Name"
        Me.ChartControlEA.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartControlEA_Title1, ChartControlEA_Title2})
        Me.ChartControlEA.Visible = False
        '
        'ChartControlBarVV
        '
        Me.ChartControlBarVV.AppearanceName = "The Trees"
        Me.ChartControlBarVV.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControlBarVV.BorderOptions.Visible = False
        ChartControlBarVV_XyDiagram.AxisX.Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartControlBarVV_XyDiagram.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        ChartControlBarVV_XyDiagram.AxisX.Range.SideMarginsEnabled = True
        ChartControlBarVV_XyDiagram.AxisX.Tickmarks.MinorVisible = False
        ChartControlBarVV_XyDiagram.AxisX.Tickmarks.Visible = False
        ChartControlBarVV_XyDiagram.AxisX.VisibleInPanesSerializable = "-1"
        ChartControlBarVV_XyDiagram.AxisY.GridLines.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        ChartControlBarVV_XyDiagram.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        ChartControlBarVV_XyDiagram.AxisY.NumericOptions.Precision = 0
        ChartControlBarVV_XyDiagram.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        ChartControlBarVV_XyDiagram.AxisY.Range.SideMarginsEnabled = True
        ChartControlBarVV_XyDiagram.AxisY.VisibleInPanesSerializable = "-1"
        ChartControlBarVV_XyDiagram.DefaultPane.BackColor = System.Drawing.Color.WhiteSmoke
        ChartControlBarVV_XyDiagram.DefaultPane.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions94.Color2 = System.Drawing.Color.White
        RectangleGradientFillOptions94.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.BottomLeftToTopRight
        ChartControlBarVV_XyDiagram.DefaultPane.FillStyle.Options = RectangleGradientFillOptions94
        Me.ChartControlBarVV.Diagram = ChartControlBarVV_XyDiagram
        Me.ChartControlBarVV.Legend.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControlBarVV.Legend.Border.Color = System.Drawing.Color.Gray
        Me.ChartControlBarVV.Legend.EquallySpacedItems = False
        Me.ChartControlBarVV.Legend.Visible = False
        Me.ChartControlBarVV.Location = New System.Drawing.Point(16, 294)
        Me.ChartControlBarVV.Name = "ChartControlBarVV"
        Me.ChartControlBarVV.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Me.ChartControlBarVV.PaletteRepository.Add("Palette 1", New DevExpress.XtraCharts.Palette("Palette 1", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Green, System.Drawing.Color.Green), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Lime, System.Drawing.Color.Lime), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)))}))
        Me.ChartControlBarVV.PaletteRepository.Add("Palette 2", New DevExpress.XtraCharts.Palette("Palette 2", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(9, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(67, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(70, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(82, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(23, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(49, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(115, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(149, Byte), Integer)))}))
        OverlappingOptions82.Mode = DevExpress.XtraCharts.ResolveOverlappingMode.Default
        OverlappingOptions82.ResolveOverlapping = True
        StackedBarSeriesLabel88.OverlappingOptions = OverlappingOptions82
        StackedBarSeriesLabel88.OverlappingOptionsTypeName = "OverlappingOptions"
        Series85.Label = StackedBarSeriesLabel88
        Series85.Name = "Series 1"
        Series85.TopNOptions.Mode = DevExpress.XtraCharts.TopNMode.ThresholdValue
        Series85.TopNOptions.ShowOthers = False
        StackedBarSeriesView84.Shadow.Visible = True
        Series85.View = StackedBarSeriesView84
        StackedBarSeriesLabel90.OverlappingOptionsTypeName = "OverlappingOptions"
        Series86.Label = StackedBarSeriesLabel90
        Series86.Name = "Series 2"
        PointOptions92.Pattern = "{S}: {V}"
        PointOptions92.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series86.PointOptions = PointOptions92
        StackedBarSeriesView93.Shadow.Visible = True
        Series86.View = StackedBarSeriesView93
        Me.ChartControlBarVV.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series85, Series86}
        StackedBarSeriesLabel89.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel89.Border.Visible = False
        StackedBarSeriesLabel89.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel89.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel89.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChartControlBarVV.SeriesTemplate.Label = StackedBarSeriesLabel89
        PointOptions5.Pattern = "{S}: {V}"
        PointOptions5.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions5.ValueNumericOptions.Precision = 0
        Me.ChartControlBarVV.SeriesTemplate.LegendPointOptions = PointOptions5
        PointOptions6.Pattern = "{S}: {V}"
        PointOptions6.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Me.ChartControlBarVV.SeriesTemplate.PointOptions = PointOptions6
        Me.ChartControlBarVV.SeriesTemplate.SynchronizePointOptions = False
        StackedBarSeriesView5.Shadow.Visible = True
        Me.ChartControlBarVV.SeriesTemplate.View = StackedBarSeriesView5
        Me.ChartControlBarVV.Size = New System.Drawing.Size(358, 284)
        Me.ChartControlBarVV.TabIndex = 32
        ChartControlBarVV_Title1.Antialiasing = False
        ChartControlBarVV_Title1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartControlBarVV_Title1.Text = "Vermögen und Verbindlichkeiten"
        ChartControlBarVV_Title2.Antialiasing = False
        ChartControlBarVV_Title2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.ChartControlBarVV.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartControlBarVV_Title1, ChartControlBarVV_Title2})
        '
        'ChartControlPie
        '
        Me.ChartControlPie.AppearanceName = "Pastel Kit"
        Me.ChartControlPie.BorderOptions.Visible = False
        ChartControlPie_XyDiagram.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        ChartControlPie_XyDiagram.AxisX.Range.SideMarginsEnabled = True
        ChartControlPie_XyDiagram.AxisX.VisibleInPanesSerializable = "-1"
        ChartControlPie_XyDiagram.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        ChartControlPie_XyDiagram.AxisY.Range.SideMarginsEnabled = True
        ChartControlPie_XyDiagram.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControlPie.Diagram = ChartControlPie_XyDiagram
        Me.ChartControlPie.Legend.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControlPie.Legend.Border.Color = System.Drawing.Color.Gray
        Me.ChartControlPie.Legend.EquallySpacedItems = False
        Me.ChartControlPie.Legend.Visible = False
        Me.ChartControlPie.Location = New System.Drawing.Point(396, 185)
        Me.ChartControlPie.Name = "ChartControlPie"
        Me.ChartControlPie.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Me.ChartControlPie.PaletteRepository.Add("Palette 1", New DevExpress.XtraCharts.Palette("Palette 1", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Green, System.Drawing.Color.Green), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Lime, System.Drawing.Color.Lime), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)))}))
        Me.ChartControlPie.PaletteRepository.Add("Palette 2", New DevExpress.XtraCharts.Palette("Palette 2", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(9, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(67, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(70, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(82, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(23, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(49, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(115, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(149, Byte), Integer)))}))
        SideBySideBarSeriesLabel1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SideBySideBarSeriesLabel1.LineVisible = True
        OverlappingOptions1.ResolveOverlapping = True
        SideBySideBarSeriesLabel1.OverlappingOptions = OverlappingOptions1
        SideBySideBarSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        Series1.Label = SideBySideBarSeriesLabel1
        Series1.Name = "Series 1"
        PointOptions1.Pattern = "{S}: {V}"
        PointOptions1.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        PointOptions1.ValueNumericOptions.Precision = 0
        Series1.PointOptions = PointOptions1
        Series1.TopNOptions.Count = 50
        Series1.TopNOptions.Enabled = True
        Series1.TopNOptions.OthersArgument = "weitere"
        SideBySideBarSeriesView1.ColorEach = True
        Series1.View = SideBySideBarSeriesView1
        Me.ChartControlPie.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        SideBySideBarSeriesLabel2.BackColor = System.Drawing.Color.Transparent
        SideBySideBarSeriesLabel2.Border.Visible = False
        SideBySideBarSeriesLabel2.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        SideBySideBarSeriesLabel2.LineVisible = True
        SideBySideBarSeriesLabel2.OverlappingOptionsTypeName = "OverlappingOptions"
        SideBySideBarSeriesLabel2.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChartControlPie.SeriesTemplate.Label = SideBySideBarSeriesLabel2
        PointOptions3.Pattern = "{S}: {V}"
        PointOptions3.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions3.ValueNumericOptions.Precision = 0
        Me.ChartControlPie.SeriesTemplate.LegendPointOptions = PointOptions3
        PointOptions4.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        PointOptions4.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        PointOptions4.ValueNumericOptions.Precision = 0
        Me.ChartControlPie.SeriesTemplate.PointOptions = PointOptions4
        Me.ChartControlPie.SeriesTemplate.SynchronizePointOptions = False
        Me.ChartControlPie.Size = New System.Drawing.Size(421, 291)
        Me.ChartControlPie.TabIndex = 33
        ChartControlPie_Title1.Antialiasing = False
        ChartControlPie_Title1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartControlPie_Title1.Text = "Überschrift"
        ChartControlPie_Title2.Antialiasing = False
        ChartControlPie_Title2.Font = New System.Drawing.Font("Arial", 9.75!)
        ChartControlPie_Title2.Text = "Name"
        Me.ChartControlPie.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartControlPie_Title1, ChartControlPie_Title2})
        Me.ChartControlPie.Visible = False
        '
        'Lbl_Uebs
        '
        Me.Lbl_Uebs.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_Uebs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_Uebs.Name = "Lbl_Uebs"
        Me.Lbl_Uebs.Size = New System.Drawing.Size(827, 39)
        Me.Lbl_Uebs.TabIndex = 2
        Me.Lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Lbl_Uebs.Visible = False
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Controls.Add(Me.but_Drucken)
        Me.Panel_unten.Controls.Add(Me.chk_overlapping)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 666)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(831, 40)
        Me.Panel_unten.TabIndex = 31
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
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.PanelKuchenBalken)
        Me.Panel2.Controls.Add(Me.rad_Verb)
        Me.Panel2.Controls.Add(Me.rad_VV)
        Me.Panel2.Controls.Add(Me.rad_Verm)
        Me.Panel2.Controls.Add(Me.rad_VermKat)
        Me.Panel2.Controls.Add(Me.rad_VerbKat)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(831, 36)
        Me.Panel2.TabIndex = 32
        '
        'Form_VermVerbChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(831, 706)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel_Filter)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.Panel_unten)
        Me.Name = "Form_VermVerbChart"
        Me.Text = "Form_VermVerbChart"
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.Panel_Filter.ResumeLayout(False)
        Me.Panel_Filter.PerformLayout()
        Me.PanelKuchenBalken.ResumeLayout(False)
        Me.PanelKuchenBeschriftung.ResumeLayout(False)
        Me.PanelKuchenBeschriftung.PerformLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel74, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView77, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel81, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView80, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControlEA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChartControlBarVV_XyDiagram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(OverlappingOptions82, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel88, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView84, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series85, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView93, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series86, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel89, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControlBarVV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChartControlPie_XyDiagram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(OverlappingOptions1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControlPie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_unten.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents Lbl_ogV As System.Windows.Forms.Label
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel_Filter As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chk_ohneKZ As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents ChartControlBarVV As DevExpress.XtraCharts.ChartControl
    Friend WithEvents but_Drucken As System.Windows.Forms.Button
    Friend WithEvents ChartControlPie As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ChartControlEA As DevExpress.XtraCharts.ChartControl
    Friend WithEvents rad_Innen2 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Aussen As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_innen As System.Windows.Forms.RadioButton
    Friend WithEvents chk_overlapping As System.Windows.Forms.CheckBox
    Friend WithEvents but_EinstOhneKZ As System.Windows.Forms.Button
    Friend WithEvents HScrollBar1 As DevExpress.XtraEditors.HScrollBar
    Friend WithEvents PictureBox_close As System.Windows.Forms.PictureBox
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents PanelKuchenBeschriftung As System.Windows.Forms.Panel
    Friend WithEvents rad_VerbKat As System.Windows.Forms.RadioButton
    Friend WithEvents rad_VermKat As System.Windows.Forms.RadioButton
    Friend WithEvents rad_VV As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Verb As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Verm As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PanelKuchenBalken As System.Windows.Forms.Panel
    Friend WithEvents rad_Balken As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Kuchen As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
