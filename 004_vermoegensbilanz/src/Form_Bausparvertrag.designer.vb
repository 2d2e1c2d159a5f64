Partial Class Form_Bausparvertrag
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Bausparvertrag))
        Me.lbl_Uebs = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Betrag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Intervall = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dyn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.but_zurueck = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabelFruehesteZuteilungAm = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.but_weiter = New System.Windows.Forms.Button()
        Me.but_abbrechen = New System.Windows.Forms.Button()
        Me.TabPageDokumente = New System.Windows.Forms.TabPage()
        Me.but_ok = New System.Windows.Forms.Button()
        Me.TabPageInformationen = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.but_WahlNeu = New System.Windows.Forms.Button()
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LabelRegelsparrate = New System.Windows.Forms.Label()
        Me.LabelMindestguthaben = New System.Windows.Forms.Label()
        Me.txtwRegelsparrate = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LabelDarlehensrate = New System.Windows.Forms.Label()
        Me.txtwDarlrateproTsd = New System.Windows.Forms.TextBox()
        Me.txt_Tarif = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtPDarlehensszins = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtlMindestsparzeit = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtsVertragsnummer = New System.Windows.Forms.TextBox()
        Me.txtpMindestguthaben = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox()
        Me.comiVerwendung = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtdVertragsbeginn = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lbl_VerwendungText = New System.Windows.Forms.Label()
        Me.but_VwzDetails = New System.Windows.Forms.Button()
        Me.ComiSicherheit = New System.Windows.Forms.ComboBox()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.txtsMemo = New System.Windows.Forms.TextBox()
        Me.lbl_KreditSicherheit = New System.Windows.Forms.Label()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.but_Details = New System.Windows.Forms.Button()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtpGuthabenzinssatz = New System.Windows.Forms.TextBox()
        Me.txtwNominalbetrag = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LabelAbschlussgebuehr = New System.Windows.Forms.Label()
        Me.txtpAbschlussgeb = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.but_Neu = New DevExpress.XtraEditors.SimpleButton()
        Me.but_aendern = New DevExpress.XtraEditors.SimpleButton()
        Me.but_LoeschenDGVR = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblpRendite = New System.Windows.Forms.Label()
        Me.chk_zugeteilt = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtdWertdatum = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.but_einbezahltermitteln = New System.Windows.Forms.Button()
        Me.txtwWertAktuell = New System.Windows.Forms.TextBox()
        Me.txtlBewertungszahl = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_Einbezahlt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPageHistErtraege = New System.Windows.Forms.TabPage()
        Me.PanelErtraege = New System.Windows.Forms.Panel()
        Me.chk_KontoAufgeloest = New System.Windows.Forms.CheckBox()
        Me.but_KontoAufloesen = New System.Windows.Forms.Button()
        Me.but_Hilfe = New System.Windows.Forms.Button()
        Me.but_loeschen = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.TabPageHistErtraege.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Uebs
        '
        Me.lbl_Uebs.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Uebs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uebs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(848, 30)
        Me.lbl_Uebs.TabIndex = 0
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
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
        Me.DGV.Size = New System.Drawing.Size(408, 254)
        Me.DGV.TabIndex = 0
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
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "d"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Bis.DefaultCellStyle = DataGridViewCellStyle11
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
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Betrag.DefaultCellStyle = DataGridViewCellStyle9
        Me.Betrag.HeaderText = "Beitrag"
        Me.Betrag.Name = "Betrag"
        Me.Betrag.ReadOnly = True
        Me.Betrag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Betrag.Width = 70
        '
        'Intervall
        '
        Me.Intervall.HeaderText = "Intervall"
        Me.Intervall.Name = "Intervall"
        Me.Intervall.ReadOnly = True
        Me.Intervall.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Intervall.Width = 70
        '
        'Dyn
        '
        Me.Dyn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Dyn.DefaultCellStyle = DataGridViewCellStyle10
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
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(215, 21)
        Me.lbl_Vertragspartner.TabIndex = 0
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(10, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 23)
        Me.Label6.TabIndex = 746
        Me.Label6.Text = "Vertrags Nr."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Location = New System.Drawing.Point(0, 30)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(849, 2)
        Me.Label28.TabIndex = 419
        '
        'but_zurueck
        '
        Me.but_zurueck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_zurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueck.Enabled = False
        Me.but_zurueck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_zurueck.Location = New System.Drawing.Point(260, 667)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Size = New System.Drawing.Size(75, 23)
        Me.but_zurueck.TabIndex = 418
        Me.but_zurueck.TabStop = False
        Me.but_zurueck.Text = "< zurück"
        '
        'LabelFruehesteZuteilungAm
        '
        Me.LabelFruehesteZuteilungAm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFruehesteZuteilungAm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFruehesteZuteilungAm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFruehesteZuteilungAm.Location = New System.Drawing.Point(252, 171)
        Me.LabelFruehesteZuteilungAm.Name = "LabelFruehesteZuteilungAm"
        Me.LabelFruehesteZuteilungAm.Size = New System.Drawing.Size(136, 21)
        Me.LabelFruehesteZuteilungAm.TabIndex = 7
        Me.LabelFruehesteZuteilungAm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.LabelFruehesteZuteilungAm, "Frühestmögliche Zuteilung am (aufgr. Mindestlaufzeit)")
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(15, 94)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(111, 18)
        Me.Label13.TabIndex = 499
        Me.Label13.Text = "Rendite"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label13, "zum Datum des Kontostandes")
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'but_weiter
        '
        Me.but_weiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_weiter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_weiter.Location = New System.Drawing.Point(341, 667)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Size = New System.Drawing.Size(75, 23)
        Me.but_weiter.TabIndex = 420
        Me.but_weiter.TabStop = False
        Me.but_weiter.Text = " weiter >"
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(761, 667)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_abbrechen.TabIndex = 3
        Me.but_abbrechen.Text = "&Abbrechen"
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDokumente.Size = New System.Drawing.Size(839, 590)
        Me.TabPageDokumente.TabIndex = 1
        Me.TabPageDokumente.Text = "Dokumente"
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Location = New System.Drawing.Point(680, 667)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(75, 23)
        Me.but_ok.TabIndex = 2
        Me.but_ok.Text = "&OK"
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Size = New System.Drawing.Size(839, 590)
        Me.TabPageInformationen.TabIndex = 2
        Me.TabPageInformationen.Text = "@ Informationen"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbl_Vertragspartner)
        Me.Panel2.Controls.Add(Me.but_WahlNeu)
        Me.Panel2.Location = New System.Drawing.Point(147, 51)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(240, 21)
        Me.Panel2.TabIndex = 4
        '
        'but_WahlNeu
        '
        Me.but_WahlNeu.BackgroundImage = CType(resources.GetObject("but_WahlNeu.BackgroundImage"), System.Drawing.Image)
        Me.but_WahlNeu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_WahlNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WahlNeu.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.but_WahlNeu.FlatAppearance.BorderSize = 0
        Me.but_WahlNeu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_WahlNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_WahlNeu.ForeColor = System.Drawing.Color.Transparent
        Me.but_WahlNeu.Location = New System.Drawing.Point(214, 0)
        Me.but_WahlNeu.Name = "but_WahlNeu"
        Me.but_WahlNeu.Size = New System.Drawing.Size(24, 21)
        Me.but_WahlNeu.TabIndex = 1
        Me.but_WahlNeu.UseVisualStyleBackColor = True
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(483, 855)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(126, 23)
        Me.lbl_LoeschFrage.TabIndex = 417
        Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(14, 244)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(391, 2)
        Me.Label26.TabIndex = 785
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelRegelsparrate
        '
        Me.LabelRegelsparrate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelRegelsparrate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRegelsparrate.ForeColor = System.Drawing.SystemColors.MenuText
        Me.LabelRegelsparrate.Location = New System.Drawing.Point(252, 213)
        Me.LabelRegelsparrate.Name = "LabelRegelsparrate"
        Me.LabelRegelsparrate.Size = New System.Drawing.Size(136, 20)
        Me.LabelRegelsparrate.TabIndex = 9
        Me.LabelRegelsparrate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelMindestguthaben
        '
        Me.LabelMindestguthaben.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelMindestguthaben.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMindestguthaben.ForeColor = System.Drawing.SystemColors.MenuText
        Me.LabelMindestguthaben.Location = New System.Drawing.Point(306, 135)
        Me.LabelMindestguthaben.Name = "LabelMindestguthaben"
        Me.LabelMindestguthaben.Size = New System.Drawing.Size(82, 20)
        Me.LabelMindestguthaben.TabIndex = 6
        Me.LabelMindestguthaben.Text = "0,00"
        Me.LabelMindestguthaben.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtwRegelsparrate
        '
        Me.txtwRegelsparrate.BackColor = System.Drawing.SystemColors.Window
        Me.txtwRegelsparrate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwRegelsparrate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwRegelsparrate.Location = New System.Drawing.Point(148, 213)
        Me.txtwRegelsparrate.Name = "txtwRegelsparrate"
        Me.txtwRegelsparrate.Size = New System.Drawing.Size(100, 21)
        Me.txtwRegelsparrate.TabIndex = 8
        Me.txtwRegelsparrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.DimGray
        Me.Label25.Location = New System.Drawing.Point(11, 211)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(135, 31)
        Me.Label25.TabIndex = 786
        Me.Label25.Text = "Regelsparrate monatl." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "pro 1000€ BS"
        '
        'LabelDarlehensrate
        '
        Me.LabelDarlehensrate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelDarlehensrate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDarlehensrate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelDarlehensrate.Location = New System.Drawing.Point(252, 256)
        Me.LabelDarlehensrate.Name = "LabelDarlehensrate"
        Me.LabelDarlehensrate.Size = New System.Drawing.Size(136, 21)
        Me.LabelDarlehensrate.TabIndex = 11
        Me.LabelDarlehensrate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtwDarlrateproTsd
        '
        Me.txtwDarlrateproTsd.BackColor = System.Drawing.SystemColors.Window
        Me.txtwDarlrateproTsd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwDarlrateproTsd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwDarlrateproTsd.Location = New System.Drawing.Point(148, 256)
        Me.txtwDarlrateproTsd.Name = "txtwDarlrateproTsd"
        Me.txtwDarlrateproTsd.Size = New System.Drawing.Size(100, 21)
        Me.txtwDarlrateproTsd.TabIndex = 10
        Me.txtwDarlrateproTsd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_Tarif
        '
        Me.txt_Tarif.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Tarif.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Tarif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_Tarif.Location = New System.Drawing.Point(148, 104)
        Me.txt_Tarif.MaxLength = 50
        Me.txt_Tarif.Name = "txt_Tarif"
        Me.txt_Tarif.Size = New System.Drawing.Size(240, 21)
        Me.txt_Tarif.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label18.Location = New System.Drawing.Point(11, 104)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(135, 21)
        Me.Label18.TabIndex = 788
        Me.Label18.Text = "Tarif"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.Location = New System.Drawing.Point(253, 286)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(135, 23)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "% (zur Info)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPDarlehensszins
        '
        Me.txtPDarlehensszins.BackColor = System.Drawing.SystemColors.Window
        Me.txtPDarlehensszins.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPDarlehensszins.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPDarlehensszins.Location = New System.Drawing.Point(148, 287)
        Me.txtPDarlehensszins.Name = "txtPDarlehensszins"
        Me.txtPDarlehensszins.Size = New System.Drawing.Size(100, 21)
        Me.txtPDarlehensszins.TabIndex = 12
        Me.txtPDarlehensszins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(11, 256)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(135, 32)
        Me.Label9.TabIndex = 785
        Me.Label9.Text = "Darlehensrate monatl." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "je 1.000 € BS"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Location = New System.Drawing.Point(11, 286)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(135, 23)
        Me.Label15.TabIndex = 785
        Me.Label15.Text = "Zinssatz Darlehen"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label12.Location = New System.Drawing.Point(249, 135)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 20)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "% der BS"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlMindestsparzeit
        '
        Me.txtlMindestsparzeit.BackColor = System.Drawing.SystemColors.Window
        Me.txtlMindestsparzeit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlMindestsparzeit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtlMindestsparzeit.Location = New System.Drawing.Point(148, 171)
        Me.txtlMindestsparzeit.Name = "txtlMindestsparzeit"
        Me.txtlMindestsparzeit.Size = New System.Drawing.Size(100, 21)
        Me.txtlMindestsparzeit.TabIndex = 6
        Me.txtlMindestsparzeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(10, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 21)
        Me.Label2.TabIndex = 745
        Me.Label2.Text = "Bausparkasse"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label11.Location = New System.Drawing.Point(11, 170)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(135, 30)
        Me.Label11.TabIndex = 762
        Me.Label11.Text = "Mindestsparzeit für Zuteilung |   Monate:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtsVertragsnummer
        '
        Me.txtsVertragsnummer.BackColor = System.Drawing.SystemColors.Window
        Me.txtsVertragsnummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsVertragsnummer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtsVertragsnummer.Location = New System.Drawing.Point(147, 27)
        Me.txtsVertragsnummer.MaxLength = 50
        Me.txtsVertragsnummer.Name = "txtsVertragsnummer"
        Me.txtsVertragsnummer.Size = New System.Drawing.Size(240, 21)
        Me.txtsVertragsnummer.TabIndex = 0
        '
        'txtpMindestguthaben
        '
        Me.txtpMindestguthaben.BackColor = System.Drawing.SystemColors.Window
        Me.txtpMindestguthaben.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpMindestguthaben.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtpMindestguthaben.Location = New System.Drawing.Point(148, 135)
        Me.txtpMindestguthaben.Name = "txtpMindestguthaben"
        Me.txtpMindestguthaben.Size = New System.Drawing.Size(100, 21)
        Me.txtpMindestguthaben.TabIndex = 4
        Me.txtpMindestguthaben.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label8.Location = New System.Drawing.Point(11, 135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(123, 31)
        Me.Label8.TabIndex = 760
        Me.Label8.Text = "Mindestguthaben für Zuteilung"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 74)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(130, 23)
        Me.Label21.TabIndex = 747
        Me.Label21.Text = "Inhaber"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiVertragseigner
        '
        Me.comiVertragseigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragseigner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragseigner.Location = New System.Drawing.Point(147, 75)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(240, 23)
        Me.comiVertragseigner.TabIndex = 2
        '
        'comiVerwendung
        '
        Me.comiVerwendung.BackColor = System.Drawing.SystemColors.Window
        Me.comiVerwendung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVerwendung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVerwendung.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiVerwendung.Location = New System.Drawing.Point(148, 50)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.Size = New System.Drawing.Size(240, 23)
        Me.comiVerwendung.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(10, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(130, 23)
        Me.Label17.TabIndex = 753
        Me.Label17.Text = "Verwendungszweck"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdVertragsbeginn
        '
        Me.txtdVertragsbeginn.BackColor = System.Drawing.SystemColors.Window
        Me.txtdVertragsbeginn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsbeginn.Location = New System.Drawing.Point(148, 79)
        Me.txtdVertragsbeginn.Name = "txtdVertragsbeginn"
        Me.txtdVertragsbeginn.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsbeginn.TabIndex = 2
        Me.txtdVertragsbeginn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(10, 78)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(130, 23)
        Me.Label35.TabIndex = 758
        Me.Label35.Text = "Vertragsbeginn"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPageHistErtraege)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(42, 22)
        Me.TabControl1.Location = New System.Drawing.Point(1, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(847, 620)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupControl6)
        Me.TabPage1.Controls.Add(Me.GroupControl5)
        Me.TabPage1.Controls.Add(Me.GroupControl4)
        Me.TabPage1.Controls.Add(Me.GroupControl3)
        Me.TabPage1.Controls.Add(Me.GroupControl2)
        Me.TabPage1.Controls.Add(Me.GroupControl1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(839, 590)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "   BV-Daten   "
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.Label23)
        Me.GroupControl6.Controls.Add(Me.lbl_VerwendungText)
        Me.GroupControl6.Controls.Add(Me.but_VwzDetails)
        Me.GroupControl6.Controls.Add(Me.Label17)
        Me.GroupControl6.Controls.Add(Me.ComiSicherheit)
        Me.GroupControl6.Controls.Add(Me.comiVerwendung)
        Me.GroupControl6.Location = New System.Drawing.Point(3, 325)
        Me.GroupControl6.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(414, 96)
        Me.GroupControl6.TabIndex = 1
        Me.GroupControl6.Text = "Eigene Einstellungen"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DimGray
        Me.Label23.Location = New System.Drawing.Point(10, 23)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 23)
        Me.Label23.TabIndex = 790
        Me.Label23.Text = "Risikoklasse"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_VerwendungText
        '
        Me.lbl_VerwendungText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VerwendungText.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_VerwendungText.Location = New System.Drawing.Point(13, 75)
        Me.lbl_VerwendungText.Name = "lbl_VerwendungText"
        Me.lbl_VerwendungText.Size = New System.Drawing.Size(376, 17)
        Me.lbl_VerwendungText.TabIndex = 792
        Me.lbl_VerwendungText.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_VerwendungText.Visible = False
        '
        'but_VwzDetails
        '
        Me.but_VwzDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VwzDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_VwzDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_VwzDetails.Location = New System.Drawing.Point(339, 49)
        Me.but_VwzDetails.Name = "but_VwzDetails"
        Me.but_VwzDetails.Size = New System.Drawing.Size(50, 25)
        Me.but_VwzDetails.TabIndex = 2
        Me.but_VwzDetails.TabStop = False
        Me.but_VwzDetails.Text = "Details"
        Me.but_VwzDetails.UseVisualStyleBackColor = True
        Me.but_VwzDetails.Visible = False
        '
        'ComiSicherheit
        '
        Me.ComiSicherheit.BackColor = System.Drawing.SystemColors.Window
        Me.ComiSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiSicherheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiSicherheit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiSicherheit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComiSicherheit.Location = New System.Drawing.Point(148, 23)
        Me.ComiSicherheit.Name = "ComiSicherheit"
        Me.ComiSicherheit.Size = New System.Drawing.Size(240, 23)
        Me.ComiSicherheit.TabIndex = 0
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.txtsMemo)
        Me.GroupControl5.Controls.Add(Me.lbl_KreditSicherheit)
        Me.GroupControl5.Location = New System.Drawing.Point(3, 427)
        Me.GroupControl5.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(414, 160)
        Me.GroupControl5.TabIndex = 2
        Me.GroupControl5.Text = "Bemerkungen"
        '
        'txtsMemo
        '
        Me.txtsMemo.AcceptsReturn = True
        Me.txtsMemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtsMemo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsMemo.Location = New System.Drawing.Point(2, 20)
        Me.txtsMemo.Multiline = True
        Me.txtsMemo.Name = "txtsMemo"
        Me.txtsMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtsMemo.Size = New System.Drawing.Size(410, 117)
        Me.txtsMemo.TabIndex = 0
        '
        'lbl_KreditSicherheit
        '
        Me.lbl_KreditSicherheit.BackColor = System.Drawing.SystemColors.Info
        Me.lbl_KreditSicherheit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_KreditSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_KreditSicherheit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbl_KreditSicherheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KreditSicherheit.Location = New System.Drawing.Point(2, 137)
        Me.lbl_KreditSicherheit.Name = "lbl_KreditSicherheit"
        Me.lbl_KreditSicherheit.Size = New System.Drawing.Size(410, 21)
        Me.lbl_KreditSicherheit.TabIndex = 1
        Me.lbl_KreditSicherheit.Text = "Dient als Sicherheit für Kredit/Darlehen (anklicken für Details)"
        Me.lbl_KreditSicherheit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_KreditSicherheit.Visible = False
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.Label26)
        Me.GroupControl4.Controls.Add(Me.but_Details)
        Me.GroupControl4.Controls.Add(Me.Label6)
        Me.GroupControl4.Controls.Add(Me.LabelRegelsparrate)
        Me.GroupControl4.Controls.Add(Me.LabelMindestguthaben)
        Me.GroupControl4.Controls.Add(Me.txtwRegelsparrate)
        Me.GroupControl4.Controls.Add(Me.LabelFruehesteZuteilungAm)
        Me.GroupControl4.Controls.Add(Me.comiVertragseigner)
        Me.GroupControl4.Controls.Add(Me.Label25)
        Me.GroupControl4.Controls.Add(Me.Label21)
        Me.GroupControl4.Controls.Add(Me.LabelDarlehensrate)
        Me.GroupControl4.Controls.Add(Me.Label8)
        Me.GroupControl4.Controls.Add(Me.txtwDarlrateproTsd)
        Me.GroupControl4.Controls.Add(Me.txtpMindestguthaben)
        Me.GroupControl4.Controls.Add(Me.txt_Tarif)
        Me.GroupControl4.Controls.Add(Me.txtsVertragsnummer)
        Me.GroupControl4.Controls.Add(Me.Label18)
        Me.GroupControl4.Controls.Add(Me.Label11)
        Me.GroupControl4.Controls.Add(Me.Label16)
        Me.GroupControl4.Controls.Add(Me.Label2)
        Me.GroupControl4.Controls.Add(Me.txtPDarlehensszins)
        Me.GroupControl4.Controls.Add(Me.txtlMindestsparzeit)
        Me.GroupControl4.Controls.Add(Me.Label9)
        Me.GroupControl4.Controls.Add(Me.Label15)
        Me.GroupControl4.Controls.Add(Me.Label12)
        Me.GroupControl4.Controls.Add(Me.Panel2)
        Me.GroupControl4.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl4.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(414, 316)
        Me.GroupControl4.TabIndex = 0
        Me.GroupControl4.Text = "Vertrag"
        '
        'but_Details
        '
        Me.but_Details.BackgroundImage = Global.vermoegensbilanz.My.Resources.Resources.PropertiesHS
        Me.but_Details.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.but_Details.FlatAppearance.BorderSize = 0
        Me.but_Details.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Details.ForeColor = System.Drawing.Color.Transparent
        Me.but_Details.Location = New System.Drawing.Point(390, 51)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(24, 21)
        Me.but_Details.TabIndex = 1
        Me.but_Details.UseVisualStyleBackColor = True
        Me.but_Details.Visible = False
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.Label20)
        Me.GroupControl3.Controls.Add(Me.Label19)
        Me.GroupControl3.Controls.Add(Me.Label1)
        Me.GroupControl3.Controls.Add(Me.txtpGuthabenzinssatz)
        Me.GroupControl3.Controls.Add(Me.txtwNominalbetrag)
        Me.GroupControl3.Controls.Add(Me.Label14)
        Me.GroupControl3.Controls.Add(Me.LabelAbschlussgebuehr)
        Me.GroupControl3.Controls.Add(Me.Label35)
        Me.GroupControl3.Controls.Add(Me.txtpAbschlussgeb)
        Me.GroupControl3.Controls.Add(Me.txtdVertragsbeginn)
        Me.GroupControl3.Controls.Add(Me.Label7)
        Me.GroupControl3.Location = New System.Drawing.Point(423, 3)
        Me.GroupControl3.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(413, 136)
        Me.GroupControl3.TabIndex = 3
        Me.GroupControl3.Text = "Vertrag"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label20.Location = New System.Drawing.Point(249, 106)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(20, 20)
        Me.Label20.TabIndex = 786
        Me.Label20.Text = "%"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(249, 52)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 20)
        Me.Label19.TabIndex = 785
        Me.Label19.Text = "%"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label1.Location = New System.Drawing.Point(10, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 23)
        Me.Label1.TabIndex = 754
        Me.Label1.Text = "Bausparsumme (BS)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtpGuthabenzinssatz
        '
        Me.txtpGuthabenzinssatz.BackColor = System.Drawing.SystemColors.Window
        Me.txtpGuthabenzinssatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpGuthabenzinssatz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtpGuthabenzinssatz.Location = New System.Drawing.Point(148, 106)
        Me.txtpGuthabenzinssatz.Name = "txtpGuthabenzinssatz"
        Me.txtpGuthabenzinssatz.Size = New System.Drawing.Size(100, 21)
        Me.txtpGuthabenzinssatz.TabIndex = 3
        Me.txtpGuthabenzinssatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtwNominalbetrag
        '
        Me.txtwNominalbetrag.BackColor = System.Drawing.SystemColors.Window
        Me.txtwNominalbetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwNominalbetrag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwNominalbetrag.Location = New System.Drawing.Point(148, 25)
        Me.txtwNominalbetrag.Name = "txtwNominalbetrag"
        Me.txtwNominalbetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwNominalbetrag.TabIndex = 0
        Me.txtwNominalbetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label14.Location = New System.Drawing.Point(10, 105)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(135, 23)
        Me.Label14.TabIndex = 767
        Me.Label14.Text = "Zinssatz Guthaben"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAbschlussgebuehr
        '
        Me.LabelAbschlussgebuehr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelAbschlussgebuehr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAbschlussgebuehr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelAbschlussgebuehr.Location = New System.Drawing.Point(280, 51)
        Me.LabelAbschlussgebuehr.Name = "LabelAbschlussgebuehr"
        Me.LabelAbschlussgebuehr.Size = New System.Drawing.Size(119, 21)
        Me.LabelAbschlussgebuehr.TabIndex = 2
        Me.LabelAbschlussgebuehr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtpAbschlussgeb
        '
        Me.txtpAbschlussgeb.BackColor = System.Drawing.SystemColors.Window
        Me.txtpAbschlussgeb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpAbschlussgeb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtpAbschlussgeb.Location = New System.Drawing.Point(148, 52)
        Me.txtpAbschlussgeb.Name = "txtpAbschlussgeb"
        Me.txtpAbschlussgeb.Size = New System.Drawing.Size(100, 21)
        Me.txtpAbschlussgeb.TabIndex = 1
        Me.txtpAbschlussgeb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(10, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 23)
        Me.Label7.TabIndex = 758
        Me.Label7.Text = "Abschlußgebühr (%)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.but_Neu)
        Me.GroupControl2.Controls.Add(Me.but_aendern)
        Me.GroupControl2.Controls.Add(Me.but_LoeschenDGVR)
        Me.GroupControl2.Controls.Add(Me.DGV)
        Me.GroupControl2.Location = New System.Drawing.Point(423, 145)
        Me.GroupControl2.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(412, 276)
        Me.GroupControl2.TabIndex = 4
        Me.GroupControl2.Text = "Ansparen"
        '
        'but_Neu
        '
        Me.but_Neu.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_Neu.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Neu.Appearance.ForeColor = System.Drawing.Color.Black
        Me.but_Neu.Appearance.Options.UseBackColor = True
        Me.but_Neu.Appearance.Options.UseFont = True
        Me.but_Neu.Appearance.Options.UseForeColor = True
        Me.but_Neu.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_Neu.Location = New System.Drawing.Point(266, 1)
        Me.but_Neu.Name = "but_Neu"
        Me.but_Neu.Size = New System.Drawing.Size(45, 17)
        Me.but_Neu.TabIndex = 12
        Me.but_Neu.Text = "Neu"
        '
        'but_aendern
        '
        Me.but_aendern.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_aendern.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_aendern.Appearance.ForeColor = System.Drawing.Color.Black
        Me.but_aendern.Appearance.Options.UseBackColor = True
        Me.but_aendern.Appearance.Options.UseFont = True
        Me.but_aendern.Appearance.Options.UseForeColor = True
        Me.but_aendern.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_aendern.Location = New System.Drawing.Point(315, 1)
        Me.but_aendern.Name = "but_aendern"
        Me.but_aendern.Size = New System.Drawing.Size(45, 17)
        Me.but_aendern.TabIndex = 11
        Me.but_aendern.Text = "Ändern"
        '
        'but_LoeschenDGVR
        '
        Me.but_LoeschenDGVR.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_LoeschenDGVR.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_LoeschenDGVR.Appearance.ForeColor = System.Drawing.Color.Black
        Me.but_LoeschenDGVR.Appearance.Options.UseBackColor = True
        Me.but_LoeschenDGVR.Appearance.Options.UseFont = True
        Me.but_LoeschenDGVR.Appearance.Options.UseForeColor = True
        Me.but_LoeschenDGVR.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_LoeschenDGVR.Location = New System.Drawing.Point(364, 1)
        Me.but_LoeschenDGVR.Name = "but_LoeschenDGVR"
        Me.but_LoeschenDGVR.Size = New System.Drawing.Size(45, 17)
        Me.but_LoeschenDGVR.TabIndex = 10
        Me.but_LoeschenDGVR.Text = "Löschen"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.lblpRendite)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.GroupControl1.Controls.Add(Me.chk_zugeteilt)
        Me.GroupControl1.Controls.Add(Me.Label22)
        Me.GroupControl1.Controls.Add(Me.txtdWertdatum)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.but_einbezahltermitteln)
        Me.GroupControl1.Controls.Add(Me.txtwWertAktuell)
        Me.GroupControl1.Controls.Add(Me.txtlBewertungszahl)
        Me.GroupControl1.Controls.Add(Me.Label5)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.txt_Einbezahlt)
        Me.GroupControl1.Controls.Add(Me.Label10)
        Me.GroupControl1.Location = New System.Drawing.Point(423, 427)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(412, 160)
        Me.GroupControl1.TabIndex = 5
        Me.GroupControl1.Text = "Stand"
        '
        'lblpRendite
        '
        Me.lblpRendite.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpRendite.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpRendite.Location = New System.Drawing.Point(143, 92)
        Me.lblpRendite.Name = "lblpRendite"
        Me.lblpRendite.Size = New System.Drawing.Size(100, 23)
        Me.lblpRendite.TabIndex = 3
        Me.lblpRendite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chk_zugeteilt
        '
        Me.chk_zugeteilt.AutoSize = True
        Me.chk_zugeteilt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_zugeteilt.Location = New System.Drawing.Point(278, 132)
        Me.chk_zugeteilt.Name = "chk_zugeteilt"
        Me.chk_zugeteilt.Size = New System.Drawing.Size(71, 19)
        Me.chk_zugeteilt.TabIndex = 7
        Me.chk_zugeteilt.Text = "zugeteilt"
        Me.chk_zugeteilt.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DimGray
        Me.Label22.Location = New System.Drawing.Point(245, 96)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(18, 15)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "%"
        '
        'txtdWertdatum
        '
        Me.txtdWertdatum.BackColor = System.Drawing.SystemColors.Window
        Me.txtdWertdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdWertdatum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtdWertdatum.Location = New System.Drawing.Point(277, 30)
        Me.txtdWertdatum.Name = "txtdWertdatum"
        Me.txtdWertdatum.Size = New System.Drawing.Size(100, 21)
        Me.txtdWertdatum.TabIndex = 1
        Me.txtdWertdatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label4.Location = New System.Drawing.Point(15, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 23)
        Me.Label4.TabIndex = 476
        Me.Label4.Text = "Kontostand"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_einbezahltermitteln
        '
        Me.but_einbezahltermitteln.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_einbezahltermitteln.Image = Global.vermoegensbilanz.My.Resources.Resources.CalculatorHS
        Me.but_einbezahltermitteln.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_einbezahltermitteln.Location = New System.Drawing.Point(277, 92)
        Me.but_einbezahltermitteln.Name = "but_einbezahltermitteln"
        Me.but_einbezahltermitteln.Size = New System.Drawing.Size(81, 22)
        Me.but_einbezahltermitteln.TabIndex = 5
        Me.but_einbezahltermitteln.Text = "berechnen"
        Me.but_einbezahltermitteln.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwWertAktuell
        '
        Me.txtwWertAktuell.BackColor = System.Drawing.SystemColors.Window
        Me.txtwWertAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwWertAktuell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwWertAktuell.Location = New System.Drawing.Point(143, 30)
        Me.txtwWertAktuell.Name = "txtwWertAktuell"
        Me.txtwWertAktuell.Size = New System.Drawing.Size(100, 21)
        Me.txtwWertAktuell.TabIndex = 0
        Me.txtwWertAktuell.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtlBewertungszahl
        '
        Me.txtlBewertungszahl.BackColor = System.Drawing.SystemColors.Window
        Me.txtlBewertungszahl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlBewertungszahl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtlBewertungszahl.Location = New System.Drawing.Point(143, 130)
        Me.txtlBewertungszahl.Name = "txtlBewertungszahl"
        Me.txtlBewertungszahl.Size = New System.Drawing.Size(100, 21)
        Me.txtlBewertungszahl.TabIndex = 6
        Me.txtlBewertungszahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(246, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 23)
        Me.Label5.TabIndex = 498
        Me.Label5.Text = "zum"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(15, 133)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 15)
        Me.Label3.TabIndex = 764
        Me.Label3.Text = "letzte Bewertungszahl"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Einbezahlt
        '
        Me.txt_Einbezahlt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txt_Einbezahlt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Einbezahlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_Einbezahlt.Location = New System.Drawing.Point(143, 68)
        Me.txt_Einbezahlt.Name = "txt_Einbezahlt"
        Me.txt_Einbezahlt.ReadOnly = True
        Me.txt_Einbezahlt.Size = New System.Drawing.Size(100, 21)
        Me.txt_Einbezahlt.TabIndex = 2
        Me.txt_Einbezahlt.TabStop = False
        Me.txt_Einbezahlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(15, 66)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 23)
        Me.Label10.TabIndex = 466
        Me.Label10.Text = "einbezahlt"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageHistErtraege
        '
        Me.TabPageHistErtraege.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TabPageHistErtraege.Controls.Add(Me.PanelErtraege)
        Me.TabPageHistErtraege.Location = New System.Drawing.Point(4, 26)
        Me.TabPageHistErtraege.Name = "TabPageHistErtraege"
        Me.TabPageHistErtraege.Size = New System.Drawing.Size(839, 590)
        Me.TabPageHistErtraege.TabIndex = 3
        Me.TabPageHistErtraege.Text = "Erträge"
        '
        'PanelErtraege
        '
        Me.PanelErtraege.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelErtraege.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelErtraege.Location = New System.Drawing.Point(0, 0)
        Me.PanelErtraege.Name = "PanelErtraege"
        Me.PanelErtraege.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelErtraege.Size = New System.Drawing.Size(839, 590)
        Me.PanelErtraege.TabIndex = 0
        '
        'chk_KontoAufgeloest
        '
        Me.chk_KontoAufgeloest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_KontoAufgeloest.BackColor = System.Drawing.Color.Red
        Me.chk_KontoAufgeloest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_KontoAufgeloest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_KontoAufgeloest.ForeColor = System.Drawing.Color.Yellow
        Me.chk_KontoAufgeloest.Location = New System.Drawing.Point(680, 0)
        Me.chk_KontoAufgeloest.Name = "chk_KontoAufgeloest"
        Me.chk_KontoAufgeloest.Size = New System.Drawing.Size(168, 30)
        Me.chk_KontoAufgeloest.TabIndex = 6
        Me.chk_KontoAufgeloest.Text = "Vertrag aufgelöst"
        Me.chk_KontoAufgeloest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_KontoAufgeloest.UseVisualStyleBackColor = False
        Me.chk_KontoAufgeloest.Visible = False
        '
        'but_KontoAufloesen
        '
        Me.but_KontoAufloesen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_KontoAufloesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_KontoAufloesen.ForeColor = System.Drawing.Color.DarkRed
        Me.but_KontoAufloesen.Location = New System.Drawing.Point(154, 667)
        Me.but_KontoAufloesen.Name = "but_KontoAufloesen"
        Me.but_KontoAufloesen.Size = New System.Drawing.Size(100, 23)
        Me.but_KontoAufloesen.TabIndex = 422
        Me.but_KontoAufloesen.TabStop = False
        Me.but_KontoAufloesen.Text = "Vertrag auflösen"
        Me.but_KontoAufloesen.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = Global.vermoegensbilanz.My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(7, 667)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(60, 23)
        Me.but_Hilfe.TabIndex = 421
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.Text = "Hilfe "
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Image = Global.vermoegensbilanz.My.Resources.Resources.DeleteHS
        Me.but_loeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_loeschen.Location = New System.Drawing.Point(73, 667)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(75, 23)
        Me.but_loeschen.TabIndex = 416
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "Löschen "
        Me.but_loeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'Form_Bausparvertrag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(848, 702)
        Me.Controls.Add(Me.chk_KontoAufgeloest)
        Me.Controls.Add(Me.lbl_Uebs)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.but_KontoAufloesen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(853, 500)
        Me.Name = "Form_Bausparvertrag"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bausparvertrag"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        Me.TabPageHistErtraege.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
