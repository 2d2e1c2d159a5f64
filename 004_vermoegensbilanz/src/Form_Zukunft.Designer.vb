<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Zukunft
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
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel1 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim StackedBarSeriesView1 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel2 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions1 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim StackedBarSeriesView2 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim StackedBarSeriesLabel3 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions2 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim PointOptions3 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim StackedBarSeriesView3 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim ChartTitle2 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim XyDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel4 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim StackedBarSeriesView4 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel5 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions4 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim StackedBarSeriesView5 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim StackedBarSeriesLabel7 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim PointOptions5 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim PointOptions6 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim StackedBarSeriesView6 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim ChartTitle3 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Dim ChartTitle4 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.But_Standardauswahl = New System.Windows.Forms.Button
        Me.but_AlleZu = New System.Windows.Forms.Button
        Me.but_Standard = New System.Windows.Forms.Button
        Me.but_AlleAuf = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.com_Pers = New System.Windows.Forms.ComboBox
        Me.but_RenditeRechnen = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ChartControlBaEAKat = New DevExpress.XtraCharts.ChartControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.Lbl_ogV = New System.Windows.Forms.Label
        Me.Lbl_Name = New System.Windows.Forms.Label
        Me.chk_Filter = New System.Windows.Forms.CheckBox
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_ReportDesign = New System.Windows.Forms.Button
        Me.but_Report_EA = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.ChartControlBaEAKat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelUEBS.SuspendLayout()
        Me.Panel_unten.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 46)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(824, 576)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(816, 545)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Auswahl"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(816, 545)
        Me.Panel2.TabIndex = 38
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TreeView1)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Panel3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(326, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(488, 543)
        Me.Panel4.TabIndex = 40
        '
        'TreeView1
        '
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeView1.CheckBoxes = True
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Location = New System.Drawing.Point(0, 38)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.ShowLines = False
        Me.TreeView1.Size = New System.Drawing.Size(488, 467)
        Me.TreeView1.TabIndex = 37
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(5)
        Me.Label7.Size = New System.Drawing.Size(488, 38)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Wird ermittelt anhand:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.Controls.Add(Me.But_Standardauswahl)
        Me.Panel3.Controls.Add(Me.but_AlleZu)
        Me.Panel3.Controls.Add(Me.but_Standard)
        Me.Panel3.Controls.Add(Me.but_AlleAuf)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 505)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(488, 38)
        Me.Panel3.TabIndex = 41
        '
        'But_Standardauswahl
        '
        Me.But_Standardauswahl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Standardauswahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Standardauswahl.Location = New System.Drawing.Point(286, 8)
        Me.But_Standardauswahl.Name = "But_Standardauswahl"
        Me.But_Standardauswahl.Size = New System.Drawing.Size(110, 23)
        Me.But_Standardauswahl.TabIndex = 40
        Me.But_Standardauswahl.Text = "Standard-Auswahl"
        Me.But_Standardauswahl.UseVisualStyleBackColor = True
        '
        'but_AlleZu
        '
        Me.but_AlleZu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AlleZu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_AlleZu.Location = New System.Drawing.Point(172, 8)
        Me.but_AlleZu.Name = "but_AlleZu"
        Me.but_AlleZu.Size = New System.Drawing.Size(86, 23)
        Me.but_AlleZu.TabIndex = 40
        Me.but_AlleZu.Text = "- alle schließen"
        Me.but_AlleZu.UseVisualStyleBackColor = True
        '
        'but_Standard
        '
        Me.but_Standard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Standard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Standard.Location = New System.Drawing.Point(91, 8)
        Me.but_Standard.Name = "but_Standard"
        Me.but_Standard.Size = New System.Drawing.Size(75, 23)
        Me.but_Standard.TabIndex = 39
        Me.but_Standard.Text = "Std-Ansicht"
        Me.but_Standard.UseVisualStyleBackColor = True
        '
        'but_AlleAuf
        '
        Me.but_AlleAuf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AlleAuf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_AlleAuf.Location = New System.Drawing.Point(10, 8)
        Me.but_AlleAuf.Name = "but_AlleAuf"
        Me.but_AlleAuf.Size = New System.Drawing.Size(75, 23)
        Me.but_AlleAuf.TabIndex = 40
        Me.but_AlleAuf.Text = "+ alle öffnen"
        Me.but_AlleAuf.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.CheckBox3)
        Me.Panel5.Controls.Add(Me.CheckBox2)
        Me.Panel5.Controls.Add(Me.CheckBox1)
        Me.Panel5.Controls.Add(Me.DateTimePicker2)
        Me.Panel5.Controls.Add(Me.DateTimePicker1)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.com_Pers)
        Me.Panel5.Controls.Add(Me.but_RenditeRechnen)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(326, 543)
        Me.Panel5.TabIndex = 39
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(11, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 21)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "von"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(14, 112)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(294, 19)
        Me.CheckBox3.TabIndex = 47
        Me.CheckBox3.Text = "Einnahmen und Ausgaben in Verb. mit Vermögen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(14, 137)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(306, 19)
        Me.CheckBox2.TabIndex = 46
        Me.CheckBox2.Text = "Einnahmen und Ausgaben (nicht i.V. mit Vermögen)"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(14, 162)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(306, 47)
        Me.CheckBox1.TabIndex = 45
        Me.CheckBox1.Text = "Pauschalen für variable Einnahmen und Ausgaben (verändern sich nicht, daher nicht " & _
            "erforderlich)"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(173, 52)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(101, 21)
        Me.DateTimePicker2.TabIndex = 44
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(38, 52)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(101, 21)
        Me.DateTimePicker1.TabIndex = 44
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 21)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "anzeigen für"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'com_Pers
        '
        Me.com_Pers.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Pers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Pers.FormattingEnabled = True
        Me.com_Pers.Location = New System.Drawing.Point(94, 9)
        Me.com_Pers.Name = "com_Pers"
        Me.com_Pers.Size = New System.Drawing.Size(164, 23)
        Me.com_Pers.TabIndex = 43
        '
        'but_RenditeRechnen
        '
        Me.but_RenditeRechnen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_RenditeRechnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_RenditeRechnen.Location = New System.Drawing.Point(5, 513)
        Me.but_RenditeRechnen.Name = "but_RenditeRechnen"
        Me.but_RenditeRechnen.Size = New System.Drawing.Size(313, 23)
        Me.but_RenditeRechnen.TabIndex = 34
        Me.but_RenditeRechnen.Text = "neu einlesen"
        Me.but_RenditeRechnen.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(145, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 21)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "bis"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ChartControlBaEAKat)
        Me.TabPage2.Location = New System.Drawing.Point(4, 27)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(816, 545)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Einkommensentwicklung"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ChartControlBaEAKat
        '
        Me.ChartControlBaEAKat.AppearanceName = "The Trees"
        Me.ChartControlBaEAKat.BorderOptions.Visible = False
        XyDiagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.Tickmarks.MinorVisible = False
        XyDiagram1.AxisX.Tickmarks.Visible = False
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.GridLines.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        XyDiagram1.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram1.AxisY.NumericOptions.Precision = 0
        XyDiagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControlBaEAKat.Diagram = XyDiagram1
        Me.ChartControlBaEAKat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControlBaEAKat.Legend.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControlBaEAKat.Legend.Border.Color = System.Drawing.Color.Gray
        Me.ChartControlBaEAKat.Legend.EquallySpacedItems = False
        Me.ChartControlBaEAKat.Legend.Visible = False
        Me.ChartControlBaEAKat.Location = New System.Drawing.Point(0, 0)
        Me.ChartControlBaEAKat.Name = "ChartControlBaEAKat"
        Me.ChartControlBaEAKat.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Me.ChartControlBaEAKat.PaletteRepository.Add("Palette 1", New DevExpress.XtraCharts.Palette("Palette 1", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Green, System.Drawing.Color.Green), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Lime, System.Drawing.Color.Lime), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)))}))
        Me.ChartControlBaEAKat.PaletteRepository.Add("Palette 2", New DevExpress.XtraCharts.Palette("Palette 2", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(9, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(67, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(70, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(82, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(23, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(49, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(115, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(149, Byte), Integer)))}))
        StackedBarSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        Series1.Label = StackedBarSeriesLabel1
        Series1.Name = "Series 1"
        Series1.View = StackedBarSeriesView1
        StackedBarSeriesLabel2.OverlappingOptionsTypeName = "OverlappingOptions"
        Series2.Label = StackedBarSeriesLabel2
        Series2.Name = "Series 2"
        PointOptions1.Pattern = "{S}: {V}"
        PointOptions1.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series2.PointOptions = PointOptions1
        Series2.View = StackedBarSeriesView2
        Me.ChartControlBaEAKat.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2}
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
        Me.ChartControlBaEAKat.Size = New System.Drawing.Size(816, 545)
        Me.ChartControlBaEAKat.TabIndex = 24
        ChartTitle1.Antialiasing = False
        ChartTitle1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle1.Text = "Voraussichtliche Einnahmenentwicklung"
        ChartTitle2.Antialiasing = False
        ChartTitle2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle2.Text = "Name"
        Me.ChartControlBaEAKat.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1, ChartTitle2})
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ChartControl1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 27)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(816, 545)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Vermögensentwicklung"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ChartControl1
        '
        Me.ChartControl1.AppearanceName = "The Trees"
        Me.ChartControl1.BorderOptions.Visible = False
        XyDiagram2.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram2.AxisX.Range.SideMarginsEnabled = True
        XyDiagram2.AxisX.Tickmarks.MinorVisible = False
        XyDiagram2.AxisX.Tickmarks.Visible = False
        XyDiagram2.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram2.AxisY.GridLines.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        XyDiagram2.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram2.AxisY.NumericOptions.Precision = 0
        XyDiagram2.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram2.AxisY.Range.SideMarginsEnabled = True
        XyDiagram2.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControl1.Diagram = XyDiagram2
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Legend.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControl1.Legend.Border.Color = System.Drawing.Color.Gray
        Me.ChartControl1.Legend.EquallySpacedItems = False
        Me.ChartControl1.Legend.Visible = False
        Me.ChartControl1.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Me.ChartControl1.PaletteRepository.Add("Palette 1", New DevExpress.XtraCharts.Palette("Palette 1", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Green, System.Drawing.Color.Green), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Lime, System.Drawing.Color.Lime), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer)))}))
        Me.ChartControl1.PaletteRepository.Add("Palette 2", New DevExpress.XtraCharts.Palette("Palette 2", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(9, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(67, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(70, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(82, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(23, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(49, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(115, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(149, Byte), Integer)))}))
        StackedBarSeriesLabel4.OverlappingOptionsTypeName = "OverlappingOptions"
        Series3.Label = StackedBarSeriesLabel4
        Series3.Name = "Series 1"
        Series3.View = StackedBarSeriesView4
        StackedBarSeriesLabel5.OverlappingOptionsTypeName = "OverlappingOptions"
        Series4.Label = StackedBarSeriesLabel5
        Series4.Name = "Series 2"
        PointOptions4.Pattern = "{S}: {V}"
        PointOptions4.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Series4.PointOptions = PointOptions4
        Series4.View = StackedBarSeriesView5
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series3, Series4}
        StackedBarSeriesLabel7.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel7.Border.Visible = False
        StackedBarSeriesLabel7.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel7.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel7.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChartControl1.SeriesTemplate.Label = StackedBarSeriesLabel7
        PointOptions5.Pattern = "{S}: {V}"
        PointOptions5.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions5.ValueNumericOptions.Precision = 0
        Me.ChartControl1.SeriesTemplate.LegendPointOptions = PointOptions5
        PointOptions6.Pattern = "{S}: {V}"
        PointOptions6.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        Me.ChartControl1.SeriesTemplate.PointOptions = PointOptions6
        Me.ChartControl1.SeriesTemplate.SynchronizePointOptions = False
        Me.ChartControl1.SeriesTemplate.View = StackedBarSeriesView6
        Me.ChartControl1.Size = New System.Drawing.Size(816, 545)
        Me.ChartControl1.TabIndex = 25
        ChartTitle3.Antialiasing = False
        ChartTitle3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle3.Text = "Voraussichtliche Vermögensentwicklung"
        ChartTitle4.Antialiasing = False
        ChartTitle4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle4.Text = "Name"
        Me.ChartControl1.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle3, ChartTitle4})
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
        Me.PanelUEBS.Size = New System.Drawing.Size(824, 46)
        Me.PanelUEBS.TabIndex = 27
        '
        'Lbl_ogV
        '
        Me.Lbl_ogV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ogV.AutoSize = True
        Me.Lbl_ogV.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ogV.ForeColor = System.Drawing.Color.White
        Me.Lbl_ogV.Location = New System.Drawing.Point(463, 24)
        Me.Lbl_ogV.Name = "Lbl_ogV"
        Me.Lbl_ogV.Size = New System.Drawing.Size(85, 15)
        Me.Lbl_ogV.TabIndex = 4
        Me.Lbl_ogV.Text = "(ohne var. E/A)"
        Me.Lbl_ogV.Visible = False
        '
        'Lbl_Name
        '
        Me.Lbl_Name.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Name.ForeColor = System.Drawing.Color.White
        Me.Lbl_Name.Location = New System.Drawing.Point(563, 24)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(22, 15)
        Me.Lbl_Name.TabIndex = 3
        Me.Lbl_Name.Text = "xxx"
        Me.Lbl_Name.Visible = False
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
        Me.chk_Filter.Location = New System.Drawing.Point(792, 15)
        Me.chk_Filter.Name = "chk_Filter"
        Me.chk_Filter.Size = New System.Drawing.Size(22, 22)
        Me.chk_Filter.TabIndex = 2
        Me.chk_Filter.UseVisualStyleBackColor = False
        Me.chk_Filter.Visible = False
        '
        'LabelUEBS
        '
        Me.LabelUEBS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(6, 6)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(361, 35)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = "Einkommens- und Vermögensentwicklung"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.Button1)
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Controls.Add(Me.but_ReportDesign)
        Me.Panel_unten.Controls.Add(Me.but_Report_EA)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 622)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(824, 40)
        Me.Panel_unten.TabIndex = 28
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(7, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(141, 25)
        Me.Button1.TabIndex = 218
        Me.Button1.Text = "Ansicht aktualisieren"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.FlatAppearance.BorderSize = 0
        Me.but_Hilfe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(792, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(25, 25)
        Me.but_Hilfe.TabIndex = 216
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_ReportDesign
        '
        Me.but_ReportDesign.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ReportDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ReportDesign.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_ReportDesign.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_ReportDesign.Location = New System.Drawing.Point(636, 8)
        Me.but_ReportDesign.Name = "but_ReportDesign"
        Me.but_ReportDesign.Size = New System.Drawing.Size(91, 25)
        Me.but_ReportDesign.TabIndex = 217
        Me.but_ReportDesign.Text = "Rep Design"
        Me.but_ReportDesign.UseVisualStyleBackColor = True
        '
        'but_Report_EA
        '
        Me.but_Report_EA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Report_EA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Report_EA.FlatAppearance.BorderSize = 0
        Me.but_Report_EA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_Report_EA.Image = My.Resources.Resources.drucker_pdf
        Me.but_Report_EA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Report_EA.Location = New System.Drawing.Point(743, 8)
        Me.but_Report_EA.Name = "but_Report_EA"
        Me.but_Report_EA.Size = New System.Drawing.Size(43, 25)
        Me.but_Report_EA.TabIndex = 28
        Me.but_Report_EA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Report_EA.UseVisualStyleBackColor = True
        '
        'Form_Zukunft
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(824, 662)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.Panel_unten)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Form_Zukunft"
        Me.Text = "Form_Zukunft"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControlBaEAKat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.Panel_unten.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents Lbl_ogV As System.Windows.Forms.Label
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ChartControlBaEAKat As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents but_ReportDesign As System.Windows.Forms.Button
    Friend WithEvents but_Report_EA As System.Windows.Forms.Button
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents But_Standardauswahl As System.Windows.Forms.Button
    Friend WithEvents but_AlleZu As System.Windows.Forms.Button
    Friend WithEvents but_Standard As System.Windows.Forms.Button
    Friend WithEvents but_AlleAuf As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents but_RenditeRechnen As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
