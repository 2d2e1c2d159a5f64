<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ChartLaufzeiten
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Liste der Komponenten zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_ChartLaufzeiten))
        Me.PanelTest = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.MyPanel = New System.Windows.Forms.Panel
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.rad_abheute = New System.Windows.Forms.RadioButton
        Me.rad_alles = New System.Windows.Forms.RadioButton
        Me.Lbl_ogV = New System.Windows.Forms.Label
        Me.Lbl_Name = New System.Windows.Forms.Label
        Me.chk_Filter = New System.Windows.Forms.CheckBox
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.but_Bild_speichern = New System.Windows.Forms.Button
        Me.but_Info = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chk_OhneUnbefrV = New System.Windows.Forms.CheckBox
        Me.but_EinstOhneKZ = New System.Windows.Forms.Button
        Me.Panel_Filter = New System.Windows.Forms.Panel
        Me.com_Pers = New System.Windows.Forms.ComboBox
        Me.chk_VermGeg = New System.Windows.Forms.CheckBox
        Me.chk_HuG = New System.Windows.Forms.CheckBox
        Me.PictureBox_close = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chk_ohneKZ = New System.Windows.Forms.CheckBox
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.But_Report = New System.Windows.Forms.Button
        Me.but_ReportDesign = New System.Windows.Forms.Button
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.PanelTest.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.Panel_Filter.SuspendLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_unten.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTest
        '
        Me.PanelTest.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PanelTest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTest.Controls.Add(Me.Label1)
        Me.PanelTest.Controls.Add(Me.Label21)
        Me.PanelTest.Controls.Add(Me.Panel1)
        Me.PanelTest.Controls.Add(Me.Label18)
        Me.PanelTest.Controls.Add(Me.Label9)
        Me.PanelTest.Controls.Add(Me.Label16)
        Me.PanelTest.Controls.Add(Me.Label12)
        Me.PanelTest.Controls.Add(Me.Label10)
        Me.PanelTest.Controls.Add(Me.Label11)
        Me.PanelTest.Controls.Add(Me.Label8)
        Me.PanelTest.Controls.Add(Me.Label15)
        Me.PanelTest.Controls.Add(Me.Label14)
        Me.PanelTest.Controls.Add(Me.Label13)
        Me.PanelTest.Controls.Add(Me.Label22)
        Me.PanelTest.Controls.Add(Me.Label19)
        Me.PanelTest.Controls.Add(Me.Label2)
        Me.PanelTest.Location = New System.Drawing.Point(12, 71)
        Me.PanelTest.Name = "PanelTest"
        Me.PanelTest.Size = New System.Drawing.Size(727, 539)
        Me.PanelTest.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(479, 328)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "12.05.2009"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(122, 37)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 13)
        Me.Label21.TabIndex = 35
        Me.Label21.Text = "heute"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkRed
        Me.Panel1.Location = New System.Drawing.Point(135, 53)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(2, 496)
        Me.Panel1.TabIndex = 34
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(407, 228)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 13)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "22.10.2008"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(468, 558)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "22.10.2008 |"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(407, 571)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 13)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "22.10.2008 |"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(236, 558)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 13)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "22.10.2008 |"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(339, 558)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "22.10.2008 |"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(298, 571)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 13)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "22.10.2008 |"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(776, 558)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "22.10.2008 |"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.GhostWhite
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(48, 350)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(662, 100)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "Bundesschatzbrief Typ B"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(32, 152)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(373, 100)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Bundesschatzbrief Typ B"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(103, 251)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(370, 100)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Bundesschatzbrief Typ B"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Wheat
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(64, 109)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(300, 44)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Bundesschatzbrief Typ B"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Cornsilk
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(-1, 66)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(300, 44)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Bundesschatzbrief Typ B"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Lavender
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(116, 449)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 100)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "80.000,- Festgeld  4,30% p.a.  Deutsche Bank"
        '
        'MyPanel
        '
        Me.MyPanel.AutoScroll = True
        Me.MyPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MyPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MyPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel.Location = New System.Drawing.Point(0, 70)
        Me.MyPanel.Name = "MyPanel"
        Me.MyPanel.Size = New System.Drawing.Size(864, 567)
        Me.MyPanel.TabIndex = 3
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.rad_abheute)
        Me.PanelUEBS.Controls.Add(Me.rad_alles)
        Me.PanelUEBS.Controls.Add(Me.Lbl_ogV)
        Me.PanelUEBS.Controls.Add(Me.Lbl_Name)
        Me.PanelUEBS.Controls.Add(Me.chk_Filter)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(864, 40)
        Me.PanelUEBS.TabIndex = 15
        '
        'rad_abheute
        '
        Me.rad_abheute.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_abheute.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_abheute.BackColor = System.Drawing.Color.Transparent
        Me.rad_abheute.Checked = True
        Me.rad_abheute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_abheute.ForeColor = System.Drawing.Color.Black
        Me.rad_abheute.Location = New System.Drawing.Point(756, 10)
        Me.rad_abheute.Name = "rad_abheute"
        Me.rad_abheute.Size = New System.Drawing.Size(70, 23)
        Me.rad_abheute.TabIndex = 6
        Me.rad_abheute.TabStop = True
        Me.rad_abheute.Text = "ab heute"
        Me.rad_abheute.UseVisualStyleBackColor = False
        '
        'rad_alles
        '
        Me.rad_alles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_alles.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_alles.BackColor = System.Drawing.Color.Transparent
        Me.rad_alles.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_alles.ForeColor = System.Drawing.Color.Black
        Me.rad_alles.Location = New System.Drawing.Point(680, 10)
        Me.rad_alles.Name = "rad_alles"
        Me.rad_alles.Size = New System.Drawing.Size(70, 23)
        Me.rad_alles.TabIndex = 6
        Me.rad_alles.Text = "alles"
        Me.rad_alles.UseVisualStyleBackColor = False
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
        Me.Lbl_ogV.TabIndex = 4
        Me.Lbl_ogV.Text = "      gefiltert"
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
        Me.chk_Filter.Location = New System.Drawing.Point(833, 10)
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
        Me.LabelUEBS.Size = New System.Drawing.Size(202, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Laufzeiten Geldanlage"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Bild_speichern
        '
        Me.but_Bild_speichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Bild_speichern.Location = New System.Drawing.Point(716, 8)
        Me.but_Bild_speichern.Name = "but_Bild_speichern"
        Me.but_Bild_speichern.Size = New System.Drawing.Size(84, 25)
        Me.but_Bild_speichern.TabIndex = 20
        Me.but_Bild_speichern.Text = "Bild speichern"
        Me.but_Bild_speichern.UseVisualStyleBackColor = True
        '
        'but_Info
        '
        Me.but_Info.Location = New System.Drawing.Point(41, 8)
        Me.but_Info.Name = "but_Info"
        Me.but_Info.Size = New System.Drawing.Size(158, 25)
        Me.but_Info.TabIndex = 19
        Me.but_Info.Text = "Wichtige Info zum Diagramm"
        Me.but_Info.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'chk_OhneUnbefrV
        '
        Me.chk_OhneUnbefrV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_OhneUnbefrV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_OhneUnbefrV.Location = New System.Drawing.Point(355, 6)
        Me.chk_OhneUnbefrV.Name = "chk_OhneUnbefrV"
        Me.chk_OhneUnbefrV.Size = New System.Drawing.Size(101, 21)
        Me.chk_OhneUnbefrV.TabIndex = 21
        Me.chk_OhneUnbefrV.Text = "ohne unbefr. V."
        Me.ToolTip1.SetToolTip(Me.chk_OhneUnbefrV, "ohne unbefristetes Vermögen")
        Me.chk_OhneUnbefrV.UseVisualStyleBackColor = True
        '
        'but_EinstOhneKZ
        '
        Me.but_EinstOhneKZ.AutoSize = True
        Me.but_EinstOhneKZ.BackgroundImage = My.Resources.Resources.PropertiesHS
        Me.but_EinstOhneKZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.but_EinstOhneKZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_EinstOhneKZ.FlatAppearance.BorderSize = 0
        Me.but_EinstOhneKZ.Location = New System.Drawing.Point(606, 3)
        Me.but_EinstOhneKZ.Name = "but_EinstOhneKZ"
        Me.but_EinstOhneKZ.Size = New System.Drawing.Size(22, 23)
        Me.but_EinstOhneKZ.TabIndex = 219
        Me.ToolTip1.SetToolTip(Me.but_EinstOhneKZ, "Kennzeichen in allen Vermögenswerten löschen")
        Me.but_EinstOhneKZ.UseVisualStyleBackColor = True
        '
        'Panel_Filter
        '
        Me.Panel_Filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Filter.Controls.Add(Me.com_Pers)
        Me.Panel_Filter.Controls.Add(Me.but_EinstOhneKZ)
        Me.Panel_Filter.Controls.Add(Me.chk_OhneUnbefrV)
        Me.Panel_Filter.Controls.Add(Me.chk_VermGeg)
        Me.Panel_Filter.Controls.Add(Me.chk_HuG)
        Me.Panel_Filter.Controls.Add(Me.PictureBox_close)
        Me.Panel_Filter.Controls.Add(Me.Label5)
        Me.Panel_Filter.Controls.Add(Me.chk_ohneKZ)
        Me.Panel_Filter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filter.Location = New System.Drawing.Point(0, 40)
        Me.Panel_Filter.Name = "Panel_Filter"
        Me.Panel_Filter.Size = New System.Drawing.Size(864, 30)
        Me.Panel_Filter.TabIndex = 16
        Me.Panel_Filter.Visible = False
        '
        'com_Pers
        '
        Me.com_Pers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Pers.FormattingEnabled = True
        Me.com_Pers.Location = New System.Drawing.Point(676, 5)
        Me.com_Pers.Name = "com_Pers"
        Me.com_Pers.Size = New System.Drawing.Size(182, 21)
        Me.com_Pers.TabIndex = 17
        '
        'chk_VermGeg
        '
        Me.chk_VermGeg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_VermGeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_VermGeg.Location = New System.Drawing.Point(185, 6)
        Me.chk_VermGeg.Name = "chk_VermGeg"
        Me.chk_VermGeg.Size = New System.Drawing.Size(164, 21)
        Me.chk_VermGeg.TabIndex = 20
        Me.chk_VermGeg.Text = "mit Vermögensgegenständen"
        Me.chk_VermGeg.UseVisualStyleBackColor = True
        '
        'chk_HuG
        '
        Me.chk_HuG.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_HuG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_HuG.Location = New System.Drawing.Point(3, 6)
        Me.chk_HuG.Name = "chk_HuG"
        Me.chk_HuG.Size = New System.Drawing.Size(176, 21)
        Me.chk_HuG.TabIndex = 19
        Me.chk_HuG.Text = "mit Immobilien (nicht selbstgen.)"
        Me.chk_HuG.UseVisualStyleBackColor = True
        '
        'PictureBox_close
        '
        Me.PictureBox_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_close.Image = CType(resources.GetObject("PictureBox_close.Image"), System.Drawing.Image)
        Me.PictureBox_close.Location = New System.Drawing.Point(832, 5)
        Me.PictureBox_close.Name = "PictureBox_close"
        Me.PictureBox_close.Size = New System.Drawing.Size(26, 22)
        Me.PictureBox_close.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_close.TabIndex = 18
        Me.PictureBox_close.TabStop = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(652, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 21)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "für:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chk_ohneKZ
        '
        Me.chk_ohneKZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ohneKZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ohneKZ.Location = New System.Drawing.Point(462, 6)
        Me.chk_ohneKZ.Name = "chk_ohneKZ"
        Me.chk_ohneKZ.Size = New System.Drawing.Size(148, 21)
        Me.chk_ohneKZ.TabIndex = 7
        Me.chk_ohneKZ.Text = "ohne gekennz. Vermögen"
        Me.chk_ohneKZ.UseVisualStyleBackColor = True
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.But_Report)
        Me.Panel_unten.Controls.Add(Me.but_ReportDesign)
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Controls.Add(Me.Label4)
        Me.Panel_unten.Controls.Add(Me.but_Info)
        Me.Panel_unten.Controls.Add(Me.but_Bild_speichern)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 637)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(864, 40)
        Me.Panel_unten.TabIndex = 18
        '
        'But_Report
        '
        Me.But_Report.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Report.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Report.Image = My.Resources.Resources.drucker_pdf
        Me.But_Report.Location = New System.Drawing.Point(806, 8)
        Me.But_Report.Name = "But_Report"
        Me.But_Report.Size = New System.Drawing.Size(50, 25)
        Me.But_Report.TabIndex = 219
        Me.But_Report.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Report.UseVisualStyleBackColor = True
        '
        'but_ReportDesign
        '
        Me.but_ReportDesign.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ReportDesign.Location = New System.Drawing.Point(626, 8)
        Me.but_ReportDesign.Name = "but_ReportDesign"
        Me.but_ReportDesign.Size = New System.Drawing.Size(84, 25)
        Me.but_ReportDesign.TabIndex = 218
        Me.but_ReportDesign.Text = "ReportDesign"
        Me.but_ReportDesign.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(8, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(27, 25)
        Me.but_Hilfe.TabIndex = 217
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(256, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(360, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Cursor über Balken zeigt Daten an.  Doppelklick auf Balken ruft Dialog auf."
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'Form_ChartLaufzeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(864, 677)
        Me.Controls.Add(Me.MyPanel)
        Me.Controls.Add(Me.Panel_unten)
        Me.Controls.Add(Me.Panel_Filter)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.PanelTest)
        Me.HelpProvider1.SetHelpKeyword(Me, "anlagediagramm.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Form_ChartLaufzeiten"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Form_ChartLaufzeiten"
        Me.PanelTest.ResumeLayout(False)
        Me.PanelTest.PerformLayout()
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.Panel_Filter.ResumeLayout(False)
        Me.Panel_Filter.PerformLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_unten.ResumeLayout(False)
        Me.Panel_unten.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelTest As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MyPanel As System.Windows.Forms.Panel
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents Lbl_ogV As System.Windows.Forms.Label
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel_Filter As System.Windows.Forms.Panel
    Friend WithEvents PictureBox_close As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents chk_ohneKZ As System.Windows.Forms.CheckBox
    Friend WithEvents but_Info As System.Windows.Forms.Button
    Friend WithEvents but_Bild_speichern As System.Windows.Forms.Button
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents rad_abheute As System.Windows.Forms.RadioButton
    Friend WithEvents rad_alles As System.Windows.Forms.RadioButton
    Friend WithEvents chk_VermGeg As System.Windows.Forms.CheckBox
    Friend WithEvents chk_HuG As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_ReportDesign As System.Windows.Forms.Button
    Friend WithEvents But_Report As System.Windows.Forms.Button
    Friend WithEvents chk_OhneUnbefrV As System.Windows.Forms.CheckBox
    Friend WithEvents but_EinstOhneKZ As System.Windows.Forms.Button
End Class
