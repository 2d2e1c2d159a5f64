Partial Class Form_Finanzierungsschatz
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Finanzierungsschatz))
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem71 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem37 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipTitleItem72 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem73 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem38 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem74 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem40 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipTitleItem75 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Me.lbl_Uebs = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage_Daten = New System.Windows.Forms.TabPage
        Me.lbl_KreditSicherheit = New System.Windows.Forms.Label
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.lbl_Bezeichnung = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.comiArt1 = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtdVertragsende = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblZ1 = New System.Windows.Forms.Label
        Me.Txt_ISIN = New System.Windows.Forms.TextBox
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtPZinssatz1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtdStartdatum = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtwStartwert = New System.Windows.Forms.TextBox
        Me.but_Berechnen = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.but_Nominalbetrag_berechnen = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtwEndWert = New System.Windows.Forms.TextBox
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtwAnlage = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtwEndwert2 = New System.Windows.Forms.TextBox
        Me.LblwErtragAktuell = New System.Windows.Forms.Label
        Me.lbl_WertEnde = New System.Windows.Forms.Label
        Me.lblwSteuernMaxAktuell = New System.Windows.Forms.Label
        Me.txtwZinsen = New System.Windows.Forms.TextBox
        Me.lblwKursgewinnAktuell = New System.Windows.Forms.Label
        Me.txtpEffZins = New System.Windows.Forms.TextBox
        Me.lbl_Zinsen = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.LblwErtrag = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblwEndstand = New System.Windows.Forms.Label
        Me.txtwWertAktuell = New System.Windows.Forms.TextBox
        Me.lblwInvestiert = New System.Windows.Forms.Label
        Me.txtdWertdatum = New System.Windows.Forms.TextBox
        Me.lblwSteuernMax = New System.Windows.Forms.Label
        Me.lblwKursgewinn = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.lbl_VerwendungText = New System.Windows.Forms.Label
        Me.but_VwzDetails = New System.Windows.Forms.Button
        Me.Com_Portfolio = New System.Windows.Forms.ComboBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.comiVerwendung = New System.Windows.Forms.ComboBox
        Me.comiDepot = New System.Windows.Forms.ComboBox
        Me.but_InfoDepot = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.txt_Memo = New System.Windows.Forms.TextBox
        Me.TabPageZPChart = New System.Windows.Forms.TabPage
        Me.PanelDiaZP = New System.Windows.Forms.Panel
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.chk_KontoAufgeloest = New System.Windows.Forms.CheckBox
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.but_zurueck = New System.Windows.Forms.Button
        Me.but_speichern = New System.Windows.Forms.Button
        Me.but_weiter = New System.Windows.Forms.Button
        Me.but_ok = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_KontoAufloesen = New System.Windows.Forms.Button
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage_Daten.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        Me.TabPageZPChart.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Uebs
        '
        Me.lbl_Uebs.BackColor = System.Drawing.Color.Cornsilk
        Me.lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Uebs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(862, 30)
        Me.lbl_Uebs.TabIndex = 245
        Me.lbl_Uebs.Text = " Finanzierungsschätze des Bundes"
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage_Daten)
        Me.TabControl1.Controls.Add(Me.TabPageZPChart)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.ItemSize = New System.Drawing.Size(59, 22)
        Me.TabControl1.Location = New System.Drawing.Point(1, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(861, 610)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage_Daten
        '
        Me.TabPage_Daten.AutoScroll = True
        Me.TabPage_Daten.BackColor = System.Drawing.Color.White
        Me.TabPage_Daten.Controls.Add(Me.lbl_KreditSicherheit)
        Me.TabPage_Daten.Controls.Add(Me.GroupControl1)
        Me.TabPage_Daten.Controls.Add(Me.GroupControl2)
        Me.TabPage_Daten.Controls.Add(Me.GroupControl4)
        Me.TabPage_Daten.Controls.Add(Me.GroupControl5)
        Me.TabPage_Daten.Controls.Add(Me.GroupControl7)
        Me.TabPage_Daten.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Daten.Name = "TabPage_Daten"
        Me.TabPage_Daten.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Daten.Size = New System.Drawing.Size(853, 580)
        Me.TabPage_Daten.TabIndex = 0
        Me.TabPage_Daten.Text = "   Daten   "
        '
        'lbl_KreditSicherheit
        '
        Me.lbl_KreditSicherheit.BackColor = System.Drawing.SystemColors.Info
        Me.lbl_KreditSicherheit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_KreditSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_KreditSicherheit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KreditSicherheit.Location = New System.Drawing.Point(429, 419)
        Me.lbl_KreditSicherheit.Name = "lbl_KreditSicherheit"
        Me.lbl_KreditSicherheit.Size = New System.Drawing.Size(420, 48)
        Me.lbl_KreditSicherheit.TabIndex = 0
        Me.lbl_KreditSicherheit.Text = "Dient als Sicherheit für Kredit/Darlehen (anklicken für Details)"
        Me.lbl_KreditSicherheit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_KreditSicherheit.Visible = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.lbl_Bezeichnung)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.GroupControl1.Controls.Add(Me.comiArt1)
        Me.GroupControl1.Controls.Add(Me.Label19)
        Me.GroupControl1.Controls.Add(Me.TxtdVertragsende)
        Me.GroupControl1.Controls.Add(Me.Label5)
        Me.GroupControl1.Controls.Add(Me.lblZ1)
        Me.GroupControl1.Controls.Add(Me.Txt_ISIN)
        Me.GroupControl1.Controls.Add(Me.lbl_Vertragspartner)
        Me.GroupControl1.Controls.Add(Me.Label7)
        Me.GroupControl1.Controls.Add(Me.TxtPZinssatz1)
        Me.GroupControl1.Controls.Add(Me.Label9)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 6)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(420, 182)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = " Wertpapier"
        '
        'lbl_Bezeichnung
        '
        Me.lbl_Bezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bezeichnung.Location = New System.Drawing.Point(142, 52)
        Me.lbl_Bezeichnung.Name = "lbl_Bezeichnung"
        Me.lbl_Bezeichnung.Size = New System.Drawing.Size(164, 21)
        Me.lbl_Bezeichnung.TabIndex = 314
        Me.lbl_Bezeichnung.Text = "Finanzierungsschätze"
        Me.lbl_Bezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(5, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 23)
        Me.Label13.TabIndex = 313
        Me.Label13.Text = "Emittent"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiArt1
        '
        Me.comiArt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiArt1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiArt1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiArt1.FormattingEnabled = True
        Me.comiArt1.Location = New System.Drawing.Point(145, 77)
        Me.comiArt1.Name = "comiArt1"
        Me.comiArt1.Size = New System.Drawing.Size(135, 23)
        Me.comiArt1.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(249, 127)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(21, 21)
        Me.Label19.TabIndex = 284
        Me.Label19.Text = "%"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtdVertragsende
        '
        Me.TxtdVertragsende.BackColor = System.Drawing.SystemColors.Window
        Me.TxtdVertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtdVertragsende.Location = New System.Drawing.Point(145, 151)
        Me.TxtdVertragsende.Name = "TxtdVertragsende"
        Me.TxtdVertragsende.Size = New System.Drawing.Size(100, 21)
        Me.TxtdVertragsende.TabIndex = 4
        Me.TxtdVertragsende.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(5, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 21)
        Me.Label5.TabIndex = 244
        Me.Label5.Text = "Laufzeit"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblZ1
        '
        Me.lblZ1.BackColor = System.Drawing.Color.Transparent
        Me.lblZ1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZ1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZ1.Location = New System.Drawing.Point(5, 127)
        Me.lblZ1.Name = "lblZ1"
        Me.lblZ1.Size = New System.Drawing.Size(110, 21)
        Me.lblZ1.TabIndex = 266
        Me.lblZ1.Text = "Verkaufszinssatz"
        Me.lblZ1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ISIN
        '
        Me.Txt_ISIN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_ISIN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ISIN.Location = New System.Drawing.Point(145, 103)
        Me.Txt_ISIN.Name = "Txt_ISIN"
        Me.Txt_ISIN.Size = New System.Drawing.Size(100, 21)
        Me.Txt_ISIN.TabIndex = 2
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(142, 30)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(184, 21)
        Me.lbl_Vertragspartner.TabIndex = 0
        Me.lbl_Vertragspartner.Text = "Bundesrepublik Deutschland"
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(5, 151)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 21)
        Me.Label7.TabIndex = 252
        Me.Label7.Text = "Fällig am"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPZinssatz1
        '
        Me.TxtPZinssatz1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPZinssatz1.Location = New System.Drawing.Point(145, 127)
        Me.TxtPZinssatz1.Name = "TxtPZinssatz1"
        Me.TxtPZinssatz1.Size = New System.Drawing.Size(100, 21)
        Me.TxtPZinssatz1.TabIndex = 3
        Me.TxtPZinssatz1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(5, 102)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 23)
        Me.Label9.TabIndex = 264
        Me.Label9.Text = "ISIN"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 23)
        Me.Label1.TabIndex = 263
        Me.Label1.Text = "Bezeichnung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.Label8)
        Me.GroupControl2.Controls.Add(Me.txtdStartdatum)
        Me.GroupControl2.Controls.Add(Me.Label29)
        Me.GroupControl2.Controls.Add(Me.txtwStartwert)
        Me.GroupControl2.Controls.Add(Me.but_Berechnen)
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.GroupControl2.Controls.Add(Me.but_Nominalbetrag_berechnen)
        Me.GroupControl2.Controls.Add(Me.Label6)
        Me.GroupControl2.Controls.Add(Me.txtwEndWert)
        Me.GroupControl2.Location = New System.Drawing.Point(3, 194)
        Me.GroupControl2.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(420, 219)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = " Kaufdaten"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(5, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(132, 36)
        Me.Label8.TabIndex = 249
        Me.Label8.Text = "Betrag Nominal (Rückzahlungswert)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label8, "Betrag, der bei Fälligkeit zurückbezahlt wird")
        '
        'txtdStartdatum
        '
        Me.txtdStartdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdStartdatum.Location = New System.Drawing.Point(145, 64)
        Me.txtdStartdatum.Name = "txtdStartdatum"
        Me.txtdStartdatum.Size = New System.Drawing.Size(100, 21)
        Me.txtdStartdatum.TabIndex = 2
        Me.txtdStartdatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(5, 89)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(93, 21)
        Me.Label29.TabIndex = 299
        Me.Label29.Text = "Kaufpreis ca."
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwStartwert
        '
        Me.txtwStartwert.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtwStartwert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwStartwert.Location = New System.Drawing.Point(145, 91)
        Me.txtwStartwert.Name = "txtwStartwert"
        Me.txtwStartwert.ReadOnly = True
        Me.txtwStartwert.Size = New System.Drawing.Size(100, 21)
        Me.txtwStartwert.TabIndex = 3
        Me.txtwStartwert.TabStop = False
        Me.txtwStartwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but_Berechnen
        '
        Me.but_Berechnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Berechnen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Berechnen.Image = CType(resources.GetObject("but_Berechnen.Image"), System.Drawing.Image)
        Me.but_Berechnen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Berechnen.Location = New System.Drawing.Point(252, 88)
        Me.but_Berechnen.Name = "but_Berechnen"
        Me.but_Berechnen.Size = New System.Drawing.Size(100, 23)
        Me.but_Berechnen.TabIndex = 4
        Me.but_Berechnen.Text = "   berechnen"
        Me.but_Berechnen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(3, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 21)
        Me.Label3.TabIndex = 250
        Me.Label3.Text = "Abrechnungsdatum"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Nominalbetrag_berechnen
        '
        Me.but_Nominalbetrag_berechnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Nominalbetrag_berechnen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Nominalbetrag_berechnen.Image = CType(resources.GetObject("but_Nominalbetrag_berechnen.Image"), System.Drawing.Image)
        Me.but_Nominalbetrag_berechnen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Nominalbetrag_berechnen.Location = New System.Drawing.Point(251, 28)
        Me.but_Nominalbetrag_berechnen.Name = "but_Nominalbetrag_berechnen"
        Me.but_Nominalbetrag_berechnen.Size = New System.Drawing.Size(29, 23)
        Me.but_Nominalbetrag_berechnen.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.but_Nominalbetrag_berechnen, "Nominalbetrag ermitteln")
        Me.but_Nominalbetrag_berechnen.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(13, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 21)
        Me.Label6.TabIndex = 251
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwEndWert
        '
        Me.txtwEndWert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwEndWert.Location = New System.Drawing.Point(145, 29)
        Me.txtwEndWert.Name = "txtwEndWert"
        Me.txtwEndWert.Size = New System.Drawing.Size(100, 21)
        Me.txtwEndWert.TabIndex = 0
        Me.txtwEndWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.Label14)
        Me.GroupControl4.Controls.Add(Me.txtwAnlage)
        Me.GroupControl4.Controls.Add(Me.Label43)
        Me.GroupControl4.Controls.Add(Me.Label4)
        Me.GroupControl4.Controls.Add(Me.Label42)
        Me.GroupControl4.Controls.Add(Me.txtwEndwert2)
        Me.GroupControl4.Controls.Add(Me.LblwErtragAktuell)
        Me.GroupControl4.Controls.Add(Me.lbl_WertEnde)
        Me.GroupControl4.Controls.Add(Me.lblwSteuernMaxAktuell)
        Me.GroupControl4.Controls.Add(Me.txtwZinsen)
        Me.GroupControl4.Controls.Add(Me.lblwKursgewinnAktuell)
        Me.GroupControl4.Controls.Add(Me.txtpEffZins)
        Me.GroupControl4.Controls.Add(Me.lbl_Zinsen)
        Me.GroupControl4.Controls.Add(Me.Label28)
        Me.GroupControl4.Controls.Add(Me.Label17)
        Me.GroupControl4.Controls.Add(Me.LblwErtrag)
        Me.GroupControl4.Controls.Add(Me.Label25)
        Me.GroupControl4.Controls.Add(Me.lblwEndstand)
        Me.GroupControl4.Controls.Add(Me.txtwWertAktuell)
        Me.GroupControl4.Controls.Add(Me.lblwInvestiert)
        Me.GroupControl4.Controls.Add(Me.txtdWertdatum)
        Me.GroupControl4.Controls.Add(Me.lblwSteuernMax)
        Me.GroupControl4.Controls.Add(Me.lblwKursgewinn)
        Me.GroupControl4.Controls.Add(Me.Label11)
        Me.GroupControl4.Controls.Add(Me.Label23)
        Me.GroupControl4.Controls.Add(Me.Label21)
        Me.GroupControl4.Location = New System.Drawing.Point(429, 194)
        Me.GroupControl4.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(420, 219)
        Me.GroupControl4.TabIndex = 4
        Me.GroupControl4.Text = " Aktuell"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(297, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(117, 15)
        Me.Label14.TabIndex = 150
        Me.Label14.Text = "(sind ausgeblendet)"
        Me.Label14.Visible = False
        '
        'txtwAnlage
        '
        Me.txtwAnlage.BackColor = System.Drawing.SystemColors.Control
        Me.txtwAnlage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwAnlage.Location = New System.Drawing.Point(145, 29)
        Me.txtwAnlage.Name = "txtwAnlage"
        Me.txtwAnlage.ReadOnly = True
        Me.txtwAnlage.Size = New System.Drawing.Size(100, 21)
        Me.txtwAnlage.TabIndex = 0
        Me.txtwAnlage.TabStop = False
        Me.txtwAnlage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(351, 138)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(47, 15)
        ToolTipTitleItem71.Text = """Aktuell""  beim Finanzierungsschatz"
        ToolTipItem37.LeftIndent = 6
        ToolTipItem37.Text = resources.GetString("ToolTipItem1.Text")
        ToolTipTitleItem72.LeftIndent = 6
        ToolTipTitleItem72.Text = "Finanzierungsschätze können während der Laufzeit nicht veräußert oder zurückgege" & _
            "ben werden!"
        SuperToolTip7.Items.Add(ToolTipTitleItem71)
        SuperToolTip7.Items.Add(ToolTipItem37)
        SuperToolTip7.Items.Add(ToolTipTitleItem72)
        Me.ToolTipController1.SetSuperTip(Me.Label43, SuperToolTip7)
        Me.Label43.TabIndex = 149
        Me.Label43.Text = "Aktuell³"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(10, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 21)
        Me.Label4.TabIndex = 333
        Me.Label4.Text = "Anlagebetrag"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(155, 138)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(89, 15)
        Me.Label42.TabIndex = 148
        Me.Label42.Text = "Gesamtlaufzeit"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwEndwert2
        '
        Me.txtwEndwert2.BackColor = System.Drawing.SystemColors.Control
        Me.txtwEndwert2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwEndwert2.Location = New System.Drawing.Point(145, 77)
        Me.txtwEndwert2.Name = "txtwEndwert2"
        Me.txtwEndwert2.ReadOnly = True
        Me.txtwEndwert2.Size = New System.Drawing.Size(100, 21)
        Me.txtwEndwert2.TabIndex = 2
        Me.txtwEndwert2.TabStop = False
        Me.txtwEndwert2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblwErtragAktuell
        '
        Me.LblwErtragAktuell.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.LblwErtragAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblwErtragAktuell.Location = New System.Drawing.Point(308, 189)
        Me.LblwErtragAktuell.Margin = New System.Windows.Forms.Padding(0)
        Me.LblwErtragAktuell.Name = "LblwErtragAktuell"
        Me.LblwErtragAktuell.Size = New System.Drawing.Size(90, 17)
        Me.LblwErtragAktuell.TabIndex = 147
        Me.LblwErtragAktuell.Text = "0,00"
        Me.LblwErtragAktuell.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_WertEnde
        '
        Me.lbl_WertEnde.BackColor = System.Drawing.Color.Transparent
        Me.lbl_WertEnde.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_WertEnde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_WertEnde.Location = New System.Drawing.Point(10, 77)
        Me.lbl_WertEnde.Name = "lbl_WertEnde"
        Me.lbl_WertEnde.Size = New System.Drawing.Size(109, 21)
        Me.lbl_WertEnde.TabIndex = 301
        Me.lbl_WertEnde.Text = "Wert Laufzeitende"
        Me.lbl_WertEnde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblwSteuernMaxAktuell
        '
        Me.lblwSteuernMaxAktuell.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lblwSteuernMaxAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwSteuernMaxAktuell.Location = New System.Drawing.Point(308, 173)
        Me.lblwSteuernMaxAktuell.Margin = New System.Windows.Forms.Padding(0)
        Me.lblwSteuernMaxAktuell.Name = "lblwSteuernMaxAktuell"
        Me.lblwSteuernMaxAktuell.Size = New System.Drawing.Size(90, 17)
        Me.lblwSteuernMaxAktuell.TabIndex = 146
        Me.lblwSteuernMaxAktuell.Text = "0,00"
        Me.lblwSteuernMaxAktuell.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtwZinsen
        '
        Me.txtwZinsen.BackColor = System.Drawing.SystemColors.Control
        Me.txtwZinsen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwZinsen.Location = New System.Drawing.Point(145, 53)
        Me.txtwZinsen.Name = "txtwZinsen"
        Me.txtwZinsen.ReadOnly = True
        Me.txtwZinsen.Size = New System.Drawing.Size(100, 21)
        Me.txtwZinsen.TabIndex = 1
        Me.txtwZinsen.TabStop = False
        Me.txtwZinsen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblwKursgewinnAktuell
        '
        Me.lblwKursgewinnAktuell.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lblwKursgewinnAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwKursgewinnAktuell.Location = New System.Drawing.Point(308, 156)
        Me.lblwKursgewinnAktuell.Margin = New System.Windows.Forms.Padding(0)
        Me.lblwKursgewinnAktuell.Name = "lblwKursgewinnAktuell"
        Me.lblwKursgewinnAktuell.Size = New System.Drawing.Size(90, 17)
        ToolTipTitleItem73.Text = "Ertrag"
        ToolTipItem38.LeftIndent = 6
        ToolTipItem38.Text = resources.GetString("ToolTipItem2.Text")
        SuperToolTip8.Items.Add(ToolTipTitleItem73)
        SuperToolTip8.Items.Add(ToolTipItem38)
        Me.ToolTipController1.SetSuperTip(Me.lblwKursgewinnAktuell, SuperToolTip8)
        Me.lblwKursgewinnAktuell.TabIndex = 145
        Me.lblwKursgewinnAktuell.Text = "0,00"
        Me.lblwKursgewinnAktuell.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtpEffZins
        '
        Me.txtpEffZins.BackColor = System.Drawing.SystemColors.Control
        Me.txtpEffZins.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpEffZins.Location = New System.Drawing.Point(145, 101)
        Me.txtpEffZins.Name = "txtpEffZins"
        Me.txtpEffZins.ReadOnly = True
        Me.txtpEffZins.Size = New System.Drawing.Size(100, 21)
        Me.txtpEffZins.TabIndex = 3
        Me.txtpEffZins.TabStop = False
        Me.txtpEffZins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Zinsen
        '
        Me.lbl_Zinsen.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Zinsen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zinsen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Zinsen.Location = New System.Drawing.Point(10, 53)
        Me.lbl_Zinsen.Name = "lbl_Zinsen"
        Me.lbl_Zinsen.Size = New System.Drawing.Size(132, 21)
        Me.lbl_Zinsen.TabIndex = 331
        Me.lbl_Zinsen.Text = "+ Zinsen"
        Me.lbl_Zinsen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(11, 190)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(50, 15)
        Me.Label28.TabIndex = 142
        Me.Label28.Text = "= Ertrag"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(10, 103)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(135, 21)
        Me.Label17.TabIndex = 267
        Me.Label17.Text = "Rendite"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblwErtrag
        '
        Me.LblwErtrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.LblwErtrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblwErtrag.Location = New System.Drawing.Point(145, 189)
        Me.LblwErtrag.Margin = New System.Windows.Forms.Padding(0)
        Me.LblwErtrag.Name = "LblwErtrag"
        Me.LblwErtrag.Size = New System.Drawing.Size(100, 17)
        Me.LblwErtrag.TabIndex = 141
        Me.LblwErtrag.Text = "0,00"
        Me.LblwErtrag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(251, 101)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(21, 21)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "%"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblwEndstand
        '
        Me.lblwEndstand.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lblwEndstand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwEndstand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwEndstand.Location = New System.Drawing.Point(315, 91)
        Me.lblwEndstand.Margin = New System.Windows.Forms.Padding(0)
        Me.lblwEndstand.Name = "lblwEndstand"
        Me.lblwEndstand.Size = New System.Drawing.Size(100, 17)
        Me.lblwEndstand.TabIndex = 139
        Me.lblwEndstand.Text = "0,00"
        Me.lblwEndstand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblwEndstand.Visible = False
        '
        'txtwWertAktuell
        '
        Me.txtwWertAktuell.BackColor = System.Drawing.SystemColors.Control
        Me.txtwWertAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwWertAktuell.Location = New System.Drawing.Point(315, 23)
        Me.txtwWertAktuell.Name = "txtwWertAktuell"
        Me.txtwWertAktuell.ReadOnly = True
        Me.txtwWertAktuell.Size = New System.Drawing.Size(100, 21)
        Me.txtwWertAktuell.TabIndex = 6
        Me.txtwWertAktuell.TabStop = False
        Me.txtwWertAktuell.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtwWertAktuell.Visible = False
        '
        'lblwInvestiert
        '
        Me.lblwInvestiert.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lblwInvestiert.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwInvestiert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwInvestiert.Location = New System.Drawing.Point(315, 74)
        Me.lblwInvestiert.Margin = New System.Windows.Forms.Padding(0)
        Me.lblwInvestiert.Name = "lblwInvestiert"
        Me.lblwInvestiert.Size = New System.Drawing.Size(100, 17)
        Me.lblwInvestiert.TabIndex = 138
        Me.lblwInvestiert.Text = "0,00"
        Me.lblwInvestiert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblwInvestiert.Visible = False
        '
        'txtdWertdatum
        '
        Me.txtdWertdatum.BackColor = System.Drawing.SystemColors.Control
        Me.txtdWertdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdWertdatum.Location = New System.Drawing.Point(315, 50)
        Me.txtdWertdatum.Name = "txtdWertdatum"
        Me.txtdWertdatum.ReadOnly = True
        Me.txtdWertdatum.Size = New System.Drawing.Size(100, 21)
        Me.txtdWertdatum.TabIndex = 0
        Me.txtdWertdatum.TabStop = False
        Me.txtdWertdatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtdWertdatum.Visible = False
        '
        'lblwSteuernMax
        '
        Me.lblwSteuernMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lblwSteuernMax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwSteuernMax.Location = New System.Drawing.Point(145, 173)
        Me.lblwSteuernMax.Margin = New System.Windows.Forms.Padding(0)
        Me.lblwSteuernMax.Name = "lblwSteuernMax"
        Me.lblwSteuernMax.Size = New System.Drawing.Size(100, 17)
        Me.lblwSteuernMax.TabIndex = 137
        Me.lblwSteuernMax.Text = "0,00"
        Me.lblwSteuernMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblwKursgewinn
        '
        Me.lblwKursgewinn.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lblwKursgewinn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwKursgewinn.Location = New System.Drawing.Point(145, 156)
        Me.lblwKursgewinn.Margin = New System.Windows.Forms.Padding(0)
        Me.lblwKursgewinn.Name = "lblwKursgewinn"
        Me.lblwKursgewinn.Size = New System.Drawing.Size(100, 17)
        Me.lblwKursgewinn.TabIndex = 136
        Me.lblwKursgewinn.Text = "0,00"
        Me.lblwKursgewinn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 173)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 15)
        Me.Label11.TabIndex = 133
        Me.Label11.Text = "-  Steuern maximal*"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(11, 157)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 15)
        Me.Label23.TabIndex = 132
        Me.Label23.Text = "Ertrag"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(248, 157)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 15)
        Me.Label21.TabIndex = 131
        Me.Label21.Text = "brutto"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.lbl_VerwendungText)
        Me.GroupControl5.Controls.Add(Me.but_VwzDetails)
        Me.GroupControl5.Controls.Add(Me.Com_Portfolio)
        Me.GroupControl5.Controls.Add(Me.Label71)
        Me.GroupControl5.Controls.Add(Me.Label70)
        Me.GroupControl5.Controls.Add(Me.comiVerwendung)
        Me.GroupControl5.Controls.Add(Me.comiDepot)
        Me.GroupControl5.Controls.Add(Me.but_InfoDepot)
        Me.GroupControl5.Controls.Add(Me.Label22)
        Me.GroupControl5.Location = New System.Drawing.Point(429, 6)
        Me.GroupControl5.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(420, 182)
        Me.GroupControl5.TabIndex = 3
        Me.GroupControl5.Text = "Zuordnungen"
        '
        'lbl_VerwendungText
        '
        Me.lbl_VerwendungText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VerwendungText.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_VerwendungText.Location = New System.Drawing.Point(9, 127)
        Me.lbl_VerwendungText.Name = "lbl_VerwendungText"
        Me.lbl_VerwendungText.Size = New System.Drawing.Size(376, 17)
        Me.lbl_VerwendungText.TabIndex = 793
        Me.lbl_VerwendungText.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_VerwendungText.Visible = False
        '
        'but_VwzDetails
        '
        Me.but_VwzDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VwzDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_VwzDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_VwzDetails.Location = New System.Drawing.Point(335, 97)
        Me.but_VwzDetails.Name = "but_VwzDetails"
        Me.but_VwzDetails.Size = New System.Drawing.Size(50, 25)
        Me.but_VwzDetails.TabIndex = 600
        Me.but_VwzDetails.TabStop = False
        Me.but_VwzDetails.Text = "Details"
        Me.but_VwzDetails.UseVisualStyleBackColor = True
        Me.but_VwzDetails.Visible = False
        '
        'Com_Portfolio
        '
        Me.Com_Portfolio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Com_Portfolio.FormattingEnabled = True
        Me.Com_Portfolio.Location = New System.Drawing.Point(145, 61)
        Me.Com_Portfolio.MaxLength = 30
        Me.Com_Portfolio.Name = "Com_Portfolio"
        Me.Com_Portfolio.Size = New System.Drawing.Size(240, 23)
        ToolTipTitleItem74.Text = "Portfolio"
        ToolTipItem40.LeftIndent = 6
        ToolTipItem40.Text = "Sie können jedes Wertpapier einem virtuellen Portfolio zuordnen. Damit können Si" & _
            "e sich Wertpapierlisten nicht nur nach Depots, sondern auch nach dem „Portfolio" & _
            """ anzeigen lassen."
        ToolTipTitleItem75.LeftIndent = 6
        ToolTipTitleItem75.Text = "Wählen Sie das Portfolio aus dem Auswahlfeld oder erfassen Sie eine neue Portfol" & _
            "iobezeichnung."
        SuperToolTip9.Items.Add(ToolTipTitleItem74)
        SuperToolTip9.Items.Add(ToolTipItem40)
        SuperToolTip9.Items.Add(ToolTipTitleItem75)
        Me.ToolTipController1.SetSuperTip(Me.Com_Portfolio, SuperToolTip9)
        Me.Com_Portfolio.TabIndex = 1
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.DimGray
        Me.Label71.Location = New System.Drawing.Point(6, 101)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(124, 19)
        Me.Label71.TabIndex = 405
        Me.Label71.Text = "Verwendungszweck"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(6, 30)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(106, 15)
        Me.Label70.TabIndex = 355
        Me.Label70.Text = "verwahrt im Depot"
        '
        'comiVerwendung
        '
        Me.comiVerwendung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVerwendung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVerwendung.FormattingEnabled = True
        Me.comiVerwendung.Location = New System.Drawing.Point(145, 98)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.Size = New System.Drawing.Size(240, 23)
        Me.comiVerwendung.TabIndex = 2
        '
        'comiDepot
        '
        Me.comiDepot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiDepot.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiDepot.FormattingEnabled = True
        Me.comiDepot.Location = New System.Drawing.Point(145, 27)
        Me.comiDepot.Name = "comiDepot"
        Me.comiDepot.Size = New System.Drawing.Size(240, 23)
        Me.comiDepot.TabIndex = 0
        '
        'but_InfoDepot
        '
        Me.but_InfoDepot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoDepot.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoDepot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoDepot.Location = New System.Drawing.Point(391, 27)
        Me.but_InfoDepot.Name = "but_InfoDepot"
        Me.but_InfoDepot.Size = New System.Drawing.Size(23, 23)
        Me.but_InfoDepot.TabIndex = 1
        Me.but_InfoDepot.TabStop = False
        Me.but_InfoDepot.Text = "i"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DimGray
        Me.Label22.Location = New System.Drawing.Point(6, 62)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(133, 19)
        Me.Label22.TabIndex = 403
        Me.Label22.Text = "Zuordnung zu Portfolio"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.txt_Memo)
        Me.GroupControl7.Location = New System.Drawing.Point(3, 419)
        Me.GroupControl7.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(420, 158)
        Me.GroupControl7.TabIndex = 2
        Me.GroupControl7.Text = " Bemerkungen"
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
        Me.txt_Memo.Size = New System.Drawing.Size(416, 136)
        Me.txt_Memo.TabIndex = 0
        '
        'TabPageZPChart
        '
        Me.TabPageZPChart.Controls.Add(Me.PanelDiaZP)
        Me.TabPageZPChart.Location = New System.Drawing.Point(4, 26)
        Me.TabPageZPChart.Name = "TabPageZPChart"
        Me.TabPageZPChart.Size = New System.Drawing.Size(853, 580)
        Me.TabPageZPChart.TabIndex = 6
        Me.TabPageZPChart.Text = "Diagramm / Zahlungsplan"
        Me.TabPageZPChart.UseVisualStyleBackColor = True
        '
        'PanelDiaZP
        '
        Me.PanelDiaZP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDiaZP.Location = New System.Drawing.Point(0, 0)
        Me.PanelDiaZP.Name = "PanelDiaZP"
        Me.PanelDiaZP.Size = New System.Drawing.Size(853, 580)
        Me.PanelDiaZP.TabIndex = 2
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDokumente.Size = New System.Drawing.Size(853, 580)
        Me.TabPageDokumente.TabIndex = 4
        Me.TabPageDokumente.Text = "Dokumente"
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.BackColor = System.Drawing.Color.White
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageInformationen.Size = New System.Drawing.Size(853, 580)
        Me.TabPageInformationen.TabIndex = 5
        Me.TabPageInformationen.Text = "Informationen @ "
        '
        'chk_KontoAufgeloest
        '
        Me.chk_KontoAufgeloest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_KontoAufgeloest.BackColor = System.Drawing.Color.Red
        Me.chk_KontoAufgeloest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_KontoAufgeloest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_KontoAufgeloest.ForeColor = System.Drawing.Color.White
        Me.chk_KontoAufgeloest.Location = New System.Drawing.Point(644, 0)
        Me.chk_KontoAufgeloest.Name = "chk_KontoAufgeloest"
        Me.chk_KontoAufgeloest.Size = New System.Drawing.Size(218, 30)
        Me.chk_KontoAufgeloest.TabIndex = 7
        Me.chk_KontoAufgeloest.Text = "wegen Fälligkeit ausgebucht"
        Me.chk_KontoAufgeloest.UseVisualStyleBackColor = False
        Me.chk_KontoAufgeloest.Visible = False
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Hilfe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_Hilfe.Location = New System.Drawing.Point(4, 662)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(75, 23)
        Me.but_Hilfe.TabIndex = 3
        Me.but_Hilfe.Text = "&Hilfe"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(0, 649)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(864, 2)
        Me.Label2.TabIndex = 255
        '
        'but_zurueck
        '
        Me.but_zurueck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_zurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueck.Enabled = False
        Me.but_zurueck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_zurueck.Location = New System.Drawing.Point(239, 662)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Size = New System.Drawing.Size(75, 23)
        Me.but_zurueck.TabIndex = 5
        Me.but_zurueck.Text = "< zurück"
        '
        'but_speichern
        '
        Me.but_speichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_speichern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_speichern.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_speichern.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_speichern.Location = New System.Drawing.Point(401, 662)
        Me.but_speichern.Name = "but_speichern"
        Me.but_speichern.Size = New System.Drawing.Size(73, 23)
        Me.but_speichern.TabIndex = 7
        Me.but_speichern.Text = "&Speichern"
        '
        'but_weiter
        '
        Me.but_weiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_weiter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_weiter.Location = New System.Drawing.Point(320, 662)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Size = New System.Drawing.Size(75, 23)
        Me.but_weiter.TabIndex = 6
        Me.but_weiter.Text = " weiter >"
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Location = New System.Drawing.Point(645, 661)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(100, 23)
        Me.but_ok.TabIndex = 1
        Me.but_ok.Text = "&OK"
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.DarkRed
        Me.but_loeschen.Location = New System.Drawing.Point(83, 662)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(75, 23)
        Me.but_loeschen.TabIndex = 4
        Me.but_loeschen.Text = "Löschen"
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(751, 661)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(100, 23)
        Me.but_abbrechen.TabIndex = 2
        Me.but_abbrechen.Text = "&Abbrechen"
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(513, 662)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(126, 23)
        Me.lbl_LoeschFrage.TabIndex = 254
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
        Me.but_KontoAufloesen.Location = New System.Drawing.Point(164, 662)
        Me.but_KontoAufloesen.Name = "but_KontoAufloesen"
        Me.but_KontoAufloesen.Size = New System.Drawing.Size(69, 23)
        Me.but_KontoAufloesen.TabIndex = 412
        Me.but_KontoAufloesen.TabStop = False
        Me.but_KontoAufloesen.Text = "Ausbuchen"
        Me.but_KontoAufloesen.UseVisualStyleBackColor = True
        '
        'Form_Finanzierungsschatz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(862, 692)
        Me.Controls.Add(Me.chk_KontoAufgeloest)
        Me.Controls.Add(Me.but_KontoAufloesen)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.but_speichern)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lbl_Uebs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "finschatz.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Finanzierungsschatz"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Bundeswertpapiere"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_Daten.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        Me.TabPageZPChart.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
