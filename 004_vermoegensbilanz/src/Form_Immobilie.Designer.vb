Partial Class Form_Immobilie
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Immobilie))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage_Immobilie = New System.Windows.Forms.TabPage
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl
        Me.txtsMemo = New System.Windows.Forms.TextBox
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.lbl_VerwendungText = New System.Windows.Forms.Label
        Me.but_VwzDetails = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.comiVerwendung = New System.Windows.Forms.ComboBox
        Me.ComiSicherheit = New System.Windows.Forms.ComboBox
        Me.LabelVerwZweck = New System.Windows.Forms.Label
        Me.ComiLiquiditaet = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtwStartwert = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.dtp_Anschaffungsdatum = New System.Windows.Forms.DateTimePicker
        Me.dtp_WertDatum = New System.Windows.Forms.DateTimePicker
        Me.txtwWertaktuell = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.Label34 = New System.Windows.Forms.Label
        Me.LabelP2 = New System.Windows.Forms.Label
        Me.labelAnteil1 = New System.Windows.Forms.Label
        Me.labelAnteil2 = New System.Windows.Forms.Label
        Me.txtpAnteil2 = New System.Windows.Forms.TextBox
        Me.txtpAnteil1 = New System.Windows.Forms.TextBox
        Me.comiEigentuemer = New System.Windows.Forms.ComboBox
        Me.labelP1 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.Label32 = New System.Windows.Forms.Label
        Me.txt_Adresse = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.comiArt1 = New System.Windows.Forms.ComboBox
        Me.comiNutzung = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_Bezeichnung = New System.Windows.Forms.TextBox
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.but_NeuBild = New DevExpress.XtraEditors.SimpleButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.but_LoeschenBild = New DevExpress.XtraEditors.SimpleButton
        Me.TabPage_Erbbaurecht = New System.Windows.Forms.TabPage
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.Label17 = New System.Windows.Forms.Label
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.lbl_Erbbauberechtigter = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtdVertragsende = New System.Windows.Forms.TextBox
        Me.lbl_Vertragsende = New System.Windows.Forms.Label
        Me.but_WahlNeu = New System.Windows.Forms.Button
        Me.txtdVertragsbeginn = New System.Windows.Forms.TextBox
        Me.but_Details = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txt_Vertragsnummer = New System.Windows.Forms.TextBox
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl
        Me.txt_Memo = New System.Windows.Forms.TextBox
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.txtwBetrag = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.comiZahlungsart = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtpProzentErhoehung = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtiJahreZinsAnpassung = New System.Windows.Forms.TextBox
        Me.lblwMonBetrag = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.ComiKontoNr = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtdVerlaengerungsdatum = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.but_InfoFaellig = New System.Windows.Forms.Button
        Me.comiIntervallAllMon = New System.Windows.Forms.ComboBox
        Me.DTP_Faellig = New System.Windows.Forms.DateTimePicker
        Me.TabPage_Vertragsverknuepfung = New System.Windows.Forms.TabPage
        Me.Label7 = New System.Windows.Forms.Label
        Me.But_INFOverzinsung = New System.Windows.Forms.Button
        Me.lab_Verzinsung = New System.Windows.Forms.Label
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl
        Me.Label9 = New System.Windows.Forms.Label
        Me.LabelVerz = New System.Windows.Forms.Label
        Me.DGV_EA = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EntfernenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lab_Startwert = New System.Windows.Forms.Label
        Me.but_Hinzufuegen = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.but_Entfernen = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.tex_Einnahmen = New System.Windows.Forms.TextBox
        Me.tex_Differenz = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.tex_Ausgaben = New System.Windows.Forms.TextBox
        Me.TabPage_Grundbuch = New System.Windows.Forms.TabPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage_A1 = New System.Windows.Forms.TabPage
        Me.Txt_GBDaten = New System.Windows.Forms.TextBox
        Me.TabPage_A2 = New System.Windows.Forms.TabPage
        Me.but_loeschen2 = New System.Windows.Forms.Button
        Me.but_aendern2 = New System.Windows.Forms.Button
        Me.but_Neu2 = New System.Windows.Forms.Button
        Me.LiV_A2 = New System.Windows.Forms.ListView
        Me.ContextMenuStrip_GB2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_GB2_aendern = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_GB2_neu = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_GB2_loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPage_A3 = New System.Windows.Forms.TabPage
        Me.but_aendern3 = New System.Windows.Forms.Button
        Me.but_Neu3 = New System.Windows.Forms.Button
        Me.but_loeschen3 = New System.Windows.Forms.Button
        Me.LiV_A3 = New System.Windows.Forms.ListView
        Me.ContextMenuStrip_GB3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÄndernAnzTSMI_A3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.HinzuTSMI_A3 = New System.Windows.Forms.ToolStripMenuItem
        Me.EntfTSMI_A3 = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.TSB_Abbrechen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_OK = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.but_zurueck = New System.Windows.Forms.Button
        Me.but_weiter = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.but_ok = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.lbl_Uebs = New System.Windows.Forms.Label
        Me.but_speichern = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage_Immobilie.SuspendLayout()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Erbbaurecht.SuspendLayout()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        Me.TabPage_Vertragsverknuepfung.SuspendLayout()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        CType(Me.DGV_EA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage_Grundbuch.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage_A1.SuspendLayout()
        Me.TabPage_A2.SuspendLayout()
        Me.ContextMenuStrip_GB2.SuspendLayout()
        Me.TabPage_A3.SuspendLayout()
        Me.ContextMenuStrip_GB3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage_Immobilie)
        Me.TabControl1.Controls.Add(Me.TabPage_Erbbaurecht)
        Me.TabControl1.Controls.Add(Me.TabPage_Vertragsverknuepfung)
        Me.TabControl1.Controls.Add(Me.TabPage_Grundbuch)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.ItemSize = New System.Drawing.Size(55, 22)
        Me.TabControl1.Location = New System.Drawing.Point(2, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(862, 620)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage_Immobilie
        '
        Me.TabPage_Immobilie.BackColor = System.Drawing.Color.White
        Me.TabPage_Immobilie.Controls.Add(Me.GroupControl10)
        Me.TabPage_Immobilie.Controls.Add(Me.GroupControl3)
        Me.TabPage_Immobilie.Controls.Add(Me.GroupControl2)
        Me.TabPage_Immobilie.Controls.Add(Me.GroupControl1)
        Me.TabPage_Immobilie.Controls.Add(Me.GroupControl5)
        Me.TabPage_Immobilie.Controls.Add(Me.GroupControl4)
        Me.TabPage_Immobilie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage_Immobilie.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Immobilie.Name = "TabPage_Immobilie"
        Me.TabPage_Immobilie.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Immobilie.Size = New System.Drawing.Size(854, 590)
        Me.TabPage_Immobilie.TabIndex = 0
        Me.TabPage_Immobilie.Text = "    Immobilie    "
        '
        'GroupControl10
        '
        Me.GroupControl10.Controls.Add(Me.txtsMemo)
        Me.GroupControl10.Location = New System.Drawing.Point(3, 434)
        Me.GroupControl10.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(845, 143)
        Me.GroupControl10.TabIndex = 5
        Me.GroupControl10.Text = "Bemerkungen"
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
        Me.txtsMemo.Size = New System.Drawing.Size(841, 121)
        Me.txtsMemo.TabIndex = 0
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.lbl_VerwendungText)
        Me.GroupControl3.Controls.Add(Me.but_VwzDetails)
        Me.GroupControl3.Controls.Add(Me.Label30)
        Me.GroupControl3.Controls.Add(Me.comiVerwendung)
        Me.GroupControl3.Controls.Add(Me.ComiSicherheit)
        Me.GroupControl3.Controls.Add(Me.LabelVerwZweck)
        Me.GroupControl3.Controls.Add(Me.ComiLiquiditaet)
        Me.GroupControl3.Controls.Add(Me.Label35)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 293)
        Me.GroupControl3.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(420, 135)
        Me.GroupControl3.TabIndex = 2
        Me.GroupControl3.Text = "eigene Einstellungen"
        '
        'lbl_VerwendungText
        '
        Me.lbl_VerwendungText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VerwendungText.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_VerwendungText.Location = New System.Drawing.Point(11, 113)
        Me.lbl_VerwendungText.Name = "lbl_VerwendungText"
        Me.lbl_VerwendungText.Size = New System.Drawing.Size(395, 17)
        Me.lbl_VerwendungText.TabIndex = 793
        Me.lbl_VerwendungText.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_VerwendungText.Visible = False
        '
        'but_VwzDetails
        '
        Me.but_VwzDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VwzDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_VwzDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_VwzDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_VwzDetails.Location = New System.Drawing.Point(356, 83)
        Me.but_VwzDetails.Name = "but_VwzDetails"
        Me.but_VwzDetails.Size = New System.Drawing.Size(50, 25)
        Me.but_VwzDetails.TabIndex = 684
        Me.but_VwzDetails.TabStop = False
        Me.but_VwzDetails.Text = "Details"
        Me.but_VwzDetails.UseVisualStyleBackColor = True
        Me.but_VwzDetails.Visible = False
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DimGray
        Me.Label30.Location = New System.Drawing.Point(8, 25)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(134, 23)
        Me.Label30.TabIndex = 682
        Me.Label30.Text = "Verwertbarkeit"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiVerwendung
        '
        Me.comiVerwendung.BackColor = System.Drawing.SystemColors.Window
        Me.comiVerwendung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVerwendung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVerwendung.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiVerwendung.Location = New System.Drawing.Point(156, 84)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.Size = New System.Drawing.Size(250, 23)
        Me.comiVerwendung.TabIndex = 2
        '
        'ComiSicherheit
        '
        Me.ComiSicherheit.BackColor = System.Drawing.SystemColors.Window
        Me.ComiSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiSicherheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiSicherheit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiSicherheit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComiSicherheit.Location = New System.Drawing.Point(156, 55)
        Me.ComiSicherheit.Name = "ComiSicherheit"
        Me.ComiSicherheit.Size = New System.Drawing.Size(250, 23)
        Me.ComiSicherheit.TabIndex = 1
        '
        'LabelVerwZweck
        '
        Me.LabelVerwZweck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVerwZweck.ForeColor = System.Drawing.Color.DimGray
        Me.LabelVerwZweck.Location = New System.Drawing.Point(8, 84)
        Me.LabelVerwZweck.Name = "LabelVerwZweck"
        Me.LabelVerwZweck.Size = New System.Drawing.Size(130, 21)
        Me.LabelVerwZweck.TabIndex = 593
        Me.LabelVerwZweck.Text = "Verwendungszweck"
        Me.LabelVerwZweck.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComiLiquiditaet
        '
        Me.ComiLiquiditaet.BackColor = System.Drawing.SystemColors.Window
        Me.ComiLiquiditaet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiLiquiditaet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiLiquiditaet.DropDownWidth = 263
        Me.ComiLiquiditaet.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiLiquiditaet.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComiLiquiditaet.Location = New System.Drawing.Point(156, 26)
        Me.ComiLiquiditaet.Name = "ComiLiquiditaet"
        Me.ComiLiquiditaet.Size = New System.Drawing.Size(250, 23)
        Me.ComiLiquiditaet.TabIndex = 0
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DimGray
        Me.Label35.Location = New System.Drawing.Point(8, 54)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(110, 23)
        Me.Label35.TabIndex = 683
        Me.Label35.Text = "Risikoklasse"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.Label38)
        Me.GroupControl2.Controls.Add(Me.Label5)
        Me.GroupControl2.Controls.Add(Me.txtwStartwert)
        Me.GroupControl2.Controls.Add(Me.Label25)
        Me.GroupControl2.Controls.Add(Me.Label36)
        Me.GroupControl2.Controls.Add(Me.dtp_Anschaffungsdatum)
        Me.GroupControl2.Controls.Add(Me.dtp_WertDatum)
        Me.GroupControl2.Controls.Add(Me.txtwWertaktuell)
        Me.GroupControl2.Controls.Add(Me.Label6)
        Me.GroupControl2.Controls.Add(Me.Label4)
        Me.GroupControl2.Location = New System.Drawing.Point(429, 293)
        Me.GroupControl2.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(420, 135)
        Me.GroupControl2.TabIndex = 4
        Me.GroupControl2.Text = "Wert"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(5, 84)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(127, 15)
        Me.Label38.TabIndex = 26
        Me.Label38.Text = "Datum Wertermittlung"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 15)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Anschaffungspreis"
        '
        'txtwStartwert
        '
        Me.txtwStartwert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwStartwert.Location = New System.Drawing.Point(156, 53)
        Me.txtwStartwert.Name = "txtwStartwert"
        Me.txtwStartwert.Size = New System.Drawing.Size(100, 21)
        Me.txtwStartwert.TabIndex = 1
        Me.txtwStartwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtwStartwert, "Bei Geschenken und Erbschaften können Sie auch ""0"" erfassen.")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(267, 56)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(33, 15)
        Me.Label25.TabIndex = 25
        Me.Label25.Text = "EUR"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(5, 30)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(96, 15)
        Me.Label36.TabIndex = 22
        Me.Label36.Text = "Anschaffung am"
        '
        'dtp_Anschaffungsdatum
        '
        Me.dtp_Anschaffungsdatum.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtp_Anschaffungsdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Anschaffungsdatum.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Anschaffungsdatum.Location = New System.Drawing.Point(156, 26)
        Me.dtp_Anschaffungsdatum.Name = "dtp_Anschaffungsdatum"
        Me.dtp_Anschaffungsdatum.Size = New System.Drawing.Size(100, 21)
        Me.dtp_Anschaffungsdatum.TabIndex = 0
        '
        'dtp_WertDatum
        '
        Me.dtp_WertDatum.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtp_WertDatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_WertDatum.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_WertDatum.Location = New System.Drawing.Point(156, 80)
        Me.dtp_WertDatum.Name = "dtp_WertDatum"
        Me.dtp_WertDatum.RightToLeftLayout = True
        Me.dtp_WertDatum.Size = New System.Drawing.Size(100, 21)
        Me.dtp_WertDatum.TabIndex = 2
        '
        'txtwWertaktuell
        '
        Me.txtwWertaktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwWertaktuell.Location = New System.Drawing.Point(156, 107)
        Me.txtwWertaktuell.Name = "txtwWertaktuell"
        Me.txtwWertaktuell.Size = New System.Drawing.Size(100, 21)
        Me.txtwWertaktuell.TabIndex = 3
        Me.txtwWertaktuell.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 110)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 15)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Verkehrswert"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(267, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 15)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "EUR"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.Label34)
        Me.GroupControl1.Controls.Add(Me.LabelP2)
        Me.GroupControl1.Controls.Add(Me.labelAnteil1)
        Me.GroupControl1.Controls.Add(Me.labelAnteil2)
        Me.GroupControl1.Controls.Add(Me.txtpAnteil2)
        Me.GroupControl1.Controls.Add(Me.txtpAnteil1)
        Me.GroupControl1.Controls.Add(Me.comiEigentuemer)
        Me.GroupControl1.Controls.Add(Me.labelP1)
        Me.GroupControl1.Controls.Add(Me.Label37)
        Me.GroupControl1.Controls.Add(Me.Label33)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 155)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(420, 132)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Eigentümer"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(5, 27)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(71, 15)
        Me.Label34.TabIndex = 119
        Me.Label34.Text = "Eigentümer"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelP2
        '
        Me.LabelP2.AutoSize = True
        Me.LabelP2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelP2.Location = New System.Drawing.Point(249, 103)
        Me.LabelP2.Name = "LabelP2"
        Me.LabelP2.Size = New System.Drawing.Size(18, 15)
        Me.LabelP2.TabIndex = 4
        Me.LabelP2.Text = "%"
        '
        'labelAnteil1
        '
        Me.labelAnteil1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelAnteil1.Location = New System.Drawing.Point(10, 79)
        Me.labelAnteil1.Name = "labelAnteil1"
        Me.labelAnteil1.Size = New System.Drawing.Size(145, 15)
        Me.labelAnteil1.TabIndex = 600
        Me.labelAnteil1.Text = "1. >>>>>"
        '
        'labelAnteil2
        '
        Me.labelAnteil2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelAnteil2.Location = New System.Drawing.Point(10, 105)
        Me.labelAnteil2.Name = "labelAnteil2"
        Me.labelAnteil2.Size = New System.Drawing.Size(145, 15)
        Me.labelAnteil2.TabIndex = 601
        Me.labelAnteil2.Text = "2. >>>>>"
        '
        'txtpAnteil2
        '
        Me.txtpAnteil2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpAnteil2.Location = New System.Drawing.Point(156, 102)
        Me.txtpAnteil2.Name = "txtpAnteil2"
        Me.txtpAnteil2.Size = New System.Drawing.Size(90, 21)
        Me.txtpAnteil2.TabIndex = 3
        Me.txtpAnteil2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtpAnteil1
        '
        Me.txtpAnteil1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpAnteil1.Location = New System.Drawing.Point(156, 76)
        Me.txtpAnteil1.Name = "txtpAnteil1"
        Me.txtpAnteil1.Size = New System.Drawing.Size(90, 21)
        Me.txtpAnteil1.TabIndex = 1
        Me.txtpAnteil1.Text = "100,000"
        Me.txtpAnteil1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'comiEigentuemer
        '
        Me.comiEigentuemer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiEigentuemer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiEigentuemer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiEigentuemer.Location = New System.Drawing.Point(156, 26)
        Me.comiEigentuemer.MaxDropDownItems = 10
        Me.comiEigentuemer.Name = "comiEigentuemer"
        Me.comiEigentuemer.Size = New System.Drawing.Size(250, 23)
        Me.comiEigentuemer.TabIndex = 0
        '
        'labelP1
        '
        Me.labelP1.AutoSize = True
        Me.labelP1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelP1.Location = New System.Drawing.Point(249, 79)
        Me.labelP1.Name = "labelP1"
        Me.labelP1.Size = New System.Drawing.Size(18, 15)
        Me.labelP1.TabIndex = 2
        Me.labelP1.Text = "%"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(10, 61)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(104, 15)
        Me.Label37.TabIndex = 598
        Me.Label37.Text = "Eigentumsanteile"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(6, 41)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(126, 14)
        Me.Label33.TabIndex = 121
        Me.Label33.Text = "bzw. Erbbauberechtigter"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.Label32)
        Me.GroupControl5.Controls.Add(Me.txt_Adresse)
        Me.GroupControl5.Controls.Add(Me.Label1)
        Me.GroupControl5.Controls.Add(Me.comiArt1)
        Me.GroupControl5.Controls.Add(Me.comiNutzung)
        Me.GroupControl5.Controls.Add(Me.Label3)
        Me.GroupControl5.Controls.Add(Me.Label2)
        Me.GroupControl5.Controls.Add(Me.txt_Bezeichnung)
        Me.GroupControl5.Location = New System.Drawing.Point(3, 6)
        Me.GroupControl5.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(420, 143)
        Me.GroupControl5.TabIndex = 0
        Me.GroupControl5.Text = "Immobilie"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(5, 29)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(78, 15)
        Me.Label32.TabIndex = 21
        Me.Label32.Text = "Bezeichnung"
        '
        'txt_Adresse
        '
        Me.txt_Adresse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Adresse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Adresse.Location = New System.Drawing.Point(156, 111)
        Me.txt_Adresse.Name = "txt_Adresse"
        Me.txt_Adresse.Size = New System.Drawing.Size(250, 21)
        Me.txt_Adresse.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nutzung"
        '
        'comiArt1
        '
        Me.comiArt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.comiArt1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiArt1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiArt1.FormattingEnabled = True
        Me.comiArt1.Location = New System.Drawing.Point(156, 53)
        Me.comiArt1.MaxDropDownItems = 20
        Me.comiArt1.Name = "comiArt1"
        Me.comiArt1.Size = New System.Drawing.Size(250, 23)
        Me.comiArt1.TabIndex = 1
        '
        'comiNutzung
        '
        Me.comiNutzung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.comiNutzung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiNutzung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiNutzung.FormattingEnabled = True
        Me.comiNutzung.Location = New System.Drawing.Point(156, 82)
        Me.comiNutzung.MaxDropDownItems = 20
        Me.comiNutzung.Name = "comiNutzung"
        Me.comiNutzung.Size = New System.Drawing.Size(250, 23)
        Me.comiNutzung.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Immobilientyp"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(5, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Adresse"
        '
        'txt_Bezeichnung
        '
        Me.txt_Bezeichnung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Bezeichnung.Location = New System.Drawing.Point(156, 26)
        Me.txt_Bezeichnung.Name = "txt_Bezeichnung"
        Me.txt_Bezeichnung.Size = New System.Drawing.Size(250, 21)
        Me.txt_Bezeichnung.TabIndex = 0
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.but_NeuBild)
        Me.GroupControl4.Controls.Add(Me.PictureBox1)
        Me.GroupControl4.Controls.Add(Me.but_LoeschenBild)
        Me.GroupControl4.Location = New System.Drawing.Point(429, 6)
        Me.GroupControl4.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(420, 281)
        Me.GroupControl4.TabIndex = 3
        Me.GroupControl4.Text = "Foto"
        '
        'but_NeuBild
        '
        Me.but_NeuBild.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_NeuBild.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_NeuBild.Appearance.Options.UseBackColor = True
        Me.but_NeuBild.Appearance.Options.UseFont = True
        Me.but_NeuBild.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_NeuBild.Location = New System.Drawing.Point(309, 1)
        Me.but_NeuBild.Name = "but_NeuBild"
        Me.but_NeuBild.Size = New System.Drawing.Size(58, 17)
        Me.but_NeuBild.TabIndex = 14
        Me.but_NeuBild.Text = "Hinzufügen"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(2, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(416, 259)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'but_LoeschenBild
        '
        Me.but_LoeschenBild.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_LoeschenBild.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_LoeschenBild.Appearance.Options.UseBackColor = True
        Me.but_LoeschenBild.Appearance.Options.UseFont = True
        Me.but_LoeschenBild.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_LoeschenBild.Location = New System.Drawing.Point(371, 1)
        Me.but_LoeschenBild.Name = "but_LoeschenBild"
        Me.but_LoeschenBild.Size = New System.Drawing.Size(45, 17)
        Me.but_LoeschenBild.TabIndex = 12
        Me.but_LoeschenBild.Text = "Löschen"
        '
        'TabPage_Erbbaurecht
        '
        Me.TabPage_Erbbaurecht.BackColor = System.Drawing.Color.White
        Me.TabPage_Erbbaurecht.Controls.Add(Me.GroupControl7)
        Me.TabPage_Erbbaurecht.Controls.Add(Me.GroupControl8)
        Me.TabPage_Erbbaurecht.Controls.Add(Me.GroupControl6)
        Me.TabPage_Erbbaurecht.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage_Erbbaurecht.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Erbbaurecht.Name = "TabPage_Erbbaurecht"
        Me.TabPage_Erbbaurecht.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Erbbaurecht.Size = New System.Drawing.Size(854, 590)
        Me.TabPage_Erbbaurecht.TabIndex = 1
        Me.TabPage_Erbbaurecht.Text = "Erbbaurecht"
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.Label17)
        Me.GroupControl7.Controls.Add(Me.lbl_Vertragspartner)
        Me.GroupControl7.Controls.Add(Me.lbl_Erbbauberechtigter)
        Me.GroupControl7.Controls.Add(Me.Label14)
        Me.GroupControl7.Controls.Add(Me.Label21)
        Me.GroupControl7.Controls.Add(Me.txtdVertragsende)
        Me.GroupControl7.Controls.Add(Me.lbl_Vertragsende)
        Me.GroupControl7.Controls.Add(Me.but_WahlNeu)
        Me.GroupControl7.Controls.Add(Me.txtdVertragsbeginn)
        Me.GroupControl7.Controls.Add(Me.but_Details)
        Me.GroupControl7.Controls.Add(Me.Label15)
        Me.GroupControl7.Controls.Add(Me.Label18)
        Me.GroupControl7.Controls.Add(Me.txt_Vertragsnummer)
        Me.GroupControl7.Location = New System.Drawing.Point(3, 6)
        Me.GroupControl7.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(420, 195)
        Me.GroupControl7.TabIndex = 0
        Me.GroupControl7.Text = "Erbbaurecht"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(5, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(116, 15)
        Me.Label17.TabIndex = 93
        Me.Label17.Text = "Eigentümer (Grund)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(150, 28)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(250, 21)
        Me.lbl_Vertragspartner.TabIndex = 0
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Erbbauberechtigter
        '
        Me.lbl_Erbbauberechtigter.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Erbbauberechtigter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Erbbauberechtigter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Erbbauberechtigter.Location = New System.Drawing.Point(150, 77)
        Me.lbl_Erbbauberechtigter.Name = "lbl_Erbbauberechtigter"
        Me.lbl_Erbbauberechtigter.Size = New System.Drawing.Size(250, 21)
        Me.lbl_Erbbauberechtigter.TabIndex = 3
        Me.lbl_Erbbauberechtigter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(255, 163)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 23)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "(Heimfall)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(5, 80)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(112, 15)
        Me.Label21.TabIndex = 96
        Me.Label21.Text = "Erbbauberechtigter"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdVertragsende
        '
        Me.txtdVertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsende.Location = New System.Drawing.Point(150, 164)
        Me.txtdVertragsende.Name = "txtdVertragsende"
        Me.txtdVertragsende.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsende.TabIndex = 6
        Me.txtdVertragsende.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Vertragsende
        '
        Me.lbl_Vertragsende.AutoSize = True
        Me.lbl_Vertragsende.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Vertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragsende.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Vertragsende.Location = New System.Drawing.Point(5, 167)
        Me.lbl_Vertragsende.Name = "lbl_Vertragsende"
        Me.lbl_Vertragsende.Size = New System.Drawing.Size(80, 15)
        Me.lbl_Vertragsende.TabIndex = 104
        Me.lbl_Vertragsende.Text = "Vertragsende"
        Me.lbl_Vertragsende.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_WahlNeu
        '
        Me.but_WahlNeu.BackColor = System.Drawing.SystemColors.Control
        Me.but_WahlNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WahlNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_WahlNeu.Location = New System.Drawing.Point(150, 52)
        Me.but_WahlNeu.Name = "but_WahlNeu"
        Me.but_WahlNeu.Size = New System.Drawing.Size(70, 21)
        Me.but_WahlNeu.TabIndex = 1
        Me.but_WahlNeu.Text = "wahl  |  neu"
        Me.but_WahlNeu.UseVisualStyleBackColor = True
        '
        'txtdVertragsbeginn
        '
        Me.txtdVertragsbeginn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsbeginn.Location = New System.Drawing.Point(150, 137)
        Me.txtdVertragsbeginn.Name = "txtdVertragsbeginn"
        Me.txtdVertragsbeginn.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsbeginn.TabIndex = 5
        Me.txtdVertragsbeginn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but_Details
        '
        Me.but_Details.BackColor = System.Drawing.SystemColors.Control
        Me.but_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Details.Image = CType(resources.GetObject("but_Details.Image"), System.Drawing.Image)
        Me.but_Details.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Details.Location = New System.Drawing.Point(226, 52)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(64, 21)
        Me.but_Details.TabIndex = 2
        Me.but_Details.TabStop = False
        Me.but_Details.Text = "     Details"
        Me.but_Details.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(5, 140)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 15)
        Me.Label15.TabIndex = 103
        Me.Label15.Text = "Vertragsbeginn"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DimGray
        Me.Label18.Location = New System.Drawing.Point(5, 113)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 15)
        Me.Label18.TabIndex = 98
        Me.Label18.Text = "Vertrags Nr."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Vertragsnummer
        '
        Me.txt_Vertragsnummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vertragsnummer.Location = New System.Drawing.Point(150, 110)
        Me.txt_Vertragsnummer.Name = "txt_Vertragsnummer"
        Me.txt_Vertragsnummer.Size = New System.Drawing.Size(250, 21)
        Me.txt_Vertragsnummer.TabIndex = 4
        '
        'GroupControl8
        '
        Me.GroupControl8.Controls.Add(Me.txt_Memo)
        Me.GroupControl8.Location = New System.Drawing.Point(429, 6)
        Me.GroupControl8.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(420, 195)
        Me.GroupControl8.TabIndex = 2
        Me.GroupControl8.Text = "Bemerkungen"
        '
        'txt_Memo
        '
        Me.txt_Memo.AcceptsReturn = True
        Me.txt_Memo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_Memo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Memo.Location = New System.Drawing.Point(2, 20)
        Me.txt_Memo.Multiline = True
        Me.txt_Memo.Name = "txt_Memo"
        Me.txt_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Memo.Size = New System.Drawing.Size(416, 173)
        Me.txt_Memo.TabIndex = 0
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.txtwBetrag)
        Me.GroupControl6.Controls.Add(Me.Label13)
        Me.GroupControl6.Controls.Add(Me.comiZahlungsart)
        Me.GroupControl6.Controls.Add(Me.Label29)
        Me.GroupControl6.Controls.Add(Me.Label31)
        Me.GroupControl6.Controls.Add(Me.Label27)
        Me.GroupControl6.Controls.Add(Me.Label20)
        Me.GroupControl6.Controls.Add(Me.txtpProzentErhoehung)
        Me.GroupControl6.Controls.Add(Me.Label22)
        Me.GroupControl6.Controls.Add(Me.txtiJahreZinsAnpassung)
        Me.GroupControl6.Controls.Add(Me.lblwMonBetrag)
        Me.GroupControl6.Controls.Add(Me.Label26)
        Me.GroupControl6.Controls.Add(Me.ComiKontoNr)
        Me.GroupControl6.Controls.Add(Me.Label28)
        Me.GroupControl6.Controls.Add(Me.Label19)
        Me.GroupControl6.Controls.Add(Me.Label23)
        Me.GroupControl6.Controls.Add(Me.txtdVerlaengerungsdatum)
        Me.GroupControl6.Controls.Add(Me.Label16)
        Me.GroupControl6.Controls.Add(Me.but_InfoFaellig)
        Me.GroupControl6.Controls.Add(Me.comiIntervallAllMon)
        Me.GroupControl6.Controls.Add(Me.DTP_Faellig)
        Me.GroupControl6.Location = New System.Drawing.Point(3, 207)
        Me.GroupControl6.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(420, 256)
        Me.GroupControl6.TabIndex = 1
        Me.GroupControl6.Text = "Erbbauzins"
        '
        'txtwBetrag
        '
        Me.txtwBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBetrag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwBetrag.Location = New System.Drawing.Point(150, 26)
        Me.txtwBetrag.Name = "txtwBetrag"
        Me.txtwBetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwBetrag.TabIndex = 0
        Me.txtwBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(5, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(79, 15)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Erbbauzins €"
        '
        'comiZahlungsart
        '
        Me.comiZahlungsart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiZahlungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiZahlungsart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiZahlungsart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiZahlungsart.Location = New System.Drawing.Point(150, 108)
        Me.comiZahlungsart.Name = "comiZahlungsart"
        Me.comiZahlungsart.Size = New System.Drawing.Size(147, 23)
        Me.comiZahlungsart.TabIndex = 4
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(5, 197)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(128, 20)
        Me.Label29.TabIndex = 125
        Me.Label29.Text = "vorauss. Erhöhung"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(273, 29)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(48, 15)
        Me.Label31.TabIndex = 128
        Me.Label31.Text = "monatl."
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(255, 223)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(55, 23)
        Me.Label27.TabIndex = 124
        Me.Label27.Text = "Jahre"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(5, 108)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 20)
        Me.Label20.TabIndex = 115
        Me.Label20.Text = "Zahlungsart"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtpProzentErhoehung
        '
        Me.txtpProzentErhoehung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpProzentErhoehung.Location = New System.Drawing.Point(150, 197)
        Me.txtpProzentErhoehung.Name = "txtpProzentErhoehung"
        Me.txtpProzentErhoehung.Size = New System.Drawing.Size(100, 21)
        Me.txtpProzentErhoehung.TabIndex = 7
        Me.txtpProzentErhoehung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(5, 53)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(72, 20)
        Me.Label22.TabIndex = 114
        Me.Label22.Text = "Intervall"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtiJahreZinsAnpassung
        '
        Me.txtiJahreZinsAnpassung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtiJahreZinsAnpassung.Location = New System.Drawing.Point(150, 224)
        Me.txtiJahreZinsAnpassung.Name = "txtiJahreZinsAnpassung"
        Me.txtiJahreZinsAnpassung.Size = New System.Drawing.Size(100, 21)
        Me.txtiJahreZinsAnpassung.TabIndex = 8
        Me.txtiJahreZinsAnpassung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblwMonBetrag
        '
        Me.lblwMonBetrag.AutoSize = True
        Me.lblwMonBetrag.Location = New System.Drawing.Point(327, 29)
        Me.lblwMonBetrag.Name = "lblwMonBetrag"
        Me.lblwMonBetrag.Size = New System.Drawing.Size(31, 15)
        Me.lblwMonBetrag.TabIndex = 129
        Me.lblwMonBetrag.Text = "0,00"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(5, 224)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(128, 20)
        Me.Label26.TabIndex = 122
        Me.Label26.Text = "Zinsanpassung alle"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComiKontoNr
        '
        Me.ComiKontoNr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiKontoNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiKontoNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiKontoNr.Location = New System.Drawing.Point(150, 136)
        Me.ComiKontoNr.Name = "ComiKontoNr"
        Me.ComiKontoNr.Size = New System.Drawing.Size(147, 23)
        Me.ComiKontoNr.TabIndex = 5
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(256, 196)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(28, 23)
        Me.Label28.TabIndex = 127
        Me.Label28.Text = "%"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(5, 165)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(128, 32)
        Me.Label19.TabIndex = 105
        Me.Label19.Text = "nächstes Zinsanpassungsdatum"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(5, 81)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 20)
        Me.Label23.TabIndex = 113
        Me.Label23.Text = "ein Fälligkeitsdatum"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdVerlaengerungsdatum
        '
        Me.txtdVerlaengerungsdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVerlaengerungsdatum.Location = New System.Drawing.Point(150, 170)
        Me.txtdVerlaengerungsdatum.Name = "txtdVerlaengerungsdatum"
        Me.txtdVerlaengerungsdatum.Size = New System.Drawing.Size(100, 21)
        Me.txtdVerlaengerungsdatum.TabIndex = 6
        Me.txtdVerlaengerungsdatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.Location = New System.Drawing.Point(5, 136)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 20)
        Me.Label16.TabIndex = 116
        Me.Label16.Text = "Konto Nr."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_InfoFaellig
        '
        Me.but_InfoFaellig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoFaellig.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoFaellig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoFaellig.Location = New System.Drawing.Point(276, 81)
        Me.but_InfoFaellig.Name = "but_InfoFaellig"
        Me.but_InfoFaellig.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoFaellig.TabIndex = 3
        Me.but_InfoFaellig.TabStop = False
        Me.but_InfoFaellig.Text = "i"
        '
        'comiIntervallAllMon
        '
        Me.comiIntervallAllMon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiIntervallAllMon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiIntervallAllMon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiIntervallAllMon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiIntervallAllMon.Location = New System.Drawing.Point(150, 53)
        Me.comiIntervallAllMon.Name = "comiIntervallAllMon"
        Me.comiIntervallAllMon.Size = New System.Drawing.Size(120, 23)
        Me.comiIntervallAllMon.TabIndex = 1
        '
        'DTP_Faellig
        '
        Me.DTP_Faellig.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_Faellig.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_Faellig.Location = New System.Drawing.Point(150, 81)
        Me.DTP_Faellig.Name = "DTP_Faellig"
        Me.DTP_Faellig.Size = New System.Drawing.Size(120, 21)
        Me.DTP_Faellig.TabIndex = 2
        '
        'TabPage_Vertragsverknuepfung
        '
        Me.TabPage_Vertragsverknuepfung.AutoScroll = True
        Me.TabPage_Vertragsverknuepfung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.Label7)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.But_INFOverzinsung)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.lab_Verzinsung)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.GroupControl9)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.LabelVerz)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.DGV_EA)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.lab_Startwert)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.but_Hinzufuegen)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.Label24)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.but_Entfernen)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.Label12)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.tex_Einnahmen)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.tex_Differenz)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.Label10)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.Label11)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.tex_Ausgaben)
        Me.TabPage_Vertragsverknuepfung.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Vertragsverknuepfung.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_Vertragsverknuepfung.Name = "TabPage_Vertragsverknuepfung"
        Me.TabPage_Vertragsverknuepfung.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Vertragsverknuepfung.Size = New System.Drawing.Size(854, 590)
        Me.TabPage_Vertragsverknuepfung.TabIndex = 2
        Me.TabPage_Vertragsverknuepfung.Text = "Verknüpfungen mit Ausgaben und Einnahmen"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(10)
        Me.Label7.Size = New System.Drawing.Size(267, 36)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Verknüpfte Ausgaben und Einnahmen"
        '
        'But_INFOverzinsung
        '
        Me.But_INFOverzinsung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_INFOverzinsung.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_INFOverzinsung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_INFOverzinsung.Location = New System.Drawing.Point(720, 403)
        Me.But_INFOverzinsung.Name = "But_INFOverzinsung"
        Me.But_INFOverzinsung.Size = New System.Drawing.Size(20, 20)
        Me.But_INFOverzinsung.TabIndex = 22
        Me.But_INFOverzinsung.TabStop = False
        Me.But_INFOverzinsung.Text = "i"
        '
        'lab_Verzinsung
        '
        Me.lab_Verzinsung.BackColor = System.Drawing.SystemColors.Window
        Me.lab_Verzinsung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_Verzinsung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_Verzinsung.Location = New System.Drawing.Point(614, 403)
        Me.lab_Verzinsung.Name = "lab_Verzinsung"
        Me.lab_Verzinsung.Size = New System.Drawing.Size(100, 21)
        Me.lab_Verzinsung.TabIndex = 21
        Me.lab_Verzinsung.Text = "0,00"
        Me.lab_Verzinsung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupControl9
        '
        Me.GroupControl9.Controls.Add(Me.Label9)
        Me.GroupControl9.Location = New System.Drawing.Point(6, 491)
        Me.GroupControl9.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(842, 84)
        Me.GroupControl9.TabIndex = 14
        Me.GroupControl9.Text = "Hinweis"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(2, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(2)
        Me.Label9.Size = New System.Drawing.Size(838, 62)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = resources.GetString("Label9.Text")
        '
        'LabelVerz
        '
        Me.LabelVerz.AutoSize = True
        Me.LabelVerz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVerz.Location = New System.Drawing.Point(478, 403)
        Me.LabelVerz.Name = "LabelVerz"
        Me.LabelVerz.Size = New System.Drawing.Size(67, 15)
        Me.LabelVerz.TabIndex = 26
        Me.LabelVerz.Text = "Verzinsung"
        '
        'DGV_EA
        '
        Me.DGV_EA.AllowUserToAddRows = False
        Me.DGV_EA.AllowUserToDeleteRows = False
        Me.DGV_EA.AllowUserToOrderColumns = True
        Me.DGV_EA.BackgroundColor = System.Drawing.Color.White
        Me.DGV_EA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_EA.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[None]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_EA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_EA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_EA.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_EA.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_EA.Location = New System.Drawing.Point(6, 40)
        Me.DGV_EA.Name = "DGV_EA"
        Me.DGV_EA.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_EA.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_EA.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_EA.Size = New System.Drawing.Size(708, 237)
        Me.DGV_EA.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HinzufügenToolStripMenuItem, Me.EntfernenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(135, 48)
        '
        'HinzufügenToolStripMenuItem
        '
        Me.HinzufügenToolStripMenuItem.Image = CType(resources.GetObject("HinzufügenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HinzufügenToolStripMenuItem.Name = "HinzufügenToolStripMenuItem"
        Me.HinzufügenToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.HinzufügenToolStripMenuItem.Text = "hinzufügen"
        '
        'EntfernenToolStripMenuItem
        '
        Me.EntfernenToolStripMenuItem.Image = CType(resources.GetObject("EntfernenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EntfernenToolStripMenuItem.Name = "EntfernenToolStripMenuItem"
        Me.EntfernenToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.EntfernenToolStripMenuItem.Text = "entfernen"
        '
        'lab_Startwert
        '
        Me.lab_Startwert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_Startwert.Location = New System.Drawing.Point(614, 385)
        Me.lab_Startwert.Name = "lab_Startwert"
        Me.lab_Startwert.Size = New System.Drawing.Size(100, 15)
        Me.lab_Startwert.TabIndex = 20
        Me.lab_Startwert.Text = "0,00"
        Me.lab_Startwert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'but_Hinzufuegen
        '
        Me.but_Hinzufuegen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hinzufuegen.Image = My.Resources.Resources.add
        Me.but_Hinzufuegen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hinzufuegen.Location = New System.Drawing.Point(732, 104)
        Me.but_Hinzufuegen.Name = "but_Hinzufuegen"
        Me.but_Hinzufuegen.Size = New System.Drawing.Size(100, 25)
        Me.but_Hinzufuegen.TabIndex = 14
        Me.but_Hinzufuegen.Text = "hinzufügen"
        Me.but_Hinzufuegen.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(478, 385)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(55, 15)
        Me.Label24.TabIndex = 25
        Me.Label24.Text = "Startwert"
        '
        'but_Entfernen
        '
        Me.but_Entfernen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Entfernen.Image = My.Resources.Resources.delete
        Me.but_Entfernen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Entfernen.Location = New System.Drawing.Point(732, 135)
        Me.but_Entfernen.Name = "but_Entfernen"
        Me.but_Entfernen.Size = New System.Drawing.Size(100, 25)
        Me.but_Entfernen.TabIndex = 15
        Me.but_Entfernen.Text = "entfernen"
        Me.but_Entfernen.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(478, 338)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 15)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "= Netto-Ertrag"
        '
        'tex_Einnahmen
        '
        Me.tex_Einnahmen.BackColor = System.Drawing.SystemColors.Window
        Me.tex_Einnahmen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tex_Einnahmen.Location = New System.Drawing.Point(614, 283)
        Me.tex_Einnahmen.Name = "tex_Einnahmen"
        Me.tex_Einnahmen.ReadOnly = True
        Me.tex_Einnahmen.Size = New System.Drawing.Size(100, 21)
        Me.tex_Einnahmen.TabIndex = 16
        Me.tex_Einnahmen.TabStop = False
        Me.tex_Einnahmen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tex_Differenz
        '
        Me.tex_Differenz.BackColor = System.Drawing.SystemColors.Window
        Me.tex_Differenz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tex_Differenz.Location = New System.Drawing.Point(614, 335)
        Me.tex_Differenz.Name = "tex_Differenz"
        Me.tex_Differenz.ReadOnly = True
        Me.tex_Differenz.Size = New System.Drawing.Size(100, 21)
        Me.tex_Differenz.TabIndex = 18
        Me.tex_Differenz.TabStop = False
        Me.tex_Differenz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(478, 286)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(118, 15)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Summe Einnahmen"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(478, 312)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 15)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "- Summe Ausgaben"
        '
        'tex_Ausgaben
        '
        Me.tex_Ausgaben.BackColor = System.Drawing.SystemColors.Window
        Me.tex_Ausgaben.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tex_Ausgaben.Location = New System.Drawing.Point(614, 309)
        Me.tex_Ausgaben.Name = "tex_Ausgaben"
        Me.tex_Ausgaben.ReadOnly = True
        Me.tex_Ausgaben.Size = New System.Drawing.Size(100, 21)
        Me.tex_Ausgaben.TabIndex = 17
        Me.tex_Ausgaben.TabStop = False
        Me.tex_Ausgaben.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPage_Grundbuch
        '
        Me.TabPage_Grundbuch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage_Grundbuch.Controls.Add(Me.Label8)
        Me.TabPage_Grundbuch.Controls.Add(Me.TabControl2)
        Me.TabPage_Grundbuch.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Grundbuch.Name = "TabPage_Grundbuch"
        Me.TabPage_Grundbuch.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Grundbuch.Size = New System.Drawing.Size(854, 590)
        Me.TabPage_Grundbuch.TabIndex = 5
        Me.TabPage_Grundbuch.Text = "Grundbuch"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(10)
        Me.Label8.Size = New System.Drawing.Size(98, 36)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Grundbuch"
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage_A1)
        Me.TabControl2.Controls.Add(Me.TabPage_A2)
        Me.TabControl2.Controls.Add(Me.TabPage_A3)
        Me.TabControl2.ItemSize = New System.Drawing.Size(92, 20)
        Me.TabControl2.Location = New System.Drawing.Point(3, 40)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(852, 537)
        Me.TabControl2.TabIndex = 2
        '
        'TabPage_A1
        '
        Me.TabPage_A1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage_A1.Controls.Add(Me.Txt_GBDaten)
        Me.TabPage_A1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage_A1.Name = "TabPage_A1"
        Me.TabPage_A1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_A1.Size = New System.Drawing.Size(844, 509)
        Me.TabPage_A1.TabIndex = 2
        Me.TabPage_A1.Text = "Grundbuchdaten"
        '
        'Txt_GBDaten
        '
        Me.Txt_GBDaten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_GBDaten.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_GBDaten.Location = New System.Drawing.Point(6, 29)
        Me.Txt_GBDaten.MaxLength = 255
        Me.Txt_GBDaten.Multiline = True
        Me.Txt_GBDaten.Name = "Txt_GBDaten"
        Me.Txt_GBDaten.Size = New System.Drawing.Size(832, 158)
        Me.Txt_GBDaten.TabIndex = 0
        Me.Txt_GBDaten.Text = "Amtsgericht:     Grundbuch von:       Band:     Blatt:"
        '
        'TabPage_A2
        '
        Me.TabPage_A2.AutoScroll = True
        Me.TabPage_A2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage_A2.Controls.Add(Me.but_loeschen2)
        Me.TabPage_A2.Controls.Add(Me.but_aendern2)
        Me.TabPage_A2.Controls.Add(Me.but_Neu2)
        Me.TabPage_A2.Controls.Add(Me.LiV_A2)
        Me.TabPage_A2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage_A2.Name = "TabPage_A2"
        Me.TabPage_A2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_A2.Size = New System.Drawing.Size(844, 509)
        Me.TabPage_A2.TabIndex = 1
        Me.TabPage_A2.Text = "Abteilung 2 - Lasten und Beschränkungen"
        '
        'but_loeschen2
        '
        Me.but_loeschen2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_loeschen2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen2.Location = New System.Drawing.Point(168, 482)
        Me.but_loeschen2.Name = "but_loeschen2"
        Me.but_loeschen2.Size = New System.Drawing.Size(84, 21)
        Me.but_loeschen2.TabIndex = 3
        Me.but_loeschen2.Text = "- Löschen"
        Me.but_loeschen2.UseVisualStyleBackColor = True
        '
        'but_aendern2
        '
        Me.but_aendern2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_aendern2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_aendern2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_aendern2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_aendern2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_aendern2.Location = New System.Drawing.Point(87, 482)
        Me.but_aendern2.Name = "but_aendern2"
        Me.but_aendern2.Size = New System.Drawing.Size(75, 21)
        Me.but_aendern2.TabIndex = 2
        Me.but_aendern2.Text = "Ändern"
        '
        'but_Neu2
        '
        Me.but_Neu2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Neu2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Neu2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Neu2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Neu2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Neu2.Location = New System.Drawing.Point(6, 482)
        Me.but_Neu2.Name = "but_Neu2"
        Me.but_Neu2.Size = New System.Drawing.Size(75, 21)
        Me.but_Neu2.TabIndex = 1
        Me.but_Neu2.Text = "+ Neu"
        '
        'LiV_A2
        '
        Me.LiV_A2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LiV_A2.ContextMenuStrip = Me.ContextMenuStrip_GB2
        Me.LiV_A2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_A2.FullRowSelect = True
        Me.LiV_A2.GridLines = True
        Me.LiV_A2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LiV_A2.Location = New System.Drawing.Point(3, 3)
        Me.LiV_A2.MultiSelect = False
        Me.LiV_A2.Name = "LiV_A2"
        Me.LiV_A2.Size = New System.Drawing.Size(838, 473)
        Me.LiV_A2.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LiV_A2.TabIndex = 0
        Me.LiV_A2.UseCompatibleStateImageBehavior = False
        Me.LiV_A2.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStrip_GB2
        '
        Me.ContextMenuStrip_GB2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_GB2_aendern, Me.ToolStripSeparator4, Me.TSMI_GB2_neu, Me.TSMI_GB2_loeschen})
        Me.ContextMenuStrip_GB2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_GB2.Size = New System.Drawing.Size(165, 76)
        '
        'TSMI_GB2_aendern
        '
        Me.TSMI_GB2_aendern.Image = CType(resources.GetObject("TSMI_GB2_aendern.Image"), System.Drawing.Image)
        Me.TSMI_GB2_aendern.Name = "TSMI_GB2_aendern"
        Me.TSMI_GB2_aendern.Size = New System.Drawing.Size(164, 22)
        Me.TSMI_GB2_aendern.Text = "ändern, anzeigen"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(161, 6)
        '
        'TSMI_GB2_neu
        '
        Me.TSMI_GB2_neu.Image = CType(resources.GetObject("TSMI_GB2_neu.Image"), System.Drawing.Image)
        Me.TSMI_GB2_neu.Name = "TSMI_GB2_neu"
        Me.TSMI_GB2_neu.Size = New System.Drawing.Size(164, 22)
        Me.TSMI_GB2_neu.Text = "neu"
        '
        'TSMI_GB2_loeschen
        '
        Me.TSMI_GB2_loeschen.Image = CType(resources.GetObject("TSMI_GB2_loeschen.Image"), System.Drawing.Image)
        Me.TSMI_GB2_loeschen.Name = "TSMI_GB2_loeschen"
        Me.TSMI_GB2_loeschen.Size = New System.Drawing.Size(164, 22)
        Me.TSMI_GB2_loeschen.Text = "löschen"
        '
        'TabPage_A3
        '
        Me.TabPage_A3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage_A3.Controls.Add(Me.but_aendern3)
        Me.TabPage_A3.Controls.Add(Me.but_Neu3)
        Me.TabPage_A3.Controls.Add(Me.but_loeschen3)
        Me.TabPage_A3.Controls.Add(Me.LiV_A3)
        Me.TabPage_A3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage_A3.Name = "TabPage_A3"
        Me.TabPage_A3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_A3.Size = New System.Drawing.Size(844, 509)
        Me.TabPage_A3.TabIndex = 0
        Me.TabPage_A3.Text = "Abteilung 3 - Grundpfandrechte"
        '
        'but_aendern3
        '
        Me.but_aendern3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_aendern3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_aendern3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_aendern3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_aendern3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_aendern3.Location = New System.Drawing.Point(87, 482)
        Me.but_aendern3.Name = "but_aendern3"
        Me.but_aendern3.Size = New System.Drawing.Size(75, 21)
        Me.but_aendern3.TabIndex = 2
        Me.but_aendern3.Text = "Ändern"
        '
        'but_Neu3
        '
        Me.but_Neu3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Neu3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Neu3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Neu3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Neu3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Neu3.Location = New System.Drawing.Point(6, 482)
        Me.but_Neu3.Name = "but_Neu3"
        Me.but_Neu3.Size = New System.Drawing.Size(75, 21)
        Me.but_Neu3.TabIndex = 1
        Me.but_Neu3.Text = "+ Neu"
        '
        'but_loeschen3
        '
        Me.but_loeschen3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen3.FlatAppearance.BorderSize = 0
        Me.but_loeschen3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen3.Location = New System.Drawing.Point(168, 482)
        Me.but_loeschen3.Name = "but_loeschen3"
        Me.but_loeschen3.Size = New System.Drawing.Size(84, 21)
        Me.but_loeschen3.TabIndex = 3
        Me.but_loeschen3.Text = "- Löschen"
        Me.but_loeschen3.UseVisualStyleBackColor = True
        '
        'LiV_A3
        '
        Me.LiV_A3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LiV_A3.ContextMenuStrip = Me.ContextMenuStrip_GB3
        Me.LiV_A3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_A3.FullRowSelect = True
        Me.LiV_A3.GridLines = True
        Me.LiV_A3.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LiV_A3.Location = New System.Drawing.Point(3, 3)
        Me.LiV_A3.MultiSelect = False
        Me.LiV_A3.Name = "LiV_A3"
        Me.LiV_A3.Size = New System.Drawing.Size(838, 473)
        Me.LiV_A3.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LiV_A3.TabIndex = 0
        Me.LiV_A3.UseCompatibleStateImageBehavior = False
        Me.LiV_A3.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStrip_GB3
        '
        Me.ContextMenuStrip_GB3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÄndernAnzTSMI_A3, Me.ToolStripSeparator3, Me.HinzuTSMI_A3, Me.EntfTSMI_A3})
        Me.ContextMenuStrip_GB3.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_GB3.Size = New System.Drawing.Size(165, 76)
        '
        'ÄndernAnzTSMI_A3
        '
        Me.ÄndernAnzTSMI_A3.Image = CType(resources.GetObject("ÄndernAnzTSMI_A3.Image"), System.Drawing.Image)
        Me.ÄndernAnzTSMI_A3.Name = "ÄndernAnzTSMI_A3"
        Me.ÄndernAnzTSMI_A3.Size = New System.Drawing.Size(164, 22)
        Me.ÄndernAnzTSMI_A3.Text = "ändern, anzeigen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(161, 6)
        '
        'HinzuTSMI_A3
        '
        Me.HinzuTSMI_A3.Image = CType(resources.GetObject("HinzuTSMI_A3.Image"), System.Drawing.Image)
        Me.HinzuTSMI_A3.Name = "HinzuTSMI_A3"
        Me.HinzuTSMI_A3.Size = New System.Drawing.Size(164, 22)
        Me.HinzuTSMI_A3.Text = "neu"
        '
        'EntfTSMI_A3
        '
        Me.EntfTSMI_A3.Image = CType(resources.GetObject("EntfTSMI_A3.Image"), System.Drawing.Image)
        Me.EntfTSMI_A3.Name = "EntfTSMI_A3"
        Me.EntfTSMI_A3.Size = New System.Drawing.Size(164, 22)
        Me.EntfTSMI_A3.Text = "löschen"
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDokumente.Size = New System.Drawing.Size(854, 590)
        Me.TabPageDokumente.TabIndex = 3
        Me.TabPageDokumente.Text = "Dokumente"
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.BackColor = System.Drawing.Color.White
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageInformationen.Size = New System.Drawing.Size(854, 590)
        Me.TabPageInformationen.TabIndex = 4
        Me.TabPageInformationen.Text = "@ Informationen "
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.TSB_Abbrechen, Me.ToolStripSeparator1, Me.TSB_OK, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.ShowItemToolTips = False
        Me.ToolStrip1.Size = New System.Drawing.Size(882, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "Im"
        Me.ToolStrip1.Visible = False
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(25, 22)
        Me.ToolStripLabel1.Text = " ---"
        '
        'TSB_Abbrechen
        '
        Me.TSB_Abbrechen.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSB_Abbrechen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Abbrechen.Image = CType(resources.GetObject("TSB_Abbrechen.Image"), System.Drawing.Image)
        Me.TSB_Abbrechen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Abbrechen.Name = "TSB_Abbrechen"
        Me.TSB_Abbrechen.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Abbrechen.Text = "Abbrechen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_OK
        '
        Me.TSB_OK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSB_OK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_OK.Image = CType(resources.GetObject("TSB_OK.Image"), System.Drawing.Image)
        Me.TSB_OK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OK.Name = "TSB_OK"
        Me.TSB_OK.Size = New System.Drawing.Size(57, 22)
        Me.TSB_OK.Text = "     OK     "
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'but_zurueck
        '
        Me.but_zurueck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_zurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueck.Enabled = False
        Me.but_zurueck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_zurueck.Location = New System.Drawing.Point(261, 670)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Size = New System.Drawing.Size(75, 24)
        Me.but_zurueck.TabIndex = 71
        Me.but_zurueck.TabStop = False
        Me.but_zurueck.Text = "< zurück"
        '
        'but_weiter
        '
        Me.but_weiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_weiter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_weiter.Location = New System.Drawing.Point(342, 670)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Size = New System.Drawing.Size(75, 24)
        Me.but_weiter.TabIndex = 70
        Me.but_weiter.TabStop = False
        Me.but_weiter.Text = " weiter >"
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Location = New System.Drawing.Point(71, 670)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(75, 24)
        Me.but_loeschen.TabIndex = 68
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "&Löschen"
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Location = New System.Drawing.Point(705, 670)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(75, 24)
        Me.but_ok.TabIndex = 1
        Me.but_ok.Text = "&OK"
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(789, 670)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(75, 24)
        Me.but_abbrechen.TabIndex = 2
        Me.but_abbrechen.Text = "&Abbrechen"
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(570, 671)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(129, 23)
        Me.lbl_LoeschFrage.TabIndex = 69
        Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        '
        'lbl_Uebs
        '
        Me.lbl_Uebs.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Uebs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uebs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(868, 30)
        Me.lbl_Uebs.TabIndex = 72
        Me.lbl_Uebs.Text = " Immobilie"
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_speichern
        '
        Me.but_speichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_speichern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_speichern.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_speichern.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_speichern.Location = New System.Drawing.Point(152, 670)
        Me.but_speichern.Name = "but_speichern"
        Me.but_speichern.Size = New System.Drawing.Size(75, 24)
        Me.but_speichern.TabIndex = 73
        Me.but_speichern.TabStop = False
        Me.but_speichern.Text = "&Speichern"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "InsertPhotos.bmp")
        Me.ImageList1.Images.SetKeyName(1, "delete.bmp")
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(5, 670)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(60, 24)
        Me.but_Hilfe.TabIndex = 217
        Me.but_Hilfe.Text = "Hilfe "
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'Form_Immobilie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(868, 702)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.lbl_Uebs)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.but_speichern)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "immobilie.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 730)
        Me.Name = "Form_Immobilie"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Immobilie"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_Immobilie.ResumeLayout(False)
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl10.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Erbbaurecht.ResumeLayout(False)
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        Me.GroupControl8.PerformLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        Me.TabPage_Vertragsverknuepfung.ResumeLayout(False)
        Me.TabPage_Vertragsverknuepfung.PerformLayout()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        CType(Me.DGV_EA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage_Grundbuch.ResumeLayout(False)
        Me.TabPage_Grundbuch.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage_A1.ResumeLayout(False)
        Me.TabPage_A1.PerformLayout()
        Me.TabPage_A2.ResumeLayout(False)
        Me.ContextMenuStrip_GB2.ResumeLayout(False)
        Me.TabPage_A3.ResumeLayout(False)
        Me.ContextMenuStrip_GB3.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
