Partial Class Form_Festgeld
    Inherits System.Windows.Forms.Form

    'Das System benötigt diese Prozedur zum Konstruktor der Windows Form-Designer.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Festgeld))
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Lbl_Uebs = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageKonto = New System.Windows.Forms.TabPage
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.chk_ZASTimmer = New System.Windows.Forms.CheckBox
        Me.txtsMemo = New System.Windows.Forms.TextBox
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.LabelQuellensteuer2 = New System.Windows.Forms.Label
        Me.TxtpQSteuerP = New System.Windows.Forms.TextBox
        Me.LabelQuellensteuer1 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblwBetragEURO = New System.Windows.Forms.Label
        Me.LabelWhrg3 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblwAktuellWHRG = New System.Windows.Forms.Label
        Me.lbl4WKursAktuell = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblwBetragEUROAnlage = New System.Windows.Forms.Label
        Me.Txt4WKursAnlage = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtwWertAktuell = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabelWhrg1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblpRendite = New System.Windows.Forms.Label
        Me.txtpHabenzinssatz = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.lblwMonBetragHZi = New System.Windows.Forms.Label
        Me.lbldEnddatum = New System.Windows.Forms.Label
        Me.lblwHabenzins = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtdStartdatum = New System.Windows.Forms.TextBox
        Me.num_Monate = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelWhrg2 = New System.Windows.Forms.Label
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.comzWaehrung = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.but_WahlNeu = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.txt_Vertragsnummer = New System.Windows.Forms.TextBox
        Me.but_Details = New System.Windows.Forms.Button
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.lbl_VerwendungText = New System.Windows.Forms.Label
        Me.but_VwzDetails = New System.Windows.Forms.Button
        Me.comiSicherheit = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.but_InfoSicherheit = New System.Windows.Forms.Button
        Me.comiVerwendung = New System.Windows.Forms.ComboBox
        Me.But_InHistorieUebernehmen = New System.Windows.Forms.Button
        Me.lbl_KreditSicherheit = New System.Windows.Forms.Label
        Me.TabPageZPChart = New System.Windows.Forms.TabPage
        Me.PanelDiaZP = New System.Windows.Forms.Panel
        Me.TabPageHistorie = New System.Windows.Forms.TabPage
        Me.DGV_Historie = New System.Windows.Forms.DataGridView
        Me.Ab = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Monate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Betrag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Whrg = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Zinssatz = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ertrag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ErtragNetto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.kursgewinn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dummy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStripErtraege = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AendernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoeschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.LabelSuKG = New System.Windows.Forms.Label
        Me.labelSuZE = New System.Windows.Forms.Label
        Me.but_LoeschenHistorie = New System.Windows.Forms.Button
        Me.but_AendernHistorie = New System.Windows.Forms.Button
        Me.But_NeuHistorie = New System.Windows.Forms.Button
        Me.Label37 = New System.Windows.Forms.Label
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.chk_KontoAufgeloest = New System.Windows.Forms.CheckBox
        Me.but_weiter = New System.Windows.Forms.Button
        Me.but_zurueck = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.but_ok = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_KontoAufloesen = New System.Windows.Forms.Button
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPageKonto.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.num_Monate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.TabPageZPChart.SuspendLayout()
        Me.TabPageHistorie.SuspendLayout()
        CType(Me.DGV_Historie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripErtraege.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl_Uebs
        '
        Me.Lbl_Uebs.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_Uebs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_Uebs.Name = "Lbl_Uebs"
        Me.Lbl_Uebs.Size = New System.Drawing.Size(844, 30)
        Me.Lbl_Uebs.TabIndex = 212
        Me.Lbl_Uebs.Text = " Festgeld"
        Me.Lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageKonto)
        Me.TabControl1.Controls.Add(Me.TabPageZPChart)
        Me.TabControl1.Controls.Add(Me.TabPageHistorie)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(42, 22)
        Me.TabControl1.Location = New System.Drawing.Point(1, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(842, 621)
        Me.TabControl1.TabIndex = 0
        '
        'TabPageKonto
        '
        Me.TabPageKonto.AutoScroll = True
        Me.TabPageKonto.BackColor = System.Drawing.Color.White
        Me.TabPageKonto.Controls.Add(Me.GroupControl5)
        Me.TabPageKonto.Controls.Add(Me.GroupControl2)
        Me.TabPageKonto.Controls.Add(Me.GroupControl1)
        Me.TabPageKonto.Controls.Add(Me.GroupControl3)
        Me.TabPageKonto.Controls.Add(Me.But_InHistorieUebernehmen)
        Me.TabPageKonto.Controls.Add(Me.lbl_KreditSicherheit)
        Me.TabPageKonto.Location = New System.Drawing.Point(4, 26)
        Me.TabPageKonto.Name = "TabPageKonto"
        Me.TabPageKonto.Size = New System.Drawing.Size(834, 591)
        Me.TabPageKonto.TabIndex = 0
        Me.TabPageKonto.Text = "   Konto  "
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.chk_ZASTimmer)
        Me.GroupControl5.Controls.Add(Me.txtsMemo)
        Me.GroupControl5.Location = New System.Drawing.Point(419, 193)
        Me.GroupControl5.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(410, 390)
        Me.GroupControl5.TabIndex = 5
        Me.GroupControl5.Text = "Notizen"
        '
        'chk_ZASTimmer
        '
        Me.chk_ZASTimmer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chk_ZASTimmer.BackColor = System.Drawing.Color.Transparent
        Me.chk_ZASTimmer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ZASTimmer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ZASTimmer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_ZASTimmer.Location = New System.Drawing.Point(5, 366)
        Me.chk_ZASTimmer.Name = "chk_ZASTimmer"
        Me.chk_ZASTimmer.Size = New System.Drawing.Size(386, 21)
        Me.chk_ZASTimmer.TabIndex = 6
        Me.chk_ZASTimmer.Text = " Immer Zast-Abzug. Evtl. Freistellungsauftrag ist für dieses Konto ungültig."
        Me.chk_ZASTimmer.UseVisualStyleBackColor = False
        Me.chk_ZASTimmer.Visible = False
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
        Me.txtsMemo.Size = New System.Drawing.Size(406, 368)
        Me.txtsMemo.TabIndex = 0
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.LabelQuellensteuer2)
        Me.GroupControl2.Controls.Add(Me.TxtpQSteuerP)
        Me.GroupControl2.Controls.Add(Me.LabelQuellensteuer1)
        Me.GroupControl2.Controls.Add(Me.Label27)
        Me.GroupControl2.Controls.Add(Me.Label26)
        Me.GroupControl2.Controls.Add(Me.lblwBetragEURO)
        Me.GroupControl2.Controls.Add(Me.LabelWhrg3)
        Me.GroupControl2.Controls.Add(Me.Label18)
        Me.GroupControl2.Controls.Add(Me.lblwAktuellWHRG)
        Me.GroupControl2.Controls.Add(Me.lbl4WKursAktuell)
        Me.GroupControl2.Controls.Add(Me.Label20)
        Me.GroupControl2.Controls.Add(Me.Label8)
        Me.GroupControl2.Controls.Add(Me.lblwBetragEUROAnlage)
        Me.GroupControl2.Controls.Add(Me.Txt4WKursAnlage)
        Me.GroupControl2.Controls.Add(Me.Label14)
        Me.GroupControl2.Controls.Add(Me.Label11)
        Me.GroupControl2.Controls.Add(Me.txtwWertAktuell)
        Me.GroupControl2.Controls.Add(Me.Label28)
        Me.GroupControl2.Controls.Add(Me.Label4)
        Me.GroupControl2.Controls.Add(Me.LabelWhrg1)
        Me.GroupControl2.Controls.Add(Me.Label7)
        Me.GroupControl2.Controls.Add(Me.Label16)
        Me.GroupControl2.Controls.Add(Me.Label34)
        Me.GroupControl2.Controls.Add(Me.Label2)
        Me.GroupControl2.Controls.Add(Me.Label32)
        Me.GroupControl2.Controls.Add(Me.lblpRendite)
        Me.GroupControl2.Controls.Add(Me.txtpHabenzinssatz)
        Me.GroupControl2.Controls.Add(Me.Label6)
        Me.GroupControl2.Controls.Add(Me.Label33)
        Me.GroupControl2.Controls.Add(Me.lblwMonBetragHZi)
        Me.GroupControl2.Controls.Add(Me.lbldEnddatum)
        Me.GroupControl2.Controls.Add(Me.lblwHabenzins)
        Me.GroupControl2.Controls.Add(Me.Label9)
        Me.GroupControl2.Controls.Add(Me.TxtdStartdatum)
        Me.GroupControl2.Controls.Add(Me.num_Monate)
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.GroupControl2.Controls.Add(Me.Label1)
        Me.GroupControl2.Controls.Add(Me.LabelWhrg2)
        Me.GroupControl2.Location = New System.Drawing.Point(3, 193)
        Me.GroupControl2.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(410, 390)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = " Anlage"
        '
        'LabelQuellensteuer2
        '
        Me.LabelQuellensteuer2.ForeColor = System.Drawing.Color.DimGray
        Me.LabelQuellensteuer2.Location = New System.Drawing.Point(231, 297)
        Me.LabelQuellensteuer2.Name = "LabelQuellensteuer2"
        Me.LabelQuellensteuer2.Size = New System.Drawing.Size(130, 23)
        Me.LabelQuellensteuer2.TabIndex = 609
        Me.LabelQuellensteuer2.Text = "%  (bei Auslandserträgen)"
        Me.LabelQuellensteuer2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtpQSteuerP
        '
        Me.TxtpQSteuerP.BackColor = System.Drawing.SystemColors.Window
        Me.TxtpQSteuerP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtpQSteuerP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtpQSteuerP.Location = New System.Drawing.Point(130, 300)
        Me.TxtpQSteuerP.Name = "TxtpQSteuerP"
        Me.TxtpQSteuerP.Size = New System.Drawing.Size(100, 20)
        Me.TxtpQSteuerP.TabIndex = 607
        Me.TxtpQSteuerP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelQuellensteuer1
        '
        Me.LabelQuellensteuer1.ForeColor = System.Drawing.Color.DimGray
        Me.LabelQuellensteuer1.Location = New System.Drawing.Point(5, 297)
        Me.LabelQuellensteuer1.Name = "LabelQuellensteuer1"
        Me.LabelQuellensteuer1.Size = New System.Drawing.Size(117, 23)
        Me.LabelQuellensteuer1.TabIndex = 608
        Me.LabelQuellensteuer1.Text = "Quellensteuersatz"
        Me.LabelQuellensteuer1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(374, 76)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(20, 23)
        Me.Label27.TabIndex = 606
        Me.Label27.Text = "€"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(234, 76)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(27, 23)
        Me.Label26.TabIndex = 605
        Me.Label26.Text = "€"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblwBetragEURO
        '
        Me.lblwBetragEURO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwBetragEURO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwBetragEURO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwBetragEURO.Location = New System.Drawing.Point(268, 104)
        Me.lblwBetragEURO.Name = "lblwBetragEURO"
        Me.lblwBetragEURO.Size = New System.Drawing.Size(100, 21)
        Me.lblwBetragEURO.TabIndex = 604
        Me.lblwBetragEURO.Text = "0,00"
        Me.lblwBetragEURO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelWhrg3
        '
        Me.LabelWhrg3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWhrg3.Location = New System.Drawing.Point(370, 50)
        Me.LabelWhrg3.Name = "LabelWhrg3"
        Me.LabelWhrg3.Size = New System.Drawing.Size(37, 23)
        Me.LabelWhrg3.TabIndex = 593
        Me.LabelWhrg3.Text = "WHR"
        Me.LabelWhrg3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(5, 107)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 15)
        Me.Label18.TabIndex = 603
        Me.Label18.Text = "in EUR"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblwAktuellWHRG
        '
        Me.lblwAktuellWHRG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwAktuellWHRG.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwAktuellWHRG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwAktuellWHRG.Location = New System.Drawing.Point(268, 50)
        Me.lblwAktuellWHRG.Name = "lblwAktuellWHRG"
        Me.lblwAktuellWHRG.Size = New System.Drawing.Size(100, 21)
        Me.lblwAktuellWHRG.TabIndex = 602
        Me.lblwAktuellWHRG.Text = "0,00"
        Me.lblwAktuellWHRG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl4WKursAktuell
        '
        Me.lbl4WKursAktuell.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl4WKursAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4WKursAktuell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl4WKursAktuell.Location = New System.Drawing.Point(268, 77)
        Me.lbl4WKursAktuell.Name = "lbl4WKursAktuell"
        Me.lbl4WKursAktuell.Size = New System.Drawing.Size(100, 21)
        Me.lbl4WKursAktuell.TabIndex = 601
        Me.lbl4WKursAktuell.Text = "0,00"
        Me.lbl4WKursAktuell.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(267, 23)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(105, 21)
        Me.Label20.TabIndex = 600
        Me.Label20.Text = "Aktuell"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(127, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 21)
        Me.Label8.TabIndex = 598
        Me.Label8.Text = "Anlage"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblwBetragEUROAnlage
        '
        Me.lblwBetragEUROAnlage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwBetragEUROAnlage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwBetragEUROAnlage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwBetragEUROAnlage.Location = New System.Drawing.Point(130, 104)
        Me.lblwBetragEUROAnlage.Name = "lblwBetragEUROAnlage"
        Me.lblwBetragEUROAnlage.Size = New System.Drawing.Size(100, 21)
        Me.lblwBetragEUROAnlage.TabIndex = 2
        Me.lblwBetragEUROAnlage.Text = "0,00"
        Me.lblwBetragEUROAnlage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt4WKursAnlage
        '
        Me.Txt4WKursAnlage.BackColor = System.Drawing.SystemColors.Window
        Me.Txt4WKursAnlage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt4WKursAnlage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Txt4WKursAnlage.Location = New System.Drawing.Point(130, 77)
        Me.Txt4WKursAnlage.Name = "Txt4WKursAnlage"
        Me.Txt4WKursAnlage.Size = New System.Drawing.Size(100, 21)
        Me.Txt4WKursAnlage.TabIndex = 1
        Me.Txt4WKursAnlage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(5, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 15)
        Me.Label14.TabIndex = 596
        Me.Label14.Text = "Währungskurs"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 211)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(360, 2)
        Me.Label11.TabIndex = 7
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.Visible = False
        '
        'txtwWertAktuell
        '
        Me.txtwWertAktuell.BackColor = System.Drawing.SystemColors.Window
        Me.txtwWertAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwWertAktuell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwWertAktuell.Location = New System.Drawing.Point(130, 50)
        Me.txtwWertAktuell.Name = "txtwWertAktuell"
        Me.txtwWertAktuell.Size = New System.Drawing.Size(100, 21)
        Me.txtwWertAktuell.TabIndex = 0
        Me.txtwWertAktuell.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.DimGray
        Me.Label28.Location = New System.Drawing.Point(5, 218)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 23)
        Me.Label28.TabIndex = 561
        Me.Label28.Text = "Zinsertrag"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(5, 368)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(319, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Zinsen werden beim Festgeld immer zum Laufzeitende vergütet."
        '
        'LabelWhrg1
        '
        Me.LabelWhrg1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWhrg1.Location = New System.Drawing.Point(231, 49)
        Me.LabelWhrg1.Name = "LabelWhrg1"
        Me.LabelWhrg1.Size = New System.Drawing.Size(37, 23)
        Me.LabelWhrg1.TabIndex = 592
        Me.LabelWhrg1.Text = "WHR"
        Me.LabelWhrg1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(236, 249)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(18, 15)
        Me.Label7.TabIndex = 590
        Me.Label7.Text = "%"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(5, 54)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 15)
        Me.Label16.TabIndex = 125
        Me.Label16.Text = "Anlagebetrag"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.Location = New System.Drawing.Point(367, 223)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(27, 23)
        Me.Label34.TabIndex = 566
        Me.Label34.Text = "mtl."
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 15)
        Me.Label2.TabIndex = 589
        Me.Label2.Text = "Laufzeit ab"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(5, 188)
        Me.Label32.Margin = New System.Windows.Forms.Padding(0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(110, 15)
        Me.Label32.TabIndex = 563
        Me.Label32.Text = "Zinssatz Guthaben"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblpRendite
        '
        Me.lblpRendite.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpRendite.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpRendite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblpRendite.Location = New System.Drawing.Point(130, 246)
        Me.lblpRendite.Name = "lblpRendite"
        Me.lblpRendite.Size = New System.Drawing.Size(100, 21)
        Me.lblpRendite.TabIndex = 4
        Me.lblpRendite.Text = "0,00"
        Me.lblpRendite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtpHabenzinssatz
        '
        Me.txtpHabenzinssatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpHabenzinssatz.Location = New System.Drawing.Point(130, 185)
        Me.txtpHabenzinssatz.Name = "txtpHabenzinssatz"
        Me.txtpHabenzinssatz.Size = New System.Drawing.Size(100, 21)
        Me.txtpHabenzinssatz.TabIndex = 5
        Me.txtpHabenzinssatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(5, 249)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 17)
        Me.Label6.TabIndex = 589
        Me.Label6.Text = "Rendite"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(236, 188)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(66, 15)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "% pro Jahr"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblwMonBetragHZi
        '
        Me.lblwMonBetragHZi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwMonBetragHZi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwMonBetragHZi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwMonBetragHZi.Location = New System.Drawing.Point(268, 224)
        Me.lblwMonBetragHZi.Name = "lblwMonBetragHZi"
        Me.lblwMonBetragHZi.Size = New System.Drawing.Size(100, 21)
        Me.lblwMonBetragHZi.TabIndex = 3
        Me.lblwMonBetragHZi.Text = "0,00"
        Me.lblwMonBetragHZi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbldEnddatum
        '
        Me.lbldEnddatum.BackColor = System.Drawing.Color.White
        Me.lbldEnddatum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldEnddatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldEnddatum.Location = New System.Drawing.Point(268, 158)
        Me.lbldEnddatum.Name = "lbldEnddatum"
        Me.lbldEnddatum.Size = New System.Drawing.Size(100, 21)
        Me.lbldEnddatum.TabIndex = 3
        Me.lbldEnddatum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblwHabenzins
        '
        Me.lblwHabenzins.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwHabenzins.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwHabenzins.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblwHabenzins.Location = New System.Drawing.Point(130, 219)
        Me.lblwHabenzins.Name = "lblwHabenzins"
        Me.lblwHabenzins.Size = New System.Drawing.Size(100, 21)
        Me.lblwHabenzins.TabIndex = 591
        Me.lblwHabenzins.Text = "0,00"
        Me.lblwHabenzins.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(234, 129)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 23)
        Me.Label9.TabIndex = 593
        Me.Label9.Text = "Monate"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtdStartdatum
        '
        Me.TxtdStartdatum.BackColor = System.Drawing.SystemColors.Window
        Me.TxtdStartdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtdStartdatum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtdStartdatum.Location = New System.Drawing.Point(130, 158)
        Me.TxtdStartdatum.Name = "TxtdStartdatum"
        Me.TxtdStartdatum.Size = New System.Drawing.Size(100, 21)
        Me.TxtdStartdatum.TabIndex = 4
        Me.TxtdStartdatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'num_Monate
        '
        Me.num_Monate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num_Monate.Location = New System.Drawing.Point(179, 131)
        Me.num_Monate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.num_Monate.Name = "num_Monate"
        Me.num_Monate.Size = New System.Drawing.Size(51, 21)
        Me.num_Monate.TabIndex = 3
        Me.num_Monate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.num_Monate.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(234, 161)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 15)
        Me.Label3.TabIndex = 591
        Me.Label3.Text = "bis"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 588
        Me.Label1.Text = "Laufzeit"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelWhrg2
        '
        Me.LabelWhrg2.AutoSize = True
        Me.LabelWhrg2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWhrg2.ForeColor = System.Drawing.Color.DimGray
        Me.LabelWhrg2.Location = New System.Drawing.Point(236, 224)
        Me.LabelWhrg2.Name = "LabelWhrg2"
        Me.LabelWhrg2.Size = New System.Drawing.Size(14, 15)
        Me.LabelWhrg2.TabIndex = 593
        Me.LabelWhrg2.Text = "€"
        Me.LabelWhrg2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.comzWaehrung)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.GroupControl1.Controls.Add(Me.but_WahlNeu)
        Me.GroupControl1.Controls.Add(Me.Label15)
        Me.GroupControl1.Controls.Add(Me.lbl_Vertragspartner)
        Me.GroupControl1.Controls.Add(Me.txt_Vertragsnummer)
        Me.GroupControl1.Controls.Add(Me.but_Details)
        Me.GroupControl1.Controls.Add(Me.comiVertragseigner)
        Me.GroupControl1.Controls.Add(Me.Label21)
        Me.GroupControl1.Controls.Add(Me.Label10)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 6)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(410, 137)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Konto"
        '
        'comzWaehrung
        '
        Me.comzWaehrung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comzWaehrung.DropDownWidth = 250
        Me.comzWaehrung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comzWaehrung.FormattingEnabled = True
        Me.comzWaehrung.IntegralHeight = False
        Me.comzWaehrung.Location = New System.Drawing.Point(130, 104)
        Me.comzWaehrung.MaxDropDownItems = 35
        Me.comzWaehrung.Name = "comzWaehrung"
        Me.comzWaehrung.Size = New System.Drawing.Size(53, 23)
        Me.comzWaehrung.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 107)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(87, 15)
        Me.Label13.TabIndex = 599
        Me.Label13.Text = "Kontowährung"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.but_WahlNeu.Location = New System.Drawing.Point(337, 50)
        Me.but_WahlNeu.Name = "but_WahlNeu"
        Me.but_WahlNeu.Size = New System.Drawing.Size(24, 21)
        Me.but_WahlNeu.TabIndex = 2
        Me.but_WahlNeu.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(4, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 15)
        Me.Label15.TabIndex = 106
        Me.Label15.Text = "Konto Nr."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Vertragspartner.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(130, 50)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(208, 21)
        Me.lbl_Vertragspartner.TabIndex = 1
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Vertragsnummer
        '
        Me.txt_Vertragsnummer.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Vertragsnummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vertragsnummer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Vertragsnummer.Location = New System.Drawing.Point(130, 23)
        Me.txt_Vertragsnummer.Name = "txt_Vertragsnummer"
        Me.txt_Vertragsnummer.Size = New System.Drawing.Size(230, 21)
        Me.txt_Vertragsnummer.TabIndex = 0
        '
        'but_Details
        '
        Me.but_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details.FlatAppearance.BorderSize = 0
        Me.but_Details.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_Details.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_Details.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Details.Image = CType(resources.GetObject("but_Details.Image"), System.Drawing.Image)
        Me.but_Details.Location = New System.Drawing.Point(370, 51)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(21, 21)
        Me.but_Details.TabIndex = 598
        Me.but_Details.TabStop = False
        Me.but_Details.UseVisualStyleBackColor = True
        Me.but_Details.Visible = False
        '
        'comiVertragseigner
        '
        Me.comiVertragseigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragseigner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragseigner.Location = New System.Drawing.Point(130, 77)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(230, 23)
        Me.comiVertragseigner.TabIndex = 2
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(5, 80)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(81, 15)
        Me.Label21.TabIndex = 115
        Me.Label21.Text = "Kontoinhaber"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(4, 53)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 15)
        Me.Label10.TabIndex = 105
        Me.Label10.Text = "Bank, Sparkasse"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.lbl_VerwendungText)
        Me.GroupControl3.Controls.Add(Me.but_VwzDetails)
        Me.GroupControl3.Controls.Add(Me.comiSicherheit)
        Me.GroupControl3.Controls.Add(Me.Label19)
        Me.GroupControl3.Controls.Add(Me.Label23)
        Me.GroupControl3.Controls.Add(Me.but_InfoSicherheit)
        Me.GroupControl3.Controls.Add(Me.comiVerwendung)
        Me.GroupControl3.Location = New System.Drawing.Point(419, 6)
        Me.GroupControl3.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(410, 137)
        Me.GroupControl3.TabIndex = 3
        Me.GroupControl3.Text = " Zuordnungen"
        '
        'lbl_VerwendungText
        '
        Me.lbl_VerwendungText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VerwendungText.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_VerwendungText.Location = New System.Drawing.Point(5, 77)
        Me.lbl_VerwendungText.Name = "lbl_VerwendungText"
        Me.lbl_VerwendungText.Size = New System.Drawing.Size(365, 18)
        Me.lbl_VerwendungText.TabIndex = 793
        Me.lbl_VerwendungText.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_VerwendungText.Visible = False
        '
        'but_VwzDetails
        '
        Me.but_VwzDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VwzDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_VwzDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_VwzDetails.Location = New System.Drawing.Point(320, 49)
        Me.but_VwzDetails.Name = "but_VwzDetails"
        Me.but_VwzDetails.Size = New System.Drawing.Size(50, 25)
        Me.but_VwzDetails.TabIndex = 598
        Me.but_VwzDetails.TabStop = False
        Me.but_VwzDetails.Text = "Details"
        Me.but_VwzDetails.UseVisualStyleBackColor = True
        Me.but_VwzDetails.Visible = False
        '
        'comiSicherheit
        '
        Me.comiSicherheit.BackColor = System.Drawing.SystemColors.Window
        Me.comiSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiSicherheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiSicherheit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiSicherheit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiSicherheit.Location = New System.Drawing.Point(130, 23)
        Me.comiSicherheit.Name = "comiSicherheit"
        Me.comiSicherheit.Size = New System.Drawing.Size(240, 23)
        Me.comiSicherheit.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(5, 49)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(119, 23)
        Me.Label19.TabIndex = 596
        Me.Label19.Text = "Verwendungszweck"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DimGray
        Me.Label23.Location = New System.Drawing.Point(5, 23)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(119, 21)
        Me.Label23.TabIndex = 533
        Me.Label23.Text = "Risikoklasse"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_InfoSicherheit
        '
        Me.but_InfoSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoSicherheit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoSicherheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoSicherheit.Location = New System.Drawing.Point(374, 23)
        Me.but_InfoSicherheit.Name = "but_InfoSicherheit"
        Me.but_InfoSicherheit.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoSicherheit.TabIndex = 5
        Me.but_InfoSicherheit.TabStop = False
        Me.but_InfoSicherheit.Text = "i"
        Me.but_InfoSicherheit.UseVisualStyleBackColor = True
        '
        'comiVerwendung
        '
        Me.comiVerwendung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVerwendung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVerwendung.FormattingEnabled = True
        Me.comiVerwendung.Location = New System.Drawing.Point(130, 50)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.Size = New System.Drawing.Size(240, 23)
        Me.comiVerwendung.TabIndex = 1
        '
        'But_InHistorieUebernehmen
        '
        Me.But_InHistorieUebernehmen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_InHistorieUebernehmen.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.But_InHistorieUebernehmen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.But_InHistorieUebernehmen.Location = New System.Drawing.Point(3, 149)
        Me.But_InHistorieUebernehmen.Name = "But_InHistorieUebernehmen"
        Me.But_InHistorieUebernehmen.Size = New System.Drawing.Size(410, 38)
        Me.But_InHistorieUebernehmen.TabIndex = 1
        Me.But_InHistorieUebernehmen.Text = "Vor der Erfassung einer neuen Festgeldanlage, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "die alten Daten in die Historie " & _
            "übernehmen."
        Me.But_InHistorieUebernehmen.UseVisualStyleBackColor = True
        Me.But_InHistorieUebernehmen.Visible = False
        '
        'lbl_KreditSicherheit
        '
        Me.lbl_KreditSicherheit.BackColor = System.Drawing.SystemColors.Info
        Me.lbl_KreditSicherheit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_KreditSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_KreditSicherheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KreditSicherheit.Location = New System.Drawing.Point(419, 149)
        Me.lbl_KreditSicherheit.Name = "lbl_KreditSicherheit"
        Me.lbl_KreditSicherheit.Size = New System.Drawing.Size(410, 38)
        Me.lbl_KreditSicherheit.TabIndex = 4
        Me.lbl_KreditSicherheit.Text = "Dient als Sicherheit für Kredit/Darlehen (anklicken für Details)"
        Me.lbl_KreditSicherheit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_KreditSicherheit.Visible = False
        '
        'TabPageZPChart
        '
        Me.TabPageZPChart.BackColor = System.Drawing.Color.White
        Me.TabPageZPChart.Controls.Add(Me.PanelDiaZP)
        Me.TabPageZPChart.Location = New System.Drawing.Point(4, 26)
        Me.TabPageZPChart.Name = "TabPageZPChart"
        Me.TabPageZPChart.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageZPChart.Size = New System.Drawing.Size(834, 591)
        Me.TabPageZPChart.TabIndex = 6
        Me.TabPageZPChart.Text = "Diagramm / Zahlungsplan"
        '
        'PanelDiaZP
        '
        Me.PanelDiaZP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDiaZP.Location = New System.Drawing.Point(3, 3)
        Me.PanelDiaZP.Name = "PanelDiaZP"
        Me.PanelDiaZP.Size = New System.Drawing.Size(828, 585)
        Me.PanelDiaZP.TabIndex = 0
        '
        'TabPageHistorie
        '
        Me.TabPageHistorie.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageHistorie.Controls.Add(Me.DGV_Historie)
        Me.TabPageHistorie.Controls.Add(Me.Label12)
        Me.TabPageHistorie.Controls.Add(Me.Panel4)
        Me.TabPageHistorie.Controls.Add(Me.Label37)
        Me.TabPageHistorie.Location = New System.Drawing.Point(4, 26)
        Me.TabPageHistorie.Name = "TabPageHistorie"
        Me.TabPageHistorie.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageHistorie.Size = New System.Drawing.Size(834, 591)
        Me.TabPageHistorie.TabIndex = 7
        Me.TabPageHistorie.Text = "Historie"
        '
        'DGV_Historie
        '
        Me.DGV_Historie.AllowUserToAddRows = False
        Me.DGV_Historie.AllowUserToDeleteRows = False
        Me.DGV_Historie.AllowUserToResizeRows = False
        Me.DGV_Historie.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Historie.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Historie.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV_Historie.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_Historie.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_Historie.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Ab, Me.Bis, Me.Monate, Me.Betrag, Me.Whrg, Me.Zinssatz, Me.Ertrag, Me.ErtragNetto, Me.kursgewinn, Me.dummy})
        Me.DGV_Historie.ContextMenuStrip = Me.ContextMenuStripErtraege
        Me.DGV_Historie.GridColor = System.Drawing.Color.WhiteSmoke
        Me.DGV_Historie.Location = New System.Drawing.Point(6, 88)
        Me.DGV_Historie.MultiSelect = False
        Me.DGV_Historie.Name = "DGV_Historie"
        Me.DGV_Historie.ReadOnly = True
        Me.DGV_Historie.RowHeadersVisible = False
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_Historie.RowsDefaultCellStyle = DataGridViewCellStyle41
        Me.DGV_Historie.RowTemplate.Height = 20
        Me.DGV_Historie.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Historie.Size = New System.Drawing.Size(822, 455)
        Me.DGV_Historie.TabIndex = 5
        '
        'Ab
        '
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle42.Format = "d"
        DataGridViewCellStyle42.NullValue = Nothing
        Me.Ab.DefaultCellStyle = DataGridViewCellStyle42
        Me.Ab.HeaderText = "ab"
        Me.Ab.Name = "Ab"
        Me.Ab.ReadOnly = True
        Me.Ab.Width = 80
        '
        'Bis
        '
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle43.Format = "d"
        DataGridViewCellStyle43.NullValue = Nothing
        Me.Bis.DefaultCellStyle = DataGridViewCellStyle43
        Me.Bis.HeaderText = "bis"
        Me.Bis.Name = "Bis"
        Me.Bis.ReadOnly = True
        Me.Bis.Width = 80
        '
        'Monate
        '
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.Format = "N0"
        DataGridViewCellStyle44.NullValue = Nothing
        Me.Monate.DefaultCellStyle = DataGridViewCellStyle44
        Me.Monate.HeaderText = "Monate"
        Me.Monate.Name = "Monate"
        Me.Monate.ReadOnly = True
        Me.Monate.Width = 50
        '
        'Betrag
        '
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle45.Format = "N2"
        DataGridViewCellStyle45.NullValue = "0"
        Me.Betrag.DefaultCellStyle = DataGridViewCellStyle45
        Me.Betrag.HeaderText = "Betrag"
        Me.Betrag.Name = "Betrag"
        Me.Betrag.ReadOnly = True
        '
        'Whrg
        '
        Me.Whrg.HeaderText = "Whrg"
        Me.Whrg.Name = "Whrg"
        Me.Whrg.ReadOnly = True
        Me.Whrg.Width = 60
        '
        'Zinssatz
        '
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle46.Format = "###0.000 %"
        DataGridViewCellStyle46.NullValue = Nothing
        Me.Zinssatz.DefaultCellStyle = DataGridViewCellStyle46
        Me.Zinssatz.HeaderText = "Zinssatz"
        Me.Zinssatz.Name = "Zinssatz"
        Me.Zinssatz.ReadOnly = True
        Me.Zinssatz.Width = 75
        '
        'Ertrag
        '
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle47.Format = "N2"
        DataGridViewCellStyle47.NullValue = Nothing
        Me.Ertrag.DefaultCellStyle = DataGridViewCellStyle47
        Me.Ertrag.HeaderText = "Zinsertrag Brutto €"
        Me.Ertrag.Name = "Ertrag"
        Me.Ertrag.ReadOnly = True
        '
        'ErtragNetto
        '
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle48.Format = "N2"
        DataGridViewCellStyle48.NullValue = Nothing
        Me.ErtragNetto.DefaultCellStyle = DataGridViewCellStyle48
        Me.ErtragNetto.HeaderText = "Zinsertrag Netto €"
        Me.ErtragNetto.Name = "ErtragNetto"
        Me.ErtragNetto.ReadOnly = True
        '
        'kursgewinn
        '
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle49.Format = "N2"
        DataGridViewCellStyle49.NullValue = Nothing
        Me.kursgewinn.DefaultCellStyle = DataGridViewCellStyle49
        Me.kursgewinn.HeaderText = "Kursgewinn €"
        Me.kursgewinn.Name = "kursgewinn"
        Me.kursgewinn.ReadOnly = True
        '
        'dummy
        '
        Me.dummy.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dummy.HeaderText = ""
        Me.dummy.Name = "dummy"
        Me.dummy.ReadOnly = True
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
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(10)
        Me.Label12.Size = New System.Drawing.Size(828, 46)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = resources.GetString("Label12.Text")
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.Controls.Add(Me.LabelSuKG)
        Me.Panel4.Controls.Add(Me.labelSuZE)
        Me.Panel4.Controls.Add(Me.but_LoeschenHistorie)
        Me.Panel4.Controls.Add(Me.but_AendernHistorie)
        Me.Panel4.Controls.Add(Me.But_NeuHistorie)
        Me.Panel4.Location = New System.Drawing.Point(3, 548)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(829, 35)
        Me.Panel4.TabIndex = 3
        '
        'LabelSuKG
        '
        Me.LabelSuKG.BackColor = System.Drawing.Color.White
        Me.LabelSuKG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelSuKG.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSuKG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSuKG.Location = New System.Drawing.Point(645, 7)
        Me.LabelSuKG.Name = "LabelSuKG"
        Me.LabelSuKG.Size = New System.Drawing.Size(100, 21)
        Me.LabelSuKG.TabIndex = 606
        Me.LabelSuKG.Text = "0,00"
        Me.LabelSuKG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.LabelSuKG, "Summe Kursgewinne")
        '
        'labelSuZE
        '
        Me.labelSuZE.BackColor = System.Drawing.Color.White
        Me.labelSuZE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labelSuZE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelSuZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labelSuZE.Location = New System.Drawing.Point(543, 7)
        Me.labelSuZE.Name = "labelSuZE"
        Me.labelSuZE.Size = New System.Drawing.Size(100, 21)
        Me.labelSuZE.TabIndex = 605
        Me.labelSuZE.Text = "0,00"
        Me.labelSuZE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.labelSuZE, "Zinsertrag netto")
        '
        'but_LoeschenHistorie
        '
        Me.but_LoeschenHistorie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_LoeschenHistorie.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_LoeschenHistorie.Location = New System.Drawing.Point(175, 6)
        Me.but_LoeschenHistorie.Name = "but_LoeschenHistorie"
        Me.but_LoeschenHistorie.Size = New System.Drawing.Size(80, 23)
        Me.but_LoeschenHistorie.TabIndex = 7
        Me.but_LoeschenHistorie.Text = "Löschen"
        '
        'but_AendernHistorie
        '
        Me.but_AendernHistorie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AendernHistorie.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_AendernHistorie.Location = New System.Drawing.Point(89, 6)
        Me.but_AendernHistorie.Name = "but_AendernHistorie"
        Me.but_AendernHistorie.Size = New System.Drawing.Size(80, 23)
        Me.but_AendernHistorie.TabIndex = 7
        Me.but_AendernHistorie.Text = "Ändern"
        '
        'But_NeuHistorie
        '
        Me.But_NeuHistorie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_NeuHistorie.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_NeuHistorie.Location = New System.Drawing.Point(3, 6)
        Me.But_NeuHistorie.Name = "But_NeuHistorie"
        Me.But_NeuHistorie.Size = New System.Drawing.Size(80, 23)
        Me.But_NeuHistorie.TabIndex = 7
        Me.But_NeuHistorie.Text = "Neu eintragen"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label37.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(3, 3)
        Me.Label37.Name = "Label37"
        Me.Label37.Padding = New System.Windows.Forms.Padding(10)
        Me.Label37.Size = New System.Drawing.Size(828, 36)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "Historie der Festgeldanlagen auf diesem Konto"
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDokumente.Size = New System.Drawing.Size(834, 591)
        Me.TabPageDokumente.TabIndex = 1
        Me.TabPageDokumente.Text = "Dokumente"
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.BackColor = System.Drawing.Color.White
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageInformationen.Size = New System.Drawing.Size(834, 591)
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
        Me.chk_KontoAufgeloest.Location = New System.Drawing.Point(694, 0)
        Me.chk_KontoAufgeloest.Name = "chk_KontoAufgeloest"
        Me.chk_KontoAufgeloest.Size = New System.Drawing.Size(150, 30)
        Me.chk_KontoAufgeloest.TabIndex = 7
        Me.chk_KontoAufgeloest.Text = "Konto aufgelöst"
        Me.chk_KontoAufgeloest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_KontoAufgeloest.UseVisualStyleBackColor = False
        Me.chk_KontoAufgeloest.Visible = False
        '
        'but_weiter
        '
        Me.but_weiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_weiter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_weiter.Location = New System.Drawing.Point(408, 666)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Size = New System.Drawing.Size(75, 23)
        Me.but_weiter.TabIndex = 407
        Me.but_weiter.TabStop = False
        Me.but_weiter.Text = " weiter >"
        '
        'but_zurueck
        '
        Me.but_zurueck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_zurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueck.Enabled = False
        Me.but_zurueck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_zurueck.Location = New System.Drawing.Point(327, 666)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Size = New System.Drawing.Size(75, 23)
        Me.but_zurueck.TabIndex = 406
        Me.but_zurueck.TabStop = False
        Me.but_zurueck.Text = "< zurück"
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(761, 666)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_abbrechen.TabIndex = 2
        Me.but_abbrechen.Text = "&Abbrechen"
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Location = New System.Drawing.Point(681, 666)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(75, 23)
        Me.but_ok.TabIndex = 1
        Me.but_ok.Text = "&OK"
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(549, 667)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(126, 23)
        Me.lbl_LoeschFrage.TabIndex = 408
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
        Me.but_KontoAufloesen.Location = New System.Drawing.Point(145, 666)
        Me.but_KontoAufloesen.Name = "but_KontoAufloesen"
        Me.but_KontoAufloesen.Size = New System.Drawing.Size(100, 23)
        Me.but_KontoAufloesen.TabIndex = 410
        Me.but_KontoAufloesen.TabStop = False
        Me.but_KontoAufloesen.Text = "Konto auflösen"
        Me.but_KontoAufloesen.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(6, 666)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(52, 23)
        Me.but_Hilfe.TabIndex = 409
        Me.but_Hilfe.Text = "Hilfe"
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Image = My.Resources.Resources.DeleteHS
        Me.but_loeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_loeschen.Location = New System.Drawing.Point(64, 666)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(75, 23)
        Me.but_loeschen.TabIndex = 405
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "Löschen "
        Me.but_loeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'Form_Festgeld
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(844, 697)
        Me.Controls.Add(Me.chk_KontoAufgeloest)
        Me.Controls.Add(Me.but_KontoAufloesen)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Lbl_Uebs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "festgeld.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(850, 725)
        Me.Name = "Form_Festgeld"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Festgeld"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageKonto.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.num_Monate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.TabPageZPChart.ResumeLayout(False)
        Me.TabPageHistorie.ResumeLayout(False)
        CType(Me.DGV_Historie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripErtraege.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
