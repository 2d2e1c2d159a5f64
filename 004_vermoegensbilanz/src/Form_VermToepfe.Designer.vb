<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_VermToepfe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_VermToepfe))
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ContextMenuStrip_LiV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMILIVAendern = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMILIVLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.but_Neu = New System.Windows.Forms.Button()
        Me.comiVertragsart = New System.Windows.Forms.ComboBox()
        Me.but_DetailReportDesign = New System.Windows.Forms.Button()
        Me.com_Pers = New System.Windows.Forms.ComboBox()
        Me.but_reportDesign = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.but_Aendern = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.chk_Filter = New System.Windows.Forms.CheckBox()
        Me.but_Hilfe = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox_close = New System.Windows.Forms.PictureBox()
        Me.Panel_Filter = New System.Windows.Forms.Panel()
        Me.PanelUEBS = New System.Windows.Forms.Panel()
        Me.PanelVertragsauswahl = New System.Windows.Forms.Panel()
        Me.rad_AktiveVertraege = New System.Windows.Forms.RadioButton()
        Me.rad_AlleVertraege = New System.Windows.Forms.RadioButton()
        Me.lblArt = New System.Windows.Forms.Label()
        Me.Lbl_Name = New System.Windows.Forms.Label()
        Me.LabelUEBS = New System.Windows.Forms.Label()
        Me.LabelVI = New System.Windows.Forms.Label()
        Me.NeuToolStripMenuItemDGV = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip_DGV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÄndernToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.but_Loeschen = New System.Windows.Forms.Button()
        Me.Panel_unten = New System.Windows.Forms.Panel()
        Me.but_ExcelExport = New System.Windows.Forms.Button()
        Me.but_Anzeigen = New System.Windows.Forms.Button()
        Me.but_Repot = New System.Windows.Forms.Button()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.but_EinstOhneKZ = New System.Windows.Forms.Button()
        Me.chk_ohneKZ = New System.Windows.Forms.CheckBox()
        Me.ContextMenuStrip_LiV.SuspendLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Filter.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.PanelVertragsauswahl.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_DGV.SuspendLayout()
        Me.Panel_unten.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip_LiV
        '
        Me.ContextMenuStrip_LiV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMILIVAendern, Me.TSMILIVLoeschen, Me.ToolStripSeparator1, Me.NeuToolStripMenuItem})
        Me.ContextMenuStrip_LiV.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_LiV.Size = New System.Drawing.Size(174, 76)
        '
        'TSMILIVAendern
        '
        Me.TSMILIVAendern.Image = CType(resources.GetObject("TSMILIVAendern.Image"), System.Drawing.Image)
        Me.TSMILIVAendern.Name = "TSMILIVAendern"
        Me.TSMILIVAendern.Size = New System.Drawing.Size(173, 22)
        Me.TSMILIVAendern.Text = "Anzeigen / Ändern"
        '
        'TSMILIVLoeschen
        '
        Me.TSMILIVLoeschen.Image = CType(resources.GetObject("TSMILIVLoeschen.Image"), System.Drawing.Image)
        Me.TSMILIVLoeschen.Name = "TSMILIVLoeschen"
        Me.TSMILIVLoeschen.Size = New System.Drawing.Size(173, 22)
        Me.TSMILIVLoeschen.Text = "Löschen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(170, 6)
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.AutoToolTip = True
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.NeuToolStripMenuItem.Text = "Neu anlegen"
        Me.NeuToolStripMenuItem.ToolTipText = "Nur über die Neuanlage eines Vermögens/Verbindlichkeit oder Einnahme/Ausgabe mö" & _
            "glich!!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'but_Neu
        '
        Me.but_Neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Neu.Location = New System.Drawing.Point(12, 8)
        Me.but_Neu.Name = "but_Neu"
        Me.but_Neu.Size = New System.Drawing.Size(60, 25)
        Me.but_Neu.TabIndex = 222
        Me.but_Neu.Text = "Neu"
        Me.but_Neu.UseVisualStyleBackColor = True
        '
        'comiVertragsart
        '
        Me.comiVertragsart.BackColor = System.Drawing.SystemColors.Window
        Me.comiVertragsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragsart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragsart.FormattingEnabled = True
        Me.comiVertragsart.Location = New System.Drawing.Point(80, 4)
        Me.comiVertragsart.MaxDropDownItems = 20
        Me.comiVertragsart.Name = "comiVertragsart"
        Me.comiVertragsart.Size = New System.Drawing.Size(229, 23)
        Me.comiVertragsart.TabIndex = 19
        '
        'but_DetailReportDesign
        '
        Me.but_DetailReportDesign.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_DetailReportDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_DetailReportDesign.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_DetailReportDesign.Location = New System.Drawing.Point(701, 8)
        Me.but_DetailReportDesign.Name = "but_DetailReportDesign"
        Me.but_DetailReportDesign.Size = New System.Drawing.Size(110, 25)
        Me.but_DetailReportDesign.TabIndex = 221
        Me.but_DetailReportDesign.Text = "Repdesign TEST"
        Me.but_DetailReportDesign.UseVisualStyleBackColor = True
        '
        'com_Pers
        '
        Me.com_Pers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.com_Pers.BackColor = System.Drawing.SystemColors.Window
        Me.com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Pers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Pers.FormattingEnabled = True
        Me.com_Pers.Location = New System.Drawing.Point(793, 4)
        Me.com_Pers.Name = "com_Pers"
        Me.com_Pers.Size = New System.Drawing.Size(195, 23)
        Me.com_Pers.TabIndex = 17
        '
        'but_reportDesign
        '
        Me.but_reportDesign.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_reportDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_reportDesign.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_reportDesign.Location = New System.Drawing.Point(817, 8)
        Me.but_reportDesign.Name = "but_reportDesign"
        Me.but_reportDesign.Size = New System.Drawing.Size(81, 25)
        Me.but_reportDesign.TabIndex = 218
        Me.but_reportDesign.Text = "Reportdesign"
        Me.but_reportDesign.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 21)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Vertragsart:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(718, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 21)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "anzeigen für"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Aendern
        '
        Me.but_Aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Aendern.Location = New System.Drawing.Point(78, 8)
        Me.but_Aendern.Name = "but_Aendern"
        Me.but_Aendern.Size = New System.Drawing.Size(60, 25)
        Me.but_Aendern.TabIndex = 30
        Me.but_Aendern.Text = "Ändern"
        Me.but_Aendern.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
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
        Me.chk_Filter.Location = New System.Drawing.Point(990, 10)
        Me.chk_Filter.Name = "chk_Filter"
        Me.HelpProvider1.SetShowHelp(Me.chk_Filter, False)
        Me.chk_Filter.Size = New System.Drawing.Size(22, 22)
        Me.chk_Filter.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chk_Filter, "Filter")
        Me.chk_Filter.UseVisualStyleBackColor = False
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.but_Hilfe, "vertraege.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.but_Hilfe, System.Windows.Forms.HelpNavigator.Topic)
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(987, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.HelpProvider1.SetShowHelp(Me.but_Hilfe, True)
        Me.but_Hilfe.Size = New System.Drawing.Size(25, 25)
        Me.but_Hilfe.TabIndex = 217
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.but_Hilfe, "Hilfe")
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 1000
        Me.ToolTip1.ReshowDelay = 100
        '
        'PictureBox_close
        '
        Me.PictureBox_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_close.Image = CType(resources.GetObject("PictureBox_close.Image"), System.Drawing.Image)
        Me.PictureBox_close.Location = New System.Drawing.Point(991, 5)
        Me.PictureBox_close.Name = "PictureBox_close"
        Me.PictureBox_close.Size = New System.Drawing.Size(26, 22)
        Me.PictureBox_close.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_close.TabIndex = 18
        Me.PictureBox_close.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox_close, "schließen")
        '
        'Panel_Filter
        '
        Me.Panel_Filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Filter.Controls.Add(Me.but_EinstOhneKZ)
        Me.Panel_Filter.Controls.Add(Me.chk_ohneKZ)
        Me.Panel_Filter.Controls.Add(Me.Label2)
        Me.Panel_Filter.Controls.Add(Me.comiVertragsart)
        Me.Panel_Filter.Controls.Add(Me.PictureBox_close)
        Me.Panel_Filter.Controls.Add(Me.Label5)
        Me.Panel_Filter.Controls.Add(Me.com_Pers)
        Me.Panel_Filter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filter.Location = New System.Drawing.Point(0, 40)
        Me.Panel_Filter.Name = "Panel_Filter"
        Me.Panel_Filter.Size = New System.Drawing.Size(1021, 30)
        Me.Panel_Filter.TabIndex = 34
        Me.Panel_Filter.Visible = False
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.PanelVertragsauswahl)
        Me.PanelUEBS.Controls.Add(Me.lblArt)
        Me.PanelUEBS.Controls.Add(Me.Lbl_Name)
        Me.PanelUEBS.Controls.Add(Me.chk_Filter)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(1021, 40)
        Me.PanelUEBS.TabIndex = 32
        '
        'PanelVertragsauswahl
        '
        Me.PanelVertragsauswahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelVertragsauswahl.BackColor = System.Drawing.Color.Transparent
        Me.PanelVertragsauswahl.Controls.Add(Me.rad_AktiveVertraege)
        Me.PanelVertragsauswahl.Controls.Add(Me.rad_AlleVertraege)
        Me.PanelVertragsauswahl.Location = New System.Drawing.Point(524, 5)
        Me.PanelVertragsauswahl.Name = "PanelVertragsauswahl"
        Me.PanelVertragsauswahl.Size = New System.Drawing.Size(209, 30)
        Me.PanelVertragsauswahl.TabIndex = 23
        '
        'rad_AktiveVertraege
        '
        Me.rad_AktiveVertraege.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_AktiveVertraege.AutoSize = True
        Me.rad_AktiveVertraege.Checked = True
        Me.rad_AktiveVertraege.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_AktiveVertraege.Location = New System.Drawing.Point(17, 5)
        Me.rad_AktiveVertraege.Name = "rad_AktiveVertraege"
        Me.rad_AktiveVertraege.Size = New System.Drawing.Size(89, 23)
        Me.rad_AktiveVertraege.TabIndex = 21
        Me.rad_AktiveVertraege.TabStop = True
        Me.rad_AktiveVertraege.Text = "aktive Verträge"
        Me.rad_AktiveVertraege.UseVisualStyleBackColor = False
        '
        'rad_AlleVertraege
        '
        Me.rad_AlleVertraege.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_AlleVertraege.AutoSize = True
        Me.rad_AlleVertraege.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_AlleVertraege.Location = New System.Drawing.Point(112, 5)
        Me.rad_AlleVertraege.Name = "rad_AlleVertraege"
        Me.rad_AlleVertraege.Size = New System.Drawing.Size(76, 23)
        Me.rad_AlleVertraege.TabIndex = 22
        Me.rad_AlleVertraege.Text = "alle Verträge"
        Me.rad_AlleVertraege.UseVisualStyleBackColor = False
        '
        'lblArt
        '
        Me.lblArt.AutoSize = True
        Me.lblArt.BackColor = System.Drawing.Color.Transparent
        Me.lblArt.ForeColor = System.Drawing.Color.White
        Me.lblArt.Location = New System.Drawing.Point(167, 6)
        Me.lblArt.Name = "lblArt"
        Me.lblArt.Size = New System.Drawing.Size(22, 13)
        Me.lblArt.TabIndex = 4
        Me.lblArt.Text = "xxx"
        '
        'Lbl_Name
        '
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Name.ForeColor = System.Drawing.Color.White
        Me.Lbl_Name.Location = New System.Drawing.Point(167, 21)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(22, 13)
        Me.Lbl_Name.TabIndex = 3
        Me.Lbl_Name.Text = "xxx"
        '
        'LabelUEBS
        '
        Me.LabelUEBS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(289, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Vermögenstöpfe"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelVI
        '
        Me.LabelVI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelVI.Location = New System.Drawing.Point(210, 8)
        Me.LabelVI.Name = "LabelVI"
        Me.LabelVI.Size = New System.Drawing.Size(688, 25)
        Me.LabelVI.TabIndex = 450
        Me.LabelVI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NeuToolStripMenuItemDGV
        '
        Me.NeuToolStripMenuItemDGV.AutoToolTip = True
        Me.NeuToolStripMenuItemDGV.Name = "NeuToolStripMenuItemDGV"
        Me.NeuToolStripMenuItemDGV.Size = New System.Drawing.Size(173, 22)
        Me.NeuToolStripMenuItemDGV.Text = "Neu anlegen"
        Me.NeuToolStripMenuItemDGV.ToolTipText = "Nur über die Neuanlage eines Vermögens/Verbindlichkeit oder Einnahme/Ausgabe mö" & _
            "glich!!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(170, 6)
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.ContextMenuStrip = Me.ContextMenuStrip_DGV
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle15
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 70)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.ShowCellToolTips = False
        Me.DGV.Size = New System.Drawing.Size(1021, 656)
        Me.DGV.TabIndex = 30
        Me.DGV.Visible = False
        '
        'ContextMenuStrip_DGV
        '
        Me.ContextMenuStrip_DGV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÄndernToolStripMenuItem1, Me.LöschenToolStripMenuItem, Me.ToolStripSeparator2, Me.NeuToolStripMenuItemDGV})
        Me.ContextMenuStrip_DGV.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_DGV.Size = New System.Drawing.Size(174, 76)
        '
        'ÄndernToolStripMenuItem1
        '
        Me.ÄndernToolStripMenuItem1.Image = CType(resources.GetObject("ÄndernToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ÄndernToolStripMenuItem1.Name = "ÄndernToolStripMenuItem1"
        Me.ÄndernToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.ÄndernToolStripMenuItem1.Text = "Anzeigen / Ändern"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = CType(resources.GetObject("LöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.Location = New System.Drawing.Point(144, 8)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(60, 25)
        Me.but_Loeschen.TabIndex = 29
        Me.but_Loeschen.Text = "Löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.but_Neu)
        Me.Panel_unten.Controls.Add(Me.but_DetailReportDesign)
        Me.Panel_unten.Controls.Add(Me.but_ExcelExport)
        Me.Panel_unten.Controls.Add(Me.but_reportDesign)
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Controls.Add(Me.but_Aendern)
        Me.Panel_unten.Controls.Add(Me.but_Loeschen)
        Me.Panel_unten.Controls.Add(Me.but_Anzeigen)
        Me.Panel_unten.Controls.Add(Me.but_Repot)
        Me.Panel_unten.Controls.Add(Me.LabelVI)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 726)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(1021, 40)
        Me.Panel_unten.TabIndex = 33
        '
        'but_ExcelExport
        '
        Me.but_ExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ExcelExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ExcelExport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.but_ExcelExport.Image = My.Resources.Resources.page_excel
        Me.but_ExcelExport.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_ExcelExport.Location = New System.Drawing.Point(956, 8)
        Me.but_ExcelExport.Name = "but_ExcelExport"
        Me.but_ExcelExport.Size = New System.Drawing.Size(25, 25)
        Me.but_ExcelExport.TabIndex = 219
        Me.but_ExcelExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_ExcelExport.UseVisualStyleBackColor = True
        '
        'but_Anzeigen
        '
        Me.but_Anzeigen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Anzeigen.Location = New System.Drawing.Point(78, 8)
        Me.but_Anzeigen.Name = "but_Anzeigen"
        Me.but_Anzeigen.Size = New System.Drawing.Size(60, 25)
        Me.but_Anzeigen.TabIndex = 19
        Me.but_Anzeigen.Text = "Anzeigen"
        Me.but_Anzeigen.UseVisualStyleBackColor = True
        Me.but_Anzeigen.Visible = False
        '
        'but_Repot
        '
        Me.but_Repot.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Repot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Repot.Image = My.Resources.Resources.drucker_pdf
        Me.but_Repot.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Repot.Location = New System.Drawing.Point(907, 8)
        Me.but_Repot.Name = "but_Repot"
        Me.but_Repot.Size = New System.Drawing.Size(43, 25)
        Me.but_Repot.TabIndex = 28
        Me.but_Repot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Repot.UseVisualStyleBackColor = True
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 500000
        Me.ToolTip2.InitialDelay = 5
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ReshowDelay = 100
        '
        'but_EinstOhneKZ
        '
        Me.but_EinstOhneKZ.AutoSize = True
        Me.but_EinstOhneKZ.BackgroundImage = My.Resources.Resources.PropertiesHS
        Me.but_EinstOhneKZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.but_EinstOhneKZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_EinstOhneKZ.FlatAppearance.BorderSize = 0
        Me.but_EinstOhneKZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_EinstOhneKZ.Location = New System.Drawing.Point(606, 7)
        Me.but_EinstOhneKZ.Name = "but_EinstOhneKZ"
        Me.but_EinstOhneKZ.Size = New System.Drawing.Size(15, 15)
        Me.but_EinstOhneKZ.TabIndex = 222
        Me.ToolTip1.SetToolTip(Me.but_EinstOhneKZ, "Hier einstellen, welches Vermögen nicht angezeigt werden soll.")
        Me.but_EinstOhneKZ.UseVisualStyleBackColor = True
        '
        'chk_ohneKZ
        '
        Me.chk_ohneKZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ohneKZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ohneKZ.Location = New System.Drawing.Point(394, 5)
        Me.chk_ohneKZ.Name = "chk_ohneKZ"
        Me.chk_ohneKZ.Size = New System.Drawing.Size(233, 21)
        Me.chk_ohneKZ.TabIndex = 221
        Me.chk_ohneKZ.Text = "ohne gekennz. Vermögen/Verbindlichk."
        Me.chk_ohneKZ.UseVisualStyleBackColor = True
        '
        'Form_VermToepfe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1021, 766)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Panel_Filter)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.Panel_unten)
        Me.Name = "Form_VermToepfe"
        Me.Text = "Form_VermToepfe"
        Me.ContextMenuStrip_LiV.ResumeLayout(False)
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Filter.ResumeLayout(False)
        Me.Panel_Filter.PerformLayout()
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.PanelVertragsauswahl.ResumeLayout(False)
        Me.PanelVertragsauswahl.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_DGV.ResumeLayout(False)
        Me.Panel_unten.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContextMenuStrip_LiV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMILIVAendern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMILIVLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents but_Neu As System.Windows.Forms.Button
    Friend WithEvents comiVertragsart As System.Windows.Forms.ComboBox
    Friend WithEvents but_DetailReportDesign As System.Windows.Forms.Button
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents but_ExcelExport As System.Windows.Forms.Button
    Friend WithEvents but_reportDesign As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox_close As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_Aendern As System.Windows.Forms.Button
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_Filter As System.Windows.Forms.Panel
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents PanelVertragsauswahl As System.Windows.Forms.Panel
    Friend WithEvents rad_AktiveVertraege As System.Windows.Forms.RadioButton
    Friend WithEvents rad_AlleVertraege As System.Windows.Forms.RadioButton
    Friend WithEvents lblArt As System.Windows.Forms.Label
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents LabelVI As System.Windows.Forms.Label
    Friend WithEvents NeuToolStripMenuItemDGV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip_DGV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ÄndernToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents but_Anzeigen As System.Windows.Forms.Button
    Friend WithEvents but_Repot As System.Windows.Forms.Button
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents but_EinstOhneKZ As System.Windows.Forms.Button
    Friend WithEvents chk_ohneKZ As System.Windows.Forms.CheckBox

End Class
