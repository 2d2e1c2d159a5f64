<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Assets
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Geldwerte", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Produktivkapital", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Rohstoffe", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Edelmetalle u. Kunst", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Aktien", "", "139.528.123,58"}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Immobilien", "", "123.523,11", "10%"}, -1)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Schiffe, Flugzeuge", "", "17891,12", "25%"}, -1)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Private Equity", " ", "25.000,00", "100%"}, -1)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Agrarrohstoffe")
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Fossile Energieträger")
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Industriemetalle")
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Seltenmetalle")
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Edelmetalle")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Kunst")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("sonstige")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("sonstige")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("sonstige")
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Kontoguthaben")
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Wertpapiere")
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Versicherungen")
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("sonstige")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Assets))
        Dim XyDiagram3 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel7 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim SideBySideBarSeriesLabel8 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions3 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Me.LiV = New System.Windows.Forms.ListView
        Me.Vermoegen = New System.Windows.Forms.ColumnHeader
        Me.Unter = New System.Windows.Forms.ColumnHeader
        Me.Wert = New System.Windows.Forms.ColumnHeader
        Me.Prozent = New System.Windows.Forms.ColumnHeader
        Me.Panel_Filter = New System.Windows.Forms.Panel
        Me.but_EinstOhneKZ = New System.Windows.Forms.Button
        Me.com_Pers = New System.Windows.Forms.ComboBox
        Me.PictureBox_close = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chk_ohneKZ = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Rad_Balken = New System.Windows.Forms.RadioButton
        Me.Rad_Kuchen = New System.Windows.Forms.RadioButton
        Me.chk_LSB_schraeg = New System.Windows.Forms.CheckBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_ExcelExport = New System.Windows.Forms.Button
        Me.But_Chart = New System.Windows.Forms.Button
        Me.But_Report = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chk_Filter = New System.Windows.Forms.CheckBox
        Me.Panel_VV = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Label2 = New System.Windows.Forms.Label
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Rad_ChartOnly = New System.Windows.Forms.RadioButton
        Me.Rad_ListeChart = New System.Windows.Forms.RadioButton
        Me.Rad_ListeOnly = New System.Windows.Forms.RadioButton
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.Lbl_ogV = New System.Windows.Forms.Label
        Me.Rad_G2 = New System.Windows.Forms.RadioButton
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Rad_G1 = New System.Windows.Forms.RadioButton
        Me.Lbl_Name = New System.Windows.Forms.Label
        Me.Panel_Filter.SuspendLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel_VV.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_unten.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.SuspendLayout()
        '
        'LiV
        '
        Me.LiV.BackColor = System.Drawing.Color.White
        Me.LiV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LiV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Vermoegen, Me.Unter, Me.Wert, Me.Prozent})
        Me.LiV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LiV.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV.FullRowSelect = True
        ListViewGroup1.Header = "Geldwerte"
        ListViewGroup1.Name = "Bankguthaben"
        ListViewGroup2.Header = "Produktivkapital"
        ListViewGroup2.Name = "Produktivkapital"
        ListViewGroup3.Header = "Rohstoffe"
        ListViewGroup3.Name = "Rohstoffe"
        ListViewGroup4.Header = "Edelmetalle u. Kunst"
        ListViewGroup4.Name = "Edelmetalle u. Kunst"
        Me.LiV.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3, ListViewGroup4})
        Me.LiV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        ListViewItem1.Group = ListViewGroup2
        ListViewItem1.StateImageIndex = 0
        ListViewItem6.Group = ListViewGroup2
        ListViewItem6.StateImageIndex = 0
        ListViewItem7.Group = ListViewGroup2
        ListViewItem7.StateImageIndex = 0
        ListViewItem8.Group = ListViewGroup2
        ListViewItem8.Tag = ""
        ListViewItem9.Group = ListViewGroup3
        ListViewItem10.Group = ListViewGroup3
        ListViewItem11.Group = ListViewGroup3
        ListViewItem12.Group = ListViewGroup3
        ListViewItem13.Group = ListViewGroup4
        ListViewItem2.Group = ListViewGroup4
        ListViewItem3.Group = ListViewGroup4
        ListViewItem4.Group = ListViewGroup3
        ListViewItem5.Group = ListViewGroup2
        ListViewItem14.Group = ListViewGroup1
        ListViewItem15.Group = ListViewGroup1
        ListViewItem16.Group = ListViewGroup1
        ListViewItem17.Group = ListViewGroup1
        ListViewItem17.Tag = ""
        Me.LiV.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem14, ListViewItem15, ListViewItem16, ListViewItem17})
        Me.LiV.Location = New System.Drawing.Point(0, 2)
        Me.LiV.MultiSelect = False
        Me.LiV.Name = "LiV"
        Me.LiV.Size = New System.Drawing.Size(400, 590)
        Me.LiV.TabIndex = 4
        Me.LiV.UseCompatibleStateImageBehavior = False
        Me.LiV.View = System.Windows.Forms.View.Details
        '
        'Vermoegen
        '
        Me.Vermoegen.Text = "Bezeichnung"
        Me.Vermoegen.Width = 155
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
        '
        'Panel_Filter
        '
        Me.Panel_Filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Filter.Controls.Add(Me.but_EinstOhneKZ)
        Me.Panel_Filter.Controls.Add(Me.com_Pers)
        Me.Panel_Filter.Controls.Add(Me.PictureBox_close)
        Me.Panel_Filter.Controls.Add(Me.Label5)
        Me.Panel_Filter.Controls.Add(Me.chk_ohneKZ)
        Me.Panel_Filter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filter.Location = New System.Drawing.Point(0, 40)
        Me.Panel_Filter.Name = "Panel_Filter"
        Me.Panel_Filter.Size = New System.Drawing.Size(831, 30)
        Me.Panel_Filter.TabIndex = 16
        Me.Panel_Filter.Visible = False
        '
        'but_EinstOhneKZ
        '
        Me.but_EinstOhneKZ.AutoSize = True
        Me.but_EinstOhneKZ.BackgroundImage = Global.vermoegensbilanz.My.Resources.Resources.PropertiesHS
        Me.but_EinstOhneKZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.but_EinstOhneKZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_EinstOhneKZ.FlatAppearance.BorderSize = 0
        Me.but_EinstOhneKZ.Location = New System.Drawing.Point(220, 4)
        Me.but_EinstOhneKZ.Name = "but_EinstOhneKZ"
        Me.but_EinstOhneKZ.Size = New System.Drawing.Size(22, 23)
        Me.but_EinstOhneKZ.TabIndex = 220
        Me.ToolTip1.SetToolTip(Me.but_EinstOhneKZ, "Hier einstellen, welches Vermögen nicht angezeigt werden soll.")
        Me.but_EinstOhneKZ.UseVisualStyleBackColor = True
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
        Me.chk_ohneKZ.Location = New System.Drawing.Point(12, 5)
        Me.chk_ohneKZ.Name = "chk_ohneKZ"
        Me.chk_ohneKZ.Size = New System.Drawing.Size(215, 21)
        Me.chk_ohneKZ.TabIndex = 7
        Me.chk_ohneKZ.Text = "ohne gekennz. Vermögen/Verbindlichk."
        Me.chk_ohneKZ.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(423, 2)
        Me.Label3.TabIndex = 5
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.RadioButton3)
        Me.Panel2.Controls.Add(Me.RadioButton2)
        Me.Panel2.Controls.Add(Me.RadioButton1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 561)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(423, 31)
        Me.Panel2.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Rad_Balken)
        Me.Panel1.Controls.Add(Me.Rad_Kuchen)
        Me.Panel1.Controls.Add(Me.chk_LSB_schraeg)
        Me.Panel1.Location = New System.Drawing.Point(292, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(127, 31)
        Me.Panel1.TabIndex = 7
        '
        'Rad_Balken
        '
        Me.Rad_Balken.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_Balken.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_Balken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_Balken.Image = Global.vermoegensbilanz.My.Resources.Resources.graphhs
        Me.Rad_Balken.Location = New System.Drawing.Point(14, 3)
        Me.Rad_Balken.Name = "Rad_Balken"
        Me.Rad_Balken.Size = New System.Drawing.Size(40, 25)
        Me.Rad_Balken.TabIndex = 1
        Me.Rad_Balken.UseVisualStyleBackColor = True
        '
        'Rad_Kuchen
        '
        Me.Rad_Kuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_Kuchen.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_Kuchen.Checked = True
        Me.Rad_Kuchen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_Kuchen.Image = Global.vermoegensbilanz.My.Resources.Resources.PieChartHS
        Me.Rad_Kuchen.Location = New System.Drawing.Point(60, 3)
        Me.Rad_Kuchen.Name = "Rad_Kuchen"
        Me.Rad_Kuchen.Size = New System.Drawing.Size(40, 25)
        Me.Rad_Kuchen.TabIndex = 0
        Me.Rad_Kuchen.TabStop = True
        Me.Rad_Kuchen.UseVisualStyleBackColor = True
        '
        'chk_LSB_schraeg
        '
        Me.chk_LSB_schraeg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_LSB_schraeg.AutoSize = True
        Me.chk_LSB_schraeg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_LSB_schraeg.Location = New System.Drawing.Point(106, 9)
        Me.chk_LSB_schraeg.Name = "chk_LSB_schraeg"
        Me.chk_LSB_schraeg.Size = New System.Drawing.Size(15, 14)
        Me.chk_LSB_schraeg.TabIndex = 417
        Me.ToolTip1.SetToolTip(Me.chk_LSB_schraeg, "Bezeichnung schräg")
        Me.chk_LSB_schraeg.UseVisualStyleBackColor = True
        Me.chk_LSB_schraeg.Visible = False
        '
        'RadioButton3
        '
        Me.RadioButton3.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton3.Location = New System.Drawing.Point(5, 4)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(90, 23)
        Me.RadioButton3.TabIndex = 6
        Me.RadioButton3.Text = "Assets"
        Me.RadioButton3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton2.Location = New System.Drawing.Point(99, 4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(90, 23)
        Me.RadioButton2.TabIndex = 5
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Kategorien"
        Me.RadioButton2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton1.Location = New System.Drawing.Point(192, 4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(100, 23)
        Me.RadioButton1.TabIndex = 4
        Me.RadioButton1.Text = "Geld-/Sachwerte"
        Me.RadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AutoPopDelay = 500000
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = Global.vermoegensbilanz.My.Resources.Resources.information
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel3.Location = New System.Drawing.Point(156, 9)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(30, 25)
        Me.Panel3.TabIndex = 222
        Me.ToolTip1.SetToolTip(Me.Panel3, "Ist das Diagramm zu klein, ziehen Sie das Fenster größer oder " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "klicken Sie auf den" & _
                " Bereich mit dem Text ""Auswahl-Menü"".")
        Me.ToolTipController1.SetToolTipIconType(Me.Panel3, DevExpress.Utils.ToolTipIconType.Hand)
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.FlatAppearance.BorderSize = 0
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = Global.vermoegensbilanz.My.Resources.Resources.Help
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
        Me.but_ExcelExport.Image = Global.vermoegensbilanz.My.Resources.Resources.page_excel
        Me.but_ExcelExport.Location = New System.Drawing.Point(192, 8)
        Me.but_ExcelExport.Name = "but_ExcelExport"
        Me.but_ExcelExport.Size = New System.Drawing.Size(50, 25)
        Me.but_ExcelExport.TabIndex = 32
        Me.but_ExcelExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipController1.SetToolTip(Me.but_ExcelExport, "Excel-Export")
        Me.but_ExcelExport.UseVisualStyleBackColor = True
        Me.but_ExcelExport.Visible = False
        '
        'But_Chart
        '
        Me.But_Chart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Chart.FlatAppearance.BorderSize = 0
        Me.But_Chart.Image = Global.vermoegensbilanz.My.Resources.Resources.printer
        Me.But_Chart.Location = New System.Drawing.Point(97, 8)
        Me.But_Chart.Name = "But_Chart"
        Me.But_Chart.Size = New System.Drawing.Size(50, 25)
        Me.But_Chart.TabIndex = 227
        Me.But_Chart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.But_Chart, "sichtbarer Chart")
        Me.But_Chart.UseVisualStyleBackColor = True
        '
        'But_Report
        '
        Me.But_Report.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Report.FlatAppearance.BorderSize = 0
        Me.But_Report.Image = Global.vermoegensbilanz.My.Resources.Resources.drucker_pdf
        Me.But_Report.Location = New System.Drawing.Point(41, 8)
        Me.But_Report.Name = "But_Report"
        Me.But_Report.Size = New System.Drawing.Size(50, 25)
        Me.But_Report.TabIndex = 32
        Me.But_Report.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.But_Report, "Standardreport (Diagramm u. Liste)")
        Me.But_Report.UseVisualStyleBackColor = True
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
        Me.chk_Filter.Image = Global.vermoegensbilanz.My.Resources.Resources.cog
        Me.chk_Filter.Location = New System.Drawing.Point(800, 10)
        Me.chk_Filter.Name = "chk_Filter"
        Me.chk_Filter.Size = New System.Drawing.Size(22, 22)
        Me.chk_Filter.TabIndex = 2
        Me.chk_Filter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chk_Filter, "Filter und Einstellungen")
        Me.chk_Filter.UseVisualStyleBackColor = False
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
        Me.Panel_VV.TabIndex = 15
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
        Me.SplitContainer1.SplitterDistance = 400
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
        Me.Label2.Size = New System.Drawing.Size(400, 2)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "  Vermögen"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChartControl1
        '
        Me.ChartControl1.AppearanceName = "Pastel Kit"
        Me.ChartControl1.BorderOptions.Color = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.ChartControl1.BorderOptions.Visible = False
        XyDiagram3.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram3.AxisX.Range.SideMarginsEnabled = True
        XyDiagram3.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram3.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram3.AxisY.Range.SideMarginsEnabled = True
        XyDiagram3.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControl1.Diagram = XyDiagram3
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Center
        Me.ChartControl1.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.BottomOutside
        Me.ChartControl1.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.ChartControl1.Location = New System.Drawing.Point(0, 2)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PaletteName = "Metro"
        SideBySideBarSeriesLabel7.Antialiasing = True
        SideBySideBarSeriesLabel7.BackColor = System.Drawing.Color.Transparent
        SideBySideBarSeriesLabel7.Border.Visible = False
        SideBySideBarSeriesLabel7.Font = New System.Drawing.Font("Arial", 9.0!)
        SideBySideBarSeriesLabel7.LineVisible = True
        SideBySideBarSeriesLabel7.OverlappingOptionsTypeName = "OverlappingOptions"
        SideBySideBarSeriesLabel7.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Series3.Label = SideBySideBarSeriesLabel7
        Series3.Name = "Series 1"
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series3}
        SideBySideBarSeriesLabel8.Antialiasing = True
        SideBySideBarSeriesLabel8.Border.Visible = False
        SideBySideBarSeriesLabel8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SideBySideBarSeriesLabel8.LineVisible = True
        SideBySideBarSeriesLabel8.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.ChartControl1.SeriesTemplate.Label = SideBySideBarSeriesLabel8
        PointOptions3.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        Me.ChartControl1.SeriesTemplate.LegendPointOptions = PointOptions3
        Me.ChartControl1.SeriesTemplate.SynchronizePointOptions = False
        Me.ChartControl1.Size = New System.Drawing.Size(423, 559)
        Me.ChartControl1.TabIndex = 6
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.But_Chart)
        Me.Panel_unten.Controls.Add(Me.Panel4)
        Me.Panel_unten.Controls.Add(Me.Panel3)
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Controls.Add(Me.but_ExcelExport)
        Me.Panel_unten.Controls.Add(Me.But_Report)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 666)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(831, 40)
        Me.Panel_unten.TabIndex = 17
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.Rad_ChartOnly)
        Me.Panel4.Controls.Add(Me.Rad_ListeChart)
        Me.Panel4.Controls.Add(Me.Rad_ListeOnly)
        Me.Panel4.Location = New System.Drawing.Point(670, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(160, 40)
        Me.Panel4.TabIndex = 226
        '
        'Rad_ChartOnly
        '
        Me.Rad_ChartOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_ChartOnly.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_ChartOnly.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_ChartOnly.Image = Global.vermoegensbilanz.My.Resources.Resources.chart_bar
        Me.Rad_ChartOnly.Location = New System.Drawing.Point(113, 7)
        Me.Rad_ChartOnly.Name = "Rad_ChartOnly"
        Me.Rad_ChartOnly.Size = New System.Drawing.Size(40, 25)
        Me.Rad_ChartOnly.TabIndex = 227
        Me.Rad_ChartOnly.UseVisualStyleBackColor = True
        '
        'Rad_ListeChart
        '
        Me.Rad_ListeChart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_ListeChart.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_ListeChart.BackgroundImage = CType(resources.GetObject("Rad_ListeChart.BackgroundImage"), System.Drawing.Image)
        Me.Rad_ListeChart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Rad_ListeChart.Checked = True
        Me.Rad_ListeChart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_ListeChart.Location = New System.Drawing.Point(23, 7)
        Me.Rad_ListeChart.Name = "Rad_ListeChart"
        Me.Rad_ListeChart.Size = New System.Drawing.Size(40, 25)
        Me.Rad_ListeChart.TabIndex = 223
        Me.Rad_ListeChart.TabStop = True
        Me.Rad_ListeChart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Rad_ListeChart.UseVisualStyleBackColor = True
        '
        'Rad_ListeOnly
        '
        Me.Rad_ListeOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_ListeOnly.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_ListeOnly.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_ListeOnly.Image = Global.vermoegensbilanz.My.Resources.Resources.text_align_left
        Me.Rad_ListeOnly.Location = New System.Drawing.Point(67, 7)
        Me.Rad_ListeOnly.Name = "Rad_ListeOnly"
        Me.Rad_ListeOnly.Size = New System.Drawing.Size(40, 25)
        Me.Rad_ListeOnly.TabIndex = 224
        Me.Rad_ListeOnly.UseVisualStyleBackColor = True
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 500000
        Me.ToolTip2.InitialDelay = 5
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ReshowDelay = 100
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.BackgroundImage = CType(resources.GetObject("PanelUEBS.BackgroundImage"), System.Drawing.Image)
        Me.PanelUEBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelUEBS.Controls.Add(Me.chk_Filter)
        Me.PanelUEBS.Controls.Add(Me.Lbl_ogV)
        Me.PanelUEBS.Controls.Add(Me.Rad_G2)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Controls.Add(Me.Rad_G1)
        Me.PanelUEBS.Controls.Add(Me.Lbl_Name)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(831, 40)
        Me.PanelUEBS.TabIndex = 14
        '
        'Lbl_ogV
        '
        Me.Lbl_ogV.AutoSize = True
        Me.Lbl_ogV.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ogV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lbl_ogV.Image = Global.vermoegensbilanz.My.Resources.Resources.Filter2HS
        Me.Lbl_ogV.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_ogV.Location = New System.Drawing.Point(350, 15)
        Me.Lbl_ogV.Name = "Lbl_ogV"
        Me.Lbl_ogV.Size = New System.Drawing.Size(59, 13)
        Me.Lbl_ogV.TabIndex = 4
        Me.Lbl_ogV.Text = "      gefiltert"
        Me.Lbl_ogV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Rad_G2
        '
        Me.Rad_G2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_G2.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_G2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_G2.Location = New System.Drawing.Point(723, 9)
        Me.Rad_G2.Name = "Rad_G2"
        Me.Rad_G2.Size = New System.Drawing.Size(75, 25)
        Me.Rad_G2.TabIndex = 220
        Me.Rad_G2.Text = "Gliederung 2"
        Me.Rad_G2.UseVisualStyleBackColor = True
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
        Me.LabelUEBS.Size = New System.Drawing.Size(282, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Vermögensgliederung"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Rad_G1
        '
        Me.Rad_G1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_G1.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_G1.Checked = True
        Me.Rad_G1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_G1.Location = New System.Drawing.Point(642, 9)
        Me.Rad_G1.Name = "Rad_G1"
        Me.Rad_G1.Size = New System.Drawing.Size(75, 25)
        Me.Rad_G1.TabIndex = 219
        Me.Rad_G1.TabStop = True
        Me.Rad_G1.Text = "Gliederung 1"
        Me.Rad_G1.UseVisualStyleBackColor = True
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
        'Form_Assets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(831, 706)
        Me.Controls.Add(Me.Panel_VV)
        Me.Controls.Add(Me.Panel_Filter)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.Panel_unten)
        Me.Name = "Form_Assets"
        Me.Text = "Form2"
        Me.Panel_Filter.ResumeLayout(False)
        Me.Panel_Filter.PerformLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel_VV.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_unten.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LiV As System.Windows.Forms.ListView
    Friend WithEvents Vermoegen As System.Windows.Forms.ColumnHeader
    Friend WithEvents Unter As System.Windows.Forms.ColumnHeader
    Friend WithEvents Wert As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel_Filter As System.Windows.Forms.Panel
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents but_EinstOhneKZ As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents PictureBox_close As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chk_ohneKZ As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents but_ExcelExport As System.Windows.Forms.Button
    Friend WithEvents But_Report As System.Windows.Forms.Button
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents Lbl_ogV As System.Windows.Forms.Label
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents Panel_VV As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents Prozent As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_G2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_G1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Rad_Kuchen As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_Balken As System.Windows.Forms.RadioButton
    Friend WithEvents chk_LSB_schraeg As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Rad_ChartOnly As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_ListeChart As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_ListeOnly As System.Windows.Forms.RadioButton
    Friend WithEvents But_Chart As System.Windows.Forms.Button
End Class
