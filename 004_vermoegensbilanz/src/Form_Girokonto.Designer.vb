Partial Class Form_Girokonto
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Girokonto))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.but_weiter = New System.Windows.Forms.Button()
        Me.TabPageDokumente = New System.Windows.Forms.TabPage()
        Me.but_zurueck = New System.Windows.Forms.Button()
        Me.but_abbrechen = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.but_ZinsrechnenS = New System.Windows.Forms.Button()
        Me.but_ZinsrechnenH = New System.Windows.Forms.Button()
        Me.TxtpQSteuerP = New System.Windows.Forms.TextBox()
        Me.LabelQuellensteuer1 = New System.Windows.Forms.Label()
        Me.but_ok = New System.Windows.Forms.Button()
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_Konto = New System.Windows.Forms.TabPage()
        Me.GroupBoxSollZinsen = New DevExpress.XtraEditors.GroupControl()
        Me.PanelPauschbetrag = New System.Windows.Forms.Panel()
        Me.txtwSollzinsPausch = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.rad_SollZinsKein = New System.Windows.Forms.RadioButton()
        Me.PanelSollzins = New System.Windows.Forms.Panel()
        Me.but_InfoSollzinsberechnung = New System.Windows.Forms.Button()
        Me.TxtwDSKtoStandSollzins = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.rad_KtoStandDSSollZins = New System.Windows.Forms.RadioButton()
        Me.rad_KtoStandAktSollZins = New System.Windows.Forms.RadioButton()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtpDispozinssatz = New System.Windows.Forms.TextBox()
        Me.txtPUeberziehungszinssatz = New System.Windows.Forms.TextBox()
        Me.rad_SollzinsBerechnen = New System.Windows.Forms.RadioButton()
        Me.GroupBoxSollZins2 = New System.Windows.Forms.GroupBox()
        Me.lblwMonBetragSZ = New System.Windows.Forms.Label()
        Me.comiIntervallAllMonSZ = New System.Windows.Forms.ComboBox()
        Me.but_InfoFaelligSZ = New System.Windows.Forms.Button()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.lblwSollzinsImIntervall = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.DTP_FaelligSZ = New System.Windows.Forms.DateTimePicker()
        Me.LabelProzEffziSollzi = New System.Windows.Forms.Label()
        Me.lblpRenditeSoll = New System.Windows.Forms.Label()
        Me.LabelEffektivzinssatzCa = New System.Windows.Forms.Label()
        Me.rad_SollZinsPauschal = New System.Windows.Forms.RadioButton()
        Me.GroupBoxGuthabenzins = New DevExpress.XtraEditors.GroupControl()
        Me.PanelHabenzins = New System.Windows.Forms.Panel()
        Me.LabelQuellensteuer2 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.but_InfoDSKontostand = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.rad_KtoStandAkt = New System.Windows.Forms.RadioButton()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtpHabenzinssatz = New System.Windows.Forms.TextBox()
        Me.rad_KtoStandDS = New System.Windows.Forms.RadioButton()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblpRenditeHaben = New System.Windows.Forms.Label()
        Me.but_InfoFaelligHZ = New System.Windows.Forms.Button()
        Me.lblwHabenZins = New System.Windows.Forms.Label()
        Me.comiIntervallAllMonHZ = New System.Windows.Forms.ComboBox()
        Me.lblwMonBetragHZi = New System.Windows.Forms.Label()
        Me.TxtwDSKtoStand = New System.Windows.Forms.TextBox()
        Me.DTP_FaelligHZ = New System.Windows.Forms.DateTimePicker()
        Me.PanelGHoben = New System.Windows.Forms.Panel()
        Me.chk_Habenzins = New System.Windows.Forms.CheckBox()
        Me.GroupBox_Notizen = New DevExpress.XtraEditors.GroupControl()
        Me.txtsMemo = New System.Windows.Forms.TextBox()
        Me.GroupBoxGeb = New DevExpress.XtraEditors.GroupControl()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.But_InfoFaelligGeb = New System.Windows.Forms.Button()
        Me.DTP_FaelligGeb = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.comiIntervallAllMonGeb = New System.Windows.Forms.ComboBox()
        Me.LblwMonBetragGeb = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtwBetragGeb = New System.Windows.Forms.TextBox()
        Me.GroupBoxAktuell = New DevExpress.XtraEditors.GroupControl()
        Me.lblwWKurs = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblwBetragEURO = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.LabelWHRG1 = New System.Windows.Forms.Label()
        Me.TxtdBis = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.but_InfoAbBis = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LabelBis = New System.Windows.Forms.Label()
        Me.txtwWertAktuell = New System.Windows.Forms.TextBox()
        Me.LabelAb = New System.Windows.Forms.Label()
        Me.txtwDispo = New System.Windows.Forms.TextBox()
        Me.TxtdAb = New System.Windows.Forms.TextBox()
        Me.DTP_Wertdatum = New System.Windows.Forms.DateTimePicker()
        Me.LabelDispo = New System.Windows.Forms.Label()
        Me.GroupBoxKonto = New DevExpress.XtraEditors.GroupControl()
        Me.comzWaehrung = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label()
        Me.but_Details = New System.Windows.Forms.Button()
        Me.but_WahlNeu = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.comiKontoTyp = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox()
        Me.comiSicherheit = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.but_InfoSicherheit = New System.Windows.Forms.Button()
        Me.txt_Vertragsnummer = New System.Windows.Forms.TextBox()
        Me.comiVerwendung = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TabPageHB = New System.Windows.Forms.TabPage()
        Me.TabPage_Ertraege = New System.Windows.Forms.TabPage()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.DGV_Ertraege = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStripErtraege = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AendernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoeschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.but_LoeschenErtraege = New System.Windows.Forms.Button()
        Me.but_AendernErtraege = New System.Windows.Forms.Button()
        Me.But_NeuErtraege = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TabPageKontoumsaetze = New System.Windows.Forms.TabPage()
        Me.DGV_Umsaetze = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStripUmsaetze = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DetailsAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaldoSetzenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaldoLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.But_UmsExport = New System.Windows.Forms.Button()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.but_Importeinstellungen = New System.Windows.Forms.Button()
        Me.But_Kontoumsatzimport = New System.Windows.Forms.Button()
        Me.but_UmsLoeschen = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtp_Ab = New System.Windows.Forms.DateTimePicker()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.dtp_Bis = New System.Windows.Forms.DateTimePicker()
        Me.but_UmsSuche = New System.Windows.Forms.Button()
        Me.but_UmsEinlesen = New System.Windows.Forms.Button()
        Me.txt_UmsSuche = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Com_UmsaetzeZeitraum = New System.Windows.Forms.ComboBox()
        Me.TabPageInformationen = New System.Windows.Forms.TabPage()
        Me.chk_KontoAufgeloest = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.but_Beispielberechnung = New System.Windows.Forms.Button()
        Me.Lbl_Uebs = New System.Windows.Forms.Label()
        Me.LabelTrennstrich = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.but_KontoAufloesen = New System.Windows.Forms.Button()
        Me.but_Hilfe = New System.Windows.Forms.Button()
        Me.but_loeschen = New System.Windows.Forms.Button()
        Me.but_ZinsBerechnen = New System.Windows.Forms.Button()
        Me.but_VwzDetails = New System.Windows.Forms.Button()
        Me.lbl_VerwendungText = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_Konto.SuspendLayout()
        CType(Me.GroupBoxSollZinsen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxSollZinsen.SuspendLayout()
        Me.PanelPauschbetrag.SuspendLayout()
        Me.PanelSollzins.SuspendLayout()
        Me.GroupBoxSollZins2.SuspendLayout()
        CType(Me.GroupBoxGuthabenzins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGuthabenzins.SuspendLayout()
        Me.PanelHabenzins.SuspendLayout()
        Me.PanelGHoben.SuspendLayout()
        CType(Me.GroupBox_Notizen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Notizen.SuspendLayout()
        CType(Me.GroupBoxGeb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGeb.SuspendLayout()
        CType(Me.GroupBoxAktuell, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxAktuell.SuspendLayout()
        CType(Me.GroupBoxKonto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxKonto.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage_Ertraege.SuspendLayout()
        CType(Me.DGV_Ertraege, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripErtraege.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPageKontoumsaetze.SuspendLayout()
        CType(Me.DGV_Umsaetze, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripUmsaetze.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'but_weiter
        '
        Me.but_weiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_weiter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_weiter.Location = New System.Drawing.Point(332, 663)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Size = New System.Drawing.Size(75, 23)
        Me.but_weiter.TabIndex = 4
        Me.but_weiter.Text = " weiter >"
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDokumente.Size = New System.Drawing.Size(857, 588)
        Me.TabPageDokumente.TabIndex = 1
        Me.TabPageDokumente.Text = "Dokumente"
        '
        'but_zurueck
        '
        Me.but_zurueck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_zurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueck.Enabled = False
        Me.but_zurueck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_zurueck.Location = New System.Drawing.Point(251, 663)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Size = New System.Drawing.Size(75, 23)
        Me.but_zurueck.TabIndex = 5
        Me.but_zurueck.TabStop = False
        Me.but_zurueck.Text = "< zurück"
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(785, 663)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_abbrechen.TabIndex = 3
        Me.but_abbrechen.Text = "&Abbrechen"
        '
        'but_ZinsrechnenS
        '
        Me.but_ZinsrechnenS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ZinsrechnenS.FlatAppearance.BorderSize = 0
        Me.but_ZinsrechnenS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.but_ZinsrechnenS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_ZinsrechnenS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_ZinsrechnenS.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.but_ZinsrechnenS.Location = New System.Drawing.Point(366, 90)
        Me.but_ZinsrechnenS.Name = "but_ZinsrechnenS"
        Me.but_ZinsrechnenS.Size = New System.Drawing.Size(21, 21)
        Me.but_ZinsrechnenS.TabIndex = 584
        Me.but_ZinsrechnenS.TabStop = False
        Me.ToolTip1.SetToolTip(Me.but_ZinsrechnenS, "neu berechnen")
        '
        'but_ZinsrechnenH
        '
        Me.but_ZinsrechnenH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ZinsrechnenH.FlatAppearance.BorderSize = 0
        Me.but_ZinsrechnenH.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_ZinsrechnenH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_ZinsrechnenH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_ZinsrechnenH.Location = New System.Drawing.Point(394, 157)
        Me.but_ZinsrechnenH.Name = "but_ZinsrechnenH"
        Me.but_ZinsrechnenH.Size = New System.Drawing.Size(21, 21)
        Me.but_ZinsrechnenH.TabIndex = 585
        Me.but_ZinsrechnenH.TabStop = False
        Me.ToolTip1.SetToolTip(Me.but_ZinsrechnenH, "neu berechnen")
        '
        'TxtpQSteuerP
        '
        Me.TxtpQSteuerP.BackColor = System.Drawing.SystemColors.Window
        Me.TxtpQSteuerP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtpQSteuerP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtpQSteuerP.Location = New System.Drawing.Point(270, 111)
        Me.TxtpQSteuerP.Name = "TxtpQSteuerP"
        Me.TxtpQSteuerP.Size = New System.Drawing.Size(100, 20)
        Me.TxtpQSteuerP.TabIndex = 610
        Me.TxtpQSteuerP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TxtpQSteuerP, "Ausländischer Quellensteuerabzug auf Erträge")
        '
        'LabelQuellensteuer1
        '
        Me.LabelQuellensteuer1.AutoSize = True
        Me.LabelQuellensteuer1.ForeColor = System.Drawing.Color.DimGray
        Me.LabelQuellensteuer1.Location = New System.Drawing.Point(271, 96)
        Me.LabelQuellensteuer1.Name = "LabelQuellensteuer1"
        Me.LabelQuellensteuer1.Size = New System.Drawing.Size(97, 13)
        Me.LabelQuellensteuer1.TabIndex = 611
        Me.LabelQuellensteuer1.Text = "ausl. Quellensteuer"
        Me.ToolTip1.SetToolTip(Me.LabelQuellensteuer1, "Ausländischer Quellensteuerabzug auf Erträge")
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Location = New System.Drawing.Point(705, 663)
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
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(578, 663)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(121, 23)
        Me.lbl_LoeschFrage.TabIndex = 402
        Me.lbl_LoeschFrage.Text = "wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage_Konto)
        Me.TabControl1.Controls.Add(Me.TabPageHB)
        Me.TabControl1.Controls.Add(Me.TabPage_Ertraege)
        Me.TabControl1.Controls.Add(Me.TabPageKontoumsaetze)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.ItemSize = New System.Drawing.Size(42, 22)
        Me.TabControl1.Location = New System.Drawing.Point(0, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(865, 618)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage_Konto
        '
        Me.TabPage_Konto.AutoScroll = True
        Me.TabPage_Konto.BackColor = System.Drawing.Color.White
        Me.TabPage_Konto.Controls.Add(Me.GroupBoxSollZinsen)
        Me.TabPage_Konto.Controls.Add(Me.GroupBoxGuthabenzins)
        Me.TabPage_Konto.Controls.Add(Me.GroupBox_Notizen)
        Me.TabPage_Konto.Controls.Add(Me.GroupBoxGeb)
        Me.TabPage_Konto.Controls.Add(Me.GroupBoxAktuell)
        Me.TabPage_Konto.Controls.Add(Me.GroupBoxKonto)
        Me.TabPage_Konto.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Konto.Name = "TabPage_Konto"
        Me.TabPage_Konto.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Konto.Size = New System.Drawing.Size(857, 588)
        Me.TabPage_Konto.TabIndex = 0
        Me.TabPage_Konto.Text = "   Konto  "
        '
        'GroupBoxSollZinsen
        '
        Me.GroupBoxSollZinsen.Controls.Add(Me.PanelPauschbetrag)
        Me.GroupBoxSollZinsen.Controls.Add(Me.rad_SollZinsKein)
        Me.GroupBoxSollZinsen.Controls.Add(Me.PanelSollzins)
        Me.GroupBoxSollZinsen.Controls.Add(Me.rad_SollzinsBerechnen)
        Me.GroupBoxSollZinsen.Controls.Add(Me.GroupBoxSollZins2)
        Me.GroupBoxSollZinsen.Controls.Add(Me.rad_SollZinsPauschal)
        Me.GroupBoxSollZinsen.Location = New System.Drawing.Point(429, 235)
        Me.GroupBoxSollZinsen.LookAndFeel.SkinName = "iMaginary"
        Me.GroupBoxSollZinsen.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupBoxSollZinsen.Name = "GroupBoxSollZinsen"
        Me.GroupBoxSollZinsen.Size = New System.Drawing.Size(420, 350)
        Me.GroupBoxSollZinsen.TabIndex = 683
        Me.GroupBoxSollZinsen.Text = "Dispo-/Überziehungszinsen"
        '
        'PanelPauschbetrag
        '
        Me.PanelPauschbetrag.Controls.Add(Me.txtwSollzinsPausch)
        Me.PanelPauschbetrag.Controls.Add(Me.Label43)
        Me.PanelPauschbetrag.Location = New System.Drawing.Point(195, 49)
        Me.PanelPauschbetrag.Name = "PanelPauschbetrag"
        Me.PanelPauschbetrag.Size = New System.Drawing.Size(209, 26)
        Me.PanelPauschbetrag.TabIndex = 593
        Me.PanelPauschbetrag.Visible = False
        '
        'txtwSollzinsPausch
        '
        Me.txtwSollzinsPausch.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwSollzinsPausch.Location = New System.Drawing.Point(3, 2)
        Me.txtwSollzinsPausch.Name = "txtwSollzinsPausch"
        Me.txtwSollzinsPausch.Size = New System.Drawing.Size(74, 21)
        Me.txtwSollzinsPausch.TabIndex = 2
        Me.txtwSollzinsPausch.Text = "0,00"
        Me.txtwSollzinsPausch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(83, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(126, 21)
        Me.Label43.TabIndex = 3
        Me.Label43.Text = "pro Abrechnungsintervall"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rad_SollZinsKein
        '
        Me.rad_SollZinsKein.Checked = True
        Me.rad_SollZinsKein.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_SollZinsKein.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_SollZinsKein.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rad_SollZinsKein.Location = New System.Drawing.Point(15, 25)
        Me.rad_SollZinsKein.Name = "rad_SollZinsKein"
        Me.rad_SollZinsKein.Size = New System.Drawing.Size(382, 22)
        Me.rad_SollZinsKein.TabIndex = 0
        Me.rad_SollZinsKein.TabStop = True
        Me.rad_SollZinsKein.Text = "Keinen Sollzins ansetzen"
        Me.rad_SollZinsKein.UseVisualStyleBackColor = True
        '
        'PanelSollzins
        '
        Me.PanelSollzins.Controls.Add(Me.but_InfoSollzinsberechnung)
        Me.PanelSollzins.Controls.Add(Me.TxtwDSKtoStandSollzins)
        Me.PanelSollzins.Controls.Add(Me.Label46)
        Me.PanelSollzins.Controls.Add(Me.Label44)
        Me.PanelSollzins.Controls.Add(Me.rad_KtoStandDSSollZins)
        Me.PanelSollzins.Controls.Add(Me.rad_KtoStandAktSollZins)
        Me.PanelSollzins.Controls.Add(Me.Label47)
        Me.PanelSollzins.Controls.Add(Me.Label45)
        Me.PanelSollzins.Controls.Add(Me.Label30)
        Me.PanelSollzins.Controls.Add(Me.txtpDispozinssatz)
        Me.PanelSollzins.Controls.Add(Me.txtPUeberziehungszinssatz)
        Me.PanelSollzins.Location = New System.Drawing.Point(5, 95)
        Me.PanelSollzins.Name = "PanelSollzins"
        Me.PanelSollzins.Size = New System.Drawing.Size(395, 109)
        Me.PanelSollzins.TabIndex = 592
        Me.PanelSollzins.Visible = False
        '
        'but_InfoSollzinsberechnung
        '
        Me.but_InfoSollzinsberechnung.BackgroundImage = My.Resources.Resources.Help
        Me.but_InfoSollzinsberechnung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_InfoSollzinsberechnung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoSollzinsberechnung.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.but_InfoSollzinsberechnung.FlatAppearance.BorderSize = 0
        Me.but_InfoSollzinsberechnung.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.but_InfoSollzinsberechnung.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_InfoSollzinsberechnung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_InfoSollzinsberechnung.ForeColor = System.Drawing.Color.Transparent
        Me.but_InfoSollzinsberechnung.Location = New System.Drawing.Point(308, 28)
        Me.but_InfoSollzinsberechnung.Name = "but_InfoSollzinsberechnung"
        Me.but_InfoSollzinsberechnung.Size = New System.Drawing.Size(20, 21)
        Me.but_InfoSollzinsberechnung.TabIndex = 590
        Me.but_InfoSollzinsberechnung.TabStop = False
        Me.but_InfoSollzinsberechnung.UseVisualStyleBackColor = True
        '
        'TxtwDSKtoStandSollzins
        '
        Me.TxtwDSKtoStandSollzins.BackColor = System.Drawing.SystemColors.Window
        Me.TxtwDSKtoStandSollzins.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtwDSKtoStandSollzins.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtwDSKtoStandSollzins.Location = New System.Drawing.Point(284, 6)
        Me.TxtwDSKtoStandSollzins.Name = "TxtwDSKtoStandSollzins"
        Me.TxtwDSKtoStandSollzins.Size = New System.Drawing.Size(100, 21)
        Me.TxtwDSKtoStandSollzins.TabIndex = 586
        Me.TxtwDSKtoStandSollzins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(27, 56)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(128, 23)
        Me.Label46.TabIndex = 170
        Me.Label46.Text = "Zinssatz Dispo/Kredit"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(263, 80)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(94, 23)
        Me.Label44.TabIndex = 172
        Me.Label44.Text = "% pro Jahr"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rad_KtoStandDSSollZins
        '
        Me.rad_KtoStandDSSollZins.AutoSize = True
        Me.rad_KtoStandDSSollZins.Checked = True
        Me.rad_KtoStandDSSollZins.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_KtoStandDSSollZins.Location = New System.Drawing.Point(163, 7)
        Me.rad_KtoStandDSSollZins.Name = "rad_KtoStandDSSollZins"
        Me.rad_KtoStandDSSollZins.Size = New System.Drawing.Size(119, 19)
        Me.rad_KtoStandDSSollZins.TabIndex = 585
        Me.rad_KtoStandDSSollZins.TabStop = True
        Me.rad_KtoStandDSSollZins.Text = "Ø Kontostand (S)"
        Me.rad_KtoStandDSSollZins.UseVisualStyleBackColor = True
        '
        'rad_KtoStandAktSollZins
        '
        Me.rad_KtoStandAktSollZins.AutoSize = True
        Me.rad_KtoStandAktSollZins.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_KtoStandAktSollZins.Location = New System.Drawing.Point(163, 30)
        Me.rad_KtoStandAktSollZins.Name = "rad_KtoStandAktSollZins"
        Me.rad_KtoStandAktSollZins.Size = New System.Drawing.Size(145, 19)
        Me.rad_KtoStandAktSollZins.TabIndex = 587
        Me.rad_KtoStandAktSollZins.Text = "aktuellem Kontostand"
        Me.rad_KtoStandAktSollZins.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(263, 57)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(94, 23)
        Me.Label47.TabIndex = 169
        Me.Label47.Text = "% pro Jahr"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(27, 80)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(128, 23)
        Me.Label45.TabIndex = 171
        Me.Label45.Text = "Zinssatz Überziehung"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(27, 2)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(97, 23)
        Me.Label30.TabIndex = 588
        Me.Label30.Text = "berechnen aus"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtpDispozinssatz
        '
        Me.txtpDispozinssatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpDispozinssatz.Location = New System.Drawing.Point(163, 57)
        Me.txtpDispozinssatz.Name = "txtpDispozinssatz"
        Me.txtpDispozinssatz.Size = New System.Drawing.Size(100, 21)
        Me.txtpDispozinssatz.TabIndex = 5
        Me.txtpDispozinssatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPUeberziehungszinssatz
        '
        Me.txtPUeberziehungszinssatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPUeberziehungszinssatz.Location = New System.Drawing.Point(163, 81)
        Me.txtPUeberziehungszinssatz.Name = "txtPUeberziehungszinssatz"
        Me.txtPUeberziehungszinssatz.Size = New System.Drawing.Size(100, 21)
        Me.txtPUeberziehungszinssatz.TabIndex = 6
        Me.txtPUeberziehungszinssatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rad_SollzinsBerechnen
        '
        Me.rad_SollzinsBerechnen.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rad_SollzinsBerechnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_SollzinsBerechnen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_SollzinsBerechnen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rad_SollzinsBerechnen.Location = New System.Drawing.Point(15, 76)
        Me.rad_SollzinsBerechnen.Name = "rad_SollzinsBerechnen"
        Me.rad_SollzinsBerechnen.Size = New System.Drawing.Size(158, 19)
        Me.rad_SollzinsBerechnen.TabIndex = 3
        Me.rad_SollzinsBerechnen.TabStop = True
        Me.rad_SollzinsBerechnen.Text = "Sollzinsen berechnen"
        Me.rad_SollzinsBerechnen.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rad_SollzinsBerechnen.UseVisualStyleBackColor = True
        '
        'GroupBoxSollZins2
        '
        Me.GroupBoxSollZins2.Controls.Add(Me.lblwMonBetragSZ)
        Me.GroupBoxSollZins2.Controls.Add(Me.comiIntervallAllMonSZ)
        Me.GroupBoxSollZins2.Controls.Add(Me.but_InfoFaelligSZ)
        Me.GroupBoxSollZins2.Controls.Add(Me.Label49)
        Me.GroupBoxSollZins2.Controls.Add(Me.Label31)
        Me.GroupBoxSollZins2.Controls.Add(Me.Label50)
        Me.GroupBoxSollZins2.Controls.Add(Me.lblwSollzinsImIntervall)
        Me.GroupBoxSollZins2.Controls.Add(Me.Label29)
        Me.GroupBoxSollZins2.Controls.Add(Me.but_ZinsrechnenS)
        Me.GroupBoxSollZins2.Controls.Add(Me.DTP_FaelligSZ)
        Me.GroupBoxSollZins2.Controls.Add(Me.LabelProzEffziSollzi)
        Me.GroupBoxSollZins2.Controls.Add(Me.lblpRenditeSoll)
        Me.GroupBoxSollZins2.Controls.Add(Me.LabelEffektivzinssatzCa)
        Me.GroupBoxSollZins2.Location = New System.Drawing.Point(10, 204)
        Me.GroupBoxSollZins2.Name = "GroupBoxSollZins2"
        Me.GroupBoxSollZins2.Size = New System.Drawing.Size(391, 117)
        Me.GroupBoxSollZins2.TabIndex = 0
        Me.GroupBoxSollZins2.TabStop = False
        '
        'lblwMonBetragSZ
        '
        Me.lblwMonBetragSZ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwMonBetragSZ.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblwMonBetragSZ.Location = New System.Drawing.Point(268, 65)
        Me.lblwMonBetragSZ.Name = "lblwMonBetragSZ"
        Me.lblwMonBetragSZ.Size = New System.Drawing.Size(100, 21)
        Me.lblwMonBetragSZ.TabIndex = 14
        Me.lblwMonBetragSZ.Text = "0,00"
        Me.lblwMonBetragSZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comiIntervallAllMonSZ
        '
        Me.comiIntervallAllMonSZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiIntervallAllMonSZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiIntervallAllMonSZ.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiIntervallAllMonSZ.Location = New System.Drawing.Point(138, 15)
        Me.comiIntervallAllMonSZ.Name = "comiIntervallAllMonSZ"
        Me.comiIntervallAllMonSZ.Size = New System.Drawing.Size(100, 21)
        Me.comiIntervallAllMonSZ.TabIndex = 7
        '
        'but_InfoFaelligSZ
        '
        Me.but_InfoFaelligSZ.BackgroundImage = My.Resources.Resources.Help
        Me.but_InfoFaelligSZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_InfoFaelligSZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoFaelligSZ.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.but_InfoFaelligSZ.FlatAppearance.BorderSize = 0
        Me.but_InfoFaelligSZ.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.but_InfoFaelligSZ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_InfoFaelligSZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_InfoFaelligSZ.ForeColor = System.Drawing.Color.Transparent
        Me.but_InfoFaelligSZ.Location = New System.Drawing.Point(244, 38)
        Me.but_InfoFaelligSZ.Name = "but_InfoFaelligSZ"
        Me.but_InfoFaelligSZ.Size = New System.Drawing.Size(20, 21)
        Me.but_InfoFaelligSZ.TabIndex = 591
        Me.but_InfoFaelligSZ.TabStop = False
        Me.but_InfoFaelligSZ.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(5, 14)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(118, 23)
        Me.Label49.TabIndex = 572
        Me.Label49.Text = "Abrechngs-Intervall"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(240, 63)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 23)
        Me.Label31.TabIndex = 13
        Me.Label31.Text = "mtl."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(5, 38)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(120, 23)
        Me.Label50.TabIndex = 573
        Me.Label50.Text = "ein Fälligkeitsdatum"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblwSollzinsImIntervall
        '
        Me.lblwSollzinsImIntervall.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwSollzinsImIntervall.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblwSollzinsImIntervall.Location = New System.Drawing.Point(138, 65)
        Me.lblwSollzinsImIntervall.Name = "lblwSollzinsImIntervall"
        Me.lblwSollzinsImIntervall.Size = New System.Drawing.Size(100, 21)
        Me.lblwSollzinsImIntervall.TabIndex = 10
        Me.lblwSollzinsImIntervall.Text = "0,00"
        Me.lblwSollzinsImIntervall.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(5, 63)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(128, 21)
        Me.Label29.TabIndex = 579
        Me.Label29.Text = "Zinsbetrag"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DTP_FaelligSZ
        '
        Me.DTP_FaelligSZ.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_FaelligSZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DTP_FaelligSZ.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_FaelligSZ.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_FaelligSZ.Location = New System.Drawing.Point(138, 39)
        Me.DTP_FaelligSZ.Name = "DTP_FaelligSZ"
        Me.DTP_FaelligSZ.Size = New System.Drawing.Size(100, 21)
        Me.DTP_FaelligSZ.TabIndex = 8
        '
        'LabelProzEffziSollzi
        '
        Me.LabelProzEffziSollzi.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.LabelProzEffziSollzi.Location = New System.Drawing.Point(241, 85)
        Me.LabelProzEffziSollzi.Name = "LabelProzEffziSollzi"
        Me.LabelProzEffziSollzi.Size = New System.Drawing.Size(20, 23)
        Me.LabelProzEffziSollzi.TabIndex = 583
        Me.LabelProzEffziSollzi.Text = "%"
        Me.LabelProzEffziSollzi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblpRenditeSoll
        '
        Me.lblpRenditeSoll.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpRenditeSoll.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblpRenditeSoll.Location = New System.Drawing.Point(138, 88)
        Me.lblpRenditeSoll.Name = "lblpRenditeSoll"
        Me.lblpRenditeSoll.Size = New System.Drawing.Size(100, 21)
        Me.lblpRenditeSoll.TabIndex = 581
        Me.lblpRenditeSoll.Text = "0,00"
        Me.lblpRenditeSoll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelEffektivzinssatzCa
        '
        Me.LabelEffektivzinssatzCa.AutoSize = True
        Me.LabelEffektivzinssatzCa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEffektivzinssatzCa.Location = New System.Drawing.Point(5, 89)
        Me.LabelEffektivzinssatzCa.Name = "LabelEffektivzinssatzCa"
        Me.LabelEffektivzinssatzCa.Size = New System.Drawing.Size(108, 15)
        Me.LabelEffektivzinssatzCa.TabIndex = 582
        Me.LabelEffektivzinssatzCa.Text = "Effektivzinssatz ca."
        '
        'rad_SollZinsPauschal
        '
        Me.rad_SollZinsPauschal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_SollZinsPauschal.FlatAppearance.CheckedBackColor = System.Drawing.Color.Cornsilk
        Me.rad_SollZinsPauschal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_SollZinsPauschal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rad_SollZinsPauschal.Location = New System.Drawing.Point(15, 51)
        Me.rad_SollZinsPauschal.Name = "rad_SollZinsPauschal"
        Me.rad_SollZinsPauschal.Size = New System.Drawing.Size(183, 19)
        Me.rad_SollZinsPauschal.TabIndex = 1
        Me.rad_SollZinsPauschal.TabStop = True
        Me.rad_SollZinsPauschal.Text = "Pauschalbetrag für Sollzins:"
        Me.rad_SollZinsPauschal.UseVisualStyleBackColor = True
        '
        'GroupBoxGuthabenzins
        '
        Me.GroupBoxGuthabenzins.Controls.Add(Me.PanelHabenzins)
        Me.GroupBoxGuthabenzins.Controls.Add(Me.PanelGHoben)
        Me.GroupBoxGuthabenzins.Location = New System.Drawing.Point(429, 6)
        Me.GroupBoxGuthabenzins.LookAndFeel.SkinName = "iMaginary"
        Me.GroupBoxGuthabenzins.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupBoxGuthabenzins.Name = "GroupBoxGuthabenzins"
        Me.GroupBoxGuthabenzins.Size = New System.Drawing.Size(420, 223)
        Me.GroupBoxGuthabenzins.TabIndex = 686
        Me.GroupBoxGuthabenzins.Text = "Guthabenverzinsung"
        '
        'PanelHabenzins
        '
        Me.PanelHabenzins.Controls.Add(Me.TxtpQSteuerP)
        Me.PanelHabenzins.Controls.Add(Me.LabelQuellensteuer2)
        Me.PanelHabenzins.Controls.Add(Me.Label32)
        Me.PanelHabenzins.Controls.Add(Me.but_InfoDSKontostand)
        Me.PanelHabenzins.Controls.Add(Me.Label34)
        Me.PanelHabenzins.Controls.Add(Me.Label28)
        Me.PanelHabenzins.Controls.Add(Me.but_ZinsrechnenH)
        Me.PanelHabenzins.Controls.Add(Me.rad_KtoStandAkt)
        Me.PanelHabenzins.Controls.Add(Me.Label33)
        Me.PanelHabenzins.Controls.Add(Me.Label24)
        Me.PanelHabenzins.Controls.Add(Me.Label36)
        Me.PanelHabenzins.Controls.Add(Me.Label13)
        Me.PanelHabenzins.Controls.Add(Me.txtpHabenzinssatz)
        Me.PanelHabenzins.Controls.Add(Me.rad_KtoStandDS)
        Me.PanelHabenzins.Controls.Add(Me.Label35)
        Me.PanelHabenzins.Controls.Add(Me.Label27)
        Me.PanelHabenzins.Controls.Add(Me.lblpRenditeHaben)
        Me.PanelHabenzins.Controls.Add(Me.but_InfoFaelligHZ)
        Me.PanelHabenzins.Controls.Add(Me.lblwHabenZins)
        Me.PanelHabenzins.Controls.Add(Me.comiIntervallAllMonHZ)
        Me.PanelHabenzins.Controls.Add(Me.lblwMonBetragHZi)
        Me.PanelHabenzins.Controls.Add(Me.TxtwDSKtoStand)
        Me.PanelHabenzins.Controls.Add(Me.DTP_FaelligHZ)
        Me.PanelHabenzins.Controls.Add(Me.LabelQuellensteuer1)
        Me.PanelHabenzins.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelHabenzins.Location = New System.Drawing.Point(2, 36)
        Me.PanelHabenzins.Name = "PanelHabenzins"
        Me.PanelHabenzins.Size = New System.Drawing.Size(416, 185)
        Me.PanelHabenzins.TabIndex = 593
        Me.PanelHabenzins.Visible = False
        '
        'LabelQuellensteuer2
        '
        Me.LabelQuellensteuer2.AutoSize = True
        Me.LabelQuellensteuer2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelQuellensteuer2.ForeColor = System.Drawing.Color.DimGray
        Me.LabelQuellensteuer2.Location = New System.Drawing.Point(370, 114)
        Me.LabelQuellensteuer2.Name = "LabelQuellensteuer2"
        Me.LabelQuellensteuer2.Size = New System.Drawing.Size(15, 13)
        Me.LabelQuellensteuer2.TabIndex = 612
        Me.LabelQuellensteuer2.Text = "%"
        Me.LabelQuellensteuer2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.DimGray
        Me.Label32.Location = New System.Drawing.Point(10, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(119, 23)
        Me.Label32.TabIndex = 563
        Me.Label32.Text = "Zinssatz Guthaben"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_InfoDSKontostand
        '
        Me.but_InfoDSKontostand.BackgroundImage = My.Resources.Resources.Help
        Me.but_InfoDSKontostand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_InfoDSKontostand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoDSKontostand.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.but_InfoDSKontostand.FlatAppearance.BorderSize = 0
        Me.but_InfoDSKontostand.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.but_InfoDSKontostand.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_InfoDSKontostand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_InfoDSKontostand.ForeColor = System.Drawing.Color.Transparent
        Me.but_InfoDSKontostand.Location = New System.Drawing.Point(374, 38)
        Me.but_InfoDSKontostand.Name = "but_InfoDSKontostand"
        Me.but_InfoDSKontostand.Size = New System.Drawing.Size(20, 21)
        Me.but_InfoDSKontostand.TabIndex = 591
        Me.but_InfoDSKontostand.TabStop = False
        Me.but_InfoDSKontostand.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.Location = New System.Drawing.Point(245, 134)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(27, 23)
        Me.Label34.TabIndex = 10
        Me.Label34.Text = "mtl."
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.DimGray
        Me.Label28.Location = New System.Drawing.Point(10, 136)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(133, 21)
        Me.Label28.TabIndex = 561
        Me.Label28.Text = "Zinsertrag pro Intervall"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rad_KtoStandAkt
        '
        Me.rad_KtoStandAkt.AutoSize = True
        Me.rad_KtoStandAkt.Checked = True
        Me.rad_KtoStandAkt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_KtoStandAkt.Location = New System.Drawing.Point(140, 60)
        Me.rad_KtoStandAkt.Name = "rad_KtoStandAkt"
        Me.rad_KtoStandAkt.Size = New System.Drawing.Size(145, 19)
        Me.rad_KtoStandAkt.TabIndex = 4
        Me.rad_KtoStandAkt.TabStop = True
        Me.rad_KtoStandAkt.Text = "aktuellem Kontostand"
        Me.rad_KtoStandAkt.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.DimGray
        Me.Label33.Location = New System.Drawing.Point(241, 7)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(96, 23)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = " % pro Jahr"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(10, 86)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(80, 23)
        Me.Label24.TabIndex = 560
        Me.Label24.Text = "Zinsintervall"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.DimGray
        Me.Label36.Location = New System.Drawing.Point(248, 159)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(13, 19)
        Me.Label36.TabIndex = 570
        Me.Label36.Text = "%"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(10, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 23)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "berechnen aus"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtpHabenzinssatz
        '
        Me.txtpHabenzinssatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpHabenzinssatz.Location = New System.Drawing.Point(140, 8)
        Me.txtpHabenzinssatz.Name = "txtpHabenzinssatz"
        Me.txtpHabenzinssatz.Size = New System.Drawing.Size(100, 21)
        Me.txtpHabenzinssatz.TabIndex = 0
        Me.txtpHabenzinssatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rad_KtoStandDS
        '
        Me.rad_KtoStandDS.AutoSize = True
        Me.rad_KtoStandDS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_KtoStandDS.Location = New System.Drawing.Point(140, 38)
        Me.rad_KtoStandDS.Name = "rad_KtoStandDS"
        Me.rad_KtoStandDS.Size = New System.Drawing.Size(120, 19)
        Me.rad_KtoStandDS.TabIndex = 1
        Me.rad_KtoStandDS.Text = "Ø Kontostand (H)"
        Me.rad_KtoStandDS.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DimGray
        Me.Label35.Location = New System.Drawing.Point(10, 162)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(69, 15)
        Me.Label35.TabIndex = 569
        Me.Label35.Text = "Rendite ca."
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(10, 110)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(128, 23)
        Me.Label27.TabIndex = 564
        Me.Label27.Text = "ein Fälligkeitsdatum"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblpRenditeHaben
        '
        Me.lblpRenditeHaben.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpRenditeHaben.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpRenditeHaben.Location = New System.Drawing.Point(140, 159)
        Me.lblpRenditeHaben.Name = "lblpRenditeHaben"
        Me.lblpRenditeHaben.Size = New System.Drawing.Size(100, 21)
        Me.lblpRenditeHaben.TabIndex = 568
        Me.lblpRenditeHaben.Text = "0,00"
        Me.lblpRenditeHaben.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'but_InfoFaelligHZ
        '
        Me.but_InfoFaelligHZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoFaelligHZ.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoFaelligHZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoFaelligHZ.Location = New System.Drawing.Point(244, 113)
        Me.but_InfoFaelligHZ.Name = "but_InfoFaelligHZ"
        Me.but_InfoFaelligHZ.Size = New System.Drawing.Size(21, 19)
        Me.but_InfoFaelligHZ.TabIndex = 7
        Me.but_InfoFaelligHZ.TabStop = False
        Me.but_InfoFaelligHZ.Text = "i"
        '
        'lblwHabenZins
        '
        Me.lblwHabenZins.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwHabenZins.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwHabenZins.Location = New System.Drawing.Point(140, 136)
        Me.lblwHabenZins.Name = "lblwHabenZins"
        Me.lblwHabenZins.Size = New System.Drawing.Size(100, 21)
        Me.lblwHabenZins.TabIndex = 567
        Me.lblwHabenZins.Text = "0,00"
        Me.lblwHabenZins.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'comiIntervallAllMonHZ
        '
        Me.comiIntervallAllMonHZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiIntervallAllMonHZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiIntervallAllMonHZ.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiIntervallAllMonHZ.Items.AddRange(New Object() {"jährlich", "vierteljährlich", "halbjährlich", "monatlich"})
        Me.comiIntervallAllMonHZ.Location = New System.Drawing.Point(140, 88)
        Me.comiIntervallAllMonHZ.Name = "comiIntervallAllMonHZ"
        Me.comiIntervallAllMonHZ.Size = New System.Drawing.Size(100, 21)
        Me.comiIntervallAllMonHZ.TabIndex = 5
        '
        'lblwMonBetragHZi
        '
        Me.lblwMonBetragHZi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwMonBetragHZi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwMonBetragHZi.Location = New System.Drawing.Point(270, 135)
        Me.lblwMonBetragHZi.Name = "lblwMonBetragHZi"
        Me.lblwMonBetragHZi.Size = New System.Drawing.Size(100, 21)
        Me.lblwMonBetragHZi.TabIndex = 11
        Me.lblwMonBetragHZi.Text = "0,00"
        Me.lblwMonBetragHZi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtwDSKtoStand
        '
        Me.TxtwDSKtoStand.BackColor = System.Drawing.SystemColors.Window
        Me.TxtwDSKtoStand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtwDSKtoStand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtwDSKtoStand.Location = New System.Drawing.Point(270, 37)
        Me.TxtwDSKtoStand.Name = "TxtwDSKtoStand"
        Me.TxtwDSKtoStand.Size = New System.Drawing.Size(100, 21)
        Me.TxtwDSKtoStand.TabIndex = 2
        Me.TxtwDSKtoStand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DTP_FaelligHZ
        '
        Me.DTP_FaelligHZ.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_FaelligHZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DTP_FaelligHZ.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_FaelligHZ.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_FaelligHZ.Location = New System.Drawing.Point(140, 112)
        Me.DTP_FaelligHZ.Name = "DTP_FaelligHZ"
        Me.DTP_FaelligHZ.Size = New System.Drawing.Size(100, 21)
        Me.DTP_FaelligHZ.TabIndex = 6
        '
        'PanelGHoben
        '
        Me.PanelGHoben.Controls.Add(Me.chk_Habenzins)
        Me.PanelGHoben.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelGHoben.Location = New System.Drawing.Point(2, 20)
        Me.PanelGHoben.Name = "PanelGHoben"
        Me.PanelGHoben.Size = New System.Drawing.Size(416, 16)
        Me.PanelGHoben.TabIndex = 687
        '
        'chk_Habenzins
        '
        Me.chk_Habenzins.AutoSize = True
        Me.chk_Habenzins.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Habenzins.Location = New System.Drawing.Point(15, 1)
        Me.chk_Habenzins.Name = "chk_Habenzins"
        Me.chk_Habenzins.Size = New System.Drawing.Size(176, 19)
        Me.chk_Habenzins.TabIndex = 592
        Me.chk_Habenzins.Text = "Guthabenzinssatz erfassen"
        Me.chk_Habenzins.UseVisualStyleBackColor = True
        '
        'GroupBox_Notizen
        '
        Me.GroupBox_Notizen.Controls.Add(Me.txtsMemo)
        Me.GroupBox_Notizen.Location = New System.Drawing.Point(3, 465)
        Me.GroupBox_Notizen.LookAndFeel.SkinName = "iMaginary"
        Me.GroupBox_Notizen.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupBox_Notizen.Name = "GroupBox_Notizen"
        Me.GroupBox_Notizen.Size = New System.Drawing.Size(420, 120)
        Me.GroupBox_Notizen.TabIndex = 683
        Me.GroupBox_Notizen.Text = "Notizen"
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
        Me.txtsMemo.Size = New System.Drawing.Size(416, 98)
        Me.txtsMemo.TabIndex = 0
        '
        'GroupBoxGeb
        '
        Me.GroupBoxGeb.Controls.Add(Me.Label14)
        Me.GroupBoxGeb.Controls.Add(Me.Label20)
        Me.GroupBoxGeb.Controls.Add(Me.But_InfoFaelligGeb)
        Me.GroupBoxGeb.Controls.Add(Me.DTP_FaelligGeb)
        Me.GroupBoxGeb.Controls.Add(Me.Label19)
        Me.GroupBoxGeb.Controls.Add(Me.comiIntervallAllMonGeb)
        Me.GroupBoxGeb.Controls.Add(Me.LblwMonBetragGeb)
        Me.GroupBoxGeb.Controls.Add(Me.Label23)
        Me.GroupBoxGeb.Controls.Add(Me.Label22)
        Me.GroupBoxGeb.Controls.Add(Me.txtwBetragGeb)
        Me.GroupBoxGeb.Location = New System.Drawing.Point(3, 377)
        Me.GroupBoxGeb.LookAndFeel.SkinName = "iMaginary"
        Me.GroupBoxGeb.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupBoxGeb.Name = "GroupBoxGeb"
        Me.GroupBoxGeb.Size = New System.Drawing.Size(420, 82)
        Me.GroupBoxGeb.TabIndex = 685
        Me.GroupBoxGeb.Text = "Gebühren"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(235, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 20)
        Me.Label14.TabIndex = 587
        Me.Label14.Text = "€"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(13, 30)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 15)
        Me.Label20.TabIndex = 550
        Me.Label20.Text = "Betrag"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'But_InfoFaelligGeb
        '
        Me.But_InfoFaelligGeb.BackgroundImage = My.Resources.Resources.Help
        Me.But_InfoFaelligGeb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.But_InfoFaelligGeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_InfoFaelligGeb.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.But_InfoFaelligGeb.FlatAppearance.BorderSize = 0
        Me.But_InfoFaelligGeb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.But_InfoFaelligGeb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.But_InfoFaelligGeb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_InfoFaelligGeb.ForeColor = System.Drawing.Color.Transparent
        Me.But_InfoFaelligGeb.Location = New System.Drawing.Point(364, 51)
        Me.But_InfoFaelligGeb.Name = "But_InfoFaelligGeb"
        Me.But_InfoFaelligGeb.Size = New System.Drawing.Size(20, 21)
        Me.But_InfoFaelligGeb.TabIndex = 3
        Me.But_InfoFaelligGeb.TabStop = False
        Me.But_InfoFaelligGeb.UseVisualStyleBackColor = True
        '
        'DTP_FaelligGeb
        '
        Me.DTP_FaelligGeb.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_FaelligGeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DTP_FaelligGeb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_FaelligGeb.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_FaelligGeb.Location = New System.Drawing.Point(262, 50)
        Me.DTP_FaelligGeb.Name = "DTP_FaelligGeb"
        Me.DTP_FaelligGeb.Size = New System.Drawing.Size(100, 21)
        Me.DTP_FaelligGeb.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(351, 29)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 17)
        Me.Label19.TabIndex = 554
        Me.Label19.Text = "mtl."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label19.Visible = False
        '
        'comiIntervallAllMonGeb
        '
        Me.comiIntervallAllMonGeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiIntervallAllMonGeb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiIntervallAllMonGeb.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiIntervallAllMonGeb.Location = New System.Drawing.Point(133, 50)
        Me.comiIntervallAllMonGeb.Name = "comiIntervallAllMonGeb"
        Me.comiIntervallAllMonGeb.Size = New System.Drawing.Size(100, 21)
        Me.comiIntervallAllMonGeb.TabIndex = 1
        '
        'LblwMonBetragGeb
        '
        Me.LblwMonBetragGeb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblwMonBetragGeb.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.LblwMonBetragGeb.Location = New System.Drawing.Point(263, 26)
        Me.LblwMonBetragGeb.Name = "LblwMonBetragGeb"
        Me.LblwMonBetragGeb.Size = New System.Drawing.Size(90, 21)
        Me.LblwMonBetragGeb.TabIndex = 4
        Me.LblwMonBetragGeb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblwMonBetragGeb.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DimGray
        Me.Label23.Location = New System.Drawing.Point(242, 52)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(16, 15)
        Me.Label23.TabIndex = 552
        Me.Label23.Text = "F."
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DimGray
        Me.Label22.Location = New System.Drawing.Point(13, 53)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, 15)
        Me.Label22.TabIndex = 551
        Me.Label22.Text = "Intervall"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwBetragGeb
        '
        Me.txtwBetragGeb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBetragGeb.Location = New System.Drawing.Point(133, 26)
        Me.txtwBetragGeb.Name = "txtwBetragGeb"
        Me.txtwBetragGeb.Size = New System.Drawing.Size(100, 21)
        Me.txtwBetragGeb.TabIndex = 0
        Me.txtwBetragGeb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBoxAktuell
        '
        Me.GroupBoxAktuell.Controls.Add(Me.lblwWKurs)
        Me.GroupBoxAktuell.Controls.Add(Me.Label37)
        Me.GroupBoxAktuell.Controls.Add(Me.lblwBetragEURO)
        Me.GroupBoxAktuell.Controls.Add(Me.Label42)
        Me.GroupBoxAktuell.Controls.Add(Me.LabelWHRG1)
        Me.GroupBoxAktuell.Controls.Add(Me.TxtdBis)
        Me.GroupBoxAktuell.Controls.Add(Me.Label16)
        Me.GroupBoxAktuell.Controls.Add(Me.but_InfoAbBis)
        Me.GroupBoxAktuell.Controls.Add(Me.Label18)
        Me.GroupBoxAktuell.Controls.Add(Me.LabelBis)
        Me.GroupBoxAktuell.Controls.Add(Me.txtwWertAktuell)
        Me.GroupBoxAktuell.Controls.Add(Me.LabelAb)
        Me.GroupBoxAktuell.Controls.Add(Me.txtwDispo)
        Me.GroupBoxAktuell.Controls.Add(Me.TxtdAb)
        Me.GroupBoxAktuell.Controls.Add(Me.DTP_Wertdatum)
        Me.GroupBoxAktuell.Controls.Add(Me.LabelDispo)
        Me.GroupBoxAktuell.Location = New System.Drawing.Point(3, 235)
        Me.GroupBoxAktuell.LookAndFeel.SkinName = "iMaginary"
        Me.GroupBoxAktuell.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupBoxAktuell.Name = "GroupBoxAktuell"
        Me.GroupBoxAktuell.Size = New System.Drawing.Size(420, 136)
        Me.GroupBoxAktuell.TabIndex = 684
        Me.GroupBoxAktuell.Text = "Aktuell"
        '
        'lblwWKurs
        '
        Me.lblwWKurs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwWKurs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwWKurs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwWKurs.Location = New System.Drawing.Point(275, 52)
        Me.lblwWKurs.Name = "lblwWKurs"
        Me.lblwWKurs.Size = New System.Drawing.Size(100, 21)
        Me.lblwWKurs.TabIndex = 608
        Me.lblwWKurs.Text = "0,00"
        Me.lblwWKurs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblwWKurs.Visible = False
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label37.Location = New System.Drawing.Point(234, 52)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(42, 21)
        Me.Label37.TabIndex = 609
        Me.Label37.Text = "Kurs"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label37.Visible = False
        '
        'lblwBetragEURO
        '
        Me.lblwBetragEURO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwBetragEURO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwBetragEURO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwBetragEURO.Location = New System.Drawing.Point(275, 27)
        Me.lblwBetragEURO.Name = "lblwBetragEURO"
        Me.lblwBetragEURO.Size = New System.Drawing.Size(100, 21)
        Me.lblwBetragEURO.TabIndex = 608
        Me.lblwBetragEURO.Text = "0,00"
        Me.lblwBetragEURO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblwBetragEURO.Visible = False
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(377, 28)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(21, 20)
        Me.Label42.TabIndex = 589
        Me.Label42.Text = "€"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label42.Visible = False
        '
        'LabelWHRG1
        '
        Me.LabelWHRG1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWHRG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelWHRG1.Location = New System.Drawing.Point(236, 27)
        Me.LabelWHRG1.Name = "LabelWHRG1"
        Me.LabelWHRG1.Size = New System.Drawing.Size(39, 20)
        Me.LabelWHRG1.TabIndex = 588
        Me.LabelWHRG1.Text = "EUR"
        Me.LabelWHRG1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtdBis
        '
        Me.TxtdBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtdBis.Location = New System.Drawing.Point(275, 100)
        Me.TxtdBis.Name = "TxtdBis"
        Me.TxtdBis.Size = New System.Drawing.Size(100, 21)
        Me.TxtdBis.TabIndex = 4
        Me.TxtdBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(15, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 15)
        Me.Label16.TabIndex = 125
        Me.Label16.Text = "Kontostand"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_InfoAbBis
        '
        Me.but_InfoAbBis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoAbBis.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.but_InfoAbBis.FlatAppearance.BorderSize = 0
        Me.but_InfoAbBis.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.but_InfoAbBis.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_InfoAbBis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_InfoAbBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoAbBis.Image = My.Resources.Resources.Help
        Me.but_InfoAbBis.Location = New System.Drawing.Point(377, 101)
        Me.but_InfoAbBis.Name = "but_InfoAbBis"
        Me.but_InfoAbBis.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoAbBis.TabIndex = 5
        Me.but_InfoAbBis.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(101, 57)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 15)
        Me.Label18.TabIndex = 127
        Me.Label18.Text = "vom"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelBis
        '
        Me.LabelBis.AutoSize = True
        Me.LabelBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBis.ForeColor = System.Drawing.Color.DimGray
        Me.LabelBis.Location = New System.Drawing.Point(245, 103)
        Me.LabelBis.Name = "LabelBis"
        Me.LabelBis.Size = New System.Drawing.Size(24, 15)
        Me.LabelBis.TabIndex = 132
        Me.LabelBis.Text = "bis"
        Me.LabelBis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwWertAktuell
        '
        Me.txtwWertAktuell.BackColor = System.Drawing.SystemColors.Window
        Me.txtwWertAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwWertAktuell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwWertAktuell.Location = New System.Drawing.Point(135, 27)
        Me.txtwWertAktuell.Name = "txtwWertAktuell"
        Me.txtwWertAktuell.Size = New System.Drawing.Size(100, 21)
        Me.txtwWertAktuell.TabIndex = 0
        Me.txtwWertAktuell.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelAb
        '
        Me.LabelAb.AutoSize = True
        Me.LabelAb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAb.ForeColor = System.Drawing.Color.DimGray
        Me.LabelAb.Location = New System.Drawing.Point(15, 103)
        Me.LabelAb.Name = "LabelAb"
        Me.LabelAb.Size = New System.Drawing.Size(115, 15)
        Me.LabelAb.TabIndex = 131
        Me.LabelAb.Text = "Geldanlage          ab"
        Me.LabelAb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwDispo
        '
        Me.txtwDispo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwDispo.Location = New System.Drawing.Point(135, 76)
        Me.txtwDispo.Name = "txtwDispo"
        Me.txtwDispo.Size = New System.Drawing.Size(100, 21)
        Me.txtwDispo.TabIndex = 2
        Me.txtwDispo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtdAb
        '
        Me.TxtdAb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtdAb.Location = New System.Drawing.Point(135, 100)
        Me.TxtdAb.Name = "TxtdAb"
        Me.TxtdAb.Size = New System.Drawing.Size(100, 21)
        Me.TxtdAb.TabIndex = 3
        Me.TxtdAb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DTP_Wertdatum
        '
        Me.DTP_Wertdatum.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_Wertdatum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DTP_Wertdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_Wertdatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_Wertdatum.Location = New System.Drawing.Point(135, 52)
        Me.DTP_Wertdatum.Name = "DTP_Wertdatum"
        Me.DTP_Wertdatum.Size = New System.Drawing.Size(100, 21)
        Me.DTP_Wertdatum.TabIndex = 1
        '
        'LabelDispo
        '
        Me.LabelDispo.AutoSize = True
        Me.LabelDispo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispo.ForeColor = System.Drawing.Color.DimGray
        Me.LabelDispo.Location = New System.Drawing.Point(15, 79)
        Me.LabelDispo.Name = "LabelDispo"
        Me.LabelDispo.Size = New System.Drawing.Size(70, 15)
        Me.LabelDispo.TabIndex = 111
        Me.LabelDispo.Text = "Dispokredit"
        Me.LabelDispo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxKonto
        '
        Me.GroupBoxKonto.Controls.Add(Me.lbl_VerwendungText)
        Me.GroupBoxKonto.Controls.Add(Me.but_VwzDetails)
        Me.GroupBoxKonto.Controls.Add(Me.comzWaehrung)
        Me.GroupBoxKonto.Controls.Add(Me.Panel3)
        Me.GroupBoxKonto.Controls.Add(Me.Label9)
        Me.GroupBoxKonto.Controls.Add(Me.Label26)
        Me.GroupBoxKonto.Controls.Add(Me.comiKontoTyp)
        Me.GroupBoxKonto.Controls.Add(Me.Label11)
        Me.GroupBoxKonto.Controls.Add(Me.comiVertragseigner)
        Me.GroupBoxKonto.Controls.Add(Me.comiSicherheit)
        Me.GroupBoxKonto.Controls.Add(Me.Label21)
        Me.GroupBoxKonto.Controls.Add(Me.but_InfoSicherheit)
        Me.GroupBoxKonto.Controls.Add(Me.txt_Vertragsnummer)
        Me.GroupBoxKonto.Controls.Add(Me.comiVerwendung)
        Me.GroupBoxKonto.Controls.Add(Me.Label10)
        Me.GroupBoxKonto.Controls.Add(Me.Label15)
        Me.GroupBoxKonto.Controls.Add(Me.Label17)
        Me.GroupBoxKonto.Location = New System.Drawing.Point(3, 6)
        Me.GroupBoxKonto.LookAndFeel.SkinName = "iMaginary"
        Me.GroupBoxKonto.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupBoxKonto.Name = "GroupBoxKonto"
        Me.GroupBoxKonto.Size = New System.Drawing.Size(420, 223)
        Me.GroupBoxKonto.TabIndex = 683
        Me.GroupBoxKonto.Text = "Konto"
        '
        'comzWaehrung
        '
        Me.comzWaehrung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comzWaehrung.DropDownWidth = 270
        Me.comzWaehrung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comzWaehrung.FormattingEnabled = True
        Me.comzWaehrung.Location = New System.Drawing.Point(307, 30)
        Me.comzWaehrung.MaxDropDownItems = 35
        Me.comzWaehrung.Name = "comzWaehrung"
        Me.comzWaehrung.Size = New System.Drawing.Size(53, 23)
        Me.comzWaehrung.TabIndex = 606
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lbl_Vertragspartner)
        Me.Panel3.Controls.Add(Me.but_Details)
        Me.Panel3.Controls.Add(Me.but_WahlNeu)
        Me.Panel3.Location = New System.Drawing.Point(130, 80)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(260, 21)
        Me.Panel3.TabIndex = 2
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(210, 21)
        Me.lbl_Vertragspartner.TabIndex = 0
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Details
        '
        Me.but_Details.BackgroundImage = My.Resources.Resources.PropertiesHS
        Me.but_Details.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.but_Details.FlatAppearance.BorderSize = 0
        Me.but_Details.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Details.ForeColor = System.Drawing.Color.Transparent
        Me.but_Details.Location = New System.Drawing.Point(234, 0)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(24, 21)
        Me.but_Details.TabIndex = 2
        Me.but_Details.UseVisualStyleBackColor = True
        Me.but_Details.Visible = False
        '
        'but_WahlNeu
        '
        Me.but_WahlNeu.BackgroundImage = My.Resources.Resources.openfolderHS
        Me.but_WahlNeu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_WahlNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WahlNeu.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.but_WahlNeu.FlatAppearance.BorderSize = 0
        Me.but_WahlNeu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_WahlNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_WahlNeu.ForeColor = System.Drawing.Color.Transparent
        Me.but_WahlNeu.Location = New System.Drawing.Point(208, 0)
        Me.but_WahlNeu.Name = "but_WahlNeu"
        Me.but_WahlNeu.Size = New System.Drawing.Size(24, 21)
        Me.but_WahlNeu.TabIndex = 1
        Me.but_WahlNeu.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(5, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 15)
        Me.Label9.TabIndex = 121
        Me.Label9.Text = "Kontotyp, Währung"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label26.Location = New System.Drawing.Point(9, 136)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(352, 2)
        Me.Label26.TabIndex = 605
        Me.Label26.Visible = False
        '
        'comiKontoTyp
        '
        Me.comiKontoTyp.BackColor = System.Drawing.SystemColors.Window
        Me.comiKontoTyp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiKontoTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiKontoTyp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiKontoTyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiKontoTyp.Items.AddRange(New Object() {"Girokonto", "Tagesgeldkonto"})
        Me.comiKontoTyp.Location = New System.Drawing.Point(130, 30)
        Me.comiKontoTyp.Name = "comiKontoTyp"
        Me.comiKontoTyp.Size = New System.Drawing.Size(171, 23)
        Me.comiKontoTyp.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(5, 145)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 23)
        Me.Label11.TabIndex = 602
        Me.Label11.Text = "Risikoklasse"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiVertragseigner
        '
        Me.comiVertragseigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragseigner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragseigner.Location = New System.Drawing.Point(130, 104)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(230, 23)
        Me.comiVertragseigner.TabIndex = 3
        '
        'comiSicherheit
        '
        Me.comiSicherheit.BackColor = System.Drawing.SystemColors.Window
        Me.comiSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiSicherheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiSicherheit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiSicherheit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiSicherheit.Location = New System.Drawing.Point(130, 146)
        Me.comiSicherheit.Name = "comiSicherheit"
        Me.comiSicherheit.Size = New System.Drawing.Size(230, 23)
        Me.comiSicherheit.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(5, 107)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(81, 15)
        Me.Label21.TabIndex = 115
        Me.Label21.Text = "Kontoinhaber"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_InfoSicherheit
        '
        Me.but_InfoSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoSicherheit.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.but_InfoSicherheit.FlatAppearance.BorderSize = 0
        Me.but_InfoSicherheit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.but_InfoSicherheit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_InfoSicherheit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_InfoSicherheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoSicherheit.Image = My.Resources.Resources.Help
        Me.but_InfoSicherheit.Location = New System.Drawing.Point(366, 145)
        Me.but_InfoSicherheit.Name = "but_InfoSicherheit"
        Me.but_InfoSicherheit.Size = New System.Drawing.Size(21, 23)
        Me.but_InfoSicherheit.TabIndex = 4
        Me.but_InfoSicherheit.TabStop = False
        Me.but_InfoSicherheit.UseVisualStyleBackColor = True
        '
        'txt_Vertragsnummer
        '
        Me.txt_Vertragsnummer.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Vertragsnummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vertragsnummer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Vertragsnummer.Location = New System.Drawing.Point(130, 56)
        Me.txt_Vertragsnummer.Name = "txt_Vertragsnummer"
        Me.txt_Vertragsnummer.Size = New System.Drawing.Size(230, 21)
        Me.txt_Vertragsnummer.TabIndex = 1
        '
        'comiVerwendung
        '
        Me.comiVerwendung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVerwendung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVerwendung.FormattingEnabled = True
        Me.comiVerwendung.Location = New System.Drawing.Point(130, 173)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.Size = New System.Drawing.Size(230, 23)
        Me.comiVerwendung.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(5, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 15)
        Me.Label10.TabIndex = 105
        Me.Label10.Text = "Bank, Sparkasse"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(5, 59)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 15)
        Me.Label15.TabIndex = 106
        Me.Label15.Text = "Konto Nr."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(5, 170)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(118, 23)
        Me.Label17.TabIndex = 603
        Me.Label17.Text = "Verwendungszweck"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageHB
        '
        Me.TabPageHB.BackColor = System.Drawing.Color.White
        Me.TabPageHB.Location = New System.Drawing.Point(4, 26)
        Me.TabPageHB.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPageHB.Name = "TabPageHB"
        Me.TabPageHB.Size = New System.Drawing.Size(857, 588)
        Me.TabPageHB.TabIndex = 6
        Me.TabPageHB.Text = "Homebanking"
        '
        'TabPage_Ertraege
        '
        Me.TabPage_Ertraege.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage_Ertraege.Controls.Add(Me.Label40)
        Me.TabPage_Ertraege.Controls.Add(Me.DGV_Ertraege)
        Me.TabPage_Ertraege.Controls.Add(Me.Panel4)
        Me.TabPage_Ertraege.Controls.Add(Me.Label38)
        Me.TabPage_Ertraege.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Ertraege.Name = "TabPage_Ertraege"
        Me.TabPage_Ertraege.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Ertraege.Size = New System.Drawing.Size(857, 588)
        Me.TabPage_Ertraege.TabIndex = 5
        Me.TabPage_Ertraege.Text = "Zinserträge"
        '
        'Label40
        '
        Me.Label40.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(170, 5)
        Me.Label40.Name = "Label40"
        Me.Label40.Padding = New System.Windows.Forms.Padding(3)
        Me.Label40.Size = New System.Drawing.Size(399, 32)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "Erfassen Sie hier die bisher erhaltenen Zinserträge dieses Tagesgeldkontos. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Damit k" & _
            "önnen die Erträge aus Kapitalvermögen richtig berechnet werden."
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGV_Ertraege
        '
        Me.DGV_Ertraege.AllowUserToAddRows = False
        Me.DGV_Ertraege.AllowUserToDeleteRows = False
        Me.DGV_Ertraege.AllowUserToResizeRows = False
        Me.DGV_Ertraege.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Ertraege.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Ertraege.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_Ertraege.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_Ertraege.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_Ertraege.ContextMenuStrip = Me.ContextMenuStripErtraege
        Me.DGV_Ertraege.GridColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_Ertraege.Location = New System.Drawing.Point(6, 40)
        Me.DGV_Ertraege.MultiSelect = False
        Me.DGV_Ertraege.Name = "DGV_Ertraege"
        Me.DGV_Ertraege.ReadOnly = True
        Me.DGV_Ertraege.RowHeadersVisible = False
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_Ertraege.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Ertraege.RowTemplate.Height = 20
        Me.DGV_Ertraege.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Ertraege.Size = New System.Drawing.Size(845, 510)
        Me.DGV_Ertraege.TabIndex = 4
        '
        'ContextMenuStripErtraege
        '
        Me.ContextMenuStripErtraege.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AendernToolStripMenuItem, Me.NeuToolStripMenuItem, Me.LoeschenToolStripMenuItem})
        Me.ContextMenuStripErtraege.Name = "ContextMenuStripErtraege"
        Me.ContextMenuStripErtraege.Size = New System.Drawing.Size(119, 70)
        '
        'AendernToolStripMenuItem
        '
        Me.AendernToolStripMenuItem.Image = My.Resources.Resources.page_white_edit
        Me.AendernToolStripMenuItem.Name = "AendernToolStripMenuItem"
        Me.AendernToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.AendernToolStripMenuItem.Text = "Ändern"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Image = My.Resources.Resources.add
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'LoeschenToolStripMenuItem
        '
        Me.LoeschenToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LoeschenToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.LoeschenToolStripMenuItem.Name = "LoeschenToolStripMenuItem"
        Me.LoeschenToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.LoeschenToolStripMenuItem.Text = "Löschen"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.but_LoeschenErtraege)
        Me.Panel4.Controls.Add(Me.but_AendernErtraege)
        Me.Panel4.Controls.Add(Me.But_NeuErtraege)
        Me.Panel4.Location = New System.Drawing.Point(3, 550)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(851, 35)
        Me.Panel4.TabIndex = 2
        '
        'but_LoeschenErtraege
        '
        Me.but_LoeschenErtraege.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_LoeschenErtraege.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_LoeschenErtraege.Location = New System.Drawing.Point(170, 7)
        Me.but_LoeschenErtraege.Name = "but_LoeschenErtraege"
        Me.but_LoeschenErtraege.Size = New System.Drawing.Size(61, 23)
        Me.but_LoeschenErtraege.TabIndex = 7
        Me.but_LoeschenErtraege.Text = "Löschen"
        '
        'but_AendernErtraege
        '
        Me.but_AendernErtraege.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AendernErtraege.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_AendernErtraege.Location = New System.Drawing.Point(86, 7)
        Me.but_AendernErtraege.Name = "but_AendernErtraege"
        Me.but_AendernErtraege.Size = New System.Drawing.Size(78, 23)
        Me.but_AendernErtraege.TabIndex = 7
        Me.but_AendernErtraege.Text = "Ändern"
        '
        'But_NeuErtraege
        '
        Me.But_NeuErtraege.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_NeuErtraege.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_NeuErtraege.Location = New System.Drawing.Point(1, 7)
        Me.But_NeuErtraege.Name = "But_NeuErtraege"
        Me.But_NeuErtraege.Size = New System.Drawing.Size(79, 23)
        Me.But_NeuErtraege.TabIndex = 7
        Me.But_NeuErtraege.Text = "Neu eintragen"
        '
        'Label38
        '
        Me.Label38.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(3, 3)
        Me.Label38.Name = "Label38"
        Me.Label38.Padding = New System.Windows.Forms.Padding(10)
        Me.Label38.Size = New System.Drawing.Size(851, 37)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "Zinserträge"
        '
        'TabPageKontoumsaetze
        '
        Me.TabPageKontoumsaetze.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageKontoumsaetze.Controls.Add(Me.DGV_Umsaetze)
        Me.TabPageKontoumsaetze.Controls.Add(Me.Panel1)
        Me.TabPageKontoumsaetze.Controls.Add(Me.Panel2)
        Me.TabPageKontoumsaetze.Location = New System.Drawing.Point(4, 26)
        Me.TabPageKontoumsaetze.Name = "TabPageKontoumsaetze"
        Me.TabPageKontoumsaetze.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageKontoumsaetze.Size = New System.Drawing.Size(857, 588)
        Me.TabPageKontoumsaetze.TabIndex = 4
        Me.TabPageKontoumsaetze.Text = "Kontoumsätze"
        '
        'DGV_Umsaetze
        '
        Me.DGV_Umsaetze.AllowUserToAddRows = False
        Me.DGV_Umsaetze.AllowUserToDeleteRows = False
        Me.DGV_Umsaetze.AllowUserToOrderColumns = True
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.DGV_Umsaetze.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Umsaetze.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGV_Umsaetze.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Umsaetze.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_Umsaetze.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_Umsaetze.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Umsaetze.ContextMenuStrip = Me.ContextMenuStripUmsaetze
        Me.DGV_Umsaetze.Location = New System.Drawing.Point(6, 40)
        Me.DGV_Umsaetze.Name = "DGV_Umsaetze"
        Me.DGV_Umsaetze.ReadOnly = True
        Me.DGV_Umsaetze.RowHeadersVisible = False
        Me.DGV_Umsaetze.Size = New System.Drawing.Size(845, 510)
        Me.DGV_Umsaetze.TabIndex = 1
        '
        'ContextMenuStripUmsaetze
        '
        Me.ContextMenuStripUmsaetze.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DetailsAnzeigenToolStripMenuItem, Me.ToolStripSeparator1, Me.SaldoSetzenToolStripMenuItem, Me.SaldoLöschenToolStripMenuItem})
        Me.ContextMenuStripUmsaetze.Name = "ContextMenuStripUmsaetze"
        Me.ContextMenuStripUmsaetze.Size = New System.Drawing.Size(160, 76)
        '
        'DetailsAnzeigenToolStripMenuItem
        '
        Me.DetailsAnzeigenToolStripMenuItem.Name = "DetailsAnzeigenToolStripMenuItem"
        Me.DetailsAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.DetailsAnzeigenToolStripMenuItem.Text = "Details anzeigen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(156, 6)
        '
        'SaldoSetzenToolStripMenuItem
        '
        Me.SaldoSetzenToolStripMenuItem.Name = "SaldoSetzenToolStripMenuItem"
        Me.SaldoSetzenToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.SaldoSetzenToolStripMenuItem.Text = "Saldo setzen"
        '
        'SaldoLöschenToolStripMenuItem
        '
        Me.SaldoLöschenToolStripMenuItem.Name = "SaldoLöschenToolStripMenuItem"
        Me.SaldoLöschenToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.SaldoLöschenToolStripMenuItem.Text = "Saldo löschen"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.But_UmsExport)
        Me.Panel1.Controls.Add(Me.ProgressBarControl1)
        Me.Panel1.Controls.Add(Me.but_Importeinstellungen)
        Me.Panel1.Controls.Add(Me.But_Kontoumsatzimport)
        Me.Panel1.Controls.Add(Me.but_UmsLoeschen)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 550)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(851, 35)
        Me.Panel1.TabIndex = 0
        '
        'But_UmsExport
        '
        Me.But_UmsExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_UmsExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_UmsExport.Image = My.Resources.Resources.page_excel
        Me.But_UmsExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_UmsExport.Location = New System.Drawing.Point(754, 7)
        Me.But_UmsExport.Name = "But_UmsExport"
        Me.But_UmsExport.Size = New System.Drawing.Size(89, 25)
        Me.But_UmsExport.TabIndex = 33
        Me.But_UmsExport.Text = "Excel-Export"
        Me.But_UmsExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_UmsExport.UseVisualStyleBackColor = True
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl1.Location = New System.Drawing.Point(465, 7)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Properties.PercentView = False
        Me.ProgressBarControl1.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.ProgressBarControl1.Size = New System.Drawing.Size(286, 25)
        Me.ProgressBarControl1.TabIndex = 9
        Me.ProgressBarControl1.Visible = False
        '
        'but_Importeinstellungen
        '
        Me.but_Importeinstellungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Importeinstellungen.BackColor = System.Drawing.Color.Transparent
        Me.but_Importeinstellungen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Importeinstellungen.Image = My.Resources.Resources.cog
        Me.but_Importeinstellungen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Importeinstellungen.Location = New System.Drawing.Point(167, 7)
        Me.but_Importeinstellungen.Name = "but_Importeinstellungen"
        Me.but_Importeinstellungen.Size = New System.Drawing.Size(124, 25)
        Me.but_Importeinstellungen.TabIndex = 8
        Me.but_Importeinstellungen.Text = "Importeinstellungen"
        Me.but_Importeinstellungen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Importeinstellungen.UseVisualStyleBackColor = False
        '
        'But_Kontoumsatzimport
        '
        Me.But_Kontoumsatzimport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.But_Kontoumsatzimport.BackColor = System.Drawing.Color.Transparent
        Me.But_Kontoumsatzimport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Kontoumsatzimport.Image = My.Resources.Resources.add
        Me.But_Kontoumsatzimport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Kontoumsatzimport.Location = New System.Drawing.Point(1, 7)
        Me.But_Kontoumsatzimport.Name = "But_Kontoumsatzimport"
        Me.But_Kontoumsatzimport.Size = New System.Drawing.Size(155, 25)
        Me.But_Kontoumsatzimport.TabIndex = 7
        Me.But_Kontoumsatzimport.Text = "Kontoumsätze importieren"
        Me.But_Kontoumsatzimport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Kontoumsatzimport.UseVisualStyleBackColor = False
        '
        'but_UmsLoeschen
        '
        Me.but_UmsLoeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_UmsLoeschen.BackColor = System.Drawing.Color.Transparent
        Me.but_UmsLoeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_UmsLoeschen.Image = My.Resources.Resources.delete
        Me.but_UmsLoeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_UmsLoeschen.Location = New System.Drawing.Point(297, 7)
        Me.but_UmsLoeschen.Name = "but_UmsLoeschen"
        Me.but_UmsLoeschen.Size = New System.Drawing.Size(162, 25)
        Me.but_UmsLoeschen.TabIndex = 5
        Me.but_UmsLoeschen.Text = "Markierte Umsätze löschen"
        Me.but_UmsLoeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_UmsLoeschen.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.dtp_Ab)
        Me.Panel2.Controls.Add(Me.Label41)
        Me.Panel2.Controls.Add(Me.dtp_Bis)
        Me.Panel2.Controls.Add(Me.but_UmsSuche)
        Me.Panel2.Controls.Add(Me.but_UmsEinlesen)
        Me.Panel2.Controls.Add(Me.txt_UmsSuche)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.Com_UmsaetzeZeitraum)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(851, 37)
        Me.Panel2.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(265, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "von"
        '
        'dtp_Ab
        '
        Me.dtp_Ab.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Ab.Location = New System.Drawing.Point(293, 9)
        Me.dtp_Ab.Name = "dtp_Ab"
        Me.dtp_Ab.Size = New System.Drawing.Size(83, 20)
        Me.dtp_Ab.TabIndex = 1
        Me.dtp_Ab.TabStop = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(105, 12)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(56, 13)
        Me.Label41.TabIndex = 10
        Me.Label41.Text = "der letzten"
        '
        'dtp_Bis
        '
        Me.dtp_Bis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Bis.Location = New System.Drawing.Point(406, 9)
        Me.dtp_Bis.Name = "dtp_Bis"
        Me.dtp_Bis.Size = New System.Drawing.Size(83, 20)
        Me.dtp_Bis.TabIndex = 2
        Me.dtp_Bis.TabStop = False
        '
        'but_UmsSuche
        '
        Me.but_UmsSuche.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_UmsSuche.Location = New System.Drawing.Point(801, 8)
        Me.but_UmsSuche.Name = "but_UmsSuche"
        Me.but_UmsSuche.Size = New System.Drawing.Size(47, 21)
        Me.but_UmsSuche.TabIndex = 7
        Me.but_UmsSuche.Text = "Suche"
        Me.but_UmsSuche.UseVisualStyleBackColor = True
        '
        'but_UmsEinlesen
        '
        Me.but_UmsEinlesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_UmsEinlesen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_UmsEinlesen.Location = New System.Drawing.Point(489, 8)
        Me.but_UmsEinlesen.Name = "but_UmsEinlesen"
        Me.but_UmsEinlesen.Size = New System.Drawing.Size(75, 21)
        Me.but_UmsEinlesen.TabIndex = 8
        Me.but_UmsEinlesen.TabStop = False
        Me.but_UmsEinlesen.Text = "einlesen"
        '
        'txt_UmsSuche
        '
        Me.txt_UmsSuche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_UmsSuche.Location = New System.Drawing.Point(660, 8)
        Me.txt_UmsSuche.Name = "txt_UmsSuche"
        Me.txt_UmsSuche.Size = New System.Drawing.Size(135, 21)
        Me.txt_UmsSuche.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(382, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "bis"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(0, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Padding = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.Label25.Size = New System.Drawing.Size(90, 36)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "Buchungen"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(619, 12)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(41, 13)
        Me.Label39.TabIndex = 4
        Me.Label39.Text = "Suche:"
        '
        'Com_UmsaetzeZeitraum
        '
        Me.Com_UmsaetzeZeitraum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Com_UmsaetzeZeitraum.FormattingEnabled = True
        Me.Com_UmsaetzeZeitraum.Items.AddRange(New Object() {"", "10 Tage", "1 Monat", "2 Monate", "3 Monate", "6 Monate", "1 Jahr", "alle"})
        Me.Com_UmsaetzeZeitraum.Location = New System.Drawing.Point(167, 9)
        Me.Com_UmsaetzeZeitraum.Name = "Com_UmsaetzeZeitraum"
        Me.Com_UmsaetzeZeitraum.Size = New System.Drawing.Size(84, 21)
        Me.Com_UmsaetzeZeitraum.TabIndex = 0
        Me.Com_UmsaetzeZeitraum.TabStop = False
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Size = New System.Drawing.Size(857, 588)
        Me.TabPageInformationen.TabIndex = 3
        Me.TabPageInformationen.Text = " Informationen @  "
        '
        'chk_KontoAufgeloest
        '
        Me.chk_KontoAufgeloest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_KontoAufgeloest.BackColor = System.Drawing.Color.Red
        Me.chk_KontoAufgeloest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_KontoAufgeloest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_KontoAufgeloest.ForeColor = System.Drawing.Color.Yellow
        Me.chk_KontoAufgeloest.Location = New System.Drawing.Point(723, 0)
        Me.chk_KontoAufgeloest.Name = "chk_KontoAufgeloest"
        Me.chk_KontoAufgeloest.Size = New System.Drawing.Size(144, 30)
        Me.chk_KontoAufgeloest.TabIndex = 8
        Me.chk_KontoAufgeloest.Text = "Konto aufgelöst"
        Me.chk_KontoAufgeloest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_KontoAufgeloest.UseVisualStyleBackColor = False
        Me.chk_KontoAufgeloest.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(13, 342)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 23)
        Me.Label1.TabIndex = 541
        Me.Label1.Text = "Beiträge"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(26, 355)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(355, 2)
        Me.Label2.TabIndex = 545
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(416, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 544
        Me.Label3.Text = "Leistungen"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(432, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(355, 2)
        Me.Label4.TabIndex = 543
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(307, 516)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 21)
        Me.Button1.TabIndex = 540
        Me.Button1.Text = "Löschen"
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(226, 516)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 21)
        Me.Button2.TabIndex = 539
        Me.Button2.Text = "Ändern"
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(145, 516)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 21)
        Me.Button3.TabIndex = 538
        Me.Button3.Text = "Neu"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridView1.ColumnHeadersHeight = 22
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.SystemColors.Control
        Me.DataGridView1.Location = New System.Drawing.Point(16, 370)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidth = 36
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.NullValue = Nothing
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.ShowEditingIcon = False
        Me.DataGridView1.Size = New System.Drawing.Size(366, 140)
        Me.DataGridView1.TabIndex = 542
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
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "d"
        DataGridViewCellStyle28.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn2.HeaderText = "ab"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "MM.yyyy"
        DataGridViewCellStyle29.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn3.HeaderText = "bis incl."
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 70
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Intervall"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 70
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "N2"
        DataGridViewCellStyle30.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridViewTextBoxColumn5.HeaderText = "Beitrag"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn6.HeaderText = "Dyn."
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(419, 405)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(347, 105)
        Me.TextBox1.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(416, 249)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 483
        Me.Label5.Text = "Stand"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(432, 255)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(355, 2)
        Me.Label6.TabIndex = 482
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(393, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(2, 524)
        Me.Label8.TabIndex = 457
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(419, 516)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(332, 21)
        Me.CheckBox1.TabIndex = 23
        Me.CheckBox1.Text = "In Vermögensübersicht nicht mitzählen, wenn ausgewählt"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'but_Beispielberechnung
        '
        Me.but_Beispielberechnung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Beispielberechnung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Beispielberechnung.FlatAppearance.BorderSize = 0
        Me.but_Beispielberechnung.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.but_Beispielberechnung.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PeachPuff
        Me.but_Beispielberechnung.Location = New System.Drawing.Point(698, 4)
        Me.but_Beispielberechnung.Name = "but_Beispielberechnung"
        Me.but_Beispielberechnung.Size = New System.Drawing.Size(165, 23)
        Me.but_Beispielberechnung.TabIndex = 3
        Me.but_Beispielberechnung.Text = "Beispielberechnung Tagesgeld"
        Me.but_Beispielberechnung.UseVisualStyleBackColor = True
        '
        'Lbl_Uebs
        '
        Me.Lbl_Uebs.BackColor = System.Drawing.Color.Cornsilk
        Me.Lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_Uebs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_Uebs.Name = "Lbl_Uebs"
        Me.Lbl_Uebs.Size = New System.Drawing.Size(867, 30)
        Me.Lbl_Uebs.TabIndex = 0
        Me.Lbl_Uebs.Text = " Girokonto, Kreditkartenkonto, Tagesgeld"
        Me.Lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelTrennstrich
        '
        Me.LabelTrennstrich.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelTrennstrich.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelTrennstrich.Location = New System.Drawing.Point(0, 29)
        Me.LabelTrennstrich.Name = "LabelTrennstrich"
        Me.LabelTrennstrich.Size = New System.Drawing.Size(871, 2)
        Me.LabelTrennstrich.TabIndex = 625
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'but_KontoAufloesen
        '
        Me.but_KontoAufloesen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_KontoAufloesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_KontoAufloesen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_KontoAufloesen.Location = New System.Drawing.Point(124, 663)
        Me.but_KontoAufloesen.Name = "but_KontoAufloesen"
        Me.but_KontoAufloesen.Size = New System.Drawing.Size(100, 23)
        Me.but_KontoAufloesen.TabIndex = 626
        Me.but_KontoAufloesen.TabStop = False
        Me.but_KontoAufloesen.Text = "Konto auflösen"
        Me.but_KontoAufloesen.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.BackgroundImage = CType(resources.GetObject("but_Hilfe.BackgroundImage"), System.Drawing.Image)
        Me.but_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.Location = New System.Drawing.Point(6, 663)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(29, 23)
        Me.but_Hilfe.TabIndex = 624
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Image = My.Resources.Resources.DeleteHS
        Me.but_loeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_loeschen.Location = New System.Drawing.Point(41, 663)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(77, 23)
        Me.but_loeschen.TabIndex = 4
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "Löschen "
        Me.but_loeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'but_ZinsBerechnen
        '
        Me.but_ZinsBerechnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_ZinsBerechnen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_ZinsBerechnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ZinsBerechnen.Image = CType(resources.GetObject("but_ZinsBerechnen.Image"), System.Drawing.Image)
        Me.but_ZinsBerechnen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_ZinsBerechnen.Location = New System.Drawing.Point(413, 663)
        Me.but_ZinsBerechnen.Name = "but_ZinsBerechnen"
        Me.but_ZinsBerechnen.Size = New System.Drawing.Size(124, 23)
        Me.but_ZinsBerechnen.TabIndex = 10
        Me.but_ZinsBerechnen.TabStop = False
        Me.but_ZinsBerechnen.Text = "neu berechnen"
        Me.but_ZinsBerechnen.UseVisualStyleBackColor = True
        '
        'but_VwzDetails
        '
        Me.but_VwzDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VwzDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_VwzDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_VwzDetails.Location = New System.Drawing.Point(310, 172)
        Me.but_VwzDetails.Name = "but_VwzDetails"
        Me.but_VwzDetails.Size = New System.Drawing.Size(50, 25)
        Me.but_VwzDetails.TabIndex = 607
        Me.but_VwzDetails.TabStop = False
        Me.but_VwzDetails.Text = "Details"
        Me.but_VwzDetails.UseVisualStyleBackColor = True
        Me.but_VwzDetails.Visible = False
        '
        'lbl_VerwendungText
        '
        Me.lbl_VerwendungText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VerwendungText.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_VerwendungText.Location = New System.Drawing.Point(8, 200)
        Me.lbl_VerwendungText.Name = "lbl_VerwendungText"
        Me.lbl_VerwendungText.Size = New System.Drawing.Size(352, 17)
        Me.lbl_VerwendungText.TabIndex = 793
        Me.lbl_VerwendungText.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_VerwendungText.Visible = False
        '
        'Form_Girokonto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(867, 692)
        Me.Controls.Add(Me.but_KontoAufloesen)
        Me.Controls.Add(Me.LabelTrennstrich)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.chk_KontoAufgeloest)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.but_ZinsBerechnen)
        Me.Controls.Add(Me.but_Beispielberechnung)
        Me.Controls.Add(Me.Lbl_Uebs)
        Me.HelpProvider1.SetHelpKeyword(Me, "girokonto.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(880, 636)
        Me.Name = "Form_Girokonto"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Täglich fällige Gelder"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_Konto.ResumeLayout(False)
        CType(Me.GroupBoxSollZinsen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSollZinsen.ResumeLayout(False)
        Me.PanelPauschbetrag.ResumeLayout(False)
        Me.PanelPauschbetrag.PerformLayout()
        Me.PanelSollzins.ResumeLayout(False)
        Me.PanelSollzins.PerformLayout()
        Me.GroupBoxSollZins2.ResumeLayout(False)
        Me.GroupBoxSollZins2.PerformLayout()
        CType(Me.GroupBoxGuthabenzins, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGuthabenzins.ResumeLayout(False)
        Me.PanelHabenzins.ResumeLayout(False)
        Me.PanelHabenzins.PerformLayout()
        Me.PanelGHoben.ResumeLayout(False)
        Me.PanelGHoben.PerformLayout()
        CType(Me.GroupBox_Notizen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Notizen.ResumeLayout(False)
        Me.GroupBox_Notizen.PerformLayout()
        CType(Me.GroupBoxGeb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGeb.ResumeLayout(False)
        Me.GroupBoxGeb.PerformLayout()
        CType(Me.GroupBoxAktuell, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAktuell.ResumeLayout(False)
        Me.GroupBoxAktuell.PerformLayout()
        CType(Me.GroupBoxKonto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxKonto.ResumeLayout(False)
        Me.GroupBoxKonto.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.TabPage_Ertraege.ResumeLayout(False)
        CType(Me.DGV_Ertraege, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripErtraege.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TabPageKontoumsaetze.ResumeLayout(False)
        CType(Me.DGV_Umsaetze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripUmsaetze.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
