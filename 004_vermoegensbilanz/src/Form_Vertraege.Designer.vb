<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Vertraege
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Vertraege))
        Me.DGV_VP = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip_DGV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÄndernToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.NeuToolStripMenuItemDGV = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.PanelVertragsauswahl = New System.Windows.Forms.Panel
        Me.rad_AktiveVertraege = New System.Windows.Forms.RadioButton
        Me.rad_AlleVertraege = New System.Windows.Forms.RadioButton
        Me.lblArt = New System.Windows.Forms.Label
        Me.Lbl_Name = New System.Windows.Forms.Label
        Me.chk_Filter = New System.Windows.Forms.CheckBox
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.rad_ListeZumSortieren = New System.Windows.Forms.RadioButton
        Me.rad_ListeGegliedert = New System.Windows.Forms.RadioButton
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.but_Neu = New System.Windows.Forms.Button
        Me.but_DetailReportDesign = New System.Windows.Forms.Button
        Me.but_ExcelExport = New System.Windows.Forms.Button
        Me.but_reportDesign = New System.Windows.Forms.Button
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_Aendern = New System.Windows.Forms.Button
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.but_Anzeigen = New System.Windows.Forms.Button
        Me.but_Repot = New System.Windows.Forms.Button
        Me.LabelVI = New System.Windows.Forms.Label
        Me.Panel_Filter = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.comiVertragsart = New System.Windows.Forms.ComboBox
        Me.PictureBox_close = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.com_Pers = New System.Windows.Forms.ComboBox
        Me.LiV_Vertraege = New System.Windows.Forms.ListView
        Me.CH_Bezeichnung = New System.Windows.Forms.ColumnHeader
        Me.CH_Firma = New System.Windows.Forms.ColumnHeader
        Me.CH_Vertragsnummer = New System.Windows.Forms.ColumnHeader
        Me.CH_Inhaber = New System.Windows.Forms.ColumnHeader
        Me.CH_Vertragsbeginn = New System.Windows.Forms.ColumnHeader
        Me.CH_Vertragsende = New System.Windows.Forms.ColumnHeader
        Me.CH_gekuendigtZum = New System.Windows.Forms.ColumnHeader
        Me.CH_geloescht = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStrip_LiV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMILIVAendern = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMILIVLoeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DGV_VP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_DGV.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.PanelVertragsauswahl.SuspendLayout()
        Me.Panel_unten.SuspendLayout()
        Me.Panel_Filter.SuspendLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_LiV.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV_VP
        '
        Me.DGV_VP.AllowUserToAddRows = False
        Me.DGV_VP.AllowUserToDeleteRows = False
        Me.DGV_VP.AllowUserToResizeRows = False
        Me.DGV_VP.BackgroundColor = System.Drawing.Color.White
        Me.DGV_VP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_VP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_VP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_VP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_VP.ContextMenuStrip = Me.ContextMenuStrip_DGV
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_VP.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_VP.GridColor = System.Drawing.SystemColors.Control
        Me.DGV_VP.Location = New System.Drawing.Point(561, 110)
        Me.DGV_VP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DGV_VP.MultiSelect = False
        Me.DGV_VP.Name = "DGV_VP"
        Me.DGV_VP.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_VP.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_VP.RowHeadersVisible = False
        Me.DGV_VP.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_VP.RowTemplate.Height = 21
        Me.DGV_VP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_VP.ShowCellToolTips = False
        Me.DGV_VP.Size = New System.Drawing.Size(535, 617)
        Me.DGV_VP.TabIndex = 19
        Me.DGV_VP.Visible = False
        '
        'ContextMenuStrip_DGV
        '
        Me.ContextMenuStrip_DGV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÄndernToolStripMenuItem1, Me.LöschenToolStripMenuItem, Me.ToolStripSeparator2, Me.NeuToolStripMenuItemDGV})
        Me.ContextMenuStrip_DGV.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_DGV.Size = New System.Drawing.Size(203, 82)
        '
        'ÄndernToolStripMenuItem1
        '
        Me.ÄndernToolStripMenuItem1.Image = CType(resources.GetObject("ÄndernToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ÄndernToolStripMenuItem1.Name = "ÄndernToolStripMenuItem1"
        Me.ÄndernToolStripMenuItem1.Size = New System.Drawing.Size(202, 24)
        Me.ÄndernToolStripMenuItem1.Text = "Anzeigen / Ändern"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = CType(resources.GetObject("LöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(202, 24)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(199, 6)
        '
        'NeuToolStripMenuItemDGV
        '
        Me.NeuToolStripMenuItemDGV.AutoToolTip = True
        Me.NeuToolStripMenuItemDGV.Name = "NeuToolStripMenuItemDGV"
        Me.NeuToolStripMenuItemDGV.Size = New System.Drawing.Size(202, 24)
        Me.NeuToolStripMenuItemDGV.Text = "Neu anlegen"
        Me.NeuToolStripMenuItemDGV.ToolTipText = "Nur über die Neuanlage eines Vermögens/Verbindlichkeit oder Einnahme/Ausgabe mög" & _
            "lich!!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.PanelUEBS.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(1112, 49)
        Me.PanelUEBS.TabIndex = 27
        '
        'PanelVertragsauswahl
        '
        Me.PanelVertragsauswahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelVertragsauswahl.BackColor = System.Drawing.Color.Transparent
        Me.PanelVertragsauswahl.Controls.Add(Me.rad_AktiveVertraege)
        Me.PanelVertragsauswahl.Controls.Add(Me.rad_AlleVertraege)
        Me.PanelVertragsauswahl.Location = New System.Drawing.Point(808, 5)
        Me.PanelVertragsauswahl.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PanelVertragsauswahl.Name = "PanelVertragsauswahl"
        Me.PanelVertragsauswahl.Size = New System.Drawing.Size(255, 37)
        Me.PanelVertragsauswahl.TabIndex = 23
        '
        'rad_AktiveVertraege
        '
        Me.rad_AktiveVertraege.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_AktiveVertraege.AutoSize = True
        Me.rad_AktiveVertraege.Checked = True
        Me.rad_AktiveVertraege.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_AktiveVertraege.Location = New System.Drawing.Point(23, 6)
        Me.rad_AktiveVertraege.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rad_AktiveVertraege.Name = "rad_AktiveVertraege"
        Me.rad_AktiveVertraege.Size = New System.Drawing.Size(114, 27)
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
        Me.rad_AlleVertraege.Location = New System.Drawing.Point(149, 6)
        Me.rad_AlleVertraege.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rad_AlleVertraege.Name = "rad_AlleVertraege"
        Me.rad_AlleVertraege.Size = New System.Drawing.Size(99, 27)
        Me.rad_AlleVertraege.TabIndex = 22
        Me.rad_AlleVertraege.Text = "alle Verträge"
        Me.rad_AlleVertraege.UseVisualStyleBackColor = False
        '
        'lblArt
        '
        Me.lblArt.AutoSize = True
        Me.lblArt.BackColor = System.Drawing.Color.Transparent
        Me.lblArt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblArt.Location = New System.Drawing.Point(333, 18)
        Me.lblArt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblArt.Name = "lblArt"
        Me.lblArt.Size = New System.Drawing.Size(26, 17)
        Me.lblArt.TabIndex = 4
        Me.lblArt.Text = "xxx"
        '
        'Lbl_Name
        '
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lbl_Name.Location = New System.Drawing.Point(600, 18)
        Me.Lbl_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(26, 17)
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
        Me.chk_Filter.Location = New System.Drawing.Point(1078, 17)
        Me.chk_Filter.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chk_Filter.Name = "chk_Filter"
        Me.HelpProvider1.SetShowHelp(Me.chk_Filter, False)
        Me.chk_Filter.Size = New System.Drawing.Size(22, 22)
        Me.chk_Filter.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chk_Filter, "Filter")
        Me.chk_Filter.UseVisualStyleBackColor = False
        '
        'LabelUEBS
        '
        Me.LabelUEBS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(7, 6)
        Me.LabelUEBS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(136, 37)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Verträge"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rad_ListeZumSortieren
        '
        Me.rad_ListeZumSortieren.BackColor = System.Drawing.Color.Transparent
        Me.rad_ListeZumSortieren.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_ListeZumSortieren.ForeColor = System.Drawing.Color.Black
        Me.rad_ListeZumSortieren.Location = New System.Drawing.Point(552, 5)
        Me.rad_ListeZumSortieren.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rad_ListeZumSortieren.Name = "rad_ListeZumSortieren"
        Me.rad_ListeZumSortieren.Size = New System.Drawing.Size(152, 28)
        Me.rad_ListeZumSortieren.TabIndex = 6
        Me.rad_ListeZumSortieren.Text = "Liste zum Sortieren"
        Me.rad_ListeZumSortieren.UseVisualStyleBackColor = False
        '
        'rad_ListeGegliedert
        '
        Me.rad_ListeGegliedert.BackColor = System.Drawing.Color.Transparent
        Me.rad_ListeGegliedert.Checked = True
        Me.rad_ListeGegliedert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_ListeGegliedert.ForeColor = System.Drawing.Color.Black
        Me.rad_ListeGegliedert.Location = New System.Drawing.Point(417, 5)
        Me.rad_ListeGegliedert.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rad_ListeGegliedert.Name = "rad_ListeGegliedert"
        Me.rad_ListeGegliedert.Size = New System.Drawing.Size(141, 28)
        Me.rad_ListeGegliedert.TabIndex = 5
        Me.rad_ListeGegliedert.TabStop = True
        Me.rad_ListeGegliedert.Text = "gegliederte Liste"
        Me.rad_ListeGegliedert.UseVisualStyleBackColor = False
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
        Me.Panel_unten.Location = New System.Drawing.Point(0, 762)
        Me.Panel_unten.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(1112, 49)
        Me.Panel_unten.TabIndex = 28
        '
        'but_Neu
        '
        Me.but_Neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Neu.Location = New System.Drawing.Point(55, 10)
        Me.but_Neu.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_Neu.Name = "but_Neu"
        Me.but_Neu.Size = New System.Drawing.Size(80, 31)
        Me.but_Neu.TabIndex = 222
        Me.but_Neu.Text = "Neu"
        Me.but_Neu.UseVisualStyleBackColor = True
        '
        'but_DetailReportDesign
        '
        Me.but_DetailReportDesign.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_DetailReportDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_DetailReportDesign.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_DetailReportDesign.Location = New System.Drawing.Point(689, 10)
        Me.but_DetailReportDesign.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_DetailReportDesign.Name = "but_DetailReportDesign"
        Me.but_DetailReportDesign.Size = New System.Drawing.Size(147, 31)
        Me.but_DetailReportDesign.TabIndex = 221
        Me.but_DetailReportDesign.Text = "Repdesign TEST"
        Me.but_DetailReportDesign.UseVisualStyleBackColor = True
        '
        'but_ExcelExport
        '
        Me.but_ExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ExcelExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ExcelExport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.but_ExcelExport.Image = My.Resources.Resources.page_excel
        Me.but_ExcelExport.Location = New System.Drawing.Point(1035, 10)
        Me.but_ExcelExport.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_ExcelExport.Name = "but_ExcelExport"
        Me.but_ExcelExport.Size = New System.Drawing.Size(67, 31)
        Me.but_ExcelExport.TabIndex = 219
        Me.but_ExcelExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_ExcelExport.UseVisualStyleBackColor = True
        '
        'but_reportDesign
        '
        Me.but_reportDesign.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_reportDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_reportDesign.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_reportDesign.Location = New System.Drawing.Point(844, 10)
        Me.but_reportDesign.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_reportDesign.Name = "but_reportDesign"
        Me.but_reportDesign.Size = New System.Drawing.Size(108, 31)
        Me.but_reportDesign.TabIndex = 218
        Me.but_reportDesign.Text = "Reportdesign"
        Me.but_reportDesign.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.but_Hilfe, "vertraege.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.but_Hilfe, System.Windows.Forms.HelpNavigator.Topic)
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(11, 10)
        Me.but_Hilfe.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.HelpProvider1.SetShowHelp(Me.but_Hilfe, True)
        Me.but_Hilfe.Size = New System.Drawing.Size(36, 31)
        Me.but_Hilfe.TabIndex = 217
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.but_Hilfe, "Hilfe")
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_Aendern
        '
        Me.but_Aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Aendern.Location = New System.Drawing.Point(143, 10)
        Me.but_Aendern.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_Aendern.Name = "but_Aendern"
        Me.but_Aendern.Size = New System.Drawing.Size(80, 31)
        Me.but_Aendern.TabIndex = 30
        Me.but_Aendern.Text = "Ändern"
        Me.but_Aendern.UseVisualStyleBackColor = True
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.Location = New System.Drawing.Point(231, 10)
        Me.but_Loeschen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(80, 31)
        Me.but_Loeschen.TabIndex = 29
        Me.but_Loeschen.Text = "Löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'but_Anzeigen
        '
        Me.but_Anzeigen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Anzeigen.Location = New System.Drawing.Point(319, 10)
        Me.but_Anzeigen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_Anzeigen.Name = "but_Anzeigen"
        Me.but_Anzeigen.Size = New System.Drawing.Size(80, 31)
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
        Me.but_Repot.Location = New System.Drawing.Point(960, 10)
        Me.but_Repot.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_Repot.Name = "but_Repot"
        Me.but_Repot.Size = New System.Drawing.Size(67, 31)
        Me.but_Repot.TabIndex = 28
        Me.but_Repot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Repot.UseVisualStyleBackColor = True
        '
        'LabelVI
        '
        Me.LabelVI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelVI.Location = New System.Drawing.Point(439, 10)
        Me.LabelVI.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelVI.Name = "LabelVI"
        Me.LabelVI.Size = New System.Drawing.Size(233, 31)
        Me.LabelVI.TabIndex = 450
        Me.LabelVI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Filter
        '
        Me.Panel_Filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Filter.BackgroundImage = My.Resources.Resources.toolbarvl
        Me.Panel_Filter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Filter.Controls.Add(Me.Label2)
        Me.Panel_Filter.Controls.Add(Me.rad_ListeZumSortieren)
        Me.Panel_Filter.Controls.Add(Me.comiVertragsart)
        Me.Panel_Filter.Controls.Add(Me.rad_ListeGegliedert)
        Me.Panel_Filter.Controls.Add(Me.PictureBox_close)
        Me.Panel_Filter.Controls.Add(Me.Label5)
        Me.Panel_Filter.Controls.Add(Me.com_Pers)
        Me.Panel_Filter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filter.Location = New System.Drawing.Point(0, 49)
        Me.Panel_Filter.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel_Filter.Name = "Panel_Filter"
        Me.Panel_Filter.Size = New System.Drawing.Size(1112, 37)
        Me.Panel_Filter.TabIndex = 29
        Me.Panel_Filter.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 5)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 26)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Vertragsart:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiVertragsart
        '
        Me.comiVertragsart.BackColor = System.Drawing.SystemColors.Window
        Me.comiVertragsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragsart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragsart.FormattingEnabled = True
        Me.comiVertragsart.Location = New System.Drawing.Point(107, 5)
        Me.comiVertragsart.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.comiVertragsart.MaxDropDownItems = 20
        Me.comiVertragsart.Name = "comiVertragsart"
        Me.comiVertragsart.Size = New System.Drawing.Size(301, 25)
        Me.comiVertragsart.TabIndex = 19
        '
        'PictureBox_close
        '
        Me.PictureBox_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_close.Image = CType(resources.GetObject("PictureBox_close.Image"), System.Drawing.Image)
        Me.PictureBox_close.Location = New System.Drawing.Point(1072, 6)
        Me.PictureBox_close.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox_close.Name = "PictureBox_close"
        Me.PictureBox_close.Size = New System.Drawing.Size(35, 27)
        Me.PictureBox_close.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_close.TabIndex = 18
        Me.PictureBox_close.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox_close, "schließen")
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(713, 5)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 26)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "anzeigen für"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'com_Pers
        '
        Me.com_Pers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.com_Pers.BackColor = System.Drawing.SystemColors.Window
        Me.com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Pers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Pers.FormattingEnabled = True
        Me.com_Pers.Location = New System.Drawing.Point(808, 5)
        Me.com_Pers.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.com_Pers.Name = "com_Pers"
        Me.com_Pers.Size = New System.Drawing.Size(259, 25)
        Me.com_Pers.TabIndex = 17
        '
        'LiV_Vertraege
        '
        Me.LiV_Vertraege.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_Bezeichnung, Me.CH_Firma, Me.CH_Vertragsnummer, Me.CH_Inhaber, Me.CH_Vertragsbeginn, Me.CH_Vertragsende, Me.CH_gekuendigtZum, Me.CH_geloescht})
        Me.LiV_Vertraege.ContextMenuStrip = Me.ContextMenuStrip_LiV
        Me.LiV_Vertraege.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Vertraege.FullRowSelect = True
        Me.LiV_Vertraege.HideSelection = False
        Me.LiV_Vertraege.Location = New System.Drawing.Point(16, 110)
        Me.LiV_Vertraege.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LiV_Vertraege.Name = "LiV_Vertraege"
        Me.LiV_Vertraege.Size = New System.Drawing.Size(520, 616)
        Me.LiV_Vertraege.TabIndex = 21
        Me.LiV_Vertraege.UseCompatibleStateImageBehavior = False
        Me.LiV_Vertraege.View = System.Windows.Forms.View.Details
        Me.LiV_Vertraege.Visible = False
        '
        'CH_Bezeichnung
        '
        Me.CH_Bezeichnung.Text = "Bezeichnung"
        Me.CH_Bezeichnung.Width = 220
        '
        'CH_Firma
        '
        Me.CH_Firma.Text = "Vertragspartner"
        Me.CH_Firma.Width = 200
        '
        'CH_Vertragsnummer
        '
        Me.CH_Vertragsnummer.Text = "Vertragsnummer"
        Me.CH_Vertragsnummer.Width = 140
        '
        'CH_Inhaber
        '
        Me.CH_Inhaber.Text = "VI"
        Me.CH_Inhaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CH_Inhaber.Width = 30
        '
        'CH_Vertragsbeginn
        '
        Me.CH_Vertragsbeginn.Text = "Vertragsbeginn"
        Me.CH_Vertragsbeginn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CH_Vertragsbeginn.Width = 100
        '
        'CH_Vertragsende
        '
        Me.CH_Vertragsende.Text = "Vertragsende"
        Me.CH_Vertragsende.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CH_Vertragsende.Width = 100
        '
        'CH_gekuendigtZum
        '
        Me.CH_gekuendigtZum.Text = "gekündigt zum"
        Me.CH_gekuendigtZum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CH_gekuendigtZum.Width = 100
        '
        'CH_geloescht
        '
        Me.CH_geloescht.Text = "erloschen"
        Me.CH_geloescht.Width = 70
        '
        'ContextMenuStrip_LiV
        '
        Me.ContextMenuStrip_LiV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMILIVAendern, Me.TSMILIVLoeschen, Me.ToolStripSeparator1, Me.NeuToolStripMenuItem})
        Me.ContextMenuStrip_LiV.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_LiV.Size = New System.Drawing.Size(203, 82)
        '
        'TSMILIVAendern
        '
        Me.TSMILIVAendern.Image = CType(resources.GetObject("TSMILIVAendern.Image"), System.Drawing.Image)
        Me.TSMILIVAendern.Name = "TSMILIVAendern"
        Me.TSMILIVAendern.Size = New System.Drawing.Size(202, 24)
        Me.TSMILIVAendern.Text = "Anzeigen / Ändern"
        '
        'TSMILIVLoeschen
        '
        Me.TSMILIVLoeschen.Image = CType(resources.GetObject("TSMILIVLoeschen.Image"), System.Drawing.Image)
        Me.TSMILIVLoeschen.Name = "TSMILIVLoeschen"
        Me.TSMILIVLoeschen.Size = New System.Drawing.Size(202, 24)
        Me.TSMILIVLoeschen.Text = "Löschen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(199, 6)
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.AutoToolTip = True
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(202, 24)
        Me.NeuToolStripMenuItem.Text = "Neu anlegen"
        Me.NeuToolStripMenuItem.ToolTipText = "Nur über die Neuanlage eines Vermögens/Verbindlichkeit oder Einnahme/Ausgabe mög" & _
            "lich!!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 1000
        Me.ToolTip1.ReshowDelay = 100
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 500000
        Me.ToolTip2.InitialDelay = 5
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ReshowDelay = 100
        '
        'Form_Vertraege
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1112, 811)
        Me.Controls.Add(Me.DGV_VP)
        Me.Controls.Add(Me.LiV_Vertraege)
        Me.Controls.Add(Me.Panel_Filter)
        Me.Controls.Add(Me.Panel_unten)
        Me.Controls.Add(Me.PanelUEBS)
        Me.HelpProvider1.SetHelpKeyword(Me, "vertraege.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Form_Vertraege"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vermögensbilanz | Verträge"
        CType(Me.DGV_VP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_DGV.ResumeLayout(False)
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.PanelVertragsauswahl.ResumeLayout(False)
        Me.PanelVertragsauswahl.PerformLayout()
        Me.Panel_unten.ResumeLayout(False)
        Me.Panel_Filter.ResumeLayout(False)
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_LiV.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV_VP As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip_DGV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ÄndernToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents but_Anzeigen As System.Windows.Forms.Button
    Friend WithEvents but_Repot As System.Windows.Forms.Button
    Friend WithEvents but_Aendern As System.Windows.Forms.Button
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents Panel_Filter As System.Windows.Forms.Panel
    Friend WithEvents PictureBox_close As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents comiVertragsart As System.Windows.Forms.ComboBox
    Friend WithEvents lblArt As System.Windows.Forms.Label
    Friend WithEvents LiV_Vertraege As System.Windows.Forms.ListView
    Friend WithEvents rad_ListeZumSortieren As System.Windows.Forms.RadioButton
    Friend WithEvents rad_ListeGegliedert As System.Windows.Forms.RadioButton
    Friend WithEvents CH_Bezeichnung As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH_Firma As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH_Vertragsnummer As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH_Inhaber As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip_LiV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMILIVAendern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMILIVLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuToolStripMenuItemDGV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CH_Vertragsbeginn As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH_gekuendigtZum As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH_Vertragsende As System.Windows.Forms.ColumnHeader
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents rad_AlleVertraege As System.Windows.Forms.RadioButton
    Friend WithEvents rad_AktiveVertraege As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CH_geloescht As System.Windows.Forms.ColumnHeader
    Friend WithEvents PanelVertragsauswahl As System.Windows.Forms.Panel
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents but_reportDesign As System.Windows.Forms.Button
    Friend WithEvents but_ExcelExport As System.Windows.Forms.Button
    Friend WithEvents but_DetailReportDesign As System.Windows.Forms.Button
    Friend WithEvents but_Neu As System.Windows.Forms.Button
    Friend WithEvents LabelVI As System.Windows.Forms.Label
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
End Class
