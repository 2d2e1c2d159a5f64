Partial Class Form_Versicherung
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lbl_Uebs = New System.Windows.Forms.Label
        Me.but_zurueck = New System.Windows.Forms.Button
        Me.But_Hilfe = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_weiter = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage_Vertrag = New System.Windows.Forms.TabPage
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.but_VertragslaufzeitBIS = New System.Windows.Forms.Button
        Me.ComiVersPerson = New System.Windows.Forms.ComboBox
        Me.LabelVersPerson = New System.Windows.Forms.Label
        Me.GroupBox1 = New DevExpress.XtraEditors.GroupControl
        Me.but_KuendMoeglBis = New System.Windows.Forms.Button
        Me.txtdgekuendigtAm = New System.Windows.Forms.TextBox
        Me.txtdgekuendigtZum = New System.Windows.Forms.TextBox
        Me.txtdKuendFruehestens = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.comsKueMoeglZum = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtbKuendigungsfristMon = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupControlBemerkungen = New DevExpress.XtraEditors.GroupControl
        Me.TxtsMemo = New System.Windows.Forms.TextBox
        Me.chk_autoVerlg = New System.Windows.Forms.CheckBox
        Me.GroupBox_Beguenstigte = New System.Windows.Forms.GroupBox
        Me.Rad_andere = New System.Windows.Forms.RadioButton
        Me.Rad_Fam = New System.Windows.Forms.RadioButton
        Me.comiBeguenstigter = New System.Windows.Forms.ComboBox
        Me.Txt_Beguenstigter = New System.Windows.Forms.TextBox
        Me.txtdVertragsende = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txt_Vertragsnummer = New System.Windows.Forms.TextBox
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox
        Me.but_Details = New System.Windows.Forms.Button
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.but_WahlNeu = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtsVBezeichnung = New System.Windows.Forms.TextBox
        Me.but_VP_loeschen = New System.Windows.Forms.Button
        Me.lbl_VertragsArt = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtdVertragsbeginn = New System.Windows.Forms.TextBox
        Me.lbl_Vertragsende = New System.Windows.Forms.Label
        Me.Com_VLfzt = New System.Windows.Forms.ComboBox
        Me.TabPage_Deckung = New System.Windows.Forms.TabPage
        Me.GroupControlDetailRisiken = New DevExpress.XtraEditors.GroupControl
        Me.but_Risiken_nachladen = New System.Windows.Forms.Button
        Me.DGV_R = New System.Windows.Forms.DataGridView
        Me.GroupControlVersicherung = New DevExpress.XtraEditors.GroupControl
        Me.DGV_Deckung = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip_Deckung = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.but_Deckung_neu = New System.Windows.Forms.Button
        Me.but_Deckung_Loeschen = New System.Windows.Forms.Button
        Me.but_Deckung_Aendern = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtwVersSumme3 = New System.Windows.Forms.TextBox
        Me.txtwVersSumme1 = New System.Windows.Forms.TextBox
        Me.txtwVersSumme2 = New System.Windows.Forms.TextBox
        Me.txtpdynamik = New System.Windows.Forms.TextBox
        Me.LabelDynamik = New System.Windows.Forms.Label
        Me.LabelProgression = New System.Windows.Forms.Label
        Me.GroupBoxGesRVDaten = New DevExpress.XtraEditors.GroupControl
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtdRegelaltersgrenze = New System.Windows.Forms.TextBox
        Me.lbl_Faelligkeitsdatum = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtwRI_RenteMitWE = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtwRI_RenteOhneWE = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtwRI_RenteErwMindg = New System.Windows.Forms.TextBox
        Me.LabelVersSu3 = New System.Windows.Forms.Label
        Me.LabelVersSu2 = New System.Windows.Forms.Label
        Me.txtlprogression = New System.Windows.Forms.TextBox
        Me.LabelTrennstrich = New System.Windows.Forms.Label
        Me.txtwBeitrag = New System.Windows.Forms.TextBox
        Me.Chk_BeitragsfreiBeiLeistung = New System.Windows.Forms.CheckBox
        Me.TxtdLeistungBis = New System.Windows.Forms.TextBox
        Me.LabelLeistungBis = New System.Windows.Forms.Label
        Me.LabelVersSu1 = New System.Windows.Forms.Label
        Me.txt_VMerkmale = New System.Windows.Forms.TextBox
        Me.comsIntervall = New System.Windows.Forms.ComboBox
        Me.LabelIntervall = New System.Windows.Forms.Label
        Me.txt_Selbstbeteiligung = New System.Windows.Forms.TextBox
        Me.LabelSB = New System.Windows.Forms.Label
        Me.txtwLeistung = New System.Windows.Forms.TextBox
        Me.txt_Tarif = New System.Windows.Forms.TextBox
        Me.LabelTarif = New System.Windows.Forms.Label
        Me.LabelVSErhProz = New System.Windows.Forms.Label
        Me.labelLeistung = New System.Windows.Forms.Label
        Me.LabelBeitrag = New System.Windows.Forms.Label
        Me.chk_Pauschal = New System.Windows.Forms.CheckBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TabPage_Beitraege = New System.Windows.Forms.TabPage
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.but_Loeschen_DGV = New DevExpress.XtraEditors.SimpleButton
        Me.but_Aendern = New DevExpress.XtraEditors.SimpleButton
        Me.but_Neu = New DevExpress.XtraEditors.SimpleButton
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AB = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Betrag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Intervall = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Dyn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip_Ausg = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_Aus_Aendern = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Aus_Neu = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Aus_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPage_Leistungen = New System.Windows.Forms.TabPage
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.DGV_E = New System.Windows.Forms.DataGridView
        Me.ID_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AB_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BIS_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BEZEICHNUNG_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BETRAG_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.INTERVALL_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DYN_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip_Einn = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_Ein_Aendern = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Ein_Neu = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Ein_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.but_E_Loeschen3 = New DevExpress.XtraEditors.SimpleButton
        Me.but_E_Aendern3 = New DevExpress.XtraEditors.SimpleButton
        Me.but_E_Neu3 = New DevExpress.XtraEditors.SimpleButton
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.But_Report = New System.Windows.Forms.Button
        Me.but_Speichern = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage_Vertrag.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GroupControlBemerkungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlBemerkungen.SuspendLayout()
        Me.GroupBox_Beguenstigte.SuspendLayout()
        Me.TabPage_Deckung.SuspendLayout()
        CType(Me.GroupControlDetailRisiken, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlDetailRisiken.SuspendLayout()
        CType(Me.DGV_R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlVersicherung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlVersicherung.SuspendLayout()
        CType(Me.DGV_Deckung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Deckung.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GroupBoxGesRVDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGesRVDaten.SuspendLayout()
        Me.TabPage_Beitraege.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Ausg.SuspendLayout()
        Me.TabPage_Leistungen.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.DGV_E, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Einn.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Uebs
        '
        Me.lbl_Uebs.BackColor = System.Drawing.Color.Cornsilk
        Me.lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Uebs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(864, 30)
        Me.lbl_Uebs.TabIndex = 212
        Me.lbl_Uebs.Text = " Versicherung"
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_zurueck
        '
        Me.but_zurueck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_zurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_zurueck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_zurueck.Location = New System.Drawing.Point(206, 657)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Size = New System.Drawing.Size(80, 25)
        Me.but_zurueck.TabIndex = 219
        Me.but_zurueck.TabStop = False
        Me.but_zurueck.Text = "< zurück"
        '
        'But_Hilfe
        '
        Me.But_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.But_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.But_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Hilfe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Hilfe.Image = Global.vermoegensbilanz.My.Resources.Resources.Help
        Me.But_Hilfe.Location = New System.Drawing.Point(12, 657)
        Me.But_Hilfe.Name = "But_Hilfe"
        Me.But_Hilfe.Size = New System.Drawing.Size(50, 25)
        Me.But_Hilfe.TabIndex = 218
        Me.But_Hilfe.TabStop = False
        Me.But_Hilfe.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_OK.Location = New System.Drawing.Point(686, 657)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(80, 25)
        Me.but_OK.TabIndex = 1
        Me.but_OK.Text = "OK"
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Abbrechen.Location = New System.Drawing.Point(772, 657)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(80, 25)
        Me.but_Abbrechen.TabIndex = 2
        Me.but_Abbrechen.Text = "Abbrechen"
        '
        'but_weiter
        '
        Me.but_weiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_weiter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_weiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_weiter.Location = New System.Drawing.Point(287, 657)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Size = New System.Drawing.Size(80, 25)
        Me.but_weiter.TabIndex = 215
        Me.but_weiter.TabStop = False
        Me.but_weiter.Text = "weiter >"
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(571, 658)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(109, 23)
        Me.lbl_LoeschFrage.TabIndex = 220
        Me.lbl_LoeschFrage.Text = "alles löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_LoeschFrage.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage_Vertrag)
        Me.TabControl1.Controls.Add(Me.TabPage_Deckung)
        Me.TabControl1.Controls.Add(Me.TabPage_Beitraege)
        Me.TabControl1.Controls.Add(Me.TabPage_Leistungen)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.ItemSize = New System.Drawing.Size(140, 22)
        Me.TabControl1.Location = New System.Drawing.Point(1, 40)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(863, 607)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabStop = False
        '
        'TabPage_Vertrag
        '
        Me.TabPage_Vertrag.AutoScroll = True
        Me.TabPage_Vertrag.BackColor = System.Drawing.Color.White
        Me.TabPage_Vertrag.Controls.Add(Me.GroupControl1)
        Me.TabPage_Vertrag.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Vertrag.Name = "TabPage_Vertrag"
        Me.TabPage_Vertrag.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Vertrag.Size = New System.Drawing.Size(855, 577)
        Me.TabPage_Vertrag.TabIndex = 4
        Me.TabPage_Vertrag.Text = "Vertrag"
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.CaptionImage = Global.vermoegensbilanz.My.Resources.Resources.script
        Me.GroupControl1.Controls.Add(Me.but_VertragslaufzeitBIS)
        Me.GroupControl1.Controls.Add(Me.ComiVersPerson)
        Me.GroupControl1.Controls.Add(Me.LabelVersPerson)
        Me.GroupControl1.Controls.Add(Me.GroupBox1)
        Me.GroupControl1.Controls.Add(Me.GroupControlBemerkungen)
        Me.GroupControl1.Controls.Add(Me.chk_autoVerlg)
        Me.GroupControl1.Controls.Add(Me.GroupBox_Beguenstigte)
        Me.GroupControl1.Controls.Add(Me.txtdVertragsende)
        Me.GroupControl1.Controls.Add(Me.Label21)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.Label6)
        Me.GroupControl1.Controls.Add(Me.Label11)
        Me.GroupControl1.Controls.Add(Me.txt_Vertragsnummer)
        Me.GroupControl1.Controls.Add(Me.comiVertragseigner)
        Me.GroupControl1.Controls.Add(Me.but_Details)
        Me.GroupControl1.Controls.Add(Me.lbl_Vertragspartner)
        Me.GroupControl1.Controls.Add(Me.but_WahlNeu)
        Me.GroupControl1.Controls.Add(Me.Label26)
        Me.GroupControl1.Controls.Add(Me.txtsVBezeichnung)
        Me.GroupControl1.Controls.Add(Me.but_VP_loeschen)
        Me.GroupControl1.Controls.Add(Me.lbl_VertragsArt)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.GroupControl1.Controls.Add(Me.txtdVertragsbeginn)
        Me.GroupControl1.Controls.Add(Me.lbl_Vertragsende)
        Me.GroupControl1.Controls.Add(Me.Com_VLfzt)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(849, 571)
        Me.GroupControl1.TabIndex = 141
        Me.GroupControl1.Text = "Vertrag"
        '
        'but_VertragslaufzeitBIS
        '
        Me.but_VertragslaufzeitBIS.Location = New System.Drawing.Point(250, 201)
        Me.but_VertragslaufzeitBIS.Name = "but_VertragslaufzeitBIS"
        Me.but_VertragslaufzeitBIS.Size = New System.Drawing.Size(28, 21)
        Me.but_VertragslaufzeitBIS.TabIndex = 147
        Me.but_VertragslaufzeitBIS.Text = "bis"
        Me.but_VertragslaufzeitBIS.UseVisualStyleBackColor = True
        '
        'ComiVersPerson
        '
        Me.ComiVersPerson.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiVersPerson.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiVersPerson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiVersPerson.Location = New System.Drawing.Point(150, 62)
        Me.ComiVersPerson.MaxDropDownItems = 10
        Me.ComiVersPerson.Name = "ComiVersPerson"
        Me.ComiVersPerson.Size = New System.Drawing.Size(294, 23)
        Me.ComiVersPerson.TabIndex = 116
        Me.ComiVersPerson.Visible = False
        '
        'LabelVersPerson
        '
        Me.LabelVersPerson.BackColor = System.Drawing.Color.Transparent
        Me.LabelVersPerson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersPerson.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelVersPerson.Location = New System.Drawing.Point(14, 62)
        Me.LabelVersPerson.Name = "LabelVersPerson"
        Me.LabelVersPerson.Size = New System.Drawing.Size(135, 23)
        Me.LabelVersPerson.TabIndex = 146
        Me.LabelVersPerson.Text = "Versicherte Person(en)"
        Me.LabelVersPerson.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.but_KuendMoeglBis)
        Me.GroupBox1.Controls.Add(Me.txtdgekuendigtAm)
        Me.GroupBox1.Controls.Add(Me.txtdgekuendigtZum)
        Me.GroupBox1.Controls.Add(Me.txtdKuendFruehestens)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.comsKueMoeglZum)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtbKuendigungsfristMon)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Location = New System.Drawing.Point(526, 32)
        Me.GroupBox1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupBox1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(308, 133)
        Me.GroupBox1.TabIndex = 144
        Me.GroupBox1.Text = "Kündigungsmöglichkeit"
        '
        'but_KuendMoeglBis
        '
        Me.but_KuendMoeglBis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_KuendMoeglBis.Image = Global.vermoegensbilanz.My.Resources.Resources.CalculatorHS
        Me.but_KuendMoeglBis.Location = New System.Drawing.Point(269, 79)
        Me.but_KuendMoeglBis.Name = "but_KuendMoeglBis"
        Me.but_KuendMoeglBis.Size = New System.Drawing.Size(24, 21)
        Me.but_KuendMoeglBis.TabIndex = 113
        Me.but_KuendMoeglBis.Text = "="
        Me.ToolTip1.SetToolTip(Me.but_KuendMoeglBis, "Berechnet und setzt das nächstmögliche Kündigungsdatum. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wird als Te" & _
                "rmin gespeichert.")
        '
        'txtdgekuendigtAm
        '
        Me.txtdgekuendigtAm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdgekuendigtAm.Location = New System.Drawing.Point(80, 104)
        Me.txtdgekuendigtAm.Name = "txtdgekuendigtAm"
        Me.txtdgekuendigtAm.Size = New System.Drawing.Size(75, 21)
        Me.txtdgekuendigtAm.TabIndex = 4
        '
        'txtdgekuendigtZum
        '
        Me.txtdgekuendigtZum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdgekuendigtZum.Location = New System.Drawing.Point(188, 104)
        Me.txtdgekuendigtZum.Name = "txtdgekuendigtZum"
        Me.txtdgekuendigtZum.Size = New System.Drawing.Size(75, 21)
        Me.txtdgekuendigtZum.TabIndex = 5
        '
        'txtdKuendFruehestens
        '
        Me.txtdKuendFruehestens.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdKuendFruehestens.Location = New System.Drawing.Point(188, 79)
        Me.txtdKuendFruehestens.Name = "txtdKuendFruehestens"
        Me.txtdKuendFruehestens.Size = New System.Drawing.Size(75, 21)
        Me.txtdKuendFruehestens.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(8, 29)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(132, 13)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "Kündigung ist möglich zum"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Gray
        Me.Label22.Location = New System.Drawing.Point(246, 55)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Monaten"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comsKueMoeglZum
        '
        Me.comsKueMoeglZum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comsKueMoeglZum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comsKueMoeglZum.DropDownWidth = 140
        Me.comsKueMoeglZum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comsKueMoeglZum.ItemHeight = 15
        Me.comsKueMoeglZum.Items.AddRange(New Object() {"", "Ende Vertragslaufzeit", "taggenau", "Monatsende", "Quartalsende", "Jahresende"})
        Me.comsKueMoeglZum.Location = New System.Drawing.Point(151, 24)
        Me.comsKueMoeglZum.Name = "comsKueMoeglZum"
        Me.comsKueMoeglZum.Size = New System.Drawing.Size(141, 23)
        Me.comsKueMoeglZum.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Location = New System.Drawing.Point(8, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(142, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "mit einer Kündigungsfrist von"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtbKuendigungsfristMon
        '
        Me.txtbKuendigungsfristMon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbKuendigungsfristMon.Location = New System.Drawing.Point(188, 52)
        Me.txtbKuendigungsfristMon.Name = "txtbKuendigungsfristMon"
        Me.txtbKuendigungsfristMon.Size = New System.Drawing.Size(56, 21)
        Me.txtbKuendigungsfristMon.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Location = New System.Drawing.Point(8, 108)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 13)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "gekündigt am"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Location = New System.Drawing.Point(8, 83)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(167, 13)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Nächste Kündigung ist möglich bis"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Location = New System.Drawing.Point(157, 108)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(26, 13)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "zum"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControlBemerkungen
        '
        Me.GroupControlBemerkungen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControlBemerkungen.Controls.Add(Me.TxtsMemo)
        Me.GroupControlBemerkungen.Location = New System.Drawing.Point(17, 338)
        Me.GroupControlBemerkungen.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControlBemerkungen.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlBemerkungen.Name = "GroupControlBemerkungen"
        Me.GroupControlBemerkungen.Size = New System.Drawing.Size(819, 220)
        Me.GroupControlBemerkungen.TabIndex = 143
        Me.GroupControlBemerkungen.Text = "Bemerkungen"
        '
        'TxtsMemo
        '
        Me.TxtsMemo.AcceptsReturn = True
        Me.TxtsMemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtsMemo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtsMemo.Location = New System.Drawing.Point(2, 20)
        Me.TxtsMemo.Multiline = True
        Me.TxtsMemo.Name = "TxtsMemo"
        Me.TxtsMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtsMemo.Size = New System.Drawing.Size(815, 198)
        Me.TxtsMemo.TabIndex = 0
        '
        'chk_autoVerlg
        '
        Me.chk_autoVerlg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_autoVerlg.Location = New System.Drawing.Point(150, 228)
        Me.chk_autoVerlg.Name = "chk_autoVerlg"
        Me.chk_autoVerlg.Size = New System.Drawing.Size(294, 19)
        Me.chk_autoVerlg.TabIndex = 119
        Me.chk_autoVerlg.Text = "automatische Vertragsverlängerung um 1 Jahr"
        Me.ToolTip1.SetToolTip(Me.chk_autoVerlg, "Vertrag wird automatisch um 1 Jahr verlängert, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "wenn keine Kündigun" & _
                "g erfasst wird.")
        Me.chk_autoVerlg.UseVisualStyleBackColor = True
        '
        'GroupBox_Beguenstigte
        '
        Me.GroupBox_Beguenstigte.Controls.Add(Me.Rad_andere)
        Me.GroupBox_Beguenstigte.Controls.Add(Me.Rad_Fam)
        Me.GroupBox_Beguenstigte.Controls.Add(Me.comiBeguenstigter)
        Me.GroupBox_Beguenstigte.Controls.Add(Me.Txt_Beguenstigter)
        Me.GroupBox_Beguenstigte.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Beguenstigte.Location = New System.Drawing.Point(17, 253)
        Me.GroupBox_Beguenstigte.Name = "GroupBox_Beguenstigte"
        Me.GroupBox_Beguenstigte.Size = New System.Drawing.Size(427, 73)
        Me.GroupBox_Beguenstigte.TabIndex = 117
        Me.GroupBox_Beguenstigte.TabStop = False
        Me.GroupBox_Beguenstigte.Text = "Begünstigter"
        Me.GroupBox_Beguenstigte.Visible = False
        '
        'Rad_andere
        '
        Me.Rad_andere.AutoSize = True
        Me.Rad_andere.Location = New System.Drawing.Point(14, 47)
        Me.Rad_andere.Name = "Rad_andere"
        Me.Rad_andere.Size = New System.Drawing.Size(110, 19)
        Me.Rad_andere.TabIndex = 119
        Me.Rad_andere.Text = "andere Person:"
        Me.Rad_andere.UseVisualStyleBackColor = True
        '
        'Rad_Fam
        '
        Me.Rad_Fam.AutoSize = True
        Me.Rad_Fam.Checked = True
        Me.Rad_Fam.Location = New System.Drawing.Point(14, 19)
        Me.Rad_Fam.Name = "Rad_Fam"
        Me.Rad_Fam.Size = New System.Drawing.Size(111, 19)
        Me.Rad_Fam.TabIndex = 118
        Me.Rad_Fam.TabStop = True
        Me.Rad_Fam.Text = "Familienangeh."
        Me.Rad_Fam.UseVisualStyleBackColor = True
        '
        'comiBeguenstigter
        '
        Me.comiBeguenstigter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiBeguenstigter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiBeguenstigter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiBeguenstigter.Location = New System.Drawing.Point(133, 16)
        Me.comiBeguenstigter.MaxDropDownItems = 10
        Me.comiBeguenstigter.Name = "comiBeguenstigter"
        Me.comiBeguenstigter.Size = New System.Drawing.Size(288, 23)
        Me.comiBeguenstigter.TabIndex = 116
        '
        'Txt_Beguenstigter
        '
        Me.Txt_Beguenstigter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Beguenstigter.Location = New System.Drawing.Point(133, 45)
        Me.Txt_Beguenstigter.MaxLength = 50
        Me.Txt_Beguenstigter.Name = "Txt_Beguenstigter"
        Me.Txt_Beguenstigter.Size = New System.Drawing.Size(288, 21)
        Me.Txt_Beguenstigter.TabIndex = 113
        '
        'txtdVertragsende
        '
        Me.txtdVertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsende.Location = New System.Drawing.Point(278, 201)
        Me.txtdVertragsende.Name = "txtdVertragsende"
        Me.txtdVertragsende.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsende.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtdVertragsende, "kein Eintrag=unbefristet")
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(14, 32)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(130, 23)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "Versicherungsnehmer"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(14, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Vers.gesellschaft"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(14, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 23)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Vertragsnummer"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(14, 116)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(128, 23)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Versicherungsart"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Vertragsnummer
        '
        Me.txt_Vertragsnummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vertragsnummer.Location = New System.Drawing.Point(150, 174)
        Me.txt_Vertragsnummer.Name = "txt_Vertragsnummer"
        Me.txt_Vertragsnummer.Size = New System.Drawing.Size(294, 21)
        Me.txt_Vertragsnummer.TabIndex = 8
        '
        'comiVertragseigner
        '
        Me.comiVertragseigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragseigner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragseigner.Location = New System.Drawing.Point(150, 33)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(294, 23)
        Me.comiVertragseigner.TabIndex = 0
        '
        'but_Details
        '
        Me.but_Details.BackColor = System.Drawing.SystemColors.Control
        Me.but_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Details.Image = Global.vermoegensbilanz.My.Resources.Resources.PropertiesHS
        Me.but_Details.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Details.Location = New System.Drawing.Point(400, 91)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(24, 21)
        Me.but_Details.TabIndex = 3
        Me.but_Details.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Details.UseVisualStyleBackColor = True
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(150, 91)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(225, 21)
        Me.lbl_Vertragspartner.TabIndex = 1
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_WahlNeu
        '
        Me.but_WahlNeu.BackColor = System.Drawing.SystemColors.Control
        Me.but_WahlNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WahlNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_WahlNeu.Image = Global.vermoegensbilanz.My.Resources.Resources.openfolderHS
        Me.but_WahlNeu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_WahlNeu.Location = New System.Drawing.Point(375, 91)
        Me.but_WahlNeu.Name = "but_WahlNeu"
        Me.but_WahlNeu.Size = New System.Drawing.Size(25, 21)
        Me.but_WahlNeu.TabIndex = 2
        Me.but_WahlNeu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_WahlNeu.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(14, 145)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(130, 23)
        Me.Label26.TabIndex = 95
        Me.Label26.Text = "Bezeichnung"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtsVBezeichnung
        '
        Me.txtsVBezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsVBezeichnung.Location = New System.Drawing.Point(150, 146)
        Me.txtsVBezeichnung.Name = "txtsVBezeichnung"
        Me.txtsVBezeichnung.Size = New System.Drawing.Size(294, 21)
        Me.txtsVBezeichnung.TabIndex = 7
        '
        'but_VP_loeschen
        '
        Me.but_VP_loeschen.BackColor = System.Drawing.SystemColors.Control
        Me.but_VP_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VP_loeschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_VP_loeschen.Image = Global.vermoegensbilanz.My.Resources.Resources.DeleteHS
        Me.but_VP_loeschen.Location = New System.Drawing.Point(424, 91)
        Me.but_VP_loeschen.Name = "but_VP_loeschen"
        Me.but_VP_loeschen.Size = New System.Drawing.Size(20, 21)
        Me.but_VP_loeschen.TabIndex = 4
        Me.but_VP_loeschen.TabStop = False
        Me.but_VP_loeschen.UseVisualStyleBackColor = True
        '
        'lbl_VertragsArt
        '
        Me.lbl_VertragsArt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_VertragsArt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_VertragsArt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VertragsArt.Location = New System.Drawing.Point(150, 118)
        Me.lbl_VertragsArt.Name = "lbl_VertragsArt"
        Me.lbl_VertragsArt.Size = New System.Drawing.Size(294, 21)
        Me.lbl_VertragsArt.TabIndex = 5
        Me.lbl_VertragsArt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Location = New System.Drawing.Point(14, 200)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(135, 23)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Vertragslaufzeit   ab"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdVertragsbeginn
        '
        Me.txtdVertragsbeginn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsbeginn.Location = New System.Drawing.Point(150, 201)
        Me.txtdVertragsbeginn.Name = "txtdVertragsbeginn"
        Me.txtdVertragsbeginn.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsbeginn.TabIndex = 9
        '
        'lbl_Vertragsende
        '
        Me.lbl_Vertragsende.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Vertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragsende.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Vertragsende.Location = New System.Drawing.Point(250, 200)
        Me.lbl_Vertragsende.Name = "lbl_Vertragsende"
        Me.lbl_Vertragsende.Size = New System.Drawing.Size(27, 23)
        Me.lbl_Vertragsende.TabIndex = 10
        Me.lbl_Vertragsende.Text = "bis"
        Me.lbl_Vertragsende.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Com_VLfzt
        '
        Me.Com_VLfzt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Com_VLfzt.FormattingEnabled = True
        Me.Com_VLfzt.Items.AddRange(New Object() {"", "1 Jahr", "2 Jahre", "3 Jahre", "4 Jahre", "5 Jahre", "10 Jahre"})
        Me.Com_VLfzt.Location = New System.Drawing.Point(281, 201)
        Me.Com_VLfzt.Name = "Com_VLfzt"
        Me.Com_VLfzt.Size = New System.Drawing.Size(101, 21)
        Me.Com_VLfzt.TabIndex = 148
        Me.Com_VLfzt.Visible = False
        '
        'TabPage_Deckung
        '
        Me.TabPage_Deckung.AutoScroll = True
        Me.TabPage_Deckung.BackColor = System.Drawing.Color.White
        Me.TabPage_Deckung.Controls.Add(Me.GroupControlDetailRisiken)
        Me.TabPage_Deckung.Controls.Add(Me.GroupControlVersicherung)
        Me.TabPage_Deckung.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Deckung.Name = "TabPage_Deckung"
        Me.TabPage_Deckung.Padding = New System.Windows.Forms.Padding(10)
        Me.TabPage_Deckung.Size = New System.Drawing.Size(855, 577)
        Me.TabPage_Deckung.TabIndex = 5
        Me.TabPage_Deckung.Text = "Versicherung - Risiken"
        '
        'GroupControlDetailRisiken
        '
        Me.GroupControlDetailRisiken.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControlDetailRisiken.Controls.Add(Me.but_Risiken_nachladen)
        Me.GroupControlDetailRisiken.Controls.Add(Me.DGV_R)
        Me.GroupControlDetailRisiken.Location = New System.Drawing.Point(3, 262)
        Me.GroupControlDetailRisiken.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControlDetailRisiken.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlDetailRisiken.Name = "GroupControlDetailRisiken"
        Me.GroupControlDetailRisiken.Size = New System.Drawing.Size(847, 312)
        Me.GroupControlDetailRisiken.TabIndex = 1
        Me.GroupControlDetailRisiken.Text = "Detail - Risiken"
        '
        'but_Risiken_nachladen
        '
        Me.but_Risiken_nachladen.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Risiken_nachladen.Location = New System.Drawing.Point(781, 0)
        Me.but_Risiken_nachladen.Name = "but_Risiken_nachladen"
        Me.but_Risiken_nachladen.Size = New System.Drawing.Size(66, 20)
        Me.but_Risiken_nachladen.TabIndex = 632
        Me.but_Risiken_nachladen.Text = "nachladen"
        Me.but_Risiken_nachladen.UseVisualStyleBackColor = True
        '
        'DGV_R
        '
        Me.DGV_R.AllowUserToAddRows = False
        Me.DGV_R.AllowUserToDeleteRows = False
        Me.DGV_R.AllowUserToResizeRows = False
        Me.DGV_R.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DGV_R.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_R.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV_R.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_R.ColumnHeadersHeight = 20
        Me.DGV_R.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_R.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_R.GridColor = System.Drawing.Color.Silver
        Me.DGV_R.Location = New System.Drawing.Point(2, 20)
        Me.DGV_R.MultiSelect = False
        Me.DGV_R.Name = "DGV_R"
        Me.DGV_R.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_R.RowHeadersVisible = False
        Me.DGV_R.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_R.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_R.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DGV_R.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Transparent
        Me.DGV_R.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.DGV_R.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_R.RowTemplate.Height = 30
        Me.DGV_R.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_R.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_R.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_R.Size = New System.Drawing.Size(843, 290)
        Me.DGV_R.TabIndex = 631
        '
        'GroupControlVersicherung
        '
        Me.GroupControlVersicherung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControlVersicherung.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControlVersicherung.AppearanceCaption.Options.UseFont = True
        Me.GroupControlVersicherung.CaptionImage = Global.vermoegensbilanz.My.Resources.Resources.shield
        Me.GroupControlVersicherung.Controls.Add(Me.DGV_Deckung)
        Me.GroupControlVersicherung.Controls.Add(Me.Panel2)
        Me.GroupControlVersicherung.Controls.Add(Me.Panel1)
        Me.GroupControlVersicherung.Controls.Add(Me.Label20)
        Me.GroupControlVersicherung.Location = New System.Drawing.Point(3, 3)
        Me.GroupControlVersicherung.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControlVersicherung.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlVersicherung.Name = "GroupControlVersicherung"
        Me.GroupControlVersicherung.Size = New System.Drawing.Size(847, 253)
        Me.GroupControlVersicherung.TabIndex = 0
        Me.GroupControlVersicherung.Text = "Versicherung"
        '
        'DGV_Deckung
        '
        Me.DGV_Deckung.AllowUserToAddRows = False
        Me.DGV_Deckung.AllowUserToDeleteRows = False
        Me.DGV_Deckung.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.DGV_Deckung.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Deckung.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_Deckung.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Deckung.ContextMenuStrip = Me.ContextMenuStrip_Deckung
        Me.DGV_Deckung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Deckung.Location = New System.Drawing.Point(2, 135)
        Me.DGV_Deckung.Name = "DGV_Deckung"
        Me.DGV_Deckung.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_Deckung.Size = New System.Drawing.Size(843, 96)
        Me.DGV_Deckung.TabIndex = 1
        '
        'ContextMenuStrip_Deckung
        '
        Me.ContextMenuStrip_Deckung.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÄndernToolStripMenuItem, Me.NeuToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStrip_Deckung.Name = "ContextMenuStrip_Deckung"
        Me.ContextMenuStrip_Deckung.Size = New System.Drawing.Size(116, 70)
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Image = Global.vermoegensbilanz.My.Resources.Resources.page_white_edit
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.ÄndernToolStripMenuItem.Text = "ändern"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Image = Global.vermoegensbilanz.My.Resources.Resources.add
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.NeuToolStripMenuItem.Text = "neu"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = Global.vermoegensbilanz.My.Resources.Resources.delete
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.LöschenToolStripMenuItem.Text = "löschen"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.but_Deckung_neu)
        Me.Panel2.Controls.Add(Me.but_Deckung_Loeschen)
        Me.Panel2.Controls.Add(Me.but_Deckung_Aendern)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(2, 231)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(843, 20)
        Me.Panel2.TabIndex = 2
        '
        'but_Deckung_neu
        '
        Me.but_Deckung_neu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Deckung_neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Deckung_neu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Deckung_neu.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Deckung_neu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Deckung_neu.Location = New System.Drawing.Point(764, 2)
        Me.but_Deckung_neu.Name = "but_Deckung_neu"
        Me.but_Deckung_neu.Size = New System.Drawing.Size(24, 16)
        Me.but_Deckung_neu.TabIndex = 0
        Me.but_Deckung_neu.Text = "+ N"
        '
        'but_Deckung_Loeschen
        '
        Me.but_Deckung_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Deckung_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Deckung_Loeschen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Deckung_Loeschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Deckung_Loeschen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Deckung_Loeschen.Location = New System.Drawing.Point(816, 2)
        Me.but_Deckung_Loeschen.Name = "but_Deckung_Loeschen"
        Me.but_Deckung_Loeschen.Size = New System.Drawing.Size(24, 16)
        Me.but_Deckung_Loeschen.TabIndex = 2
        Me.but_Deckung_Loeschen.Text = "- L"
        '
        'but_Deckung_Aendern
        '
        Me.but_Deckung_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Deckung_Aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Deckung_Aendern.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Deckung_Aendern.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Deckung_Aendern.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Deckung_Aendern.Location = New System.Drawing.Point(790, 2)
        Me.but_Deckung_Aendern.Name = "but_Deckung_Aendern"
        Me.but_Deckung_Aendern.Size = New System.Drawing.Size(24, 16)
        Me.but_Deckung_Aendern.TabIndex = 1
        Me.but_Deckung_Aendern.Text = "Ä"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.txtwVersSumme3)
        Me.Panel1.Controls.Add(Me.txtwVersSumme1)
        Me.Panel1.Controls.Add(Me.txtwVersSumme2)
        Me.Panel1.Controls.Add(Me.txtpdynamik)
        Me.Panel1.Controls.Add(Me.LabelDynamik)
        Me.Panel1.Controls.Add(Me.LabelProgression)
        Me.Panel1.Controls.Add(Me.GroupBoxGesRVDaten)
        Me.Panel1.Controls.Add(Me.LabelVersSu3)
        Me.Panel1.Controls.Add(Me.LabelVersSu2)
        Me.Panel1.Controls.Add(Me.txtlprogression)
        Me.Panel1.Controls.Add(Me.LabelTrennstrich)
        Me.Panel1.Controls.Add(Me.txtwBeitrag)
        Me.Panel1.Controls.Add(Me.Chk_BeitragsfreiBeiLeistung)
        Me.Panel1.Controls.Add(Me.TxtdLeistungBis)
        Me.Panel1.Controls.Add(Me.LabelLeistungBis)
        Me.Panel1.Controls.Add(Me.LabelVersSu1)
        Me.Panel1.Controls.Add(Me.txt_VMerkmale)
        Me.Panel1.Controls.Add(Me.comsIntervall)
        Me.Panel1.Controls.Add(Me.LabelIntervall)
        Me.Panel1.Controls.Add(Me.txt_Selbstbeteiligung)
        Me.Panel1.Controls.Add(Me.LabelSB)
        Me.Panel1.Controls.Add(Me.txtwLeistung)
        Me.Panel1.Controls.Add(Me.txt_Tarif)
        Me.Panel1.Controls.Add(Me.LabelTarif)
        Me.Panel1.Controls.Add(Me.LabelVSErhProz)
        Me.Panel1.Controls.Add(Me.labelLeistung)
        Me.Panel1.Controls.Add(Me.LabelBeitrag)
        Me.Panel1.Controls.Add(Me.chk_Pauschal)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.ForeColor = System.Drawing.Color.Gray
        Me.Panel1.Location = New System.Drawing.Point(2, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(843, 115)
        Me.Panel1.TabIndex = 0
        '
        'txtwVersSumme3
        '
        Me.txtwVersSumme3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwVersSumme3.Location = New System.Drawing.Point(98, 59)
        Me.txtwVersSumme3.MaxLength = 50
        Me.txtwVersSumme3.Name = "txtwVersSumme3"
        Me.txtwVersSumme3.Size = New System.Drawing.Size(100, 21)
        Me.txtwVersSumme3.TabIndex = 2
        Me.txtwVersSumme3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwVersSumme3.Visible = False
        '
        'txtwVersSumme1
        '
        Me.txtwVersSumme1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwVersSumme1.Location = New System.Drawing.Point(98, 5)
        Me.txtwVersSumme1.Name = "txtwVersSumme1"
        Me.txtwVersSumme1.Size = New System.Drawing.Size(100, 21)
        Me.txtwVersSumme1.TabIndex = 0
        Me.txtwVersSumme1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwVersSumme1.Visible = False
        '
        'txtwVersSumme2
        '
        Me.txtwVersSumme2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwVersSumme2.Location = New System.Drawing.Point(98, 32)
        Me.txtwVersSumme2.MaxLength = 50
        Me.txtwVersSumme2.Name = "txtwVersSumme2"
        Me.txtwVersSumme2.Size = New System.Drawing.Size(100, 21)
        Me.txtwVersSumme2.TabIndex = 1
        Me.txtwVersSumme2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwVersSumme2.Visible = False
        '
        'txtpdynamik
        '
        Me.txtpdynamik.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpdynamik.Location = New System.Drawing.Point(156, 86)
        Me.txtpdynamik.MaxLength = 20
        Me.txtpdynamik.Name = "txtpdynamik"
        Me.txtpdynamik.Size = New System.Drawing.Size(42, 21)
        Me.txtpdynamik.TabIndex = 5
        Me.txtpdynamik.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtpdynamik.Visible = False
        '
        'LabelDynamik
        '
        Me.LabelDynamik.AutoSize = True
        Me.LabelDynamik.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDynamik.ForeColor = System.Drawing.Color.Gray
        Me.LabelDynamik.Location = New System.Drawing.Point(92, 89)
        Me.LabelDynamik.Name = "LabelDynamik"
        Me.LabelDynamik.Size = New System.Drawing.Size(60, 15)
        Me.LabelDynamik.TabIndex = 4
        Me.LabelDynamik.Text = "jährl.Erhg"
        Me.LabelDynamik.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelDynamik.Visible = False
        '
        'LabelProgression
        '
        Me.LabelProgression.AutoSize = True
        Me.LabelProgression.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgression.ForeColor = System.Drawing.Color.DimGray
        Me.LabelProgression.Location = New System.Drawing.Point(400, 63)
        Me.LabelProgression.Name = "LabelProgression"
        Me.LabelProgression.Size = New System.Drawing.Size(75, 15)
        Me.LabelProgression.TabIndex = 123
        Me.LabelProgression.Text = "Progression"
        Me.LabelProgression.Visible = False
        '
        'GroupBoxGesRVDaten
        '
        Me.GroupBoxGesRVDaten.Controls.Add(Me.Label7)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.txtdRegelaltersgrenze)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.lbl_Faelligkeitsdatum)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.Label5)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.txtwRI_RenteMitWE)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.Label3)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.txtwRI_RenteOhneWE)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.Label4)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.txtwRI_RenteErwMindg)
        Me.GroupBoxGesRVDaten.Location = New System.Drawing.Point(5, 114)
        Me.GroupBoxGesRVDaten.LookAndFeel.SkinName = "iMaginary"
        Me.GroupBoxGesRVDaten.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupBoxGesRVDaten.Name = "GroupBoxGesRVDaten"
        Me.GroupBoxGesRVDaten.ShowCaption = False
        Me.GroupBoxGesRVDaten.Size = New System.Drawing.Size(557, 103)
        Me.GroupBoxGesRVDaten.TabIndex = 122
        Me.GroupBoxGesRVDaten.Text = "Voraussichtliche Werte lt. Renteninformation"
        Me.GroupBoxGesRVDaten.Visible = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(337, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 18)
        Me.Label7.TabIndex = 772
        Me.Label7.Text = "Regulärer Rentenbeginn"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdRegelaltersgrenze
        '
        Me.txtdRegelaltersgrenze.BackColor = System.Drawing.SystemColors.Window
        Me.txtdRegelaltersgrenze.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdRegelaltersgrenze.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtdRegelaltersgrenze.Location = New System.Drawing.Point(340, 35)
        Me.txtdRegelaltersgrenze.Name = "txtdRegelaltersgrenze"
        Me.txtdRegelaltersgrenze.Size = New System.Drawing.Size(114, 21)
        Me.txtdRegelaltersgrenze.TabIndex = 3
        Me.txtdRegelaltersgrenze.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Faelligkeitsdatum
        '
        Me.lbl_Faelligkeitsdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Faelligkeitsdatum.Location = New System.Drawing.Point(337, 63)
        Me.lbl_Faelligkeitsdatum.Name = "lbl_Faelligkeitsdatum"
        Me.lbl_Faelligkeitsdatum.Size = New System.Drawing.Size(119, 18)
        Me.lbl_Faelligkeitsdatum.TabIndex = 771
        Me.lbl_Faelligkeitsdatum.Text = "(Regelaltersgrenze)"
        Me.lbl_Faelligkeitsdatum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label5.Location = New System.Drawing.Point(5, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(202, 21)
        Me.Label5.TabIndex = 769
        Me.Label5.Text = "Rente bei weiterer Einzahlung ca. *"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwRI_RenteMitWE
        '
        Me.txtwRI_RenteMitWE.BackColor = System.Drawing.SystemColors.Window
        Me.txtwRI_RenteMitWE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwRI_RenteMitWE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwRI_RenteMitWE.Location = New System.Drawing.Point(213, 62)
        Me.txtwRI_RenteMitWE.Name = "txtwRI_RenteMitWE"
        Me.txtwRI_RenteMitWE.Size = New System.Drawing.Size(100, 21)
        Me.txtwRI_RenteMitWE.TabIndex = 2
        Me.txtwRI_RenteMitWE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label3.Location = New System.Drawing.Point(5, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(208, 21)
        Me.Label3.TabIndex = 768
        Me.Label3.Text = "Rente ohne weitere Einzahlung ca. *"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwRI_RenteOhneWE
        '
        Me.txtwRI_RenteOhneWE.BackColor = System.Drawing.SystemColors.Window
        Me.txtwRI_RenteOhneWE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwRI_RenteOhneWE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwRI_RenteOhneWE.Location = New System.Drawing.Point(213, 35)
        Me.txtwRI_RenteOhneWE.Name = "txtwRI_RenteOhneWE"
        Me.txtwRI_RenteOhneWE.Size = New System.Drawing.Size(100, 21)
        Me.txtwRI_RenteOhneWE.TabIndex = 1
        Me.txtwRI_RenteOhneWE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label4.Location = New System.Drawing.Point(5, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(203, 21)
        Me.Label4.TabIndex = 767
        Me.Label4.Text = "Rente bei voller Erwerbsminderung"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwRI_RenteErwMindg
        '
        Me.txtwRI_RenteErwMindg.BackColor = System.Drawing.SystemColors.Window
        Me.txtwRI_RenteErwMindg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwRI_RenteErwMindg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwRI_RenteErwMindg.Location = New System.Drawing.Point(213, 8)
        Me.txtwRI_RenteErwMindg.Name = "txtwRI_RenteErwMindg"
        Me.txtwRI_RenteErwMindg.Size = New System.Drawing.Size(100, 21)
        Me.txtwRI_RenteErwMindg.TabIndex = 0
        Me.txtwRI_RenteErwMindg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelVersSu3
        '
        Me.LabelVersSu3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersSu3.ForeColor = System.Drawing.Color.DimGray
        Me.LabelVersSu3.Location = New System.Drawing.Point(4, 59)
        Me.LabelVersSu3.Name = "LabelVersSu3"
        Me.LabelVersSu3.Size = New System.Drawing.Size(102, 21)
        Me.LabelVersSu3.TabIndex = 92
        Me.LabelVersSu3.Text = "VS Vermögenss."
        Me.LabelVersSu3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelVersSu3.Visible = False
        '
        'LabelVersSu2
        '
        Me.LabelVersSu2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersSu2.ForeColor = System.Drawing.Color.DimGray
        Me.LabelVersSu2.Location = New System.Drawing.Point(4, 32)
        Me.LabelVersSu2.Name = "LabelVersSu2"
        Me.LabelVersSu2.Size = New System.Drawing.Size(102, 21)
        Me.LabelVersSu2.TabIndex = 91
        Me.LabelVersSu2.Text = "VS Sachschad."
        Me.LabelVersSu2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelVersSu2.Visible = False
        '
        'txtlprogression
        '
        Me.txtlprogression.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlprogression.Location = New System.Drawing.Point(477, 60)
        Me.txtlprogression.MaxLength = 50
        Me.txtlprogression.Name = "txtlprogression"
        Me.txtlprogression.Size = New System.Drawing.Size(80, 21)
        Me.txtlprogression.TabIndex = 12
        Me.txtlprogression.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtlprogression.Visible = False
        '
        'LabelTrennstrich
        '
        Me.LabelTrennstrich.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelTrennstrich.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelTrennstrich.Location = New System.Drawing.Point(0, 113)
        Me.LabelTrennstrich.Name = "LabelTrennstrich"
        Me.LabelTrennstrich.Size = New System.Drawing.Size(843, 2)
        Me.LabelTrennstrich.TabIndex = 8
        '
        'txtwBeitrag
        '
        Me.txtwBeitrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBeitrag.Location = New System.Drawing.Point(477, 87)
        Me.txtwBeitrag.Name = "txtwBeitrag"
        Me.txtwBeitrag.Size = New System.Drawing.Size(80, 21)
        Me.txtwBeitrag.TabIndex = 13
        Me.txtwBeitrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwBeitrag.Visible = False
        '
        'Chk_BeitragsfreiBeiLeistung
        '
        Me.Chk_BeitragsfreiBeiLeistung.AutoSize = True
        Me.Chk_BeitragsfreiBeiLeistung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_BeitragsfreiBeiLeistung.ForeColor = System.Drawing.Color.DimGray
        Me.Chk_BeitragsfreiBeiLeistung.Location = New System.Drawing.Point(255, 88)
        Me.Chk_BeitragsfreiBeiLeistung.Name = "Chk_BeitragsfreiBeiLeistung"
        Me.Chk_BeitragsfreiBeiLeistung.Size = New System.Drawing.Size(136, 19)
        Me.Chk_BeitragsfreiBeiLeistung.TabIndex = 9
        Me.Chk_BeitragsfreiBeiLeistung.Text = "Beitragsfrei bei Lstg"
        Me.Chk_BeitragsfreiBeiLeistung.UseVisualStyleBackColor = True
        Me.Chk_BeitragsfreiBeiLeistung.Visible = False
        '
        'TxtdLeistungBis
        '
        Me.TxtdLeistungBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtdLeistungBis.Location = New System.Drawing.Point(291, 59)
        Me.TxtdLeistungBis.Name = "TxtdLeistungBis"
        Me.TxtdLeistungBis.Size = New System.Drawing.Size(100, 21)
        Me.TxtdLeistungBis.TabIndex = 8
        Me.TxtdLeistungBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtdLeistungBis.Visible = False
        '
        'LabelLeistungBis
        '
        Me.LabelLeistungBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLeistungBis.ForeColor = System.Drawing.Color.DimGray
        Me.LabelLeistungBis.Location = New System.Drawing.Point(205, 59)
        Me.LabelLeistungBis.Name = "LabelLeistungBis"
        Me.LabelLeistungBis.Size = New System.Drawing.Size(77, 21)
        Me.LabelLeistungBis.TabIndex = 85
        Me.LabelLeistungBis.Text = "Leistung bis"
        Me.LabelLeistungBis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelLeistungBis, "Rente, Tagesgeld etc.")
        Me.LabelLeistungBis.Visible = False
        '
        'LabelVersSu1
        '
        Me.LabelVersSu1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersSu1.ForeColor = System.Drawing.Color.DimGray
        Me.LabelVersSu1.Location = New System.Drawing.Point(4, 5)
        Me.LabelVersSu1.Name = "LabelVersSu1"
        Me.LabelVersSu1.Size = New System.Drawing.Size(100, 21)
        Me.LabelVersSu1.TabIndex = 83
        Me.LabelVersSu1.Text = "VS Personens."
        Me.LabelVersSu1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelVersSu1, "VS=Versicherungssumme")
        Me.LabelVersSu1.Visible = False
        '
        'txt_VMerkmale
        '
        Me.txt_VMerkmale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VMerkmale.Location = New System.Drawing.Point(568, 5)
        Me.txt_VMerkmale.MaxLength = 255
        Me.txt_VMerkmale.Multiline = True
        Me.txt_VMerkmale.Name = "txt_VMerkmale"
        Me.txt_VMerkmale.Size = New System.Drawing.Size(270, 102)
        Me.txt_VMerkmale.TabIndex = 14
        '
        'comsIntervall
        '
        Me.comsIntervall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comsIntervall.DropDownWidth = 80
        Me.comsIntervall.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comsIntervall.FormattingEnabled = True
        Me.comsIntervall.Location = New System.Drawing.Point(291, 32)
        Me.comsIntervall.Name = "comsIntervall"
        Me.comsIntervall.Size = New System.Drawing.Size(100, 23)
        Me.comsIntervall.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.comsIntervall, "Leistungsintervall" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Intervall bei regelmäßigen Leistungen")
        Me.comsIntervall.Visible = False
        '
        'LabelIntervall
        '
        Me.LabelIntervall.AutoSize = True
        Me.LabelIntervall.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIntervall.ForeColor = System.Drawing.Color.DimGray
        Me.LabelIntervall.Location = New System.Drawing.Point(205, 35)
        Me.LabelIntervall.Name = "LabelIntervall"
        Me.LabelIntervall.Size = New System.Drawing.Size(52, 15)
        Me.LabelIntervall.TabIndex = 76
        Me.LabelIntervall.Text = "Intervall:"
        Me.LabelIntervall.Visible = False
        '
        'txt_Selbstbeteiligung
        '
        Me.txt_Selbstbeteiligung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Selbstbeteiligung.Location = New System.Drawing.Point(447, 33)
        Me.txt_Selbstbeteiligung.MaxLength = 20
        Me.txt_Selbstbeteiligung.Name = "txt_Selbstbeteiligung"
        Me.txt_Selbstbeteiligung.Size = New System.Drawing.Size(109, 21)
        Me.txt_Selbstbeteiligung.TabIndex = 11
        Me.txt_Selbstbeteiligung.Visible = False
        '
        'LabelSB
        '
        Me.LabelSB.AutoSize = True
        Me.LabelSB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSB.ForeColor = System.Drawing.Color.DimGray
        Me.LabelSB.Location = New System.Drawing.Point(400, 36)
        Me.LabelSB.Name = "LabelSB"
        Me.LabelSB.Size = New System.Drawing.Size(23, 15)
        Me.LabelSB.TabIndex = 72
        Me.LabelSB.Text = "SB"
        Me.ToolTip1.SetToolTip(Me.LabelSB, "Selbstbeteiligung, Selbstbehalt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "mit Zusatz % oder Euro angeben")
        Me.LabelSB.Visible = False
        '
        'txtwLeistung
        '
        Me.txtwLeistung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwLeistung.Location = New System.Drawing.Point(291, 6)
        Me.txtwLeistung.Name = "txtwLeistung"
        Me.txtwLeistung.Size = New System.Drawing.Size(100, 21)
        Me.txtwLeistung.TabIndex = 6
        Me.txtwLeistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwLeistung.Visible = False
        '
        'txt_Tarif
        '
        Me.txt_Tarif.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Tarif.Location = New System.Drawing.Point(447, 6)
        Me.txt_Tarif.MaxLength = 50
        Me.txt_Tarif.Name = "txt_Tarif"
        Me.txt_Tarif.Size = New System.Drawing.Size(109, 21)
        Me.txt_Tarif.TabIndex = 10
        Me.txt_Tarif.Visible = False
        '
        'LabelTarif
        '
        Me.LabelTarif.AutoSize = True
        Me.LabelTarif.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTarif.ForeColor = System.Drawing.Color.DimGray
        Me.LabelTarif.Location = New System.Drawing.Point(400, 9)
        Me.LabelTarif.Name = "LabelTarif"
        Me.LabelTarif.Size = New System.Drawing.Size(30, 15)
        Me.LabelTarif.TabIndex = 63
        Me.LabelTarif.Text = "Tarif"
        Me.LabelTarif.Visible = False
        '
        'LabelVSErhProz
        '
        Me.LabelVSErhProz.AutoSize = True
        Me.LabelVSErhProz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVSErhProz.ForeColor = System.Drawing.Color.Gray
        Me.LabelVSErhProz.Location = New System.Drawing.Point(198, 89)
        Me.LabelVSErhProz.Name = "LabelVSErhProz"
        Me.LabelVSErhProz.Size = New System.Drawing.Size(18, 15)
        Me.LabelVSErhProz.TabIndex = 66
        Me.LabelVSErhProz.Text = "%"
        Me.LabelVSErhProz.Visible = False
        '
        'labelLeistung
        '
        Me.labelLeistung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelLeistung.ForeColor = System.Drawing.Color.DimGray
        Me.labelLeistung.Location = New System.Drawing.Point(205, 5)
        Me.labelLeistung.Name = "labelLeistung"
        Me.labelLeistung.Size = New System.Drawing.Size(88, 21)
        Me.labelLeistung.TabIndex = 68
        Me.labelLeistung.Text = "Tagesg./Rente"
        Me.labelLeistung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.labelLeistung, "Rente, Tagesgeld etc.")
        Me.labelLeistung.Visible = False
        '
        'LabelBeitrag
        '
        Me.LabelBeitrag.AutoSize = True
        Me.LabelBeitrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBeitrag.ForeColor = System.Drawing.Color.DimGray
        Me.LabelBeitrag.Location = New System.Drawing.Point(400, 90)
        Me.LabelBeitrag.Name = "LabelBeitrag"
        Me.LabelBeitrag.Size = New System.Drawing.Size(79, 15)
        Me.LabelBeitrag.TabIndex = 77
        Me.LabelBeitrag.Text = "Beitrag  jährl."
        Me.LabelBeitrag.Visible = False
        '
        'chk_Pauschal
        '
        Me.chk_Pauschal.AutoSize = True
        Me.chk_Pauschal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Pauschal.ForeColor = System.Drawing.Color.DimGray
        Me.chk_Pauschal.Location = New System.Drawing.Point(5, 89)
        Me.chk_Pauschal.Name = "chk_Pauschal"
        Me.chk_Pauschal.Size = New System.Drawing.Size(92, 17)
        Me.chk_Pauschal.TabIndex = 3
        Me.chk_Pauschal.Text = "P+S pauschal"
        Me.chk_Pauschal.UseVisualStyleBackColor = True
        Me.chk_Pauschal.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(573, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(150, 13)
        Me.Label20.TabIndex = 81
        Me.Label20.Text = "wesentliche Vertragsmerkmale"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage_Beitraege
        '
        Me.TabPage_Beitraege.BackColor = System.Drawing.Color.Transparent
        Me.TabPage_Beitraege.Controls.Add(Me.GroupControl5)
        Me.TabPage_Beitraege.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage_Beitraege.ImageIndex = 0
        Me.TabPage_Beitraege.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Beitraege.Name = "TabPage_Beitraege"
        Me.TabPage_Beitraege.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Beitraege.Size = New System.Drawing.Size(855, 577)
        Me.TabPage_Beitraege.TabIndex = 0
        Me.TabPage_Beitraege.Text = "Beiträge"
        Me.TabPage_Beitraege.UseVisualStyleBackColor = True
        '
        'GroupControl5
        '
        Me.GroupControl5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl5.CaptionImage = Global.vermoegensbilanz.My.Resources.Resources.coins_delete
        Me.GroupControl5.Controls.Add(Me.but_Loeschen_DGV)
        Me.GroupControl5.Controls.Add(Me.but_Aendern)
        Me.GroupControl5.Controls.Add(Me.but_Neu)
        Me.GroupControl5.Controls.Add(Me.DGV)
        Me.GroupControl5.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl5.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(847, 571)
        Me.GroupControl5.TabIndex = 144
        Me.GroupControl5.Text = "Beiträge"
        '
        'but_Loeschen_DGV
        '
        Me.but_Loeschen_DGV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen_DGV.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_Loeschen_DGV.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Loeschen_DGV.Appearance.Options.UseBackColor = True
        Me.but_Loeschen_DGV.Appearance.Options.UseFont = True
        Me.but_Loeschen_DGV.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_Loeschen_DGV.Location = New System.Drawing.Point(800, 1)
        Me.but_Loeschen_DGV.Name = "but_Loeschen_DGV"
        Me.but_Loeschen_DGV.Size = New System.Drawing.Size(45, 17)
        Me.but_Loeschen_DGV.TabIndex = 10
        Me.but_Loeschen_DGV.Text = "Löschen"
        '
        'but_Aendern
        '
        Me.but_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Aendern.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_Aendern.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Aendern.Appearance.Options.UseBackColor = True
        Me.but_Aendern.Appearance.Options.UseFont = True
        Me.but_Aendern.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_Aendern.Location = New System.Drawing.Point(752, 1)
        Me.but_Aendern.Name = "but_Aendern"
        Me.but_Aendern.Size = New System.Drawing.Size(45, 17)
        Me.but_Aendern.TabIndex = 9
        Me.but_Aendern.Text = "Ändern"
        '
        'but_Neu
        '
        Me.but_Neu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Neu.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_Neu.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Neu.Appearance.Options.UseBackColor = True
        Me.but_Neu.Appearance.Options.UseFont = True
        Me.but_Neu.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_Neu.Location = New System.Drawing.Point(704, 1)
        Me.but_Neu.Name = "but_Neu"
        Me.but_Neu.Size = New System.Drawing.Size(45, 17)
        Me.but_Neu.TabIndex = 5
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
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DGV.ColumnHeadersHeight = 22
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.AB, Me.Bis, Me.Bezeichnung, Me.Betrag, Me.Intervall, Me.Dyn})
        Me.DGV.ContextMenuStrip = Me.ContextMenuStrip_Ausg
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle20
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.SystemColors.Control
        Me.DGV.Location = New System.Drawing.Point(2, 20)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowHeadersWidth = 36
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.NullValue = Nothing
        Me.DGV.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.DGV.RowTemplate.Height = 21
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.ShowEditingIcon = False
        Me.DGV.Size = New System.Drawing.Size(843, 549)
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
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "d"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.AB.DefaultCellStyle = DataGridViewCellStyle11
        Me.AB.HeaderText = "ab"
        Me.AB.Name = "AB"
        Me.AB.ReadOnly = True
        Me.AB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AB.Width = 70
        '
        'Bis
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "dd.MM.yyyy"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.Bis.DefaultCellStyle = DataGridViewCellStyle18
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Betrag.DefaultCellStyle = DataGridViewCellStyle3
        Me.Betrag.HeaderText = "Beitrag"
        Me.Betrag.Name = "Betrag"
        Me.Betrag.ReadOnly = True
        Me.Betrag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Betrag.Width = 75
        '
        'Intervall
        '
        Me.Intervall.HeaderText = "Intervall"
        Me.Intervall.Name = "Intervall"
        Me.Intervall.ReadOnly = True
        Me.Intervall.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Intervall.Width = 80
        '
        'Dyn
        '
        Me.Dyn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Dyn.DefaultCellStyle = DataGridViewCellStyle6
        Me.Dyn.HeaderText = "Dyn."
        Me.Dyn.Name = "Dyn"
        Me.Dyn.ReadOnly = True
        Me.Dyn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Dyn.Width = 37
        '
        'ContextMenuStrip_Ausg
        '
        Me.ContextMenuStrip_Ausg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_Aus_Aendern, Me.TSMI_Aus_Neu, Me.TSMI_Aus_Loeschen})
        Me.ContextMenuStrip_Ausg.Name = "ContextMenuStrip_Deckung"
        Me.ContextMenuStrip_Ausg.Size = New System.Drawing.Size(116, 70)
        '
        'TSMI_Aus_Aendern
        '
        Me.TSMI_Aus_Aendern.Image = Global.vermoegensbilanz.My.Resources.Resources.page_white_edit
        Me.TSMI_Aus_Aendern.Name = "TSMI_Aus_Aendern"
        Me.TSMI_Aus_Aendern.Size = New System.Drawing.Size(115, 22)
        Me.TSMI_Aus_Aendern.Text = "ändern"
        '
        'TSMI_Aus_Neu
        '
        Me.TSMI_Aus_Neu.Image = Global.vermoegensbilanz.My.Resources.Resources.add
        Me.TSMI_Aus_Neu.Name = "TSMI_Aus_Neu"
        Me.TSMI_Aus_Neu.Size = New System.Drawing.Size(115, 22)
        Me.TSMI_Aus_Neu.Text = "neu"
        '
        'TSMI_Aus_Loeschen
        '
        Me.TSMI_Aus_Loeschen.Image = Global.vermoegensbilanz.My.Resources.Resources.delete
        Me.TSMI_Aus_Loeschen.Name = "TSMI_Aus_Loeschen"
        Me.TSMI_Aus_Loeschen.Size = New System.Drawing.Size(115, 22)
        Me.TSMI_Aus_Loeschen.Text = "löschen"
        '
        'TabPage_Leistungen
        '
        Me.TabPage_Leistungen.BackColor = System.Drawing.Color.Transparent
        Me.TabPage_Leistungen.Controls.Add(Me.GroupControl6)
        Me.TabPage_Leistungen.ImageIndex = 1
        Me.TabPage_Leistungen.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Leistungen.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_Leistungen.Name = "TabPage_Leistungen"
        Me.TabPage_Leistungen.Size = New System.Drawing.Size(855, 577)
        Me.TabPage_Leistungen.TabIndex = 1
        Me.TabPage_Leistungen.Text = "Leistungen - Auszahlungen"
        Me.TabPage_Leistungen.UseVisualStyleBackColor = True
        '
        'GroupControl6
        '
        Me.GroupControl6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl6.CaptionImage = Global.vermoegensbilanz.My.Resources.Resources.money_add
        Me.GroupControl6.Controls.Add(Me.DGV_E)
        Me.GroupControl6.Controls.Add(Me.but_E_Loeschen3)
        Me.GroupControl6.Controls.Add(Me.but_E_Aendern3)
        Me.GroupControl6.Controls.Add(Me.but_E_Neu3)
        Me.GroupControl6.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl6.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(847, 571)
        Me.GroupControl6.TabIndex = 5
        Me.GroupControl6.Text = "Leistungen, Auszahlungen"
        '
        'DGV_E
        '
        Me.DGV_E.AllowUserToAddRows = False
        Me.DGV_E.AllowUserToDeleteRows = False
        Me.DGV_E.AllowUserToResizeRows = False
        Me.DGV_E.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.DGV_E.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_E.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_E.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV_E.ColumnHeadersHeight = 22
        Me.DGV_E.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_E.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_E, Me.AB_E, Me.BIS_E, Me.BEZEICHNUNG_E, Me.BETRAG_E, Me.INTERVALL_E, Me.DYN_E})
        Me.DGV_E.ContextMenuStrip = Me.ContextMenuStrip_Einn
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_E.DefaultCellStyle = DataGridViewCellStyle8
        Me.DGV_E.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_E.GridColor = System.Drawing.SystemColors.Control
        Me.DGV_E.Location = New System.Drawing.Point(2, 20)
        Me.DGV_E.MultiSelect = False
        Me.DGV_E.Name = "DGV_E"
        Me.DGV_E.ReadOnly = True
        Me.DGV_E.RowHeadersVisible = False
        Me.DGV_E.RowHeadersWidth = 36
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.NullValue = Nothing
        Me.DGV_E.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV_E.RowTemplate.Height = 21
        Me.DGV_E.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_E.ShowEditingIcon = False
        Me.DGV_E.Size = New System.Drawing.Size(843, 549)
        Me.DGV_E.TabIndex = 0
        '
        'ID_E
        '
        Me.ID_E.HeaderText = "ID"
        Me.ID_E.Name = "ID_E"
        Me.ID_E.ReadOnly = True
        Me.ID_E.Visible = False
        Me.ID_E.Width = 5
        '
        'AB_E
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "d"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.AB_E.DefaultCellStyle = DataGridViewCellStyle10
        Me.AB_E.HeaderText = "ab"
        Me.AB_E.Name = "AB_E"
        Me.AB_E.ReadOnly = True
        Me.AB_E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AB_E.Width = 70
        '
        'BIS_E
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "dd.MM.yyyy"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.BIS_E.DefaultCellStyle = DataGridViewCellStyle12
        Me.BIS_E.HeaderText = "bis inkl."
        Me.BIS_E.Name = "BIS_E"
        Me.BIS_E.ReadOnly = True
        Me.BIS_E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BIS_E.Width = 70
        '
        'BEZEICHNUNG_E
        '
        Me.BEZEICHNUNG_E.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.BEZEICHNUNG_E.HeaderText = "Bezeichnung"
        Me.BEZEICHNUNG_E.Name = "BEZEICHNUNG_E"
        Me.BEZEICHNUNG_E.ReadOnly = True
        '
        'BETRAG_E
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.BETRAG_E.DefaultCellStyle = DataGridViewCellStyle2
        Me.BETRAG_E.HeaderText = "Beitrag"
        Me.BETRAG_E.Name = "BETRAG_E"
        Me.BETRAG_E.ReadOnly = True
        Me.BETRAG_E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BETRAG_E.Width = 75
        '
        'INTERVALL_E
        '
        Me.INTERVALL_E.HeaderText = "Intervall"
        Me.INTERVALL_E.Name = "INTERVALL_E"
        Me.INTERVALL_E.ReadOnly = True
        Me.INTERVALL_E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.INTERVALL_E.Width = 80
        '
        'DYN_E
        '
        Me.DYN_E.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DYN_E.DefaultCellStyle = DataGridViewCellStyle5
        Me.DYN_E.HeaderText = "Dyn."
        Me.DYN_E.Name = "DYN_E"
        Me.DYN_E.ReadOnly = True
        Me.DYN_E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DYN_E.Width = 37
        '
        'ContextMenuStrip_Einn
        '
        Me.ContextMenuStrip_Einn.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_Ein_Aendern, Me.TSMI_Ein_Neu, Me.TSMI_Ein_Loeschen})
        Me.ContextMenuStrip_Einn.Name = "ContextMenuStrip_Deckung"
        Me.ContextMenuStrip_Einn.Size = New System.Drawing.Size(116, 70)
        '
        'TSMI_Ein_Aendern
        '
        Me.TSMI_Ein_Aendern.Image = Global.vermoegensbilanz.My.Resources.Resources.page_white_edit
        Me.TSMI_Ein_Aendern.Name = "TSMI_Ein_Aendern"
        Me.TSMI_Ein_Aendern.Size = New System.Drawing.Size(115, 22)
        Me.TSMI_Ein_Aendern.Text = "ändern"
        '
        'TSMI_Ein_Neu
        '
        Me.TSMI_Ein_Neu.Image = Global.vermoegensbilanz.My.Resources.Resources.add
        Me.TSMI_Ein_Neu.Name = "TSMI_Ein_Neu"
        Me.TSMI_Ein_Neu.Size = New System.Drawing.Size(115, 22)
        Me.TSMI_Ein_Neu.Text = "neu"
        '
        'TSMI_Ein_Loeschen
        '
        Me.TSMI_Ein_Loeschen.Image = Global.vermoegensbilanz.My.Resources.Resources.delete
        Me.TSMI_Ein_Loeschen.Name = "TSMI_Ein_Loeschen"
        Me.TSMI_Ein_Loeschen.Size = New System.Drawing.Size(115, 22)
        Me.TSMI_Ein_Loeschen.Text = "löschen"
        '
        'but_E_Loeschen3
        '
        Me.but_E_Loeschen3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_E_Loeschen3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_E_Loeschen3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_E_Loeschen3.Appearance.Options.UseBackColor = True
        Me.but_E_Loeschen3.Appearance.Options.UseFont = True
        Me.but_E_Loeschen3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_E_Loeschen3.Location = New System.Drawing.Point(800, 1)
        Me.but_E_Loeschen3.Name = "but_E_Loeschen3"
        Me.but_E_Loeschen3.Size = New System.Drawing.Size(45, 17)
        Me.but_E_Loeschen3.TabIndex = 13
        Me.but_E_Loeschen3.Text = "Löschen"
        '
        'but_E_Aendern3
        '
        Me.but_E_Aendern3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_E_Aendern3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_E_Aendern3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_E_Aendern3.Appearance.Options.UseBackColor = True
        Me.but_E_Aendern3.Appearance.Options.UseFont = True
        Me.but_E_Aendern3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_E_Aendern3.Location = New System.Drawing.Point(752, 1)
        Me.but_E_Aendern3.Name = "but_E_Aendern3"
        Me.but_E_Aendern3.Size = New System.Drawing.Size(45, 17)
        Me.but_E_Aendern3.TabIndex = 12
        Me.but_E_Aendern3.Text = "Ändern"
        '
        'but_E_Neu3
        '
        Me.but_E_Neu3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_E_Neu3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_E_Neu3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_E_Neu3.Appearance.Options.UseBackColor = True
        Me.but_E_Neu3.Appearance.Options.UseFont = True
        Me.but_E_Neu3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_E_Neu3.Location = New System.Drawing.Point(704, 1)
        Me.but_E_Neu3.Name = "but_E_Neu3"
        Me.but_E_Neu3.Size = New System.Drawing.Size(45, 17)
        Me.but_E_Neu3.TabIndex = 11
        Me.but_E_Neu3.Text = "Neu"
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.AutoScroll = True
        Me.TabPageDokumente.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Size = New System.Drawing.Size(855, 577)
        Me.TabPageDokumente.TabIndex = 6
        Me.TabPageDokumente.Text = "Dokumente"
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.AutoScroll = True
        Me.TabPageInformationen.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Size = New System.Drawing.Size(855, 577)
        Me.TabPageInformationen.TabIndex = 3
        Me.TabPageInformationen.Text = "@ Informationen"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 100000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 20
        '
        'But_Report
        '
        Me.But_Report.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Report.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Report.FlatAppearance.BorderSize = 0
        Me.But_Report.Image = Global.vermoegensbilanz.My.Resources.Resources.drucker_pdf
        Me.But_Report.Location = New System.Drawing.Point(475, 657)
        Me.But_Report.Name = "But_Report"
        Me.But_Report.Size = New System.Drawing.Size(50, 25)
        Me.But_Report.TabIndex = 224
        Me.But_Report.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Report.UseVisualStyleBackColor = True
        Me.But_Report.Visible = False
        '
        'but_Speichern
        '
        Me.but_Speichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Speichern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Speichern.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Speichern.Image = Global.vermoegensbilanz.My.Resources.Resources.saveHS
        Me.but_Speichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Speichern.Location = New System.Drawing.Point(391, 657)
        Me.but_Speichern.Name = "but_Speichern"
        Me.but_Speichern.Size = New System.Drawing.Size(78, 25)
        Me.but_Speichern.TabIndex = 223
        Me.but_Speichern.Text = "Speichern"
        Me.but_Speichern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Speichern.UseVisualStyleBackColor = True
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Image = Global.vermoegensbilanz.My.Resources.Resources.DeleteHS
        Me.but_loeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_loeschen.Location = New System.Drawing.Point(68, 657)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(88, 25)
        Me.but_loeschen.TabIndex = 216
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "Löschen  "
        Me.but_loeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'Form_Versicherung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(864, 692)
        Me.Controls.Add(Me.But_Report)
        Me.Controls.Add(Me.but_Speichern)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.But_Hilfe)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.lbl_Uebs)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.MaximumSize = New System.Drawing.Size(883, 1200)
        Me.MinimumSize = New System.Drawing.Size(880, 730)
        Me.Name = "Form_Versicherung"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Versicherung"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_Vertrag.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GroupControlBemerkungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlBemerkungen.ResumeLayout(False)
        Me.GroupControlBemerkungen.PerformLayout()
        Me.GroupBox_Beguenstigte.ResumeLayout(False)
        Me.GroupBox_Beguenstigte.PerformLayout()
        Me.TabPage_Deckung.ResumeLayout(False)
        CType(Me.GroupControlDetailRisiken, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlDetailRisiken.ResumeLayout(False)
        CType(Me.DGV_R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlVersicherung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlVersicherung.ResumeLayout(False)
        Me.GroupControlVersicherung.PerformLayout()
        CType(Me.DGV_Deckung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Deckung.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.GroupBoxGesRVDaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGesRVDaten.ResumeLayout(False)
        Me.GroupBoxGesRVDaten.PerformLayout()
        Me.TabPage_Beitraege.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Ausg.ResumeLayout(False)
        Me.TabPage_Leistungen.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.DGV_E, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Einn.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
