Partial Class Form_Depot1
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Depot1))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Me.Label20 = New System.Windows.Forms.Label
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageDepot = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.but_VwzDetails = New System.Windows.Forms.Button
        Me.Label71 = New System.Windows.Forms.Label
        Me.lbl_VerwendungText = New System.Windows.Forms.Label
        Me.comiVerwendung = New System.Windows.Forms.ComboBox
        Me.labelAuslandsdepot = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.but_ok = New System.Windows.Forms.Button
        Me.but_VP_Loeschen = New System.Windows.Forms.Button
        Me.lbl_KreditSicherheit = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.txtdfaellig = New System.Windows.Forms.TextBox
        Me.But_InfoFaellig1 = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.LblwMonBetrag = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtwBetrag = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.comiIntervallAllMon = New System.Windows.Forms.ComboBox
        Me.but_InfoKorrKto = New System.Windows.Forms.Button
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.comiKontoNr = New System.Windows.Forms.ComboBox
        Me.but_wahlNeu = New System.Windows.Forms.Button
        Me.txt_Vertragsnummer = New System.Windows.Forms.TextBox
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.but_Details = New System.Windows.Forms.Button
        Me.Label43 = New System.Windows.Forms.Label
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPageWP_GV = New System.Windows.Forms.TabPage
        Me.but_ExcelExport = New System.Windows.Forms.Button
        Me.PanelButtons = New System.Windows.Forms.Panel
        Me.chk_Aktien = New System.Windows.Forms.CheckBox
        Me.chk_Sonstige = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.chk_Fonds = New System.Windows.Forms.CheckBox
        Me.chk_vVerkSpesen = New System.Windows.Forms.CheckBox
        Me.chk_Festverz = New System.Windows.Forms.CheckBox
        Me.chk_Kaufspesen = New System.Windows.Forms.CheckBox
        Me.chk_Ertraege = New System.Windows.Forms.CheckBox
        Me.chk_maxSteuerabzug = New System.Windows.Forms.CheckBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.But_WP_Neu = New System.Windows.Forms.Button
        Me.but_Stops = New System.Windows.Forms.Button
        Me.PanelAlteDaten = New System.Windows.Forms.Panel
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.Label13 = New System.Windows.Forms.Label
        Me.LabelAlles = New System.Windows.Forms.Label
        Me.but_AlteDaten = New System.Windows.Forms.Button
        Me.LabelAlteDaten = New System.Windows.Forms.Label
        Me.But_ReportAktienliste = New System.Windows.Forms.Button
        Me.but_abwaehlen = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelCash = New System.Windows.Forms.Panel
        Me.LabelGesamt = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.LabelCash = New System.Windows.Forms.Label
        Me.Panel_Summen = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lbl_gGVgesamt = New System.Windows.Forms.Label
        Me.LabelGebHW = New System.Windows.Forms.Label
        Me.lbl_gGVrealisiert = New System.Windows.Forms.Label
        Me.lbl_gGVProz = New System.Windows.Forms.Label
        Me.lbl_gStand = New System.Windows.Forms.Label
        Me.lbl_gGewinnVerlust = New System.Windows.Forms.Label
        Me.Lbl_gInvestiert = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chk_GebErtr = New System.Windows.Forms.CheckBox
        Me.DGV_WP = New System.Windows.Forms.DataGridView
        Me.ISIN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Art = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.aktKurs = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Stueck = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Investiert = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GewinnVerlust = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Stand = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GV = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rendite = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GVRealisiert = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GVGesamt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip_DGV_WP = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MI_Details = New System.Windows.Forms.ToolStripMenuItem
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_Kauf = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Verkauf = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Ertrag = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_Depotuebertrag = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.GattungNeuAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WertpapierAusbuchenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoeschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPageAuswertungen = New System.Windows.Forms.TabPage
        Me.TabPageHB = New System.Windows.Forms.TabPage
        Me.TabPageCashkonto = New System.Windows.Forms.TabPage
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.TabPageWP = New System.Windows.Forms.TabPage
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.but_KeineN = New System.Windows.Forms.Button
        Me.but_AlleN = New System.Windows.Forms.Button
        Me.chk_AktienN = New System.Windows.Forms.CheckBox
        Me.chk_SonstigeN = New System.Windows.Forms.CheckBox
        Me.chk_FondsN = New System.Windows.Forms.CheckBox
        Me.chk_festverzN = New System.Windows.Forms.CheckBox
        Me.LabelUebsDepotliste = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip_DGV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÄndernToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuToolStripMenuItemDGV = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.txt_GesamtKursWert = New System.Windows.Forms.TextBox
        Me.but_WPloeschen = New System.Windows.Forms.Button
        Me.but_WPAendern = New System.Windows.Forms.Button
        Me.but_WPNeu = New System.Windows.Forms.Button
        Me.TabPagePortfolioWahl = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.rad_portfolio = New System.Windows.Forms.RadioButton
        Me.TabPageKV = New System.Windows.Forms.TabPage
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_Kurse = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TSB_Depotdaten = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_WP_GV = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_WP = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_DPPFWahl = New System.Windows.Forms.ToolStripButton
        Me.TSB_Depotauswertung = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_KV = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Cashkonto = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Homebanking = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Dokumente = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Internet = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPageDepot.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageWP_GV.SuspendLayout()
        Me.PanelButtons.SuspendLayout()
        Me.PanelAlteDaten.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.PanelCash.SuspendLayout()
        Me.Panel_Summen.SuspendLayout()
        CType(Me.DGV_WP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_DGV_WP.SuspendLayout()
        Me.TabPageWP.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_DGV.SuspendLayout()
        Me.TabPagePortfolioWahl.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Location = New System.Drawing.Point(0, 1034)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(1934, 2)
        Me.Label20.TabIndex = 366
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Location = New System.Drawing.Point(41, 8)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(91, 25)
        Me.but_loeschen.TabIndex = 5
        Me.but_loeschen.Text = "Depot löschen"
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(884, 8)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(120, 25)
        Me.but_abbrechen.TabIndex = 1
        Me.but_abbrechen.Text = " Schließen  Abbrechen "
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(1544, 662)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(126, 23)
        Me.lbl_LoeschFrage.TabIndex = 373
        Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabControl1.Controls.Add(Me.TabPageDepot)
        Me.TabControl1.Controls.Add(Me.TabPageWP_GV)
        Me.TabControl1.Controls.Add(Me.TabPageAuswertungen)
        Me.TabControl1.Controls.Add(Me.TabPageHB)
        Me.TabControl1.Controls.Add(Me.TabPageCashkonto)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.Controls.Add(Me.TabPageWP)
        Me.TabControl1.Controls.Add(Me.TabPagePortfolioWahl)
        Me.TabControl1.Controls.Add(Me.TabPageKV)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(42, 36)
        Me.TabControl1.Location = New System.Drawing.Point(0, 65)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1012, 627)
        Me.TabControl1.TabIndex = 0
        '
        'TabPageDepot
        '
        Me.TabPageDepot.BackColor = System.Drawing.Color.White
        Me.TabPageDepot.Controls.Add(Me.GroupBox1)
        Me.TabPageDepot.Controls.Add(Me.labelAuslandsdepot)
        Me.TabPageDepot.Controls.Add(Me.Label24)
        Me.TabPageDepot.Controls.Add(Me.but_ok)
        Me.TabPageDepot.Controls.Add(Me.but_VP_Loeschen)
        Me.TabPageDepot.Controls.Add(Me.lbl_KreditSicherheit)
        Me.TabPageDepot.Controls.Add(Me.GroupBox12)
        Me.TabPageDepot.Controls.Add(Me.but_InfoKorrKto)
        Me.TabPageDepot.Controls.Add(Me.Label42)
        Me.TabPageDepot.Controls.Add(Me.Label19)
        Me.TabPageDepot.Controls.Add(Me.comiKontoNr)
        Me.TabPageDepot.Controls.Add(Me.but_wahlNeu)
        Me.TabPageDepot.Controls.Add(Me.txt_Vertragsnummer)
        Me.TabPageDepot.Controls.Add(Me.comiVertragseigner)
        Me.TabPageDepot.Controls.Add(Me.Label45)
        Me.TabPageDepot.Controls.Add(Me.but_Details)
        Me.TabPageDepot.Controls.Add(Me.Label43)
        Me.TabPageDepot.Controls.Add(Me.lbl_Vertragspartner)
        Me.TabPageDepot.Controls.Add(Me.PictureBox1)
        Me.TabPageDepot.Location = New System.Drawing.Point(4, 4)
        Me.TabPageDepot.Name = "TabPageDepot"
        Me.TabPageDepot.Size = New System.Drawing.Size(1004, 583)
        Me.TabPageDepot.TabIndex = 0
        Me.TabPageDepot.Text = " Depotdaten "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.but_VwzDetails)
        Me.GroupBox1.Controls.Add(Me.Label71)
        Me.GroupBox1.Controls.Add(Me.lbl_VerwendungText)
        Me.GroupBox1.Controls.Add(Me.comiVerwendung)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 274)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(352, 100)
        Me.GroupBox1.TabIndex = 799
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Verwendungszweck"
        '
        'but_VwzDetails
        '
        Me.but_VwzDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VwzDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_VwzDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_VwzDetails.Location = New System.Drawing.Point(201, 18)
        Me.but_VwzDetails.Name = "but_VwzDetails"
        Me.but_VwzDetails.Size = New System.Drawing.Size(50, 25)
        Me.but_VwzDetails.TabIndex = 798
        Me.but_VwzDetails.TabStop = False
        Me.but_VwzDetails.Text = "Details"
        Me.but_VwzDetails.UseVisualStyleBackColor = True
        Me.but_VwzDetails.Visible = False
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.DimGray
        Me.Label71.Location = New System.Drawing.Point(7, 66)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(329, 31)
        Me.Label71.TabIndex = 796
        Me.Label71.Text = "Wenn hier eingestellt, erhalten alle Wertpapiere diesen Verwendungszweck zugewies" & _
            "en."
        '
        'lbl_VerwendungText
        '
        Me.lbl_VerwendungText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VerwendungText.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_VerwendungText.Location = New System.Drawing.Point(10, 46)
        Me.lbl_VerwendungText.Name = "lbl_VerwendungText"
        Me.lbl_VerwendungText.Size = New System.Drawing.Size(241, 17)
        Me.lbl_VerwendungText.TabIndex = 797
        Me.lbl_VerwendungText.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_VerwendungText.Visible = False
        '
        'comiVerwendung
        '
        Me.comiVerwendung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVerwendung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVerwendung.FormattingEnabled = True
        Me.comiVerwendung.Location = New System.Drawing.Point(10, 19)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.Size = New System.Drawing.Size(241, 23)
        Me.comiVerwendung.TabIndex = 795
        '
        'labelAuslandsdepot
        '
        Me.labelAuslandsdepot.AutoSize = True
        Me.labelAuslandsdepot.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelAuslandsdepot.Location = New System.Drawing.Point(131, 164)
        Me.labelAuslandsdepot.Name = "labelAuslandsdepot"
        Me.labelAuslandsdepot.Size = New System.Drawing.Size(326, 15)
        ToolTipTitleItem1.Text = "Auslandsdepot"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Wenn ein Kreditinstitut die deutsche Abgeltungssteuer nicht abführt, ist sie als " & _
            "Auslandsbank zu werten." & vbCrLf & "Hier nur zur Information." & vbCrLf
        ToolTipTitleItem2.LeftIndent = 6
        ToolTipTitleItem2.Text = "Wird beim Vertragspartner gespeichert!"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.ToolTipController1.SetSuperTip(Me.labelAuslandsdepot, SuperToolTip1)
        Me.labelAuslandsdepot.TabIndex = 377
        Me.labelAuslandsdepot.Text = "Führt KEINE Abgeltungssteuer an den deutschen Staat ab!"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(14, 17)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(112, 18)
        Me.Label24.TabIndex = 376
        Me.Label24.Text = "Depotdaten"
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Location = New System.Drawing.Point(870, 479)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(121, 41)
        Me.but_ok.TabIndex = 9
        Me.but_ok.Text = "Depotdaten speichern"
        '
        'but_VP_Loeschen
        '
        Me.but_VP_Loeschen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_VP_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VP_Loeschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_VP_Loeschen.ForeColor = System.Drawing.Color.Maroon
        Me.but_VP_Loeschen.Location = New System.Drawing.Point(200, 137)
        Me.but_VP_Loeschen.Name = "but_VP_Loeschen"
        Me.but_VP_Loeschen.Size = New System.Drawing.Size(50, 20)
        Me.but_VP_Loeschen.TabIndex = 5
        Me.but_VP_Loeschen.Text = "Löschen"
        Me.but_VP_Loeschen.UseVisualStyleBackColor = True
        '
        'lbl_KreditSicherheit
        '
        Me.lbl_KreditSicherheit.BackColor = System.Drawing.SystemColors.Info
        Me.lbl_KreditSicherheit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_KreditSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_KreditSicherheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KreditSicherheit.Location = New System.Drawing.Point(17, 237)
        Me.lbl_KreditSicherheit.Name = "lbl_KreditSicherheit"
        Me.lbl_KreditSicherheit.Size = New System.Drawing.Size(347, 21)
        Me.lbl_KreditSicherheit.TabIndex = 9
        Me.lbl_KreditSicherheit.Text = "Dient als Sicherheit für Kredit/Darlehen (anklicken für Details)"
        Me.lbl_KreditSicherheit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_KreditSicherheit.Visible = False
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox12.Controls.Add(Me.txtdfaellig)
        Me.GroupBox12.Controls.Add(Me.But_InfoFaellig1)
        Me.GroupBox12.Controls.Add(Me.Label26)
        Me.GroupBox12.Controls.Add(Me.Label16)
        Me.GroupBox12.Controls.Add(Me.LblwMonBetrag)
        Me.GroupBox12.Controls.Add(Me.Label11)
        Me.GroupBox12.Controls.Add(Me.txtwBetrag)
        Me.GroupBox12.Controls.Add(Me.Label8)
        Me.GroupBox12.Controls.Add(Me.comiIntervallAllMon)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(12, 380)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(352, 135)
        Me.GroupBox12.TabIndex = 8
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Depotgebühren"
        '
        'txtdfaellig
        '
        Me.txtdfaellig.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdfaellig.Location = New System.Drawing.Point(116, 77)
        Me.txtdfaellig.Name = "txtdfaellig"
        Me.txtdfaellig.Size = New System.Drawing.Size(105, 21)
        Me.txtdfaellig.TabIndex = 2
        Me.txtdfaellig.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'But_InfoFaellig1
        '
        Me.But_InfoFaellig1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_InfoFaellig1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_InfoFaellig1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_InfoFaellig1.Location = New System.Drawing.Point(227, 77)
        Me.But_InfoFaellig1.Name = "But_InfoFaellig1"
        Me.But_InfoFaellig1.Size = New System.Drawing.Size(20, 20)
        Me.But_InfoFaellig1.TabIndex = 3
        Me.But_InfoFaellig1.TabStop = False
        Me.But_InfoFaellig1.Text = "i"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(7, 103)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 23)
        Me.Label26.TabIndex = 172
        Me.Label26.Text = "monatlich"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(7, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 23)
        Me.Label16.TabIndex = 135
        Me.Label16.Text = "ca. Betrag"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblwMonBetrag
        '
        Me.LblwMonBetrag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblwMonBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblwMonBetrag.Location = New System.Drawing.Point(117, 104)
        Me.LblwMonBetrag.Name = "LblwMonBetrag"
        Me.LblwMonBetrag.Size = New System.Drawing.Size(104, 21)
        Me.LblwMonBetrag.TabIndex = 4
        Me.LblwMonBetrag.Text = "0,00"
        Me.LblwMonBetrag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(7, 47)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 23)
        Me.Label11.TabIndex = 138
        Me.Label11.Text = "Intervall"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwBetrag
        '
        Me.txtwBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBetrag.Location = New System.Drawing.Point(117, 20)
        Me.txtwBetrag.Name = "txtwBetrag"
        Me.txtwBetrag.Size = New System.Drawing.Size(105, 21)
        Me.txtwBetrag.TabIndex = 0
        Me.txtwBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(7, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 23)
        Me.Label8.TabIndex = 140
        Me.Label8.Text = "eine Fälligkeit"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiIntervallAllMon
        '
        Me.comiIntervallAllMon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiIntervallAllMon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiIntervallAllMon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiIntervallAllMon.Location = New System.Drawing.Point(117, 48)
        Me.comiIntervallAllMon.Name = "comiIntervallAllMon"
        Me.comiIntervallAllMon.Size = New System.Drawing.Size(119, 23)
        Me.comiIntervallAllMon.TabIndex = 1
        '
        'but_InfoKorrKto
        '
        Me.but_InfoKorrKto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoKorrKto.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoKorrKto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoKorrKto.Location = New System.Drawing.Point(343, 194)
        Me.but_InfoKorrKto.Name = "but_InfoKorrKto"
        Me.but_InfoKorrKto.Size = New System.Drawing.Size(21, 23)
        Me.but_InfoKorrKto.TabIndex = 7
        Me.but_InfoKorrKto.Text = "i"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(14, 54)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(110, 23)
        Me.Label42.TabIndex = 373
        Me.Label42.Text = "Inhaber"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(14, 198)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(113, 15)
        Me.Label19.TabIndex = 369
        Me.Label19.Text = "Verrechnungskonto"
        '
        'comiKontoNr
        '
        Me.comiKontoNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiKontoNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiKontoNr.FormattingEnabled = True
        Me.comiKontoNr.Location = New System.Drawing.Point(134, 195)
        Me.comiKontoNr.Name = "comiKontoNr"
        Me.comiKontoNr.Size = New System.Drawing.Size(203, 23)
        Me.comiKontoNr.TabIndex = 7
        '
        'but_wahlNeu
        '
        Me.but_wahlNeu.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_wahlNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_wahlNeu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_wahlNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_wahlNeu.Location = New System.Drawing.Point(134, 137)
        Me.but_wahlNeu.Name = "but_wahlNeu"
        Me.but_wahlNeu.Size = New System.Drawing.Size(60, 20)
        Me.but_wahlNeu.TabIndex = 3
        Me.but_wahlNeu.Text = "Wahl | Neu"
        Me.but_wahlNeu.UseVisualStyleBackColor = True
        '
        'txt_Vertragsnummer
        '
        Me.txt_Vertragsnummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vertragsnummer.Location = New System.Drawing.Point(134, 84)
        Me.txt_Vertragsnummer.Name = "txt_Vertragsnummer"
        Me.txt_Vertragsnummer.Size = New System.Drawing.Size(162, 21)
        Me.txt_Vertragsnummer.TabIndex = 1
        Me.txt_Vertragsnummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'comiVertragseigner
        '
        Me.comiVertragseigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragseigner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragseigner.Location = New System.Drawing.Point(134, 55)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(230, 23)
        Me.comiVertragseigner.TabIndex = 0
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(14, 87)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(58, 15)
        Me.Label45.TabIndex = 370
        Me.Label45.Text = "Depot Nr."
        '
        'but_Details
        '
        Me.but_Details.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Details.Location = New System.Drawing.Point(256, 137)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(40, 20)
        Me.but_Details.TabIndex = 4
        Me.but_Details.Text = "Details"
        Me.but_Details.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label43.Location = New System.Drawing.Point(14, 112)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(110, 23)
        Me.Label43.TabIndex = 371
        Me.Label43.Text = "bei"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(134, 113)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(230, 21)
        Me.lbl_Vertragspartner.TabIndex = 2
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(642, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(360, 303)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 374
        Me.PictureBox1.TabStop = False
        '
        'TabPageWP_GV
        '
        Me.TabPageWP_GV.AutoScroll = True
        Me.TabPageWP_GV.BackColor = System.Drawing.Color.White
        Me.TabPageWP_GV.Controls.Add(Me.but_ExcelExport)
        Me.TabPageWP_GV.Controls.Add(Me.PanelButtons)
        Me.TabPageWP_GV.Controls.Add(Me.Label23)
        Me.TabPageWP_GV.Controls.Add(Me.Label18)
        Me.TabPageWP_GV.Controls.Add(Me.Label14)
        Me.TabPageWP_GV.Controls.Add(Me.But_WP_Neu)
        Me.TabPageWP_GV.Controls.Add(Me.but_Stops)
        Me.TabPageWP_GV.Controls.Add(Me.PanelAlteDaten)
        Me.TabPageWP_GV.Controls.Add(Me.But_ReportAktienliste)
        Me.TabPageWP_GV.Controls.Add(Me.but_abwaehlen)
        Me.TabPageWP_GV.Controls.Add(Me.Label1)
        Me.TabPageWP_GV.Controls.Add(Me.PanelCash)
        Me.TabPageWP_GV.Controls.Add(Me.Panel_Summen)
        Me.TabPageWP_GV.Controls.Add(Me.chk_GebErtr)
        Me.TabPageWP_GV.Controls.Add(Me.DGV_WP)
        Me.TabPageWP_GV.Location = New System.Drawing.Point(4, 4)
        Me.TabPageWP_GV.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPageWP_GV.Name = "TabPageWP_GV"
        Me.TabPageWP_GV.Size = New System.Drawing.Size(1004, 583)
        Me.TabPageWP_GV.TabIndex = 6
        Me.TabPageWP_GV.Text = "Wertpapiere"
        '
        'but_ExcelExport
        '
        Me.but_ExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_ExcelExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ExcelExport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.but_ExcelExport.Image = My.Resources.Resources.page_excel
        Me.but_ExcelExport.Location = New System.Drawing.Point(306, 514)
        Me.but_ExcelExport.Name = "but_ExcelExport"
        Me.but_ExcelExport.Size = New System.Drawing.Size(41, 24)
        Me.but_ExcelExport.TabIndex = 449
        Me.but_ExcelExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipController1.SetToolTip(Me.but_ExcelExport, "Excel-Export")
        Me.but_ExcelExport.UseVisualStyleBackColor = True
        '
        'PanelButtons
        '
        Me.PanelButtons.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelButtons.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelButtons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelButtons.Controls.Add(Me.chk_Aktien)
        Me.PanelButtons.Controls.Add(Me.chk_Sonstige)
        Me.PanelButtons.Controls.Add(Me.Label15)
        Me.PanelButtons.Controls.Add(Me.chk_Fonds)
        Me.PanelButtons.Controls.Add(Me.chk_vVerkSpesen)
        Me.PanelButtons.Controls.Add(Me.chk_Festverz)
        Me.PanelButtons.Controls.Add(Me.chk_Kaufspesen)
        Me.PanelButtons.Controls.Add(Me.chk_Ertraege)
        Me.PanelButtons.Controls.Add(Me.chk_maxSteuerabzug)
        Me.PanelButtons.Location = New System.Drawing.Point(11, 539)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.Size = New System.Drawing.Size(336, 42)
        Me.PanelButtons.TabIndex = 448
        '
        'chk_Aktien
        '
        Me.chk_Aktien.Checked = True
        Me.chk_Aktien.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Aktien.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Aktien.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Aktien.Location = New System.Drawing.Point(198, 1)
        Me.chk_Aktien.Name = "chk_Aktien"
        Me.chk_Aktien.Size = New System.Drawing.Size(60, 22)
        Me.chk_Aktien.TabIndex = 439
        Me.chk_Aktien.TabStop = False
        Me.chk_Aktien.Text = "Aktien"
        Me.chk_Aktien.UseVisualStyleBackColor = True
        '
        'chk_Sonstige
        '
        Me.chk_Sonstige.Checked = True
        Me.chk_Sonstige.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Sonstige.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Sonstige.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Sonstige.Location = New System.Drawing.Point(264, 20)
        Me.chk_Sonstige.Name = "chk_Sonstige"
        Me.chk_Sonstige.Size = New System.Drawing.Size(65, 22)
        Me.chk_Sonstige.TabIndex = 439
        Me.chk_Sonstige.TabStop = False
        Me.chk_Sonstige.Text = "sonstige"
        Me.chk_Sonstige.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Location = New System.Drawing.Point(190, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(2, 42)
        Me.Label15.TabIndex = 449
        '
        'chk_Fonds
        '
        Me.chk_Fonds.Checked = True
        Me.chk_Fonds.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Fonds.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Fonds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Fonds.Location = New System.Drawing.Point(264, 1)
        Me.chk_Fonds.Name = "chk_Fonds"
        Me.chk_Fonds.Size = New System.Drawing.Size(60, 22)
        Me.chk_Fonds.TabIndex = 439
        Me.chk_Fonds.TabStop = False
        Me.chk_Fonds.Text = "Fonds"
        Me.chk_Fonds.UseVisualStyleBackColor = True
        '
        'chk_vVerkSpesen
        '
        Me.chk_vVerkSpesen.BackColor = System.Drawing.Color.Transparent
        Me.chk_vVerkSpesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_vVerkSpesen.Location = New System.Drawing.Point(85, 1)
        Me.chk_vVerkSpesen.Name = "chk_vVerkSpesen"
        Me.chk_vVerkSpesen.Size = New System.Drawing.Size(96, 22)
        ToolTipItem2.Text = "Voraussichtliche Verkaufspesen werden in den Summen berücksichtigt."
        SuperToolTip11.Items.Add(ToolTipItem2)
        Me.ToolTipController1.SetSuperTip(Me.chk_vVerkSpesen, SuperToolTip11)
        Me.chk_vVerkSpesen.TabIndex = 449
        Me.chk_vVerkSpesen.TabStop = False
        Me.chk_vVerkSpesen.Text = "v. VerkSpesen"
        Me.chk_vVerkSpesen.UseVisualStyleBackColor = False
        '
        'chk_Festverz
        '
        Me.chk_Festverz.Checked = True
        Me.chk_Festverz.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Festverz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Festverz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Festverz.Location = New System.Drawing.Point(198, 20)
        Me.chk_Festverz.Name = "chk_Festverz"
        Me.chk_Festverz.Size = New System.Drawing.Size(70, 22)
        Me.chk_Festverz.TabIndex = 439
        Me.chk_Festverz.TabStop = False
        Me.chk_Festverz.Text = "Festverz."
        Me.chk_Festverz.UseVisualStyleBackColor = True
        '
        'chk_Kaufspesen
        '
        Me.chk_Kaufspesen.BackColor = System.Drawing.Color.Transparent
        Me.chk_Kaufspesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Kaufspesen.Location = New System.Drawing.Point(4, 1)
        Me.chk_Kaufspesen.Name = "chk_Kaufspesen"
        Me.chk_Kaufspesen.Size = New System.Drawing.Size(82, 22)
        ToolTipItem3.Text = "Kaufspesen werden in den Summen berücksichtigt"
        SuperToolTip12.Items.Add(ToolTipItem3)
        Me.ToolTipController1.SetSuperTip(Me.chk_Kaufspesen, SuperToolTip12)
        Me.chk_Kaufspesen.TabIndex = 450
        Me.chk_Kaufspesen.TabStop = False
        Me.chk_Kaufspesen.Text = "Kaufspesen"
        Me.chk_Kaufspesen.UseVisualStyleBackColor = False
        '
        'chk_Ertraege
        '
        Me.chk_Ertraege.BackColor = System.Drawing.Color.Transparent
        Me.chk_Ertraege.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Ertraege.Location = New System.Drawing.Point(3, 20)
        Me.chk_Ertraege.Name = "chk_Ertraege"
        Me.chk_Ertraege.Size = New System.Drawing.Size(60, 22)
        ToolTipItem4.Text = "Erträge werden in den Summen berücksichtigt"
        SuperToolTip13.Items.Add(ToolTipItem4)
        Me.ToolTipController1.SetSuperTip(Me.chk_Ertraege, SuperToolTip13)
        Me.chk_Ertraege.TabIndex = 451
        Me.chk_Ertraege.TabStop = False
        Me.chk_Ertraege.Text = "Erträge"
        Me.chk_Ertraege.UseVisualStyleBackColor = False
        '
        'chk_maxSteuerabzug
        '
        Me.chk_maxSteuerabzug.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_maxSteuerabzug.Location = New System.Drawing.Point(85, 20)
        Me.chk_maxSteuerabzug.Name = "chk_maxSteuerabzug"
        Me.chk_maxSteuerabzug.Size = New System.Drawing.Size(112, 22)
        ToolTipItem5.Text = "Maximale Steuerabzüge werden in den Summen berücksichtigt."
        SuperToolTip14.Items.Add(ToolTipItem5)
        Me.ToolTipController1.SetSuperTip(Me.chk_maxSteuerabzug, SuperToolTip14)
        Me.chk_maxSteuerabzug.TabIndex = 445
        Me.chk_maxSteuerabzug.TabStop = False
        Me.chk_maxSteuerabzug.Text = "max.Steuerabzug"
        Me.chk_maxSteuerabzug.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(902, 32)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(97, 17)
        Me.Label23.TabIndex = 444
        Me.Label23.Text = "Gesamt"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FloralWhite
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(812, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 17)
        Me.Label18.TabIndex = 444
        Me.Label18.Text = "Verkauft"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Honeydew
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(312, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(460, 17)
        Me.Label14.TabIndex = 443
        Me.Label14.Text = "Bestand"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'But_WP_Neu
        '
        Me.But_WP_Neu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.But_WP_Neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_WP_Neu.Location = New System.Drawing.Point(10, 514)
        Me.But_WP_Neu.Name = "But_WP_Neu"
        Me.But_WP_Neu.Size = New System.Drawing.Size(132, 24)
        Me.But_WP_Neu.TabIndex = 62
        Me.But_WP_Neu.TabStop = False
        Me.But_WP_Neu.Text = "+ Wertpapier hinzufügen"
        Me.But_WP_Neu.UseVisualStyleBackColor = True
        '
        'but_Stops
        '
        Me.but_Stops.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Stops.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Stops.Enabled = False
        Me.but_Stops.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Stops.Location = New System.Drawing.Point(143, 514)
        Me.but_Stops.Name = "but_Stops"
        Me.but_Stops.Size = New System.Drawing.Size(58, 24)
        Me.but_Stops.TabIndex = 63
        Me.but_Stops.TabStop = False
        Me.but_Stops.Text = "Stops"
        Me.but_Stops.UseVisualStyleBackColor = False
        '
        'PanelAlteDaten
        '
        Me.PanelAlteDaten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelAlteDaten.Controls.Add(Me.TableLayoutPanel4)
        Me.PanelAlteDaten.Location = New System.Drawing.Point(812, 525)
        Me.PanelAlteDaten.Name = "PanelAlteDaten"
        Me.PanelAlteDaten.Size = New System.Drawing.Size(191, 46)
        Me.PanelAlteDaten.TabIndex = 442
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 97.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label13, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.LabelAlles, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.but_AlteDaten, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.LabelAlteDaten, 0, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 1)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(187, 41)
        Me.TableLayoutPanel4.TabIndex = 59
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(90, 20)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 21)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Gesamt"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelAlles
        '
        Me.LabelAlles.AutoSize = True
        Me.LabelAlles.BackColor = System.Drawing.Color.White
        Me.LabelAlles.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelAlles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelAlles.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlles.Location = New System.Drawing.Point(0, 20)
        Me.LabelAlles.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelAlles.Name = "LabelAlles"
        Me.LabelAlles.Size = New System.Drawing.Size(90, 21)
        Me.LabelAlles.TabIndex = 32
        Me.LabelAlles.Text = "0,00"
        Me.LabelAlles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'but_AlteDaten
        '
        Me.but_AlteDaten.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AlteDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.but_AlteDaten.Location = New System.Drawing.Point(90, 0)
        Me.but_AlteDaten.Margin = New System.Windows.Forms.Padding(0)
        Me.but_AlteDaten.Name = "but_AlteDaten"
        Me.but_AlteDaten.Size = New System.Drawing.Size(97, 20)
        Me.but_AlteDaten.TabIndex = 0
        Me.but_AlteDaten.TabStop = False
        Me.but_AlteDaten.Text = "alte Daten"
        Me.but_AlteDaten.UseVisualStyleBackColor = True
        '
        'LabelAlteDaten
        '
        Me.LabelAlteDaten.AutoSize = True
        Me.LabelAlteDaten.BackColor = System.Drawing.Color.White
        Me.LabelAlteDaten.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelAlteDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelAlteDaten.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlteDaten.Location = New System.Drawing.Point(0, 0)
        Me.LabelAlteDaten.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelAlteDaten.Name = "LabelAlteDaten"
        Me.LabelAlteDaten.Size = New System.Drawing.Size(90, 20)
        Me.LabelAlteDaten.TabIndex = 27
        Me.LabelAlteDaten.Text = "+ 0,00"
        Me.LabelAlteDaten.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'But_ReportAktienliste
        '
        Me.But_ReportAktienliste.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.But_ReportAktienliste.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_ReportAktienliste.Image = My.Resources.Resources.drucker_pdf
        Me.But_ReportAktienliste.Location = New System.Drawing.Point(202, 514)
        Me.But_ReportAktienliste.Name = "But_ReportAktienliste"
        Me.But_ReportAktienliste.Size = New System.Drawing.Size(104, 24)
        Me.But_ReportAktienliste.TabIndex = 444
        Me.But_ReportAktienliste.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_ReportAktienliste.UseVisualStyleBackColor = True
        '
        'but_abwaehlen
        '
        Me.but_abwaehlen.Location = New System.Drawing.Point(447, 555)
        Me.but_abwaehlen.Name = "but_abwaehlen"
        Me.but_abwaehlen.Size = New System.Drawing.Size(24, 24)
        Me.but_abwaehlen.TabIndex = 448
        Me.but_abwaehlen.Text = "-"
        Me.ToolTipController1.SetToolTip(Me.but_abwaehlen, "alle WP-Arten abwählen")
        Me.but_abwaehlen.UseVisualStyleBackColor = True
        Me.but_abwaehlen.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(294, 21)
        Me.Label1.TabIndex = 429
        Me.Label1.Text = "Depotübersicht"
        '
        'PanelCash
        '
        Me.PanelCash.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelCash.Controls.Add(Me.LabelGesamt)
        Me.PanelCash.Controls.Add(Me.Label10)
        Me.PanelCash.Controls.Add(Me.Label12)
        Me.PanelCash.Controls.Add(Me.LabelCash)
        Me.PanelCash.Location = New System.Drawing.Point(589, 525)
        Me.PanelCash.Name = "PanelCash"
        Me.PanelCash.Size = New System.Drawing.Size(189, 46)
        Me.PanelCash.TabIndex = 60
        '
        'LabelGesamt
        '
        Me.LabelGesamt.BackColor = System.Drawing.Color.White
        Me.LabelGesamt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelGesamt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGesamt.Location = New System.Drawing.Point(0, 21)
        Me.LabelGesamt.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelGesamt.Name = "LabelGesamt"
        Me.LabelGesamt.Size = New System.Drawing.Size(100, 21)
        Me.LabelGesamt.TabIndex = 32
        Me.LabelGesamt.Text = "0,00"
        Me.LabelGesamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(100, 21)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 21)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "Gesamt"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(100, 0)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 21)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "+ Cash"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCash
        '
        Me.LabelCash.BackColor = System.Drawing.Color.White
        Me.LabelCash.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelCash.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCash.Location = New System.Drawing.Point(0, 0)
        Me.LabelCash.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelCash.Name = "LabelCash"
        Me.LabelCash.Size = New System.Drawing.Size(100, 20)
        Me.LabelCash.TabIndex = 28
        Me.LabelCash.Text = "0,00"
        Me.LabelCash.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Summen
        '
        Me.Panel_Summen.BackColor = System.Drawing.Color.White
        Me.Panel_Summen.Controls.Add(Me.Label2)
        Me.Panel_Summen.Controls.Add(Me.Label6)
        Me.Panel_Summen.Controls.Add(Me.Label9)
        Me.Panel_Summen.Controls.Add(Me.Label5)
        Me.Panel_Summen.Controls.Add(Me.Label4)
        Me.Panel_Summen.Controls.Add(Me.Label7)
        Me.Panel_Summen.Controls.Add(Me.Label21)
        Me.Panel_Summen.Controls.Add(Me.lbl_gGVgesamt)
        Me.Panel_Summen.Controls.Add(Me.LabelGebHW)
        Me.Panel_Summen.Controls.Add(Me.lbl_gGVrealisiert)
        Me.Panel_Summen.Controls.Add(Me.lbl_gGVProz)
        Me.Panel_Summen.Controls.Add(Me.lbl_gStand)
        Me.Panel_Summen.Controls.Add(Me.lbl_gGewinnVerlust)
        Me.Panel_Summen.Controls.Add(Me.Lbl_gInvestiert)
        Me.Panel_Summen.Controls.Add(Me.Panel2)
        Me.Panel_Summen.Controls.Add(Me.Panel1)
        Me.Panel_Summen.Location = New System.Drawing.Point(11, 461)
        Me.Panel_Summen.Name = "Panel_Summen"
        Me.Panel_Summen.Size = New System.Drawing.Size(992, 45)
        Me.Panel_Summen.TabIndex = 58
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(891, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 16)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "G/V gesamt"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(681, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 60
        Me.Label6.Text = "G/V %"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(801, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 16)
        Me.Label9.TabIndex = 60
        Me.Label9.Text = "G/V realisiert"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(581, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 16)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Stand"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(481, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "Gewinn/Verlust"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(381, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 16)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = " Investiert"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(1, 2)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 23)
        Me.Label21.TabIndex = 59
        Me.Label21.Text = "Summen:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_gGVgesamt
        '
        Me.lbl_gGVgesamt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_gGVgesamt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_gGVgesamt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gGVgesamt.Location = New System.Drawing.Point(891, 2)
        Me.lbl_gGVgesamt.Name = "lbl_gGVgesamt"
        Me.lbl_gGVgesamt.Size = New System.Drawing.Size(97, 23)
        Me.lbl_gGVgesamt.TabIndex = 58
        Me.lbl_gGVgesamt.Text = "0,00"
        Me.lbl_gGVgesamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelGebHW
        '
        Me.LabelGebHW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGebHW.Location = New System.Drawing.Point(0, 26)
        Me.LabelGebHW.Name = "LabelGebHW"
        Me.LabelGebHW.Size = New System.Drawing.Size(376, 16)
        Me.LabelGebHW.TabIndex = 61
        Me.LabelGebHW.Text = "Ohne Berücksichtigung von Gebühren, Erträgen und Steuern."
        '
        'lbl_gGVrealisiert
        '
        Me.lbl_gGVrealisiert.BackColor = System.Drawing.Color.FloralWhite
        Me.lbl_gGVrealisiert.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_gGVrealisiert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gGVrealisiert.Location = New System.Drawing.Point(801, 2)
        Me.lbl_gGVrealisiert.Name = "lbl_gGVrealisiert"
        Me.lbl_gGVrealisiert.Size = New System.Drawing.Size(90, 23)
        Me.lbl_gGVrealisiert.TabIndex = 57
        Me.lbl_gGVrealisiert.Text = "0,00"
        Me.lbl_gGVrealisiert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_gGVProz
        '
        Me.lbl_gGVProz.BackColor = System.Drawing.Color.MintCream
        Me.lbl_gGVProz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_gGVProz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gGVProz.Location = New System.Drawing.Point(681, 2)
        Me.lbl_gGVProz.Name = "lbl_gGVProz"
        Me.lbl_gGVProz.Size = New System.Drawing.Size(80, 23)
        Me.lbl_gGVProz.TabIndex = 56
        Me.lbl_gGVProz.Text = "0,00"
        Me.lbl_gGVProz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_gStand
        '
        Me.lbl_gStand.BackColor = System.Drawing.Color.MintCream
        Me.lbl_gStand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_gStand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gStand.Location = New System.Drawing.Point(581, 2)
        Me.lbl_gStand.Name = "lbl_gStand"
        Me.lbl_gStand.Size = New System.Drawing.Size(100, 23)
        Me.lbl_gStand.TabIndex = 55
        Me.lbl_gStand.Text = "0,00"
        Me.lbl_gStand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_gGewinnVerlust
        '
        Me.lbl_gGewinnVerlust.BackColor = System.Drawing.Color.MintCream
        Me.lbl_gGewinnVerlust.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_gGewinnVerlust.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gGewinnVerlust.Location = New System.Drawing.Point(481, 2)
        Me.lbl_gGewinnVerlust.Name = "lbl_gGewinnVerlust"
        Me.lbl_gGewinnVerlust.Size = New System.Drawing.Size(100, 23)
        Me.lbl_gGewinnVerlust.TabIndex = 54
        Me.lbl_gGewinnVerlust.Text = "0,00"
        Me.lbl_gGewinnVerlust.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_gInvestiert
        '
        Me.Lbl_gInvestiert.BackColor = System.Drawing.Color.MintCream
        Me.Lbl_gInvestiert.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_gInvestiert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_gInvestiert.Location = New System.Drawing.Point(381, 2)
        Me.Lbl_gInvestiert.Name = "Lbl_gInvestiert"
        Me.Lbl_gInvestiert.Size = New System.Drawing.Size(100, 23)
        Me.Lbl_gInvestiert.TabIndex = 53
        Me.Lbl_gInvestiert.Text = "0,00"
        Me.Lbl_gInvestiert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(381, 26)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(361, 1)
        Me.Panel2.TabIndex = 51
        Me.Panel2.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(801, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(187, 1)
        Me.Panel1.TabIndex = 50
        Me.Panel1.Visible = False
        '
        'chk_GebErtr
        '
        Me.chk_GebErtr.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_GebErtr.BackColor = System.Drawing.Color.AliceBlue
        Me.chk_GebErtr.Checked = True
        Me.chk_GebErtr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_GebErtr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_GebErtr.Location = New System.Drawing.Point(467, 524)
        Me.chk_GebErtr.Name = "chk_GebErtr"
        Me.chk_GebErtr.Size = New System.Drawing.Size(100, 22)
        ToolTipItem6.Text = "Gebühren und Erträge werden in den Summen berücksichtigt"
        SuperToolTip15.Items.Add(ToolTipItem6)
        Me.ToolTipController1.SetSuperTip(Me.chk_GebErtr, SuperToolTip15)
        Me.chk_GebErtr.TabIndex = 439
        Me.chk_GebErtr.TabStop = False
        Me.chk_GebErtr.Text = "Gebühren Erträge"
        Me.chk_GebErtr.UseVisualStyleBackColor = True
        Me.chk_GebErtr.Visible = False
        '
        'DGV_WP
        '
        Me.DGV_WP.AllowUserToAddRows = False
        Me.DGV_WP.AllowUserToDeleteRows = False
        Me.DGV_WP.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_WP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.NullValue = Nothing
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_WP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_WP.ColumnHeadersHeight = 21
        Me.DGV_WP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_WP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ISIN, Me.Bezeichnung, Me.Art, Me.aktKurs, Me.Stueck, Me.Investiert, Me.GewinnVerlust, Me.Stand, Me.GV, Me.Rendite, Me.GVRealisiert, Me.GVGesamt})
        Me.DGV_WP.ContextMenuStrip = Me.ContextMenuStrip_DGV_WP
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_WP.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_WP.EnableHeadersVisualStyles = False
        Me.DGV_WP.Location = New System.Drawing.Point(11, 49)
        Me.DGV_WP.Name = "DGV_WP"
        Me.DGV_WP.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_WP.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_WP.RowHeadersVisible = False
        Me.DGV_WP.Size = New System.Drawing.Size(988, 410)
        Me.DGV_WP.TabIndex = 1
        '
        'ISIN
        '
        Me.ISIN.HeaderText = "ISIN"
        Me.ISIN.Name = "ISIN"
        Me.ISIN.ReadOnly = True
        Me.ISIN.Visible = False
        '
        'Bezeichnung
        '
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.ReadOnly = True
        Me.Bezeichnung.Width = 180
        '
        'Art
        '
        Me.Art.HeaderText = "Art"
        Me.Art.Name = "Art"
        Me.Art.ReadOnly = True
        Me.Art.Width = 40
        '
        'aktKurs
        '
        Me.aktKurs.HeaderText = "akt. Kurs"
        Me.aktKurs.Name = "aktKurs"
        Me.aktKurs.ReadOnly = True
        Me.aktKurs.Width = 80
        '
        'Stueck
        '
        Me.Stueck.HeaderText = "Stück"
        Me.Stueck.Name = "Stueck"
        Me.Stueck.ReadOnly = True
        Me.Stueck.Width = 80
        '
        'Investiert
        '
        Me.Investiert.HeaderText = "Investiert"
        Me.Investiert.Name = "Investiert"
        Me.Investiert.ReadOnly = True
        '
        'GewinnVerlust
        '
        Me.GewinnVerlust.HeaderText = "Gewinn/Verlust"
        Me.GewinnVerlust.Name = "GewinnVerlust"
        Me.GewinnVerlust.ReadOnly = True
        '
        'Stand
        '
        Me.Stand.HeaderText = "Stand"
        Me.Stand.Name = "Stand"
        Me.Stand.ReadOnly = True
        '
        'GV
        '
        Me.GV.HeaderText = "G/V"
        Me.GV.Name = "GV"
        Me.GV.ReadOnly = True
        Me.GV.Width = 60
        '
        'Rendite
        '
        Me.Rendite.HeaderText = "Rendite"
        Me.Rendite.Name = "Rendite"
        Me.Rendite.ReadOnly = True
        Me.Rendite.Width = 60
        '
        'GVRealisiert
        '
        Me.GVRealisiert.HeaderText = "G/V realis."
        Me.GVRealisiert.Name = "GVRealisiert"
        Me.GVRealisiert.ReadOnly = True
        Me.GVRealisiert.Width = 90
        '
        'GVGesamt
        '
        Me.GVGesamt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.GVGesamt.HeaderText = "G/V gesamt"
        Me.GVGesamt.Name = "GVGesamt"
        Me.GVGesamt.ReadOnly = True
        '
        'ContextMenuStrip_DGV_WP
        '
        Me.ContextMenuStrip_DGV_WP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MI_Details, Me.ÄndernToolStripMenuItem, Me.TSMI_Kauf, Me.TSMI_Verkauf, Me.TSMI_Ertrag, Me.ToolStripSeparator11, Me.TSMI_Depotuebertrag, Me.ToolStripSeparator1, Me.GattungNeuAnlegenToolStripMenuItem, Me.WertpapierAusbuchenToolStripMenuItem, Me.LoeschenToolStripMenuItem})
        Me.ContextMenuStrip_DGV_WP.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_DGV_WP.Size = New System.Drawing.Size(225, 198)
        '
        'MI_Details
        '
        Me.MI_Details.Image = CType(resources.GetObject("MI_Details.Image"), System.Drawing.Image)
        Me.MI_Details.Name = "MI_Details"
        Me.MI_Details.ShortcutKeyDisplayString = "(Doppelklick)"
        Me.MI_Details.Size = New System.Drawing.Size(224, 22)
        Me.MI_Details.Text = "WP-Details"
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(221, 6)
        '
        'TSMI_Kauf
        '
        Me.TSMI_Kauf.Name = "TSMI_Kauf"
        Me.TSMI_Kauf.Size = New System.Drawing.Size(224, 22)
        Me.TSMI_Kauf.Text = "WP-Kauf erfassen"
        '
        'TSMI_Verkauf
        '
        Me.TSMI_Verkauf.Name = "TSMI_Verkauf"
        Me.TSMI_Verkauf.Size = New System.Drawing.Size(224, 22)
        Me.TSMI_Verkauf.Text = "WP-Verkauf erfassen"
        '
        'TSMI_Ertrag
        '
        Me.TSMI_Ertrag.Name = "TSMI_Ertrag"
        Me.TSMI_Ertrag.Size = New System.Drawing.Size(224, 22)
        Me.TSMI_Ertrag.Text = "WP-Ertrag erfassen"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(221, 6)
        '
        'TSMI_Depotuebertrag
        '
        Me.TSMI_Depotuebertrag.Image = CType(resources.GetObject("TSMI_Depotuebertrag.Image"), System.Drawing.Image)
        Me.TSMI_Depotuebertrag.Name = "TSMI_Depotuebertrag"
        Me.TSMI_Depotuebertrag.Size = New System.Drawing.Size(224, 22)
        Me.TSMI_Depotuebertrag.Text = "In anderes Depot übertragen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(221, 6)
        '
        'GattungNeuAnlegenToolStripMenuItem
        '
        Me.GattungNeuAnlegenToolStripMenuItem.Image = CType(resources.GetObject("GattungNeuAnlegenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GattungNeuAnlegenToolStripMenuItem.Name = "GattungNeuAnlegenToolStripMenuItem"
        Me.GattungNeuAnlegenToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.GattungNeuAnlegenToolStripMenuItem.Text = "Wertpapier hinzufügen"
        '
        'WertpapierAusbuchenToolStripMenuItem
        '
        Me.WertpapierAusbuchenToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.WertpapierAusbuchenToolStripMenuItem.Name = "WertpapierAusbuchenToolStripMenuItem"
        Me.WertpapierAusbuchenToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.WertpapierAusbuchenToolStripMenuItem.Text = "Wertpapier ausbuchen"
        '
        'LoeschenToolStripMenuItem
        '
        Me.LoeschenToolStripMenuItem.Image = My.Resources.Resources.DeleteHS
        Me.LoeschenToolStripMenuItem.Name = "LoeschenToolStripMenuItem"
        Me.LoeschenToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.LoeschenToolStripMenuItem.Text = "Wertpapierdaten löschen"
        '
        'TabPageAuswertungen
        '
        Me.TabPageAuswertungen.Location = New System.Drawing.Point(4, 4)
        Me.TabPageAuswertungen.Name = "TabPageAuswertungen"
        Me.TabPageAuswertungen.Size = New System.Drawing.Size(1004, 583)
        Me.TabPageAuswertungen.TabIndex = 7
        Me.TabPageAuswertungen.Text = "Depotauswertungen"
        Me.TabPageAuswertungen.UseVisualStyleBackColor = True
        '
        'TabPageHB
        '
        Me.TabPageHB.Location = New System.Drawing.Point(4, 4)
        Me.TabPageHB.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPageHB.Name = "TabPageHB"
        Me.TabPageHB.Size = New System.Drawing.Size(1004, 583)
        Me.TabPageHB.TabIndex = 10
        Me.TabPageHB.Text = "Homebanking"
        Me.TabPageHB.UseVisualStyleBackColor = True
        '
        'TabPageCashkonto
        '
        Me.TabPageCashkonto.Location = New System.Drawing.Point(4, 4)
        Me.TabPageCashkonto.Name = "TabPageCashkonto"
        Me.TabPageCashkonto.Size = New System.Drawing.Size(1004, 583)
        Me.TabPageCashkonto.TabIndex = 9
        Me.TabPageCashkonto.Text = "CashKonto"
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 4)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Size = New System.Drawing.Size(1004, 583)
        Me.TabPageDokumente.TabIndex = 4
        Me.TabPageDokumente.Text = "Dokumente"
        Me.TabPageDokumente.UseVisualStyleBackColor = True
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 4)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageInformationen.Size = New System.Drawing.Size(1004, 583)
        Me.TabPageInformationen.TabIndex = 5
        Me.TabPageInformationen.Text = "Informationen @"
        Me.TabPageInformationen.UseVisualStyleBackColor = True
        '
        'TabPageWP
        '
        Me.TabPageWP.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabPageWP.Controls.Add(Me.Panel11)
        Me.TabPageWP.Controls.Add(Me.LabelUebsDepotliste)
        Me.TabPageWP.Controls.Add(Me.Label3)
        Me.TabPageWP.Controls.Add(Me.DGV)
        Me.TabPageWP.Controls.Add(Me.txt_GesamtKursWert)
        Me.TabPageWP.Controls.Add(Me.but_WPloeschen)
        Me.TabPageWP.Controls.Add(Me.but_WPAendern)
        Me.TabPageWP.Controls.Add(Me.but_WPNeu)
        Me.TabPageWP.Location = New System.Drawing.Point(4, 4)
        Me.TabPageWP.Name = "TabPageWP"
        Me.TabPageWP.Size = New System.Drawing.Size(1004, 583)
        Me.TabPageWP.TabIndex = 3
        Me.TabPageWP.Text = " Wertpapiere "
        Me.TabPageWP.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BackColor = System.Drawing.Color.Transparent
        Me.Panel11.Controls.Add(Me.but_KeineN)
        Me.Panel11.Controls.Add(Me.but_AlleN)
        Me.Panel11.Controls.Add(Me.chk_AktienN)
        Me.Panel11.Controls.Add(Me.chk_SonstigeN)
        Me.Panel11.Controls.Add(Me.chk_FondsN)
        Me.Panel11.Controls.Add(Me.chk_festverzN)
        Me.Panel11.Location = New System.Drawing.Point(889, 203)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(84, 157)
        Me.Panel11.TabIndex = 449
        '
        'but_KeineN
        '
        Me.but_KeineN.Location = New System.Drawing.Point(3, 129)
        Me.but_KeineN.Name = "but_KeineN"
        Me.but_KeineN.Size = New System.Drawing.Size(75, 23)
        Me.but_KeineN.TabIndex = 441
        Me.but_KeineN.Text = "keine"
        Me.but_KeineN.UseVisualStyleBackColor = True
        Me.but_KeineN.Visible = False
        '
        'but_AlleN
        '
        Me.but_AlleN.Location = New System.Drawing.Point(3, 100)
        Me.but_AlleN.Name = "but_AlleN"
        Me.but_AlleN.Size = New System.Drawing.Size(75, 23)
        Me.but_AlleN.TabIndex = 440
        Me.but_AlleN.Text = "alle"
        Me.but_AlleN.UseVisualStyleBackColor = True
        Me.but_AlleN.Visible = False
        '
        'chk_AktienN
        '
        Me.chk_AktienN.Checked = True
        Me.chk_AktienN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AktienN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_AktienN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AktienN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_AktienN.Location = New System.Drawing.Point(3, 3)
        Me.chk_AktienN.Name = "chk_AktienN"
        Me.chk_AktienN.Size = New System.Drawing.Size(78, 22)
        Me.chk_AktienN.TabIndex = 439
        Me.chk_AktienN.TabStop = False
        Me.chk_AktienN.Text = "Aktien"
        Me.chk_AktienN.UseVisualStyleBackColor = True
        '
        'chk_SonstigeN
        '
        Me.chk_SonstigeN.Checked = True
        Me.chk_SonstigeN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_SonstigeN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_SonstigeN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_SonstigeN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_SonstigeN.Location = New System.Drawing.Point(3, 72)
        Me.chk_SonstigeN.Name = "chk_SonstigeN"
        Me.chk_SonstigeN.Size = New System.Drawing.Size(78, 22)
        Me.chk_SonstigeN.TabIndex = 439
        Me.chk_SonstigeN.TabStop = False
        Me.chk_SonstigeN.Text = "sonstige"
        Me.chk_SonstigeN.UseVisualStyleBackColor = True
        '
        'chk_FondsN
        '
        Me.chk_FondsN.Checked = True
        Me.chk_FondsN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_FondsN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_FondsN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_FondsN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_FondsN.Location = New System.Drawing.Point(3, 26)
        Me.chk_FondsN.Name = "chk_FondsN"
        Me.chk_FondsN.Size = New System.Drawing.Size(78, 22)
        Me.chk_FondsN.TabIndex = 439
        Me.chk_FondsN.TabStop = False
        Me.chk_FondsN.Text = "Fonds"
        Me.chk_FondsN.UseVisualStyleBackColor = True
        '
        'chk_festverzN
        '
        Me.chk_festverzN.Checked = True
        Me.chk_festverzN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_festverzN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_festverzN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_festverzN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_festverzN.Location = New System.Drawing.Point(3, 49)
        Me.chk_festverzN.Name = "chk_festverzN"
        Me.chk_festverzN.Size = New System.Drawing.Size(78, 22)
        Me.chk_festverzN.TabIndex = 439
        Me.chk_festverzN.TabStop = False
        Me.chk_festverzN.Text = "Festverz."
        Me.chk_festverzN.UseVisualStyleBackColor = True
        '
        'LabelUebsDepotliste
        '
        Me.LabelUebsDepotliste.BackColor = System.Drawing.Color.White
        Me.LabelUebsDepotliste.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUebsDepotliste.ForeColor = System.Drawing.Color.Black
        Me.LabelUebsDepotliste.Location = New System.Drawing.Point(12, 17)
        Me.LabelUebsDepotliste.Name = "LabelUebsDepotliste"
        Me.LabelUebsDepotliste.Size = New System.Drawing.Size(862, 21)
        Me.LabelUebsDepotliste.TabIndex = 430
        Me.LabelUebsDepotliste.Text = "Depotübersicht"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(653, 533)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 23)
        Me.Label3.TabIndex = 416
        Me.Label3.Text = "Gesamtkurswert"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.DGV.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.DGV.ContextMenuStrip = Me.ContextMenuStrip_DGV
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle8
        Me.DGV.GridColor = System.Drawing.Color.White
        Me.DGV.Location = New System.Drawing.Point(5, 49)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV.RowHeadersVisible = False
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGV.RowTemplate.Height = 21
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.ShowCellToolTips = False
        Me.DGV.Size = New System.Drawing.Size(861, 479)
        Me.DGV.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'ContextMenuStrip_DGV
        '
        Me.ContextMenuStrip_DGV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÄndernToolStripMenuItem1, Me.NeuToolStripMenuItemDGV, Me.ToolStripSeparator2, Me.LöschenToolStripMenuItem})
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
        'NeuToolStripMenuItemDGV
        '
        Me.NeuToolStripMenuItemDGV.AutoToolTip = True
        Me.NeuToolStripMenuItemDGV.Image = CType(resources.GetObject("NeuToolStripMenuItemDGV.Image"), System.Drawing.Image)
        Me.NeuToolStripMenuItemDGV.Name = "NeuToolStripMenuItemDGV"
        Me.NeuToolStripMenuItemDGV.Size = New System.Drawing.Size(173, 22)
        Me.NeuToolStripMenuItemDGV.Text = "Neu anlegen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(170, 6)
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = CType(resources.GetObject("LöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'txt_GesamtKursWert
        '
        Me.txt_GesamtKursWert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_GesamtKursWert.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txt_GesamtKursWert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_GesamtKursWert.Location = New System.Drawing.Point(766, 534)
        Me.txt_GesamtKursWert.Name = "txt_GesamtKursWert"
        Me.txt_GesamtKursWert.ReadOnly = True
        Me.txt_GesamtKursWert.Size = New System.Drawing.Size(100, 21)
        Me.txt_GesamtKursWert.TabIndex = 397
        Me.txt_GesamtKursWert.TabStop = False
        Me.txt_GesamtKursWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but_WPloeschen
        '
        Me.but_WPloeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_WPloeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WPloeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_WPloeschen.Location = New System.Drawing.Point(872, 129)
        Me.but_WPloeschen.Name = "but_WPloeschen"
        Me.but_WPloeschen.Size = New System.Drawing.Size(120, 25)
        Me.but_WPloeschen.TabIndex = 3
        Me.but_WPloeschen.Text = "Löschen"
        Me.but_WPloeschen.UseVisualStyleBackColor = True
        '
        'but_WPAendern
        '
        Me.but_WPAendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_WPAendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WPAendern.Location = New System.Drawing.Point(872, 98)
        Me.but_WPAendern.Name = "but_WPAendern"
        Me.but_WPAendern.Size = New System.Drawing.Size(120, 25)
        Me.but_WPAendern.TabIndex = 2
        Me.but_WPAendern.Text = "Ändern"
        Me.but_WPAendern.UseVisualStyleBackColor = True
        '
        'but_WPNeu
        '
        Me.but_WPNeu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_WPNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WPNeu.Location = New System.Drawing.Point(872, 67)
        Me.but_WPNeu.Name = "but_WPNeu"
        Me.but_WPNeu.Size = New System.Drawing.Size(120, 25)
        Me.but_WPNeu.TabIndex = 1
        Me.but_WPNeu.Text = "Neu"
        Me.but_WPNeu.UseVisualStyleBackColor = True
        '
        'TabPagePortfolioWahl
        '
        Me.TabPagePortfolioWahl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabPagePortfolioWahl.Controls.Add(Me.Panel4)
        Me.TabPagePortfolioWahl.Location = New System.Drawing.Point(4, 4)
        Me.TabPagePortfolioWahl.Name = "TabPagePortfolioWahl"
        Me.TabPagePortfolioWahl.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePortfolioWahl.Size = New System.Drawing.Size(1004, 583)
        Me.TabPagePortfolioWahl.TabIndex = 11
        Me.TabPagePortfolioWahl.Text = "TabPage1"
        Me.TabPagePortfolioWahl.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.CheckedListBox1)
        Me.Panel4.Controls.Add(Me.RadioButton2)
        Me.Panel4.Controls.Add(Me.rad_portfolio)
        Me.Panel4.Location = New System.Drawing.Point(332, 103)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(363, 381)
        Me.Panel4.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(15, 345)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(336, 27)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Anzeigen"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(15, 50)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(336, 276)
        Me.CheckedListBox1.TabIndex = 0
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(148, 13)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(65, 19)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Depots"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'rad_portfolio
        '
        Me.rad_portfolio.AutoSize = True
        Me.rad_portfolio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_portfolio.Location = New System.Drawing.Point(15, 13)
        Me.rad_portfolio.Name = "rad_portfolio"
        Me.rad_portfolio.Size = New System.Drawing.Size(80, 19)
        Me.rad_portfolio.TabIndex = 1
        Me.rad_portfolio.TabStop = True
        Me.rad_portfolio.Text = "Portfolios"
        Me.rad_portfolio.UseVisualStyleBackColor = True
        '
        'TabPageKV
        '
        Me.TabPageKV.AutoScroll = True
        Me.TabPageKV.Location = New System.Drawing.Point(4, 4)
        Me.TabPageKV.Name = "TabPageKV"
        Me.TabPageKV.Size = New System.Drawing.Size(1004, 583)
        Me.TabPageKV.TabIndex = 12
        Me.TabPageKV.Text = "TabPageKV"
        Me.TabPageKV.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.but_Hilfe)
        Me.Panel12.Controls.Add(Me.but_Kurse)
        Me.Panel12.Controls.Add(Me.but_loeschen)
        Me.Panel12.Controls.Add(Me.but_abbrechen)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel12.Location = New System.Drawing.Point(0, 652)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(1012, 40)
        Me.Panel12.TabIndex = 378
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(8, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(27, 25)
        Me.but_Hilfe.TabIndex = 375
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_Kurse
        '
        Me.but_Kurse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Kurse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Kurse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Kurse.Image = My.Resources.Resources.GRAPH01
        Me.but_Kurse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Kurse.Location = New System.Drawing.Point(138, 8)
        Me.but_Kurse.Name = "but_Kurse"
        Me.but_Kurse.Size = New System.Drawing.Size(121, 25)
        Me.but_Kurse.TabIndex = 374
        Me.but_Kurse.Text = "Kurse aktualisieren"
        Me.but_Kurse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Kurse.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.PanelControl2.Controls.Add(Me.Panel5)
        Me.PanelControl2.Controls.Add(Me.CheckBox6)
        Me.PanelControl2.Controls.Add(Me.Button2)
        Me.PanelControl2.Controls.Add(Me.CheckBox7)
        Me.PanelControl2.Controls.Add(Me.Button3)
        Me.PanelControl2.Controls.Add(Me.Button4)
        Me.PanelControl2.Location = New System.Drawing.Point(11, 576)
        Me.PanelControl2.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(385, 60)
        Me.PanelControl2.TabIndex = 447
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.CheckBox1)
        Me.Panel5.Controls.Add(Me.CheckBox2)
        Me.Panel5.Controls.Add(Me.CheckBox3)
        Me.Panel5.Controls.Add(Me.CheckBox4)
        Me.Panel5.Controls.Add(Me.CheckBox5)
        Me.Panel5.Location = New System.Drawing.Point(2, 29)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(306, 27)
        Me.Panel5.TabIndex = 448
        '
        'CheckBox1
        '
        Me.CheckBox1.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox1.Location = New System.Drawing.Point(183, 3)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(60, 22)
        Me.CheckBox1.TabIndex = 448
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.Text = "Sparbrief"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox2.Location = New System.Drawing.Point(3, 3)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(60, 22)
        Me.CheckBox2.TabIndex = 439
        Me.CheckBox2.TabStop = False
        Me.CheckBox2.Text = "Aktien"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox3.Location = New System.Drawing.Point(243, 3)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(60, 22)
        Me.CheckBox3.TabIndex = 439
        Me.CheckBox3.TabStop = False
        Me.CheckBox3.Text = "sonstige"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox4.Location = New System.Drawing.Point(63, 3)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(60, 22)
        Me.CheckBox4.TabIndex = 439
        Me.CheckBox4.TabStop = False
        Me.CheckBox4.Text = "Fonds"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox5.Location = New System.Drawing.Point(123, 3)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(60, 22)
        Me.CheckBox5.TabIndex = 439
        Me.CheckBox5.TabStop = False
        Me.CheckBox5.Text = "Festverz."
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox6.Location = New System.Drawing.Point(274, 4)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(107, 22)
        Me.CheckBox6.TabIndex = 445
        Me.CheckBox6.TabStop = False
        Me.CheckBox6.Text = "+ max.Steuerabzug"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Enabled = False
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Location = New System.Drawing.Point(127, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(47, 22)
        Me.Button2.TabIndex = 63
        Me.Button2.TabStop = False
        Me.Button2.Text = "Stops"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox7.BackColor = System.Drawing.Color.AliceBlue
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox7.Location = New System.Drawing.Point(174, 4)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(100, 22)
        Me.CheckBox7.TabIndex = 439
        Me.CheckBox7.TabStop = False
        Me.CheckBox7.Text = "Gebühren Erträge"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Location = New System.Drawing.Point(5, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(122, 22)
        Me.Button3.TabIndex = 62
        Me.Button3.TabStop = False
        Me.Button3.Text = "Wertpapier hinzufügen"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Image = My.Resources.Resources.drucker_pdf
        Me.Button4.Location = New System.Drawing.Point(335, 31)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(46, 24)
        Me.Button4.TabIndex = 444
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(902, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 17)
        Me.Label17.TabIndex = 444
        Me.Label17.Text = "Gesamt"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FloralWhite
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(812, 32)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(90, 17)
        Me.Label22.TabIndex = 444
        Me.Label22.Text = "Verkauft"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Honeydew
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(312, 32)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(460, 17)
        Me.Label25.TabIndex = 443
        Me.Label25.Text = "Bestand"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(402, 608)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(48, 22)
        Me.Button5.TabIndex = 446
        Me.Button5.Text = "Design"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel6.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel6.Location = New System.Drawing.Point(812, 586)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(191, 53)
        Me.Panel6.TabIndex = 442
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 97.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label27, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label28, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Button6, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label29, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 1)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(187, 41)
        Me.TableLayoutPanel1.TabIndex = 59
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(90, 20)
        Me.Label27.Margin = New System.Windows.Forms.Padding(0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(97, 21)
        Me.Label27.TabIndex = 33
        Me.Label27.Text = "Gesamt"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.White
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(0, 20)
        Me.Label28.Margin = New System.Windows.Forms.Padding(0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 21)
        Me.Label28.TabIndex = 32
        Me.Label28.Text = "0,00"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button6
        '
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button6.Location = New System.Drawing.Point(90, 0)
        Me.Button6.Margin = New System.Windows.Forms.Padding(0)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(97, 20)
        Me.Button6.TabIndex = 0
        Me.Button6.TabStop = False
        Me.Button6.Text = "alte Daten"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.White
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(0, 0)
        Me.Label29.Margin = New System.Windows.Forms.Padding(0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(90, 20)
        Me.Label29.TabIndex = 27
        Me.Label29.Text = "+ 0,00"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(12, 17)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(294, 21)
        Me.Label30.TabIndex = 429
        Me.Label30.Text = "Depotübersicht"
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel7.Controls.Add(Me.Label31)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.Label33)
        Me.Panel7.Controls.Add(Me.Label34)
        Me.Panel7.Location = New System.Drawing.Point(589, 586)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(189, 46)
        Me.Panel7.TabIndex = 60
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.White
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(0, 21)
        Me.Label31.Margin = New System.Windows.Forms.Padding(0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(100, 21)
        Me.Label31.TabIndex = 32
        Me.Label31.Text = "0,00"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(100, 21)
        Me.Label32.Margin = New System.Windows.Forms.Padding(0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 21)
        Me.Label32.TabIndex = 35
        Me.Label32.Text = "Gesamt"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(100, 0)
        Me.Label33.Margin = New System.Windows.Forms.Padding(0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(80, 21)
        Me.Label33.TabIndex = 34
        Me.Label33.Text = "+ Cash"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.White
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(0, 0)
        Me.Label34.Margin = New System.Windows.Forms.Padding(0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(100, 20)
        Me.Label34.TabIndex = 28
        Me.Label34.Text = "0,00"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label35)
        Me.Panel8.Controls.Add(Me.Label36)
        Me.Panel8.Controls.Add(Me.Label37)
        Me.Panel8.Controls.Add(Me.Label38)
        Me.Panel8.Controls.Add(Me.Label39)
        Me.Panel8.Controls.Add(Me.Label40)
        Me.Panel8.Controls.Add(Me.Label41)
        Me.Panel8.Controls.Add(Me.Label44)
        Me.Panel8.Controls.Add(Me.Label46)
        Me.Panel8.Controls.Add(Me.Label47)
        Me.Panel8.Controls.Add(Me.Label48)
        Me.Panel8.Controls.Add(Me.Label49)
        Me.Panel8.Controls.Add(Me.Label50)
        Me.Panel8.Controls.Add(Me.Label51)
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Controls.Add(Me.Panel10)
        Me.Panel8.Location = New System.Drawing.Point(11, 461)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(992, 45)
        Me.Panel8.TabIndex = 58
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(891, 26)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(97, 16)
        Me.Label35.TabIndex = 61
        Me.Label35.Text = "G/V gesamt"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(681, 26)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(80, 16)
        Me.Label36.TabIndex = 60
        Me.Label36.Text = "G/V %"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(801, 26)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(90, 16)
        Me.Label37.TabIndex = 60
        Me.Label37.Text = "G/V realisiert"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(581, 26)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(100, 16)
        Me.Label38.TabIndex = 60
        Me.Label38.Text = "Stand"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(481, 26)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(100, 16)
        Me.Label39.TabIndex = 60
        Me.Label39.Text = "Gewinn/Verlust"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(381, 26)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(100, 16)
        Me.Label40.TabIndex = 60
        Me.Label40.Text = " Investiert"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(1, 2)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(75, 23)
        Me.Label41.TabIndex = 59
        Me.Label41.Text = "Summen:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(891, 2)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(97, 23)
        Me.Label44.TabIndex = 58
        Me.Label44.Text = "0,00"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(0, 26)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(376, 16)
        Me.Label46.TabIndex = 61
        Me.Label46.Text = "Kaufspesen, vorauss. Verkaufspesen und Erträge sind berücksichtigt."
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.FloralWhite
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(801, 2)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(90, 23)
        Me.Label47.TabIndex = 57
        Me.Label47.Text = "0,00"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.MintCream
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(681, 2)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(80, 23)
        Me.Label48.TabIndex = 56
        Me.Label48.Text = "0,00"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.MintCream
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(581, 2)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(100, 23)
        Me.Label49.TabIndex = 55
        Me.Label49.Text = "0,00"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.MintCream
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(481, 2)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(100, 23)
        Me.Label50.TabIndex = 54
        Me.Label50.Text = "0,00"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.MintCream
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(381, 2)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(100, 23)
        Me.Label51.TabIndex = 53
        Me.Label51.Text = "0,00"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Panel9.Location = New System.Drawing.Point(381, 26)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(361, 1)
        Me.Panel9.TabIndex = 51
        Me.Panel9.Visible = False
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Panel10.Location = New System.Drawing.Point(801, 25)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(187, 1)
        Me.Panel10.TabIndex = 50
        Me.Panel10.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.NullValue = Nothing
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView1.ColumnHeadersHeight = 21
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip_DGV_WP
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(11, 49)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(988, 410)
        Me.DataGridView1.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ISIN"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Bezeichnung"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 180
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Art"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 40
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "akt. Kurs"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 80
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Stück"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Investiert"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Gewinn/Verlust"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Stand"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "G/V"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 60
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Rendite"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 60
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "G/V realis."
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 90
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn12.HeaderText = "G/V gesamt"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.hgtoolbarblau
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Depotdaten, Me.ToolStripSeparator3, Me.TSB_WP_GV, Me.ToolStripSeparator5, Me.TSB_WP, Me.ToolStripSeparator8, Me.TSB_DPPFWahl, Me.TSB_Depotauswertung, Me.ToolStripSeparator9, Me.TSB_KV, Me.ToolStripSeparator12, Me.TSB_Cashkonto, Me.ToolStripSeparator7, Me.TSB_Homebanking, Me.ToolStripSeparator4, Me.TSB_Dokumente, Me.ToolStripSeparator6, Me.TSB_Internet, Me.ToolStripSeparator10})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 40)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.ShowItemToolTips = False
        Me.ToolStrip1.Size = New System.Drawing.Size(1012, 25)
        Me.ToolStrip1.TabIndex = 377
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Depotdaten
        '
        Me.TSB_Depotdaten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Depotdaten.Image = CType(resources.GetObject("TSB_Depotdaten.Image"), System.Drawing.Image)
        Me.TSB_Depotdaten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Depotdaten.Name = "TSB_Depotdaten"
        Me.TSB_Depotdaten.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Depotdaten.Text = "Depotdaten"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_WP_GV
        '
        Me.TSB_WP_GV.Image = CType(resources.GetObject("TSB_WP_GV.Image"), System.Drawing.Image)
        Me.TSB_WP_GV.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_WP_GV.Name = "TSB_WP_GV"
        Me.TSB_WP_GV.Size = New System.Drawing.Size(117, 22)
        Me.TSB_WP_GV.Text = "Wertpapiere - GV"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_WP
        '
        Me.TSB_WP.Image = CType(resources.GetObject("TSB_WP.Image"), System.Drawing.Image)
        Me.TSB_WP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_WP.Name = "TSB_WP"
        Me.TSB_WP.Size = New System.Drawing.Size(91, 22)
        Me.TSB_WP.Text = "Wertpapiere"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_DPPFWahl
        '
        Me.TSB_DPPFWahl.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSB_DPPFWahl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSB_DPPFWahl.Image = My.Resources.Resources.openfolderHS
        Me.TSB_DPPFWahl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_DPPFWahl.Name = "TSB_DPPFWahl"
        Me.TSB_DPPFWahl.Size = New System.Drawing.Size(130, 22)
        Me.TSB_DPPFWahl.Text = "Depots, Portfolios "
        '
        'TSB_Depotauswertung
        '
        Me.TSB_Depotauswertung.Image = CType(resources.GetObject("TSB_Depotauswertung.Image"), System.Drawing.Image)
        Me.TSB_Depotauswertung.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Depotauswertung.Name = "TSB_Depotauswertung"
        Me.TSB_Depotauswertung.Size = New System.Drawing.Size(110, 22)
        Me.TSB_Depotauswertung.Text = " Auswertungen "
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_KV
        '
        Me.TSB_KV.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_KV.Name = "TSB_KV"
        Me.TSB_KV.Size = New System.Drawing.Size(72, 22)
        Me.TSB_KV.Text = "Käufe, Verk."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cashkonto
        '
        Me.TSB_Cashkonto.Image = CType(resources.GetObject("TSB_Cashkonto.Image"), System.Drawing.Image)
        Me.TSB_Cashkonto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cashkonto.Name = "TSB_Cashkonto"
        Me.TSB_Cashkonto.Size = New System.Drawing.Size(84, 22)
        Me.TSB_Cashkonto.Text = "Cashkonto"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Homebanking
        '
        Me.TSB_Homebanking.Image = CType(resources.GetObject("TSB_Homebanking.Image"), System.Drawing.Image)
        Me.TSB_Homebanking.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Homebanking.Name = "TSB_Homebanking"
        Me.TSB_Homebanking.Size = New System.Drawing.Size(103, 22)
        Me.TSB_Homebanking.Text = "Homebanking"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Dokumente
        '
        Me.TSB_Dokumente.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.TSB_Dokumente.Image = My.Resources.Resources.DocumentHS
        Me.TSB_Dokumente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_Dokumente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Dokumente.Name = "TSB_Dokumente"
        Me.TSB_Dokumente.Size = New System.Drawing.Size(120, 22)
        Me.TSB_Dokumente.Text = "Depotdokumente"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Internet
        '
        Me.TSB_Internet.Image = My.Resources.Resources.Web
        Me.TSB_Internet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Internet.Name = "TSB_Internet"
        Me.TSB_Internet.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Internet.Visible = False
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator10.Visible = False
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(1012, 40)
        Me.PanelUEBS.TabIndex = 378
        Me.PanelUEBS.Visible = False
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
        Me.LabelUEBS.Size = New System.Drawing.Size(994, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Wertpapiere"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form_Depot1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1012, 692)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.PanelUEBS)
        Me.HelpProvider1.SetHelpKeyword(Me, "depot.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1022, 726)
        Me.Name = "Form_Depot1"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Wertpapierdepot"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageDepot.ResumeLayout(False)
        Me.TabPageDepot.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageWP_GV.ResumeLayout(False)
        Me.PanelButtons.ResumeLayout(False)
        Me.PanelAlteDaten.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.PanelCash.ResumeLayout(False)
        Me.Panel_Summen.ResumeLayout(False)
        CType(Me.DGV_WP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_DGV_WP.ResumeLayout(False)
        Me.TabPageWP.ResumeLayout(False)
        Me.TabPageWP.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_DGV.ResumeLayout(False)
        Me.TabPagePortfolioWahl.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelUEBS.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
