Partial Class Form_Fondssparen
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Fondssparen))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lbl_Uebs = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.but_aendernV = New System.Windows.Forms.Button
        Me.but_LoeschenDGVRV = New System.Windows.Forms.Button
        Me.but_NeuV = New System.Windows.Forms.Button
        Me.DGV_V = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_V_Neu = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_V_Aendern = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_V_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.txt_Memo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label_gesperrtBis = New System.Windows.Forms.Label
        Me.chk_VL = New System.Windows.Forms.CheckBox
        Me.dtp_Vertragsende = New System.Windows.Forms.DateTimePicker
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.lblwNettoaufwand = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblwErloes = New System.Windows.Forms.Label
        Me.lbldKursdatum = New System.Windows.Forms.Label
        Me.dtp_dAnteile = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblwEinbezahlt = New System.Windows.Forms.Label
        Me.lblpAktKurs = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblpRendite = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblwErtragGesamt = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txt5Nominalbetrag = New System.Windows.Forms.TextBox
        Me.lblwKursWertW = New System.Windows.Forms.Label
        Me.but_rechnerDepotstand = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblwKurswertEuro = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.but_InfoRendite = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.LabelW3 = New System.Windows.Forms.Label
        Me.LabelW1 = New System.Windows.Forms.Label
        Me.labelInsgesEinbezahltBis = New System.Windows.Forms.Label
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.but_aendern = New System.Windows.Forms.Button
        Me.but_LoeschenDGVR = New System.Windows.Forms.Button
        Me.but_Neu = New System.Windows.Forms.Button
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AB = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Betrag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Intervall = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Dyn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.LabelDepotNr = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Com_Portfolio = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.lbl_Fondsgesellschaft = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.comiVerwendung = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.lbl_Inhaber = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.lbl_KreditSicherheit = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TabPageWP = New System.Windows.Forms.TabPage
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.but_zurueck = New System.Windows.Forms.Button
        Me.but_weiter = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.but_ok = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_KontoAufloesen = New System.Windows.Forms.Button
        Me.chk_KontoAufgeloest = New System.Windows.Forms.CheckBox
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.lbl_VerwendungText = New System.Windows.Forms.Label
        Me.but_VwzDetails = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.DGV_V, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Uebs
        '
        Me.lbl_Uebs.BackColor = System.Drawing.Color.FromArgb(CType(CType(92, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Uebs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uebs.ForeColor = System.Drawing.Color.White
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(1014, 28)
        Me.lbl_Uebs.TabIndex = 0
        Me.lbl_Uebs.Text = " Fondsbezeichnung"
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPageWP)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(42, 22)
        Me.TabControl1.Location = New System.Drawing.Point(3, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1012, 617)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupControl1)
        Me.TabPage1.Controls.Add(Me.GroupControl5)
        Me.TabPage1.Controls.Add(Me.GroupControl4)
        Me.TabPage1.Controls.Add(Me.GroupControl3)
        Me.TabPage1.Controls.Add(Me.GroupControl2)
        Me.TabPage1.Controls.Add(Me.GroupControl6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1004, 587)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = " Fondssparen "
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.but_aendernV)
        Me.GroupControl1.Controls.Add(Me.but_LoeschenDGVRV)
        Me.GroupControl1.Controls.Add(Me.but_NeuV)
        Me.GroupControl1.Controls.Add(Me.DGV_V)
        Me.GroupControl1.Location = New System.Drawing.Point(441, 212)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(560, 147)
        Me.GroupControl1.TabIndex = 4
        Me.GroupControl1.Text = "Verkaufserlöse"
        Me.ToolTip1.SetToolTip(Me.GroupControl1, "Nutzen Sie das Kontextmenü (rechte Maustaste)")
        '
        'but_aendernV
        '
        Me.but_aendernV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_aendernV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_aendernV.FlatAppearance.BorderSize = 0
        Me.but_aendernV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_aendernV.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_aendernV.ForeColor = System.Drawing.Color.Gray
        Me.but_aendernV.Location = New System.Drawing.Point(441, 0)
        Me.but_aendernV.Name = "but_aendernV"
        Me.but_aendernV.Size = New System.Drawing.Size(45, 19)
        Me.but_aendernV.TabIndex = 2
        Me.but_aendernV.Text = "Ändern"
        '
        'but_LoeschenDGVRV
        '
        Me.but_LoeschenDGVRV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_LoeschenDGVRV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_LoeschenDGVRV.FlatAppearance.BorderSize = 0
        Me.but_LoeschenDGVRV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_LoeschenDGVRV.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_LoeschenDGVRV.ForeColor = System.Drawing.Color.Gray
        Me.but_LoeschenDGVRV.Location = New System.Drawing.Point(492, 0)
        Me.but_LoeschenDGVRV.Name = "but_LoeschenDGVRV"
        Me.but_LoeschenDGVRV.Size = New System.Drawing.Size(50, 19)
        Me.but_LoeschenDGVRV.TabIndex = 3
        Me.but_LoeschenDGVRV.Text = "Löschen"
        '
        'but_NeuV
        '
        Me.but_NeuV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_NeuV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuV.FlatAppearance.BorderSize = 0
        Me.but_NeuV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_NeuV.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_NeuV.ForeColor = System.Drawing.Color.Gray
        Me.but_NeuV.Location = New System.Drawing.Point(405, 0)
        Me.but_NeuV.Name = "but_NeuV"
        Me.but_NeuV.Size = New System.Drawing.Size(30, 19)
        Me.but_NeuV.TabIndex = 1
        Me.but_NeuV.Text = "Neu"
        '
        'DGV_V
        '
        Me.DGV_V.AllowUserToAddRows = False
        Me.DGV_V.AllowUserToDeleteRows = False
        Me.DGV_V.AllowUserToResizeRows = False
        Me.DGV_V.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.DGV_V.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_V.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_V.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_V.ColumnHeadersHeight = 22
        Me.DGV_V.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_V.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.DGV_V.ContextMenuStrip = Me.ContextMenuStrip2
        Me.DGV_V.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_V.GridColor = System.Drawing.SystemColors.Control
        Me.DGV_V.Location = New System.Drawing.Point(2, 20)
        Me.DGV_V.MultiSelect = False
        Me.DGV_V.Name = "DGV_V"
        Me.DGV_V.ReadOnly = True
        Me.DGV_V.RowHeadersVisible = False
        Me.DGV_V.RowHeadersWidth = 36
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DGV_V.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_V.RowTemplate.Height = 21
        Me.DGV_V.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_V.ShowEditingIcon = False
        Me.DGV_V.Size = New System.Drawing.Size(556, 125)
        Me.DGV_V.TabIndex = 0
        Me.DGV_V.TabStop = False
        Me.ToolTip1.SetToolTip(Me.DGV_V, "Bitte nutzen Sie das Kontextmenü (rechte Maustaste)")
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 5
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn2.HeaderText = "am"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.HeaderText = "Bezeichnung"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn5.HeaderText = "Beitrag"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_V_Neu, Me.TSMI_V_Aendern, Me.TSMI_V_Loeschen})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.ShowImageMargin = False
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(94, 70)
        '
        'TSMI_V_Neu
        '
        Me.TSMI_V_Neu.Name = "TSMI_V_Neu"
        Me.TSMI_V_Neu.Size = New System.Drawing.Size(93, 22)
        Me.TSMI_V_Neu.Text = "Neu"
        '
        'TSMI_V_Aendern
        '
        Me.TSMI_V_Aendern.Name = "TSMI_V_Aendern"
        Me.TSMI_V_Aendern.Size = New System.Drawing.Size(93, 22)
        Me.TSMI_V_Aendern.Text = "Ändern"
        '
        'TSMI_V_Loeschen
        '
        Me.TSMI_V_Loeschen.Name = "TSMI_V_Loeschen"
        Me.TSMI_V_Loeschen.Size = New System.Drawing.Size(93, 22)
        Me.TSMI_V_Loeschen.Text = "Löschen"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.txt_Memo)
        Me.GroupControl5.Controls.Add(Me.Label1)
        Me.GroupControl5.Controls.Add(Me.Label_gesperrtBis)
        Me.GroupControl5.Controls.Add(Me.chk_VL)
        Me.GroupControl5.Controls.Add(Me.dtp_Vertragsende)
        Me.GroupControl5.Location = New System.Drawing.Point(3, 212)
        Me.GroupControl5.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(432, 202)
        Me.GroupControl5.TabIndex = 1
        Me.GroupControl5.Text = " Sonstiges"
        '
        'txt_Memo
        '
        Me.txt_Memo.AcceptsReturn = True
        Me.txt_Memo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txt_Memo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Memo.Location = New System.Drawing.Point(2, 109)
        Me.txt_Memo.MaxLength = 5000
        Me.txt_Memo.Multiline = True
        Me.txt_Memo.Name = "txt_Memo"
        Me.txt_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Memo.Size = New System.Drawing.Size(428, 91)
        Me.txt_Memo.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.TabIndex = 174
        Me.Label1.Text = "Bemerkungen:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_gesperrtBis
        '
        Me.Label_gesperrtBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_gesperrtBis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_gesperrtBis.Location = New System.Drawing.Point(38, 46)
        Me.Label_gesperrtBis.Name = "Label_gesperrtBis"
        Me.Label_gesperrtBis.Size = New System.Drawing.Size(78, 20)
        Me.Label_gesperrtBis.TabIndex = 174
        Me.Label_gesperrtBis.Text = "gesperrt bis"
        Me.Label_gesperrtBis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label_gesperrtBis, "gemäß VermBiG")
        Me.Label_gesperrtBis.Visible = False
        '
        'chk_VL
        '
        Me.chk_VL.AutoSize = True
        Me.chk_VL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_VL.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_VL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_VL.Location = New System.Drawing.Point(8, 25)
        Me.chk_VL.Name = "chk_VL"
        Me.chk_VL.Size = New System.Drawing.Size(252, 19)
        Me.chk_VL.TabIndex = 0
        Me.chk_VL.Text = "Anlage vermögenswirksamer Leistungen"
        Me.chk_VL.UseVisualStyleBackColor = True
        '
        'dtp_Vertragsende
        '
        Me.dtp_Vertragsende.CalendarFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Vertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Vertragsende.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Vertragsende.Location = New System.Drawing.Point(135, 46)
        Me.dtp_Vertragsende.Name = "dtp_Vertragsende"
        Me.dtp_Vertragsende.Size = New System.Drawing.Size(100, 21)
        Me.dtp_Vertragsende.TabIndex = 1
        Me.dtp_Vertragsende.Visible = False
        '
        'GroupControl4
        '
        Me.GroupControl4.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupControl4.Appearance.Options.UseBackColor = True
        Me.GroupControl4.CaptionLocation = DevExpress.Utils.Locations.Right
        Me.GroupControl4.Controls.Add(Me.lblwNettoaufwand)
        Me.GroupControl4.Controls.Add(Me.Label6)
        Me.GroupControl4.Controls.Add(Me.lblwErloes)
        Me.GroupControl4.Controls.Add(Me.lbldKursdatum)
        Me.GroupControl4.Controls.Add(Me.dtp_dAnteile)
        Me.GroupControl4.Controls.Add(Me.Label2)
        Me.GroupControl4.Controls.Add(Me.lblwEinbezahlt)
        Me.GroupControl4.Controls.Add(Me.lblpAktKurs)
        Me.GroupControl4.Controls.Add(Me.Label35)
        Me.GroupControl4.Controls.Add(Me.Label7)
        Me.GroupControl4.Controls.Add(Me.lblpRendite)
        Me.GroupControl4.Controls.Add(Me.Label18)
        Me.GroupControl4.Controls.Add(Me.lblwErtragGesamt)
        Me.GroupControl4.Controls.Add(Me.Label19)
        Me.GroupControl4.Controls.Add(Me.Label17)
        Me.GroupControl4.Controls.Add(Me.txt5Nominalbetrag)
        Me.GroupControl4.Controls.Add(Me.lblwKursWertW)
        Me.GroupControl4.Controls.Add(Me.but_rechnerDepotstand)
        Me.GroupControl4.Controls.Add(Me.Label32)
        Me.GroupControl4.Controls.Add(Me.Label10)
        Me.GroupControl4.Controls.Add(Me.lblwKurswertEuro)
        Me.GroupControl4.Controls.Add(Me.Label9)
        Me.GroupControl4.Controls.Add(Me.Label5)
        Me.GroupControl4.Controls.Add(Me.but_InfoRendite)
        Me.GroupControl4.Controls.Add(Me.Label4)
        Me.GroupControl4.Controls.Add(Me.Label3)
        Me.GroupControl4.Controls.Add(Me.Label13)
        Me.GroupControl4.Controls.Add(Me.LabelW3)
        Me.GroupControl4.Controls.Add(Me.LabelW1)
        Me.GroupControl4.Controls.Add(Me.labelInsgesEinbezahltBis)
        Me.GroupControl4.Location = New System.Drawing.Point(441, 365)
        Me.GroupControl4.LookAndFeel.SkinName = "Blue"
        Me.GroupControl4.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GroupControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(560, 219)
        Me.GroupControl4.TabIndex = 3
        Me.GroupControl4.Text = " Aktuell"
        '
        'lblwNettoaufwand
        '
        Me.lblwNettoaufwand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwNettoaufwand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwNettoaufwand.Location = New System.Drawing.Point(135, 125)
        Me.lblwNettoaufwand.Name = "lblwNettoaufwand"
        Me.lblwNettoaufwand.Size = New System.Drawing.Size(100, 23)
        Me.lblwNettoaufwand.TabIndex = 453
        Me.lblwNettoaufwand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblwNettoaufwand, "Su Ansparraten - Su Verkaufserlöse")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(276, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 15)
        Me.Label6.TabIndex = 450
        Me.Label6.Text = "vom"
        '
        'lblwErloes
        '
        Me.lblwErloes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwErloes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblwErloes.Location = New System.Drawing.Point(457, 124)
        Me.lblwErloes.Name = "lblwErloes"
        Me.lblwErloes.Size = New System.Drawing.Size(80, 23)
        Me.lblwErloes.TabIndex = 451
        Me.lblwErloes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblwErloes, "Summe der Verkaufserlöse")
        '
        'lbldKursdatum
        '
        Me.lbldKursdatum.BackColor = System.Drawing.Color.Transparent
        Me.lbldKursdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldKursdatum.Location = New System.Drawing.Point(312, 52)
        Me.lbldKursdatum.Name = "lbldKursdatum"
        Me.lbldKursdatum.Size = New System.Drawing.Size(100, 21)
        Me.lbldKursdatum.TabIndex = 447
        Me.lbldKursdatum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtp_dAnteile
        '
        Me.dtp_dAnteile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_dAnteile.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_dAnteile.Location = New System.Drawing.Point(312, 28)
        Me.dtp_dAnteile.MinDate = New Date(2001, 1, 1, 0, 0, 0, 0)
        Me.dtp_dAnteile.Name = "dtp_dAnteile"
        Me.dtp_dAnteile.Size = New System.Drawing.Size(100, 21)
        Me.dtp_dAnteile.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(276, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 15)
        Me.Label2.TabIndex = 449
        Me.Label2.Text = "zum"
        '
        'lblwEinbezahlt
        '
        Me.lblwEinbezahlt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwEinbezahlt.ForeColor = System.Drawing.Color.Maroon
        Me.lblwEinbezahlt.Location = New System.Drawing.Point(373, 124)
        Me.lblwEinbezahlt.Name = "lblwEinbezahlt"
        Me.lblwEinbezahlt.Size = New System.Drawing.Size(80, 23)
        Me.lblwEinbezahlt.TabIndex = 447
        Me.lblwEinbezahlt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblwEinbezahlt, "Summe der Ansparraten")
        '
        'lblpAktKurs
        '
        Me.lblpAktKurs.BackColor = System.Drawing.Color.Transparent
        Me.lblpAktKurs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpAktKurs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpAktKurs.Location = New System.Drawing.Point(135, 52)
        Me.lblpAktKurs.Name = "lblpAktKurs"
        Me.lblpAktKurs.Size = New System.Drawing.Size(100, 23)
        Me.lblpAktKurs.TabIndex = 443
        Me.lblpAktKurs.Text = "0,00"
        Me.lblpAktKurs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(135, 110)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(280, 2)
        Me.Label35.TabIndex = 448
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 21)
        Me.Label7.TabIndex = 423
        Me.Label7.Text = "Anteile"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblpRendite
        '
        Me.lblpRendite.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpRendite.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpRendite.Location = New System.Drawing.Point(135, 172)
        Me.lblpRendite.Name = "lblpRendite"
        Me.lblpRendite.Size = New System.Drawing.Size(100, 23)
        Me.lblpRendite.TabIndex = 447
        Me.lblpRendite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(5, 149)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(124, 21)
        Me.Label18.TabIndex = 430
        Me.Label18.Text = "Gewinn gesamt"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblwErtragGesamt
        '
        Me.lblwErtragGesamt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwErtragGesamt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwErtragGesamt.Location = New System.Drawing.Point(135, 148)
        Me.lblwErtragGesamt.Name = "lblwErtragGesamt"
        Me.lblwErtragGesamt.Size = New System.Drawing.Size(100, 23)
        Me.lblwErtragGesamt.TabIndex = 447
        Me.lblwErtragGesamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(5, 173)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(129, 18)
        Me.Label19.TabIndex = 432
        Me.Label19.Text = "Rendite (bis heute)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(5, 125)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(129, 21)
        Me.Label17.TabIndex = 428
        Me.Label17.Text = "- Netto Aufwand"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label17, "Ansparraten - Verk.Erlöse")
        '
        'txt5Nominalbetrag
        '
        Me.txt5Nominalbetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5Nominalbetrag.Location = New System.Drawing.Point(135, 28)
        Me.txt5Nominalbetrag.Name = "txt5Nominalbetrag"
        Me.txt5Nominalbetrag.Size = New System.Drawing.Size(100, 21)
        Me.txt5Nominalbetrag.TabIndex = 0
        Me.txt5Nominalbetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblwKursWertW
        '
        Me.lblwKursWertW.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwKursWertW.Location = New System.Drawing.Point(279, 76)
        Me.lblwKursWertW.Name = "lblwKursWertW"
        Me.lblwKursWertW.Size = New System.Drawing.Size(102, 23)
        Me.lblwKursWertW.TabIndex = 445
        Me.lblwKursWertW.Text = "0,00"
        Me.lblwKursWertW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblwKursWertW.Visible = False
        '
        'but_rechnerDepotstand
        '
        Me.but_rechnerDepotstand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_rechnerDepotstand.Image = CType(resources.GetObject("but_rechnerDepotstand.Image"), System.Drawing.Image)
        Me.but_rechnerDepotstand.Location = New System.Drawing.Point(449, 169)
        Me.but_rechnerDepotstand.Name = "but_rechnerDepotstand"
        Me.but_rechnerDepotstand.Size = New System.Drawing.Size(85, 23)
        Me.but_rechnerDepotstand.TabIndex = 2
        Me.but_rechnerDepotstand.Text = "berechnen"
        Me.but_rechnerDepotstand.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(237, 80)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(33, 15)
        Me.Label32.TabIndex = 443
        Me.Label32.Text = "EUR"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 21)
        Me.Label10.TabIndex = 426
        Me.Label10.Text = "x Preis pro Anteil"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label10, "Rückkaufswert bzw. Kurs")
        '
        'lblwKurswertEuro
        '
        Me.lblwKurswertEuro.BackColor = System.Drawing.Color.Transparent
        Me.lblwKurswertEuro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwKurswertEuro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwKurswertEuro.Location = New System.Drawing.Point(135, 76)
        Me.lblwKurswertEuro.Name = "lblwKurswertEuro"
        Me.lblwKurswertEuro.Size = New System.Drawing.Size(100, 23)
        Me.lblwKurswertEuro.TabIndex = 442
        Me.lblwKurswertEuro.Text = "0,00"
        Me.lblwKurswertEuro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(5, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(129, 21)
        Me.Label9.TabIndex = 425
        Me.Label9.Text = "Gesamtkurswert"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(237, 175)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 15)
        Me.Label5.TabIndex = 434
        Me.Label5.Text = "%"
        '
        'but_InfoRendite
        '
        Me.but_InfoRendite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoRendite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoRendite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoRendite.Location = New System.Drawing.Point(425, 169)
        Me.but_InfoRendite.Name = "but_InfoRendite"
        Me.but_InfoRendite.Size = New System.Drawing.Size(23, 23)
        Me.but_InfoRendite.TabIndex = 5
        Me.but_InfoRendite.TabStop = False
        Me.but_InfoRendite.Text = "i"
        Me.but_InfoRendite.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(237, 151)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 15)
        Me.Label4.TabIndex = 433
        Me.Label4.Text = "EUR"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(237, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 15)
        Me.Label3.TabIndex = 433
        Me.Label3.Text = "EUR"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(237, 30)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 15)
        Me.Label13.TabIndex = 433
        Me.Label13.Text = "Stück"
        '
        'LabelW3
        '
        Me.LabelW3.AutoSize = True
        Me.LabelW3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelW3.Location = New System.Drawing.Point(383, 79)
        Me.LabelW3.Name = "LabelW3"
        Me.LabelW3.Size = New System.Drawing.Size(33, 15)
        Me.LabelW3.TabIndex = 433
        Me.LabelW3.Text = "EUR"
        Me.LabelW3.Visible = False
        '
        'LabelW1
        '
        Me.LabelW1.AutoSize = True
        Me.LabelW1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelW1.Location = New System.Drawing.Point(237, 54)
        Me.LabelW1.Name = "LabelW1"
        Me.LabelW1.Size = New System.Drawing.Size(33, 15)
        Me.LabelW1.TabIndex = 433
        Me.LabelW1.Text = "EUR"
        '
        'labelInsgesEinbezahltBis
        '
        Me.labelInsgesEinbezahltBis.BackColor = System.Drawing.Color.Transparent
        Me.labelInsgesEinbezahltBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelInsgesEinbezahltBis.Location = New System.Drawing.Point(276, 125)
        Me.labelInsgesEinbezahltBis.Name = "labelInsgesEinbezahltBis"
        Me.labelInsgesEinbezahltBis.Size = New System.Drawing.Size(96, 21)
        Me.labelInsgesEinbezahltBis.TabIndex = 446
        Me.labelInsgesEinbezahltBis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.but_aendern)
        Me.GroupControl3.Controls.Add(Me.but_LoeschenDGVR)
        Me.GroupControl3.Controls.Add(Me.but_Neu)
        Me.GroupControl3.Controls.Add(Me.DGV)
        Me.GroupControl3.Location = New System.Drawing.Point(441, 6)
        Me.GroupControl3.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(560, 200)
        Me.GroupControl3.TabIndex = 2
        Me.GroupControl3.Text = "Ansparraten"
        Me.ToolTip1.SetToolTip(Me.GroupControl3, "Nutzen Sie das Kontextmenü (rechte Maustaste)")
        '
        'but_aendern
        '
        Me.but_aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_aendern.FlatAppearance.BorderSize = 0
        Me.but_aendern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_aendern.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_aendern.ForeColor = System.Drawing.Color.Gray
        Me.but_aendern.Location = New System.Drawing.Point(441, 0)
        Me.but_aendern.Name = "but_aendern"
        Me.but_aendern.Size = New System.Drawing.Size(45, 19)
        Me.but_aendern.TabIndex = 2
        Me.but_aendern.Text = "Ändern"
        '
        'but_LoeschenDGVR
        '
        Me.but_LoeschenDGVR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_LoeschenDGVR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_LoeschenDGVR.FlatAppearance.BorderSize = 0
        Me.but_LoeschenDGVR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_LoeschenDGVR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_LoeschenDGVR.ForeColor = System.Drawing.Color.Gray
        Me.but_LoeschenDGVR.Location = New System.Drawing.Point(492, 0)
        Me.but_LoeschenDGVR.Name = "but_LoeschenDGVR"
        Me.but_LoeschenDGVR.Size = New System.Drawing.Size(50, 19)
        Me.but_LoeschenDGVR.TabIndex = 3
        Me.but_LoeschenDGVR.Text = "Löschen"
        '
        'but_Neu
        '
        Me.but_Neu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Neu.FlatAppearance.BorderSize = 0
        Me.but_Neu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_Neu.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Neu.ForeColor = System.Drawing.Color.Gray
        Me.but_Neu.Location = New System.Drawing.Point(405, 0)
        Me.but_Neu.Name = "but_Neu"
        Me.but_Neu.Size = New System.Drawing.Size(30, 19)
        Me.but_Neu.TabIndex = 1
        Me.but_Neu.Text = "Neu"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV.ColumnHeadersHeight = 22
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.AB, Me.Bis, Me.Bezeichnung, Me.Betrag, Me.Intervall, Me.Dyn})
        Me.DGV.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.SystemColors.Control
        Me.DGV.Location = New System.Drawing.Point(2, 20)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowHeadersWidth = 36
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DGV.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV.RowTemplate.Height = 21
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.ShowEditingIcon = False
        Me.DGV.Size = New System.Drawing.Size(556, 178)
        Me.DGV.TabIndex = 0
        Me.DGV.TabStop = False
        Me.ToolTip1.SetToolTip(Me.DGV, "Bitte nutzen Sie das Kontextmenü (rechte Maustaste)")
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 5
        '
        'AB
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "d"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.AB.DefaultCellStyle = DataGridViewCellStyle8
        Me.AB.HeaderText = "ab"
        Me.AB.Name = "AB"
        Me.AB.ReadOnly = True
        Me.AB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AB.Width = 70
        '
        'Bis
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "d"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Bis.DefaultCellStyle = DataGridViewCellStyle9
        Me.Bis.HeaderText = "bis inkl."
        Me.Bis.Name = "Bis"
        Me.Bis.ReadOnly = True
        Me.Bis.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Bis.Width = 70
        '
        'Bezeichnung
        '
        Me.Bezeichnung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.ReadOnly = True
        '
        'Betrag
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Betrag.DefaultCellStyle = DataGridViewCellStyle10
        Me.Betrag.HeaderText = "Beitrag"
        Me.Betrag.Name = "Betrag"
        Me.Betrag.ReadOnly = True
        Me.Betrag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Betrag.Width = 80
        '
        'Intervall
        '
        Me.Intervall.HeaderText = "Intervall"
        Me.Intervall.Name = "Intervall"
        Me.Intervall.ReadOnly = True
        Me.Intervall.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Dyn
        '
        Me.Dyn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Dyn.DefaultCellStyle = DataGridViewCellStyle11
        Me.Dyn.HeaderText = "Dyn."
        Me.Dyn.Name = "Dyn"
        Me.Dyn.ReadOnly = True
        Me.Dyn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Dyn.Width = 35
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.ÄndernToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(94, 70)
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.ÄndernToolStripMenuItem.Text = "Ändern"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.but_VwzDetails)
        Me.GroupControl2.Controls.Add(Me.lbl_VerwendungText)
        Me.GroupControl2.Controls.Add(Me.LabelDepotNr)
        Me.GroupControl2.Controls.Add(Me.Label42)
        Me.GroupControl2.Controls.Add(Me.Com_Portfolio)
        Me.GroupControl2.Controls.Add(Me.Label11)
        Me.GroupControl2.Controls.Add(Me.lbl_Fondsgesellschaft)
        Me.GroupControl2.Controls.Add(Me.Label31)
        Me.GroupControl2.Controls.Add(Me.comiVerwendung)
        Me.GroupControl2.Controls.Add(Me.Label43)
        Me.GroupControl2.Controls.Add(Me.lbl_Inhaber)
        Me.GroupControl2.Controls.Add(Me.Label71)
        Me.GroupControl2.Location = New System.Drawing.Point(3, 6)
        Me.GroupControl2.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(432, 200)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Zuordnungen"
        '
        'LabelDepotNr
        '
        Me.LabelDepotNr.BackColor = System.Drawing.Color.Transparent
        Me.LabelDepotNr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelDepotNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDepotNr.Location = New System.Drawing.Point(139, 29)
        Me.LabelDepotNr.Name = "LabelDepotNr"
        Me.LabelDepotNr.Size = New System.Drawing.Size(241, 20)
        Me.LabelDepotNr.TabIndex = 7
        Me.LabelDepotNr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(5, 27)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(110, 23)
        Me.Label42.TabIndex = 373
        Me.Label42.Text = "verwahrt im Depot"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label42, "der Fondsgesellschaft")
        '
        'Com_Portfolio
        '
        Me.Com_Portfolio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Com_Portfolio.FormattingEnabled = True
        Me.Com_Portfolio.Location = New System.Drawing.Point(139, 106)
        Me.Com_Portfolio.MaxLength = 30
        Me.Com_Portfolio.Name = "Com_Portfolio"
        Me.Com_Portfolio.Size = New System.Drawing.Size(240, 23)
        Me.Com_Portfolio.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(27, 53)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 23)
        Me.Label11.TabIndex = 451
        Me.Label11.Text = "Verrechnungskonto"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label11, "der Fondsgesellschaft")
        '
        'lbl_Fondsgesellschaft
        '
        Me.lbl_Fondsgesellschaft.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Fondsgesellschaft.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Fondsgesellschaft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Fondsgesellschaft.Location = New System.Drawing.Point(139, 54)
        Me.lbl_Fondsgesellschaft.Name = "lbl_Fondsgesellschaft"
        Me.lbl_Fondsgesellschaft.Size = New System.Drawing.Size(241, 20)
        Me.lbl_Fondsgesellschaft.TabIndex = 1
        Me.lbl_Fondsgesellschaft.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(6, 108)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(133, 19)
        Me.Label31.TabIndex = 453
        Me.Label31.Text = "Zuordnung zu Portfolio"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiVerwendung
        '
        Me.comiVerwendung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVerwendung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVerwendung.FormattingEnabled = True
        Me.comiVerwendung.Location = New System.Drawing.Point(139, 135)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.Size = New System.Drawing.Size(240, 23)
        Me.comiVerwendung.TabIndex = 1
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label43.Location = New System.Drawing.Point(27, 78)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(110, 23)
        Me.Label43.TabIndex = 371
        Me.Label43.Text = "Depotinhaber"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Inhaber
        '
        Me.lbl_Inhaber.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Inhaber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Inhaber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Inhaber.Location = New System.Drawing.Point(139, 80)
        Me.lbl_Inhaber.Name = "lbl_Inhaber"
        Me.lbl_Inhaber.Size = New System.Drawing.Size(241, 20)
        Me.lbl_Inhaber.TabIndex = 2
        Me.lbl_Inhaber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(6, 138)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(124, 16)
        Me.Label71.TabIndex = 602
        Me.Label71.Text = "Verwendungszweck"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.lbl_KreditSicherheit)
        Me.GroupControl6.Controls.Add(Me.Label12)
        Me.GroupControl6.Location = New System.Drawing.Point(3, 420)
        Me.GroupControl6.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.ShowCaption = False
        Me.GroupControl6.Size = New System.Drawing.Size(432, 164)
        Me.GroupControl6.TabIndex = 5
        Me.GroupControl6.Text = " Info"
        '
        'lbl_KreditSicherheit
        '
        Me.lbl_KreditSicherheit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_KreditSicherheit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_KreditSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_KreditSicherheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KreditSicherheit.Location = New System.Drawing.Point(0, 133)
        Me.lbl_KreditSicherheit.Name = "lbl_KreditSicherheit"
        Me.lbl_KreditSicherheit.Size = New System.Drawing.Size(432, 29)
        Me.lbl_KreditSicherheit.TabIndex = 2
        Me.lbl_KreditSicherheit.Text = "Dient als Sicherheit für Kredit/Darlehen (anklicken)"
        Me.lbl_KreditSicherheit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_KreditSicherheit.Visible = False
        '
        'Label12
        '
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(2, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(5)
        Me.Label12.Size = New System.Drawing.Size(428, 160)
        Me.Label12.TabIndex = 174
        Me.Label12.Text = resources.GetString("Label12.Text")
        Me.ToolTip1.SetToolTip(Me.Label12, "gemäß VermBiG")
        '
        'TabPageWP
        '
        Me.TabPageWP.BackColor = System.Drawing.Color.White
        Me.TabPageWP.Location = New System.Drawing.Point(4, 26)
        Me.TabPageWP.Name = "TabPageWP"
        Me.TabPageWP.Size = New System.Drawing.Size(1004, 587)
        Me.TabPageWP.TabIndex = 3
        Me.TabPageWP.Text = "Wertpapier"
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDokumente.Size = New System.Drawing.Size(1004, 587)
        Me.TabPageDokumente.TabIndex = 2
        Me.TabPageDokumente.Text = "Dokumente"
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.BackColor = System.Drawing.Color.White
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageInformationen.Size = New System.Drawing.Size(1004, 587)
        Me.TabPageInformationen.TabIndex = 1
        Me.TabPageInformationen.Text = "Informationen @"
        '
        'but_zurueck
        '
        Me.but_zurueck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_zurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueck.Enabled = False
        Me.but_zurueck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_zurueck.Location = New System.Drawing.Point(383, 663)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Size = New System.Drawing.Size(75, 23)
        Me.but_zurueck.TabIndex = 5
        Me.but_zurueck.TabStop = False
        Me.but_zurueck.Text = "< zurück"
        '
        'but_weiter
        '
        Me.but_weiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_weiter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_weiter.Location = New System.Drawing.Point(464, 663)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Size = New System.Drawing.Size(75, 23)
        Me.but_weiter.TabIndex = 6
        Me.but_weiter.TabStop = False
        Me.but_weiter.Text = " weiter >"
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Location = New System.Drawing.Point(93, 663)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(75, 23)
        Me.but_loeschen.TabIndex = 4
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "Löschen"
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(927, 663)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_abbrechen.TabIndex = 3
        Me.but_abbrechen.Text = "&Abbrechen"
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Location = New System.Drawing.Point(847, 663)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(75, 23)
        Me.but_ok.TabIndex = 2
        Me.but_ok.Text = "&OK"
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(715, 663)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(126, 23)
        Me.lbl_LoeschFrage.TabIndex = 388
        Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'but_KontoAufloesen
        '
        Me.but_KontoAufloesen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_KontoAufloesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_KontoAufloesen.ForeColor = System.Drawing.Color.DarkRed
        Me.but_KontoAufloesen.Location = New System.Drawing.Point(174, 663)
        Me.but_KontoAufloesen.Name = "but_KontoAufloesen"
        Me.but_KontoAufloesen.Size = New System.Drawing.Size(85, 23)
        Me.but_KontoAufloesen.TabIndex = 413
        Me.but_KontoAufloesen.TabStop = False
        Me.but_KontoAufloesen.Text = "Ausbuchen"
        Me.but_KontoAufloesen.UseVisualStyleBackColor = True
        '
        'chk_KontoAufgeloest
        '
        Me.chk_KontoAufgeloest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_KontoAufgeloest.BackColor = System.Drawing.Color.Red
        Me.chk_KontoAufgeloest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_KontoAufgeloest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_KontoAufgeloest.ForeColor = System.Drawing.Color.White
        Me.chk_KontoAufgeloest.Location = New System.Drawing.Point(894, 0)
        Me.chk_KontoAufgeloest.Name = "chk_KontoAufgeloest"
        Me.chk_KontoAufgeloest.Size = New System.Drawing.Size(120, 28)
        Me.chk_KontoAufgeloest.TabIndex = 414
        Me.chk_KontoAufgeloest.Text = "ausgebucht"
        Me.chk_KontoAufgeloest.UseVisualStyleBackColor = False
        Me.chk_KontoAufgeloest.Visible = False
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = Global.vermoegensbilanz.My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(7, 663)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(80, 23)
        Me.but_Hilfe.TabIndex = 389
        Me.but_Hilfe.Text = "Hilfe      "
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'lbl_VerwendungText
        '
        Me.lbl_VerwendungText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VerwendungText.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_VerwendungText.Location = New System.Drawing.Point(9, 164)
        Me.lbl_VerwendungText.Name = "lbl_VerwendungText"
        Me.lbl_VerwendungText.Size = New System.Drawing.Size(371, 17)
        Me.lbl_VerwendungText.TabIndex = 793
        Me.lbl_VerwendungText.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_VerwendungText.Visible = False
        '
        'but_VwzDetails
        '
        Me.but_VwzDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VwzDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_VwzDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_VwzDetails.Location = New System.Drawing.Point(329, 134)
        Me.but_VwzDetails.Name = "but_VwzDetails"
        Me.but_VwzDetails.Size = New System.Drawing.Size(50, 25)
        Me.but_VwzDetails.TabIndex = 794
        Me.but_VwzDetails.TabStop = False
        Me.but_VwzDetails.Text = "Details"
        Me.but_VwzDetails.UseVisualStyleBackColor = True
        Me.but_VwzDetails.Visible = False
        '
        'Form_Fondssparen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1014, 692)
        Me.Controls.Add(Me.chk_KontoAufgeloest)
        Me.Controls.Add(Me.but_KontoAufloesen)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.lbl_Uebs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "fondssparen.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1020, 560)
        Me.Name = "Form_Fondssparen"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Fondssparen"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.DGV_V, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
