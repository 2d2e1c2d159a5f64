Partial Class Form_SparSoVerb
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich. 
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_SparSoVerb))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblwWertaktuell = New System.Windows.Forms.Label
        Me.txtwKontostand = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Lbl_Uebs = New System.Windows.Forms.Label
        Me.dtp_DatumKtoStand = New System.Windows.Forms.DateTimePicker
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.comiSicherheit = New System.Windows.Forms.ComboBox
        Me.but_Details = New System.Windows.Forms.Button
        Me.but_InfoSicherheit = New System.Windows.Forms.Button
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox
        Me.comiVerwendung = New System.Windows.Forms.ComboBox
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.LabelVerwendungText = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txt_Vertragsnummer = New System.Windows.Forms.TextBox
        Me.Txt_VerwendungText = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.but_weiter = New System.Windows.Forms.Button
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.but_zurueck = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.but_ok = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.chk_KontoAufgeloest = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.PanelDiaZP = New System.Windows.Forms.Panel
        Me.TabPageZPChart = New System.Windows.Forms.TabPage
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtwKuendBetrag = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtdKuendAm = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtdKuendZum = New System.Windows.Forms.TextBox
        Me.NumbKuendSperrfrist = New System.Windows.Forms.NumericUpDown
        Me.chk_MonatFrei = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.but_RechnenKtoStand = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.but_InfoKueSperrfrist = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.NumlKuendfrist = New System.Windows.Forms.NumericUpDown
        Me.lbl_KreditSicherheit = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtpHabenzinssatz = New System.Windows.Forms.TextBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.txtsMemo = New System.Windows.Forms.TextBox
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.but_Loeschen_DGV = New DevExpress.XtraEditors.SimpleButton
        Me.But_Aendern_DGV = New DevExpress.XtraEditors.SimpleButton
        Me.but_Neu_DGV = New DevExpress.XtraEditors.SimpleButton
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AB = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Betrag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Intervall = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Dyn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.but_KontoAufloesen = New System.Windows.Forms.Button
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.TabPageZPChart.SuspendLayout()
        CType(Me.NumbKuendSperrfrist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.NumlKuendfrist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(5, 76)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(106, 13)
        Me.Label14.TabIndex = 603
        Me.Label14.Text = "berechn. Kontostand"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label14, "berechneter Kontostand zum heutigen Tag")
        '
        'lblwWertaktuell
        '
        Me.lblwWertaktuell.BackColor = System.Drawing.SystemColors.Window
        Me.lblwWertaktuell.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwWertaktuell.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblwWertaktuell.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwWertaktuell.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblwWertaktuell.Location = New System.Drawing.Point(140, 75)
        Me.lblwWertaktuell.Name = "lblwWertaktuell"
        Me.lblwWertaktuell.Size = New System.Drawing.Size(100, 20)
        Me.lblwWertaktuell.TabIndex = 2
        Me.lblwWertaktuell.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblwWertaktuell, "berechneter Kontostand zum heutigen Tag")
        '
        'txtwKontostand
        '
        Me.txtwKontostand.BackColor = System.Drawing.SystemColors.Window
        Me.txtwKontostand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwKontostand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwKontostand.Location = New System.Drawing.Point(140, 23)
        Me.txtwKontostand.Name = "txtwKontostand"
        Me.txtwKontostand.Size = New System.Drawing.Size(100, 20)
        Me.txtwKontostand.TabIndex = 0
        Me.txtwKontostand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(242, 79)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 13)
        Me.Label11.TabIndex = 604
        Me.Label11.Text = "€"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Uebs
        '
        Me.Lbl_Uebs.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_Uebs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_Uebs.Name = "Lbl_Uebs"
        Me.Lbl_Uebs.Size = New System.Drawing.Size(866, 30)
        Me.Lbl_Uebs.TabIndex = 677
        Me.Lbl_Uebs.Text = " Spareinlage mit Sonderzinsvereinbarung"
        Me.Lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtp_DatumKtoStand
        '
        Me.dtp_DatumKtoStand.CalendarFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_DatumKtoStand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_DatumKtoStand.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_DatumKtoStand.Location = New System.Drawing.Point(280, 23)
        Me.dtp_DatumKtoStand.Name = "dtp_DatumKtoStand"
        Me.dtp_DatumKtoStand.Size = New System.Drawing.Size(100, 20)
        Me.dtp_DatumKtoStand.TabIndex = 1
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.Label17)
        Me.GroupControl2.Controls.Add(Me.Label23)
        Me.GroupControl2.Controls.Add(Me.Label15)
        Me.GroupControl2.Controls.Add(Me.TextBox3)
        Me.GroupControl2.Controls.Add(Me.comiSicherheit)
        Me.GroupControl2.Controls.Add(Me.but_Details)
        Me.GroupControl2.Controls.Add(Me.but_InfoSicherheit)
        Me.GroupControl2.Controls.Add(Me.comiVertragseigner)
        Me.GroupControl2.Controls.Add(Me.comiVerwendung)
        Me.GroupControl2.Controls.Add(Me.lbl_Vertragspartner)
        Me.GroupControl2.Controls.Add(Me.Label21)
        Me.GroupControl2.Controls.Add(Me.LabelVerwendungText)
        Me.GroupControl2.Controls.Add(Me.Label19)
        Me.GroupControl2.Controls.Add(Me.Label10)
        Me.GroupControl2.Controls.Add(Me.txt_Vertragsnummer)
        Me.GroupControl2.Controls.Add(Me.Txt_VerwendungText)
        Me.GroupControl2.Location = New System.Drawing.Point(3, 6)
        Me.GroupControl2.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(420, 235)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Konto"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(6, 26)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(69, 13)
        Me.Label17.TabIndex = 609
        Me.Label17.Text = "Bezeichnung"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label17, "berechneter Kontostand zum heutigen Tag")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(5, 130)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(66, 13)
        Me.Label23.TabIndex = 533
        Me.Label23.Text = "Risikoklasse"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(5, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 106
        Me.Label15.Text = "Konto Nr."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox3.Location = New System.Drawing.Point(140, 23)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(249, 20)
        Me.TextBox3.TabIndex = 608
        '
        'comiSicherheit
        '
        Me.comiSicherheit.BackColor = System.Drawing.SystemColors.Window
        Me.comiSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiSicherheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiSicherheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiSicherheit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiSicherheit.Location = New System.Drawing.Point(140, 127)
        Me.comiSicherheit.Name = "comiSicherheit"
        Me.comiSicherheit.Size = New System.Drawing.Size(249, 21)
        Me.comiSicherheit.TabIndex = 4
        '
        'but_Details
        '
        Me.but_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details.FlatAppearance.BorderSize = 0
        Me.but_Details.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Details.Image = CType(resources.GetObject("but_Details.Image"), System.Drawing.Image)
        Me.but_Details.Location = New System.Drawing.Point(393, 72)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(23, 24)
        Me.but_Details.TabIndex = 2
        Me.but_Details.Visible = False
        '
        'but_InfoSicherheit
        '
        Me.but_InfoSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoSicherheit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoSicherheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoSicherheit.Location = New System.Drawing.Point(393, 127)
        Me.but_InfoSicherheit.Name = "but_InfoSicherheit"
        Me.but_InfoSicherheit.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoSicherheit.TabIndex = 5
        Me.but_InfoSicherheit.TabStop = False
        Me.but_InfoSicherheit.Text = "i"
        Me.but_InfoSicherheit.UseVisualStyleBackColor = True
        '
        'comiVertragseigner
        '
        Me.comiVertragseigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragseigner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragseigner.Location = New System.Drawing.Point(140, 101)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(249, 21)
        Me.comiVertragseigner.TabIndex = 3
        '
        'comiVerwendung
        '
        Me.comiVerwendung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVerwendung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVerwendung.FormattingEnabled = True
        Me.comiVerwendung.Location = New System.Drawing.Point(140, 153)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.Size = New System.Drawing.Size(249, 21)
        Me.comiVerwendung.TabIndex = 6
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Vertragspartner.Image = My.Resources.Resources.vunten1
        Me.lbl_Vertragspartner.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(140, 75)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(249, 20)
        Me.lbl_Vertragspartner.TabIndex = 1
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(5, 104)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 13)
        Me.Label21.TabIndex = 115
        Me.Label21.Text = "Kontoinhaber"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelVerwendungText
        '
        Me.LabelVerwendungText.AutoSize = True
        Me.LabelVerwendungText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVerwendungText.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelVerwendungText.Location = New System.Drawing.Point(117, 182)
        Me.LabelVerwendungText.Name = "LabelVerwendungText"
        Me.LabelVerwendungText.Size = New System.Drawing.Size(19, 13)
        Me.LabelVerwendungText.TabIndex = 597
        Me.LabelVerwendungText.Text = "für"
        Me.LabelVerwendungText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelVerwendungText.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(5, 156)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(103, 13)
        Me.Label19.TabIndex = 596
        Me.Label19.Text = "Verwendungszweck"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(5, 78)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 13)
        Me.Label10.TabIndex = 105
        Me.Label10.Text = "Bank, Sparkasse"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Vertragsnummer
        '
        Me.txt_Vertragsnummer.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Vertragsnummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vertragsnummer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Vertragsnummer.Location = New System.Drawing.Point(140, 49)
        Me.txt_Vertragsnummer.Name = "txt_Vertragsnummer"
        Me.txt_Vertragsnummer.Size = New System.Drawing.Size(249, 20)
        Me.txt_Vertragsnummer.TabIndex = 0
        '
        'Txt_VerwendungText
        '
        Me.Txt_VerwendungText.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_VerwendungText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VerwendungText.Location = New System.Drawing.Point(140, 179)
        Me.Txt_VerwendungText.MaxLength = 100
        Me.Txt_VerwendungText.Name = "Txt_VerwendungText"
        Me.Txt_VerwendungText.Size = New System.Drawing.Size(249, 20)
        Me.Txt_VerwendungText.TabIndex = 7
        Me.Txt_VerwendungText.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(255, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 13)
        Me.Label9.TabIndex = 601
        Me.Label9.Text = "am"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(5, 27)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(131, 13)
        Me.Label16.TabIndex = 125
        Me.Label16.Text = "Anlagebetrag / Erstanlage"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_weiter
        '
        Me.but_weiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_weiter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_weiter.Location = New System.Drawing.Point(441, 662)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Size = New System.Drawing.Size(75, 23)
        Me.but_weiter.TabIndex = 681
        Me.but_weiter.TabStop = False
        Me.but_weiter.Text = " weiter >"
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.AutoScroll = True
        Me.TabPageInformationen.BackColor = System.Drawing.Color.White
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Size = New System.Drawing.Size(855, 579)
        Me.TabPageInformationen.TabIndex = 3
        Me.TabPageInformationen.Text = " Informationen @  "
        Me.TabPageInformationen.UseVisualStyleBackColor = True
        '
        'but_zurueck
        '
        Me.but_zurueck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_zurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueck.Enabled = False
        Me.but_zurueck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_zurueck.Location = New System.Drawing.Point(360, 662)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Size = New System.Drawing.Size(75, 23)
        Me.but_zurueck.TabIndex = 680
        Me.but_zurueck.TabStop = False
        Me.but_zurueck.Text = "< zurück"
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(779, 662)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_abbrechen.TabIndex = 679
        Me.but_abbrechen.Text = "&Abbrechen"
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Location = New System.Drawing.Point(699, 662)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(75, 23)
        Me.but_ok.TabIndex = 678
        Me.but_ok.Text = "&OK"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'chk_KontoAufgeloest
        '
        Me.chk_KontoAufgeloest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_KontoAufgeloest.BackColor = System.Drawing.Color.Red
        Me.chk_KontoAufgeloest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_KontoAufgeloest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_KontoAufgeloest.ForeColor = System.Drawing.Color.Yellow
        Me.chk_KontoAufgeloest.Location = New System.Drawing.Point(716, 0)
        Me.chk_KontoAufgeloest.Name = "chk_KontoAufgeloest"
        Me.chk_KontoAufgeloest.Size = New System.Drawing.Size(150, 30)
        Me.chk_KontoAufgeloest.TabIndex = 686
        Me.chk_KontoAufgeloest.Text = "Konto aufgelöst"
        Me.chk_KontoAufgeloest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_KontoAufgeloest.UseVisualStyleBackColor = False
        Me.chk_KontoAufgeloest.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(5, 180)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 13)
        Me.Label1.TabIndex = 604
        Me.Label1.Text = "Die Zinszahlung erfolgt zum"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label1, "berechneter Kontostand zum heutigen Tag")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 13)
        Me.Label8.TabIndex = 605
        Me.Label8.Text = "Laufzeit                         ab"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label8, "berechneter Kontostand zum heutigen Tag")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(5, 207)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 13)
        Me.Label12.TabIndex = 607
        Me.Label12.Text = "Zinszahlungsintervall"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label12, "berechneter Kontostand zum heutigen Tag")
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(254, 52)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(20, 13)
        Me.Label35.TabIndex = 610
        Me.Label35.Text = "bis"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label35, "berechneter Kontostand zum heutigen Tag")
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(277, 180)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(96, 13)
        Me.Label38.TabIndex = 613
        Me.Label38.Text = "TT.MM (Zinsermin)"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label38, "berechneter Kontostand zum heutigen Tag")
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(543, 662)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(126, 23)
        Me.lbl_LoeschFrage.TabIndex = 684
        Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.AutoScroll = True
        Me.TabPageDokumente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDokumente.Size = New System.Drawing.Size(855, 579)
        Me.TabPageDokumente.TabIndex = 1
        Me.TabPageDokumente.Text = "Dokumente"
        Me.TabPageDokumente.UseVisualStyleBackColor = True
        '
        'PanelDiaZP
        '
        Me.PanelDiaZP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDiaZP.Location = New System.Drawing.Point(3, 3)
        Me.PanelDiaZP.Name = "PanelDiaZP"
        Me.PanelDiaZP.Size = New System.Drawing.Size(849, 573)
        Me.PanelDiaZP.TabIndex = 1
        '
        'TabPageZPChart
        '
        Me.TabPageZPChart.AutoScroll = True
        Me.TabPageZPChart.BackColor = System.Drawing.Color.White
        Me.TabPageZPChart.Controls.Add(Me.PanelDiaZP)
        Me.TabPageZPChart.Location = New System.Drawing.Point(4, 26)
        Me.TabPageZPChart.Name = "TabPageZPChart"
        Me.TabPageZPChart.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageZPChart.Size = New System.Drawing.Size(855, 579)
        Me.TabPageZPChart.TabIndex = 4
        Me.TabPageZPChart.Text = "Diagramm / Zahlungsplan"
        Me.TabPageZPChart.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(242, 27)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(13, 13)
        Me.Label26.TabIndex = 607
        Me.Label26.Text = "€"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwKuendBetrag
        '
        Me.txtwKuendBetrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwKuendBetrag.Location = New System.Drawing.Point(140, 101)
        Me.txtwKuendBetrag.Name = "txtwKuendBetrag"
        Me.txtwKuendBetrag.Size = New System.Drawing.Size(75, 20)
        Me.txtwKuendBetrag.TabIndex = 6
        Me.txtwKuendBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 562
        Me.Label2.Text = "Kündigungsfrist"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdKuendAm
        '
        Me.txtdKuendAm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdKuendAm.Location = New System.Drawing.Point(252, 101)
        Me.txtdKuendAm.Name = "txtdKuendAm"
        Me.txtdKuendAm.Size = New System.Drawing.Size(70, 20)
        Me.txtdKuendAm.TabIndex = 7
        Me.txtdKuendAm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.TabIndex = 563
        Me.Label3.Text = "Kündigungssperrfrist"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdKuendZum
        '
        Me.txtdKuendZum.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtdKuendZum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdKuendZum.Location = New System.Drawing.Point(345, 101)
        Me.txtdKuendZum.Name = "txtdKuendZum"
        Me.txtdKuendZum.ReadOnly = True
        Me.txtdKuendZum.Size = New System.Drawing.Size(70, 20)
        Me.txtdKuendZum.TabIndex = 8
        Me.txtdKuendZum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumbKuendSperrfrist
        '
        Me.NumbKuendSperrfrist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumbKuendSperrfrist.Location = New System.Drawing.Point(140, 49)
        Me.NumbKuendSperrfrist.Name = "NumbKuendSperrfrist"
        Me.NumbKuendSperrfrist.Size = New System.Drawing.Size(42, 20)
        Me.NumbKuendSperrfrist.TabIndex = 3
        Me.NumbKuendSperrfrist.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chk_MonatFrei
        '
        Me.chk_MonatFrei.AutoSize = True
        Me.chk_MonatFrei.Checked = True
        Me.chk_MonatFrei.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_MonatFrei.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_MonatFrei.Location = New System.Drawing.Point(140, 75)
        Me.chk_MonatFrei.Name = "chk_MonatFrei"
        Me.chk_MonatFrei.Size = New System.Drawing.Size(197, 17)
        Me.chk_MonatFrei.TabIndex = 5
        Me.chk_MonatFrei.Text = "2000,- € pro Monat ohne Zinsverlust"
        Me.chk_MonatFrei.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(231, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 600
        Me.Label6.Text = "am"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.TextBox8)
        Me.GroupControl3.Controls.Add(Me.Label26)
        Me.GroupControl3.Controls.Add(Me.Label35)
        Me.GroupControl3.Controls.Add(Me.Label16)
        Me.GroupControl3.Controls.Add(Me.but_RechnenKtoStand)
        Me.GroupControl3.Controls.Add(Me.Label14)
        Me.GroupControl3.Controls.Add(Me.TextBox2)
        Me.GroupControl3.Controls.Add(Me.lblwWertaktuell)
        Me.GroupControl3.Controls.Add(Me.Label8)
        Me.GroupControl3.Controls.Add(Me.txtwKontostand)
        Me.GroupControl3.Controls.Add(Me.Label11)
        Me.GroupControl3.Controls.Add(Me.dtp_DatumKtoStand)
        Me.GroupControl3.Controls.Add(Me.Label9)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 247)
        Me.GroupControl3.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(420, 144)
        Me.GroupControl3.TabIndex = 1
        Me.GroupControl3.Text = "Anlage"
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(280, 49)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(70, 20)
        Me.TextBox8.TabIndex = 611
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but_RechnenKtoStand
        '
        Me.but_RechnenKtoStand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_RechnenKtoStand.FlatAppearance.BorderSize = 0
        Me.but_RechnenKtoStand.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.but_RechnenKtoStand.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_RechnenKtoStand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_RechnenKtoStand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_RechnenKtoStand.Image = CType(resources.GetObject("but_RechnenKtoStand.Image"), System.Drawing.Image)
        Me.but_RechnenKtoStand.Location = New System.Drawing.Point(393, 75)
        Me.but_RechnenKtoStand.Name = "but_RechnenKtoStand"
        Me.but_RechnenKtoStand.Size = New System.Drawing.Size(21, 21)
        Me.but_RechnenKtoStand.TabIndex = 606
        Me.but_RechnenKtoStand.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(140, 49)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(70, 20)
        Me.TextBox2.TabIndex = 606
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(188, 53)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(43, 13)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "Monate"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(217, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 607
        Me.Label5.Text = "€"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(5, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 603
        Me.Label7.Text = "gekündigt"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(5, 76)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 13)
        Me.Label30.TabIndex = 606
        Me.Label30.Text = "verfügbar"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label30.Visible = False
        '
        'but_InfoKueSperrfrist
        '
        Me.but_InfoKueSperrfrist.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoKueSperrfrist.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoKueSperrfrist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoKueSperrfrist.Location = New System.Drawing.Point(310, 22)
        Me.but_InfoKueSperrfrist.Name = "but_InfoKueSperrfrist"
        Me.but_InfoKueSperrfrist.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoKueSperrfrist.TabIndex = 2
        Me.but_InfoKueSperrfrist.TabStop = False
        Me.but_InfoKueSperrfrist.Text = "i"
        Me.but_InfoKueSperrfrist.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(188, 29)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 13)
        Me.Label25.TabIndex = 605
        Me.Label25.Text = "Monate"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumlKuendfrist
        '
        Me.NumlKuendfrist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumlKuendfrist.Location = New System.Drawing.Point(140, 23)
        Me.NumlKuendfrist.Name = "NumlKuendfrist"
        Me.NumlKuendfrist.Size = New System.Drawing.Size(42, 20)
        Me.NumlKuendfrist.TabIndex = 1
        Me.NumlKuendfrist.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumlKuendfrist.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'lbl_KreditSicherheit
        '
        Me.lbl_KreditSicherheit.BackColor = System.Drawing.SystemColors.Info
        Me.lbl_KreditSicherheit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_KreditSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_KreditSicherheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KreditSicherheit.Location = New System.Drawing.Point(3, 532)
        Me.lbl_KreditSicherheit.Name = "lbl_KreditSicherheit"
        Me.lbl_KreditSicherheit.Size = New System.Drawing.Size(420, 40)
        Me.lbl_KreditSicherheit.TabIndex = 674
        Me.lbl_KreditSicherheit.Text = "Dient als Sicherheit für Kredit/Darlehen (anklicken für Details)"
        Me.lbl_KreditSicherheit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_KreditSicherheit.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupControl4)
        Me.TabPage1.Controls.Add(Me.lbl_KreditSicherheit)
        Me.TabPage1.Controls.Add(Me.GroupControl1)
        Me.TabPage1.Controls.Add(Me.GroupControl5)
        Me.TabPage1.Controls.Add(Me.GroupControl3)
        Me.TabPage1.Controls.Add(Me.GroupControl2)
        Me.TabPage1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(855, 579)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "   Konto  "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.Label38)
        Me.GroupControl4.Controls.Add(Me.Panel1)
        Me.GroupControl4.Controls.Add(Me.RadioButton4)
        Me.GroupControl4.Controls.Add(Me.ComboBox1)
        Me.GroupControl4.Controls.Add(Me.RadioButton3)
        Me.GroupControl4.Controls.Add(Me.Label12)
        Me.GroupControl4.Controls.Add(Me.Label33)
        Me.GroupControl4.Controls.Add(Me.txtpHabenzinssatz)
        Me.GroupControl4.Controls.Add(Me.RadioButton1)
        Me.GroupControl4.Controls.Add(Me.RadioButton2)
        Me.GroupControl4.Controls.Add(Me.Label1)
        Me.GroupControl4.Controls.Add(Me.TextBox1)
        Me.GroupControl4.Location = New System.Drawing.Point(429, 6)
        Me.GroupControl4.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(420, 235)
        Me.GroupControl4.TabIndex = 3
        Me.GroupControl4.Text = "Guthabenverzinsung"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.TextBox11)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.TextBox6)
        Me.Panel1.Controls.Add(Me.TextBox10)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.TextBox7)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Location = New System.Drawing.Point(0, 67)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(420, 81)
        Me.Panel1.TabIndex = 584
        Me.Panel1.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(47, 5)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(60, 20)
        Me.TextBox4.TabIndex = 564
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(322, 55)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(57, 23)
        Me.Label32.TabIndex = 583
        Me.Label32.Text = "% pro Jahr"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(110, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(62, 23)
        Me.Label20.TabIndex = 565
        Me.Label20.Text = "% pro Jahr"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox11
        '
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(260, 57)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(60, 20)
        Me.TextBox11.TabIndex = 582
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(2, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(39, 13)
        Me.Label18.TabIndex = 566
        Me.Label18.Text = "1. Jahr"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(215, 60)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(39, 13)
        Me.Label39.TabIndex = 581
        Me.Label39.Text = "6. Jahr"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(47, 31)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(60, 20)
        Me.TextBox5.TabIndex = 567
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(110, 29)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(62, 23)
        Me.Label24.TabIndex = 568
        Me.Label24.Text = "% pro Jahr"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(2, 34)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 13)
        Me.Label22.TabIndex = 569
        Me.Label22.Text = "2. Jahr"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(322, 29)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(57, 23)
        Me.Label37.TabIndex = 578
        Me.Label37.Text = "% pro Jahr"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(47, 57)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(60, 20)
        Me.TextBox6.TabIndex = 570
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox10
        '
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(260, 31)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(60, 20)
        Me.TextBox10.TabIndex = 577
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(110, 55)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(62, 23)
        Me.Label29.TabIndex = 571
        Me.Label29.Text = "% pro Jahr"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(215, 34)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(39, 13)
        Me.Label36.TabIndex = 576
        Me.Label36.Text = "5. Jahr"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(2, 60)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(39, 13)
        Me.Label28.TabIndex = 572
        Me.Label28.Text = "3. Jahr"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(215, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(39, 13)
        Me.Label31.TabIndex = 575
        Me.Label31.Text = "4. Jahr"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(260, 5)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(60, 20)
        Me.TextBox7.TabIndex = 573
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(322, 3)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(57, 23)
        Me.Label34.TabIndex = 574
        Me.Label34.Text = "% pro Jahr"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.RadioButton4.Location = New System.Drawing.Point(5, 47)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(186, 17)
        Me.RadioButton4.TabIndex = 580
        Me.RadioButton4.Text = "jährlich unterschiedliche Zinssätze"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(148, 203)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 23)
        Me.ComboBox1.TabIndex = 609
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(5, 24)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(164, 17)
        Me.RadioButton3.TabIndex = 579
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "ein Zinssatz gesamte Laufzeit"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(277, 26)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(56, 13)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "% pro Jahr"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtpHabenzinssatz
        '
        Me.txtpHabenzinssatz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpHabenzinssatz.Location = New System.Drawing.Point(175, 23)
        Me.txtpHabenzinssatz.Name = "txtpHabenzinssatz"
        Me.txtpHabenzinssatz.Size = New System.Drawing.Size(100, 20)
        Me.txtpHabenzinssatz.TabIndex = 0
        Me.txtpHabenzinssatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(5, 154)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Zinsansammlung"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(134, 154)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(146, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Zinsausschüttung (selten)"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(148, 177)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(121, 20)
        Me.TextBox1.TabIndex = 8
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.txtsMemo)
        Me.GroupControl1.Location = New System.Drawing.Point(429, 247)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(420, 325)
        Me.GroupControl1.TabIndex = 5
        Me.GroupControl1.Text = "Bemerkungen"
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
        Me.txtsMemo.Size = New System.Drawing.Size(416, 303)
        Me.txtsMemo.TabIndex = 0
        Me.txtsMemo.Text = resources.GetString("txtsMemo.Text")
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.txtwKuendBetrag)
        Me.GroupControl5.Controls.Add(Me.Label2)
        Me.GroupControl5.Controls.Add(Me.txtdKuendAm)
        Me.GroupControl5.Controls.Add(Me.Label3)
        Me.GroupControl5.Controls.Add(Me.txtdKuendZum)
        Me.GroupControl5.Controls.Add(Me.NumbKuendSperrfrist)
        Me.GroupControl5.Controls.Add(Me.chk_MonatFrei)
        Me.GroupControl5.Controls.Add(Me.Label27)
        Me.GroupControl5.Controls.Add(Me.Label6)
        Me.GroupControl5.Controls.Add(Me.Label5)
        Me.GroupControl5.Controls.Add(Me.Label7)
        Me.GroupControl5.Controls.Add(Me.Label30)
        Me.GroupControl5.Controls.Add(Me.but_InfoKueSperrfrist)
        Me.GroupControl5.Controls.Add(Me.Label25)
        Me.GroupControl5.Controls.Add(Me.NumlKuendfrist)
        Me.GroupControl5.Controls.Add(Me.Label4)
        Me.GroupControl5.Location = New System.Drawing.Point(3, 397)
        Me.GroupControl5.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(420, 132)
        Me.GroupControl5.TabIndex = 4
        Me.GroupControl5.Text = "Verfügbarkeit"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(322, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 13)
        Me.Label4.TabIndex = 609
        Me.Label4.Text = "zum"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPageZPChart)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(42, 22)
        Me.TabControl1.Location = New System.Drawing.Point(3, 43)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(863, 609)
        Me.TabControl1.TabIndex = 676
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupControl6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(855, 579)
        Me.TabPage2.TabIndex = 5
        Me.TabPage2.Text = "Ein- und Auszahlungen"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.but_Loeschen_DGV)
        Me.GroupControl6.Controls.Add(Me.But_Aendern_DGV)
        Me.GroupControl6.Controls.Add(Me.but_Neu_DGV)
        Me.GroupControl6.Controls.Add(Me.DGV)
        Me.GroupControl6.Location = New System.Drawing.Point(5, 6)
        Me.GroupControl6.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(421, 205)
        Me.GroupControl6.TabIndex = 2
        Me.GroupControl6.Text = "Beiträge, Ansparraten, variable Boni"
        '
        'but_Loeschen_DGV
        '
        Me.but_Loeschen_DGV.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_Loeschen_DGV.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Loeschen_DGV.Appearance.Options.UseBackColor = True
        Me.but_Loeschen_DGV.Appearance.Options.UseFont = True
        Me.but_Loeschen_DGV.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_Loeschen_DGV.Location = New System.Drawing.Point(373, 1)
        Me.but_Loeschen_DGV.Name = "but_Loeschen_DGV"
        Me.but_Loeschen_DGV.Size = New System.Drawing.Size(45, 17)
        Me.but_Loeschen_DGV.TabIndex = 7
        Me.but_Loeschen_DGV.Text = "Löschen"
        '
        'But_Aendern_DGV
        '
        Me.But_Aendern_DGV.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.But_Aendern_DGV.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Aendern_DGV.Appearance.Options.UseBackColor = True
        Me.But_Aendern_DGV.Appearance.Options.UseFont = True
        Me.But_Aendern_DGV.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.But_Aendern_DGV.Location = New System.Drawing.Point(322, 1)
        Me.But_Aendern_DGV.Name = "But_Aendern_DGV"
        Me.But_Aendern_DGV.Size = New System.Drawing.Size(45, 17)
        Me.But_Aendern_DGV.TabIndex = 6
        Me.But_Aendern_DGV.Text = "Ändern"
        '
        'but_Neu_DGV
        '
        Me.but_Neu_DGV.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_Neu_DGV.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Neu_DGV.Appearance.Options.UseBackColor = True
        Me.but_Neu_DGV.Appearance.Options.UseFont = True
        Me.but_Neu_DGV.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_Neu_DGV.Location = New System.Drawing.Point(271, 1)
        Me.but_Neu_DGV.Name = "but_Neu_DGV"
        Me.but_Neu_DGV.Size = New System.Drawing.Size(45, 17)
        Me.but_Neu_DGV.TabIndex = 5
        Me.but_Neu_DGV.Text = "Neu"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeight = 22
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.AB, Me.Bis, Me.Bezeichnung, Me.Betrag, Me.Intervall, Me.Dyn})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle11
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.SystemColors.Control
        Me.DGV.Location = New System.Drawing.Point(2, 20)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowHeadersWidth = 36
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.NullValue = Nothing
        Me.DGV.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGV.RowTemplate.Height = 21
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.ShowEditingIcon = False
        Me.DGV.Size = New System.Drawing.Size(417, 183)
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.AB.DefaultCellStyle = DataGridViewCellStyle2
        Me.AB.HeaderText = "ab"
        Me.AB.Name = "AB"
        Me.AB.ReadOnly = True
        Me.AB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AB.Width = 70
        '
        'Bis
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Bis.DefaultCellStyle = DataGridViewCellStyle3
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
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Betrag.DefaultCellStyle = DataGridViewCellStyle4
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
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Dyn.DefaultCellStyle = DataGridViewCellStyle5
        Me.Dyn.HeaderText = "Dyn."
        Me.Dyn.Name = "Dyn"
        Me.Dyn.ReadOnly = True
        Me.Dyn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Dyn.Width = 35
        '
        'but_KontoAufloesen
        '
        Me.but_KontoAufloesen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_KontoAufloesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_KontoAufloesen.ForeColor = System.Drawing.Color.Maroon
        Me.but_KontoAufloesen.Location = New System.Drawing.Point(128, 662)
        Me.but_KontoAufloesen.Name = "but_KontoAufloesen"
        Me.but_KontoAufloesen.Size = New System.Drawing.Size(100, 23)
        Me.but_KontoAufloesen.TabIndex = 685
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
        Me.but_Hilfe.Location = New System.Drawing.Point(12, 662)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(29, 23)
        Me.but_Hilfe.TabIndex = 683
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Image = My.Resources.Resources.DeleteHS
        Me.but_loeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_loeschen.Location = New System.Drawing.Point(47, 662)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(75, 23)
        Me.but_loeschen.TabIndex = 682
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "Löschen "
        Me.but_loeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'Form_SparSoVerb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(866, 697)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.chk_KontoAufgeloest)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.but_KontoAufloesen)
        Me.Controls.Add(Me.Lbl_Uebs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_SparSoVerb"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Sparkonto mit Sonderzinsvereinbarung"
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        Me.TabPageZPChart.ResumeLayout(False)
        CType(Me.NumbKuendSperrfrist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.NumlKuendfrist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
