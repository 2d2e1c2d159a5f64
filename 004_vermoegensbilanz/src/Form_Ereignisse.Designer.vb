<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Ereignisse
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Ereignisse))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.LabelHeute = New System.Windows.Forms.Label
        Me.Label_gefiltert = New System.Windows.Forms.Label
        Me.lbl_Name = New System.Windows.Forms.Label
        Me.Label_Erledigte = New System.Windows.Forms.Label
        Me.Label_Zeitraum = New System.Windows.Forms.Label
        Me.chk_Filter = New System.Windows.Forms.CheckBox
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.LabelHinweis = New System.Windows.Forms.Label
        Me.but_Report_intern_Details = New System.Windows.Forms.Button
        Me.but_Report_zurAush = New System.Windows.Forms.Button
        Me.but_Neu = New System.Windows.Forms.Button
        Me.but_ExcelExport = New System.Windows.Forms.Button
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_Repot_intern = New System.Windows.Forms.Button
        Me.LabelVI = New System.Windows.Forms.Label
        Me.chk_erledigteAnzeigen = New System.Windows.Forms.CheckBox
        Me.Panel_Filter = New System.Windows.Forms.Panel
        Me.com_TageAb = New System.Windows.Forms.ComboBox
        Me.LabelAnzFuer = New System.Windows.Forms.Label
        Me.com_Pers = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Com_Zeitraum = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.com_intern = New System.Windows.Forms.ComboBox
        Me.Com_Aktionsfilter = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.com_EreignisFilter = New System.Windows.Forms.ComboBox
        Me.PictureBox_close = New System.Windows.Forms.PictureBox
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_Termin = New System.Windows.Forms.ToolStripMenuItem
        Me.MandantAktivierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Neu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_erledigt = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Unerledigt = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PanelUEBS.SuspendLayout()
        Me.Panel_unten.SuspendLayout()
        Me.Panel_Filter.SuspendLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.LabelHeute)
        Me.PanelUEBS.Controls.Add(Me.Label_gefiltert)
        Me.PanelUEBS.Controls.Add(Me.lbl_Name)
        Me.PanelUEBS.Controls.Add(Me.Label_Erledigte)
        Me.PanelUEBS.Controls.Add(Me.Label_Zeitraum)
        Me.PanelUEBS.Controls.Add(Me.chk_Filter)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(856, 40)
        Me.PanelUEBS.TabIndex = 28
        '
        'LabelHeute
        '
        Me.LabelHeute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelHeute.AutoSize = True
        Me.LabelHeute.BackColor = System.Drawing.Color.Transparent
        Me.LabelHeute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LabelHeute.Location = New System.Drawing.Point(704, 15)
        Me.LabelHeute.Name = "LabelHeute"
        Me.LabelHeute.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelHeute.Size = New System.Drawing.Size(36, 13)
        Me.LabelHeute.TabIndex = 9
        Me.LabelHeute.Text = "Heute"
        '
        'Label_gefiltert
        '
        Me.Label_gefiltert.BackColor = System.Drawing.Color.Transparent
        Me.Label_gefiltert.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label_gefiltert.Image = My.Resources.Resources.Filter2HS
        Me.Label_gefiltert.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label_gefiltert.Location = New System.Drawing.Point(350, 15)
        Me.Label_gefiltert.Name = "Label_gefiltert"
        Me.Label_gefiltert.Size = New System.Drawing.Size(59, 13)
        Me.Label_gefiltert.TabIndex = 7
        Me.Label_gefiltert.Text = "      gefiltert"
        Me.Label_gefiltert.Visible = False
        '
        'lbl_Name
        '
        Me.lbl_Name.AutoSize = True
        Me.lbl_Name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lbl_Name.Location = New System.Drawing.Point(450, 15)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(35, 13)
        Me.lbl_Name.TabIndex = 8
        Me.lbl_Name.Text = "Name"
        '
        'Label_Erledigte
        '
        Me.Label_Erledigte.AutoSize = True
        Me.Label_Erledigte.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erledigte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label_Erledigte.Location = New System.Drawing.Point(300, 15)
        Me.Label_Erledigte.Name = "Label_Erledigte"
        Me.Label_Erledigte.Size = New System.Drawing.Size(21, 13)
        Me.Label_Erledigte.TabIndex = 6
        Me.Label_Erledigte.Text = "erl."
        '
        'Label_Zeitraum
        '
        Me.Label_Zeitraum.AutoSize = True
        Me.Label_Zeitraum.BackColor = System.Drawing.Color.Transparent
        Me.Label_Zeitraum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label_Zeitraum.Location = New System.Drawing.Point(169, 15)
        Me.Label_Zeitraum.Name = "Label_Zeitraum"
        Me.Label_Zeitraum.Size = New System.Drawing.Size(47, 13)
        Me.Label_Zeitraum.TabIndex = 5
        Me.Label_Zeitraum.Text = "00 Tage"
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
        Me.chk_Filter.Location = New System.Drawing.Point(825, 10)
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
        Me.LabelUEBS.Size = New System.Drawing.Size(158, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Termine - Notizen"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.LabelHinweis)
        Me.Panel_unten.Controls.Add(Me.but_Report_intern_Details)
        Me.Panel_unten.Controls.Add(Me.but_Report_zurAush)
        Me.Panel_unten.Controls.Add(Me.but_Neu)
        Me.Panel_unten.Controls.Add(Me.but_ExcelExport)
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Controls.Add(Me.but_Repot_intern)
        Me.Panel_unten.Controls.Add(Me.LabelVI)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 466)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(856, 40)
        Me.Panel_unten.TabIndex = 29
        '
        'LabelHinweis
        '
        Me.LabelHinweis.AutoSize = True
        Me.LabelHinweis.Location = New System.Drawing.Point(191, 14)
        Me.LabelHinweis.Name = "LabelHinweis"
        Me.LabelHinweis.Size = New System.Drawing.Size(0, 13)
        Me.LabelHinweis.TabIndex = 453
        '
        'but_Report_intern_Details
        '
        Me.but_Report_intern_Details.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Report_intern_Details.AutoSize = True
        Me.but_Report_intern_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Report_intern_Details.Image = My.Resources.Resources.drucker_pdf
        Me.but_Report_intern_Details.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Report_intern_Details.Location = New System.Drawing.Point(598, 8)
        Me.but_Report_intern_Details.Name = "but_Report_intern_Details"
        Me.but_Report_intern_Details.Size = New System.Drawing.Size(194, 25)
        Me.but_Report_intern_Details.TabIndex = 452
        Me.but_Report_intern_Details.Text = "für Interne Zwecke mit Details"
        Me.but_Report_intern_Details.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Report_intern_Details.UseVisualStyleBackColor = True
        '
        'but_Report_zurAush
        '
        Me.but_Report_zurAush.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Report_zurAush.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Report_zurAush.Image = My.Resources.Resources.drucker_pdf
        Me.but_Report_zurAush.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Report_zurAush.Location = New System.Drawing.Point(308, 8)
        Me.but_Report_zurAush.Name = "but_Report_zurAush"
        Me.but_Report_zurAush.Size = New System.Drawing.Size(136, 25)
        Me.but_Report_zurAush.TabIndex = 451
        Me.but_Report_zurAush.Text = "zur Aushändigung"
        Me.but_Report_zurAush.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Report_zurAush.UseVisualStyleBackColor = True
        '
        'but_Neu
        '
        Me.but_Neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Neu.Image = My.Resources.Resources.add
        Me.but_Neu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Neu.Location = New System.Drawing.Point(44, 8)
        Me.but_Neu.Name = "but_Neu"
        Me.but_Neu.Size = New System.Drawing.Size(141, 25)
        Me.but_Neu.TabIndex = 222
        Me.but_Neu.Text = "Neuen Termin anlegen"
        Me.but_Neu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Neu.UseVisualStyleBackColor = True
        '
        'but_ExcelExport
        '
        Me.but_ExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ExcelExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ExcelExport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.but_ExcelExport.Image = My.Resources.Resources.page_excel
        Me.but_ExcelExport.Location = New System.Drawing.Point(798, 8)
        Me.but_ExcelExport.Name = "but_ExcelExport"
        Me.but_ExcelExport.Size = New System.Drawing.Size(50, 25)
        Me.but_ExcelExport.TabIndex = 219
        Me.but_ExcelExport.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(8, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(29, 25)
        Me.but_Hilfe.TabIndex = 217
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_Repot_intern
        '
        Me.but_Repot_intern.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Repot_intern.AutoSize = True
        Me.but_Repot_intern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Repot_intern.Image = My.Resources.Resources.drucker_pdf
        Me.but_Repot_intern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Repot_intern.Location = New System.Drawing.Point(450, 8)
        Me.but_Repot_intern.Name = "but_Repot_intern"
        Me.but_Repot_intern.Size = New System.Drawing.Size(142, 25)
        Me.but_Repot_intern.TabIndex = 28
        Me.but_Repot_intern.Text = "für Interne Zwecke"
        Me.but_Repot_intern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Repot_intern.UseVisualStyleBackColor = True
        '
        'LabelVI
        '
        Me.LabelVI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelVI.Location = New System.Drawing.Point(538, 8)
        Me.LabelVI.Name = "LabelVI"
        Me.LabelVI.Size = New System.Drawing.Size(55, 25)
        Me.LabelVI.TabIndex = 450
        Me.LabelVI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_erledigteAnzeigen
        '
        Me.chk_erledigteAnzeigen.AutoSize = True
        Me.chk_erledigteAnzeigen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_erledigteAnzeigen.Location = New System.Drawing.Point(12, 39)
        Me.chk_erledigteAnzeigen.Name = "chk_erledigteAnzeigen"
        Me.chk_erledigteAnzeigen.Size = New System.Drawing.Size(186, 17)
        Me.chk_erledigteAnzeigen.TabIndex = 629
        Me.chk_erledigteAnzeigen.Text = "auch erledigte Termine der letzten"
        Me.chk_erledigteAnzeigen.UseVisualStyleBackColor = True
        '
        'Panel_Filter
        '
        Me.Panel_Filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Filter.Controls.Add(Me.com_TageAb)
        Me.Panel_Filter.Controls.Add(Me.LabelAnzFuer)
        Me.Panel_Filter.Controls.Add(Me.com_Pers)
        Me.Panel_Filter.Controls.Add(Me.Label4)
        Me.Panel_Filter.Controls.Add(Me.Com_Zeitraum)
        Me.Panel_Filter.Controls.Add(Me.Label3)
        Me.Panel_Filter.Controls.Add(Me.com_intern)
        Me.Panel_Filter.Controls.Add(Me.Com_Aktionsfilter)
        Me.Panel_Filter.Controls.Add(Me.chk_erledigteAnzeigen)
        Me.Panel_Filter.Controls.Add(Me.Label1)
        Me.Panel_Filter.Controls.Add(Me.Label2)
        Me.Panel_Filter.Controls.Add(Me.com_EreignisFilter)
        Me.Panel_Filter.Controls.Add(Me.PictureBox_close)
        Me.Panel_Filter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filter.Location = New System.Drawing.Point(0, 40)
        Me.Panel_Filter.Name = "Panel_Filter"
        Me.Panel_Filter.Size = New System.Drawing.Size(856, 68)
        Me.Panel_Filter.TabIndex = 30
        Me.Panel_Filter.Visible = False
        '
        'com_TageAb
        '
        Me.com_TageAb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_TageAb.FormattingEnabled = True
        Me.com_TageAb.Items.AddRange(New Object() {"alle", "  7 Tage", " 14 Tage", " 30 Tage", " 90 Tage", "365 Tage"})
        Me.com_TageAb.Location = New System.Drawing.Point(198, 37)
        Me.com_TageAb.Name = "com_TageAb"
        Me.com_TageAb.Size = New System.Drawing.Size(74, 21)
        Me.com_TageAb.TabIndex = 640
        Me.com_TageAb.Visible = False
        '
        'LabelAnzFuer
        '
        Me.LabelAnzFuer.AutoSize = True
        Me.LabelAnzFuer.Location = New System.Drawing.Point(305, 14)
        Me.LabelAnzFuer.Name = "LabelAnzFuer"
        Me.LabelAnzFuer.Size = New System.Drawing.Size(65, 13)
        Me.LabelAnzFuer.TabIndex = 642
        Me.LabelAnzFuer.Text = "anzeigen für"
        Me.LabelAnzFuer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'com_Pers
        '
        Me.com_Pers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Pers.FormattingEnabled = True
        Me.com_Pers.Location = New System.Drawing.Point(373, 10)
        Me.com_Pers.Name = "com_Pers"
        Me.com_Pers.Size = New System.Drawing.Size(195, 21)
        Me.com_Pers.TabIndex = 643
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(583, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 639
        Me.Label4.Text = "Aktions-Filter"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Com_Zeitraum
        '
        Me.Com_Zeitraum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Com_Zeitraum.FormattingEnabled = True
        Me.Com_Zeitraum.Items.AddRange(New Object() {"alle", "  7 Tage  - 1 Woche", " 14 Tage - 2 Wochen", " 30 Tage - 1 Mon", " 90 Tage - 3 Mon ", "365 Tage -1 Jahr"})
        Me.Com_Zeitraum.Location = New System.Drawing.Point(137, 10)
        Me.Com_Zeitraum.Name = "Com_Zeitraum"
        Me.Com_Zeitraum.Size = New System.Drawing.Size(135, 21)
        Me.Com_Zeitraum.TabIndex = 637
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(290, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 636
        Me.Label3.Text = "interne Termine"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'com_intern
        '
        Me.com_intern.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_intern.FormattingEnabled = True
        Me.com_intern.Items.AddRange(New Object() {"", "ohne interne Termine", "nur interne Termine"})
        Me.com_intern.Location = New System.Drawing.Point(373, 37)
        Me.com_intern.Name = "com_intern"
        Me.com_intern.Size = New System.Drawing.Size(195, 21)
        Me.com_intern.TabIndex = 635
        '
        'Com_Aktionsfilter
        '
        Me.Com_Aktionsfilter.BackColor = System.Drawing.SystemColors.Window
        Me.Com_Aktionsfilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Com_Aktionsfilter.FormattingEnabled = True
        Me.Com_Aktionsfilter.Items.AddRange(New Object() {"", "asdfsadfasdf", "asdfasdfs", "asdfasdf", "asfasdf"})
        Me.Com_Aktionsfilter.Location = New System.Drawing.Point(653, 37)
        Me.Com_Aktionsfilter.MaxDropDownItems = 20
        Me.Com_Aktionsfilter.Name = "Com_Aktionsfilter"
        Me.Com_Aktionsfilter.Size = New System.Drawing.Size(140, 21)
        Me.Com_Aktionsfilter.TabIndex = 638
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 630
        Me.Label1.Text = "Termine der nächsten"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(581, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Ereignis-Filter"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'com_EreignisFilter
        '
        Me.com_EreignisFilter.BackColor = System.Drawing.SystemColors.Window
        Me.com_EreignisFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_EreignisFilter.FormattingEnabled = True
        Me.com_EreignisFilter.Items.AddRange(New Object() {"", "asdfsadfasdf", "asdfasdfs", "asdfasdf", "asfasdf"})
        Me.com_EreignisFilter.Location = New System.Drawing.Point(653, 10)
        Me.com_EreignisFilter.MaxDropDownItems = 20
        Me.com_EreignisFilter.Name = "com_EreignisFilter"
        Me.com_EreignisFilter.Size = New System.Drawing.Size(140, 21)
        Me.com_EreignisFilter.TabIndex = 19
        '
        'PictureBox_close
        '
        Me.PictureBox_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_close.Image = CType(resources.GetObject("PictureBox_close.Image"), System.Drawing.Image)
        Me.PictureBox_close.Location = New System.Drawing.Point(822, 24)
        Me.PictureBox_close.Name = "PictureBox_close"
        Me.PictureBox_close.Size = New System.Drawing.Size(26, 22)
        Me.PictureBox_close.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_close.TabIndex = 18
        Me.PictureBox_close.TabStop = False
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.DGV.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(852, 354)
        Me.DGV.StandardTab = True
        Me.DGV.TabIndex = 31
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_Termin, Me.MandantAktivierenToolStripMenuItem, Me.TSMI_Neu, Me.ToolStripSeparator1, Me.TSMI_erledigt, Me.TSMI_Unerledigt})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(177, 120)
        '
        'TSMI_Termin
        '
        Me.TSMI_Termin.Image = My.Resources.Resources.magnifier
        Me.TSMI_Termin.Name = "TSMI_Termin"
        Me.TSMI_Termin.Size = New System.Drawing.Size(176, 22)
        Me.TSMI_Termin.Text = "Termin aufrufen"
        '
        'MandantAktivierenToolStripMenuItem
        '
        Me.MandantAktivierenToolStripMenuItem.Image = My.Resources.Resources.status_online
        Me.MandantAktivierenToolStripMenuItem.Name = "MandantAktivierenToolStripMenuItem"
        Me.MandantAktivierenToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.MandantAktivierenToolStripMenuItem.Text = "Mandant aktivieren"
        '
        'TSMI_Neu
        '
        Me.TSMI_Neu.Image = My.Resources.Resources.add
        Me.TSMI_Neu.Name = "TSMI_Neu"
        Me.TSMI_Neu.Size = New System.Drawing.Size(176, 22)
        Me.TSMI_Neu.Text = "Neu anlegen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(173, 6)
        '
        'TSMI_erledigt
        '
        Me.TSMI_erledigt.Image = My.Resources.Resources.tick
        Me.TSMI_erledigt.Name = "TSMI_erledigt"
        Me.TSMI_erledigt.Size = New System.Drawing.Size(176, 22)
        Me.TSMI_erledigt.Text = "erledigt setzen"
        '
        'TSMI_Unerledigt
        '
        Me.TSMI_Unerledigt.Name = "TSMI_Unerledigt"
        Me.TSMI_Unerledigt.Size = New System.Drawing.Size(176, 22)
        Me.TSMI_Unerledigt.Text = "unerledigt setzen"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.DGV)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 108)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(856, 358)
        Me.Panel1.TabIndex = 32
        '
        'Form_Ereignisse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(856, 506)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel_Filter)
        Me.Controls.Add(Me.Panel_unten)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_Ereignisse"
        Me.Text = "Form_Ereignisse"
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.Panel_unten.ResumeLayout(False)
        Me.Panel_unten.PerformLayout()
        Me.Panel_Filter.ResumeLayout(False)
        Me.Panel_Filter.PerformLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents but_Neu As System.Windows.Forms.Button
    Friend WithEvents but_ExcelExport As System.Windows.Forms.Button
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents but_Repot_intern As System.Windows.Forms.Button
    Friend WithEvents LabelVI As System.Windows.Forms.Label
    Friend WithEvents Panel_Filter As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents com_EreignisFilter As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox_close As System.Windows.Forms.PictureBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_Termin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Neu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMI_erledigt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Unerledigt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chk_erledigteAnzeigen As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents com_intern As System.Windows.Forms.ComboBox
    Friend WithEvents Com_Zeitraum As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Com_Aktionsfilter As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents but_Report_zurAush As System.Windows.Forms.Button
    Friend WithEvents but_Report_intern_Details As System.Windows.Forms.Button
    Friend WithEvents com_TageAb As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Erledigte As System.Windows.Forms.Label
    Friend WithEvents Label_Zeitraum As System.Windows.Forms.Label
    Friend WithEvents Label_gefiltert As System.Windows.Forms.Label
    Friend WithEvents LabelAnzFuer As System.Windows.Forms.Label
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents LabelHeute As System.Windows.Forms.Label
    Friend WithEvents LabelHinweis As System.Windows.Forms.Label
    Friend WithEvents MandantAktivierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
