Partial Class Form_Sparkonto
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Sparkonto))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.chk_Sparraten = New System.Windows.Forms.CheckBox
        Me.lbl_KreditSicherheit = New System.Windows.Forms.Label
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.txtsMemo = New System.Windows.Forms.TextBox
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.txtwKuendBetrag = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtdKuendAm = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtdKuendZum = New System.Windows.Forms.TextBox
        Me.NumbKuendSperrfrist = New System.Windows.Forms.NumericUpDown
        Me.chk_MonatFrei = New System.Windows.Forms.CheckBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.but_InfoKueSperrfrist = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.NumlKuendfrist = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.rad_KtoStandAkt = New System.Windows.Forms.RadioButton
        Me.Label33 = New System.Windows.Forms.Label
        Me.rad_KtoStandDS = New System.Windows.Forms.RadioButton
        Me.txtpHabenzinssatz = New System.Windows.Forms.TextBox
        Me.but_InfoDSKontostand = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.TxtwDSKtoStand = New System.Windows.Forms.TextBox
        Me.lblwMonBetragHZi = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.chk_ZASTimmer = New System.Windows.Forms.CheckBox
        Me.lblwHabenzins = New System.Windows.Forms.Label
        Me.GroupBox_Sparraten = New DevExpress.XtraEditors.GroupControl
        Me.txtdRateBis = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComiIntervallAllMonRaten = New System.Windows.Forms.ComboBox
        Me.txtwRate = New System.Windows.Forms.TextBox
        Me.comiRateKontoNR = New System.Windows.Forms.ComboBox
        Me.txtdRateAb = New System.Windows.Forms.TextBox
        Me.comiRateZahlungsart = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtdBis = New System.Windows.Forms.TextBox
        Me.LabelBis = New System.Windows.Forms.Label
        Me.but_RechnenKtoStand = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblwWertaktuell = New System.Windows.Forms.Label
        Me.txtwKontostand = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtdAb = New System.Windows.Forms.TextBox
        Me.dtp_DatumKtoStand = New System.Windows.Forms.DateTimePicker
        Me.LabelAb = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.but_InfoAbBis = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.comiSicherheit = New System.Windows.Forms.ComboBox
        Me.but_Details = New System.Windows.Forms.Button
        Me.but_InfoSicherheit = New System.Windows.Forms.Button
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox
        Me.comiVerwendung = New System.Windows.Forms.ComboBox
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txt_Vertragsnummer = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TabPageZPChart = New System.Windows.Forms.TabPage
        Me.PanelDiaZP = New System.Windows.Forms.Panel
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.chk_KontoAufgeloest = New System.Windows.Forms.CheckBox
        Me.Lbl_Uebs = New System.Windows.Forms.Label
        Me.but_weiter = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.but_zurueck = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.but_ok = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_KontoAufloesen = New System.Windows.Forms.Button
        Me.lbl_VerwendungText = New System.Windows.Forms.Label
        Me.but_VwzDetails = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.NumbKuendSperrfrist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumlKuendfrist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.GroupBox_Sparraten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Sparraten.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.TabPageZPChart.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPageZPChart)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(42, 22)
        Me.TabControl1.Location = New System.Drawing.Point(3, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(861, 605)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.chk_Sparraten)
        Me.TabPage1.Controls.Add(Me.lbl_KreditSicherheit)
        Me.TabPage1.Controls.Add(Me.GroupControl1)
        Me.TabPage1.Controls.Add(Me.GroupControl5)
        Me.TabPage1.Controls.Add(Me.GroupControl4)
        Me.TabPage1.Controls.Add(Me.GroupBox_Sparraten)
        Me.TabPage1.Controls.Add(Me.GroupControl3)
        Me.TabPage1.Controls.Add(Me.GroupControl2)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(853, 575)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "   Konto  "
        '
        'chk_Sparraten
        '
        Me.chk_Sparraten.BackColor = System.Drawing.Color.Transparent
        Me.chk_Sparraten.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Sparraten.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Sparraten.ForeColor = System.Drawing.Color.Black
        Me.chk_Sparraten.Location = New System.Drawing.Point(11, 333)
        Me.chk_Sparraten.Name = "chk_Sparraten"
        Me.chk_Sparraten.Size = New System.Drawing.Size(103, 22)
        Me.chk_Sparraten.TabIndex = 2
        Me.chk_Sparraten.Text = "mit Sparraten"
        Me.chk_Sparraten.UseVisualStyleBackColor = False
        '
        'lbl_KreditSicherheit
        '
        Me.lbl_KreditSicherheit.BackColor = System.Drawing.SystemColors.Info
        Me.lbl_KreditSicherheit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_KreditSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_KreditSicherheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KreditSicherheit.Location = New System.Drawing.Point(429, 330)
        Me.lbl_KreditSicherheit.Name = "lbl_KreditSicherheit"
        Me.lbl_KreditSicherheit.Size = New System.Drawing.Size(420, 30)
        Me.lbl_KreditSicherheit.TabIndex = 674
        Me.lbl_KreditSicherheit.Text = "Dient als Sicherheit für Kredit/Darlehen (anklicken für Details)"
        Me.lbl_KreditSicherheit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_KreditSicherheit.Visible = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.txtsMemo)
        Me.GroupControl1.Location = New System.Drawing.Point(429, 363)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(420, 209)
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
        Me.txtsMemo.Size = New System.Drawing.Size(416, 187)
        Me.txtsMemo.TabIndex = 0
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
        Me.GroupControl5.Location = New System.Drawing.Point(429, 192)
        Me.GroupControl5.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(420, 132)
        Me.GroupControl5.TabIndex = 4
        Me.GroupControl5.Text = "Verfügbarkeit"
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
        Me.but_InfoKueSperrfrist.Location = New System.Drawing.Point(366, 22)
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
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.Label13)
        Me.GroupControl4.Controls.Add(Me.Label32)
        Me.GroupControl4.Controls.Add(Me.rad_KtoStandAkt)
        Me.GroupControl4.Controls.Add(Me.Label33)
        Me.GroupControl4.Controls.Add(Me.rad_KtoStandDS)
        Me.GroupControl4.Controls.Add(Me.txtpHabenzinssatz)
        Me.GroupControl4.Controls.Add(Me.but_InfoDSKontostand)
        Me.GroupControl4.Controls.Add(Me.Label28)
        Me.GroupControl4.Controls.Add(Me.Label12)
        Me.GroupControl4.Controls.Add(Me.Label34)
        Me.GroupControl4.Controls.Add(Me.TxtwDSKtoStand)
        Me.GroupControl4.Controls.Add(Me.lblwMonBetragHZi)
        Me.GroupControl4.Controls.Add(Me.Label8)
        Me.GroupControl4.Controls.Add(Me.chk_ZASTimmer)
        Me.GroupControl4.Controls.Add(Me.lblwHabenzins)
        Me.GroupControl4.Location = New System.Drawing.Point(429, 3)
        Me.GroupControl4.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(420, 183)
        Me.GroupControl4.TabIndex = 3
        Me.GroupControl4.Text = "Guthabenverzinsung"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(5, 52)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 13)
        Me.Label13.TabIndex = 595
        Me.Label13.Text = "berechnen aus"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(5, 26)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(96, 13)
        Me.Label32.TabIndex = 563
        Me.Label32.Text = "Zinssatz Guthaben"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rad_KtoStandAkt
        '
        Me.rad_KtoStandAkt.AutoSize = True
        Me.rad_KtoStandAkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_KtoStandAkt.Location = New System.Drawing.Point(140, 75)
        Me.rad_KtoStandAkt.Name = "rad_KtoStandAkt"
        Me.rad_KtoStandAkt.Size = New System.Drawing.Size(125, 17)
        Me.rad_KtoStandAkt.TabIndex = 3
        Me.rad_KtoStandAkt.Text = "aktuellen Kontostand"
        Me.rad_KtoStandAkt.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(243, 21)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(96, 23)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "% pro Jahr"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rad_KtoStandDS
        '
        Me.rad_KtoStandDS.AutoSize = True
        Me.rad_KtoStandDS.Checked = True
        Me.rad_KtoStandDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_KtoStandDS.Location = New System.Drawing.Point(140, 49)
        Me.rad_KtoStandDS.Name = "rad_KtoStandDS"
        Me.rad_KtoStandDS.Size = New System.Drawing.Size(90, 17)
        Me.rad_KtoStandDS.TabIndex = 1
        Me.rad_KtoStandDS.TabStop = True
        Me.rad_KtoStandDS.Text = "Ø Kontostand"
        Me.rad_KtoStandDS.UseVisualStyleBackColor = True
        '
        'txtpHabenzinssatz
        '
        Me.txtpHabenzinssatz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpHabenzinssatz.Location = New System.Drawing.Point(140, 23)
        Me.txtpHabenzinssatz.Name = "txtpHabenzinssatz"
        Me.txtpHabenzinssatz.Size = New System.Drawing.Size(100, 20)
        Me.txtpHabenzinssatz.TabIndex = 0
        Me.txtpHabenzinssatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but_InfoDSKontostand
        '
        Me.but_InfoDSKontostand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoDSKontostand.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoDSKontostand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoDSKontostand.Location = New System.Drawing.Point(366, 47)
        Me.but_InfoDSKontostand.Name = "but_InfoDSKontostand"
        Me.but_InfoDSKontostand.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoDSKontostand.TabIndex = 2
        Me.but_InfoDSKontostand.TabStop = False
        Me.but_InfoDSKontostand.Text = "i"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.DimGray
        Me.Label28.Location = New System.Drawing.Point(5, 108)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(54, 13)
        Me.Label28.TabIndex = 561
        Me.Label28.Text = "Zinsertrag"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(342, 47)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(18, 23)
        Me.Label12.TabIndex = 599
        Me.Label12.Text = "€"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.Location = New System.Drawing.Point(265, 104)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(23, 13)
        Me.Label34.TabIndex = 566
        Me.Label34.Text = "mtl."
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtwDSKtoStand
        '
        Me.TxtwDSKtoStand.BackColor = System.Drawing.SystemColors.Window
        Me.TxtwDSKtoStand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtwDSKtoStand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtwDSKtoStand.Location = New System.Drawing.Point(236, 49)
        Me.TxtwDSKtoStand.Name = "TxtwDSKtoStand"
        Me.TxtwDSKtoStand.Size = New System.Drawing.Size(100, 20)
        Me.TxtwDSKtoStand.TabIndex = 2
        Me.TxtwDSKtoStand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblwMonBetragHZi
        '
        Me.lblwMonBetragHZi.BackColor = System.Drawing.SystemColors.Window
        Me.lblwMonBetragHZi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwMonBetragHZi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwMonBetragHZi.Location = New System.Drawing.Point(294, 101)
        Me.lblwMonBetragHZi.Name = "lblwMonBetragHZi"
        Me.lblwMonBetragHZi.Size = New System.Drawing.Size(100, 20)
        Me.lblwMonBetragHZi.TabIndex = 5
        Me.lblwMonBetragHZi.Text = "0,00"
        Me.lblwMonBetragHZi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(244, 99)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 23)
        Me.Label8.TabIndex = 593
        Me.Label8.Text = "€"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_ZASTimmer
        '
        Me.chk_ZASTimmer.BackColor = System.Drawing.Color.Transparent
        Me.chk_ZASTimmer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ZASTimmer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ZASTimmer.Location = New System.Drawing.Point(8, 148)
        Me.chk_ZASTimmer.Name = "chk_ZASTimmer"
        Me.chk_ZASTimmer.Size = New System.Drawing.Size(386, 21)
        Me.chk_ZASTimmer.TabIndex = 6
        Me.chk_ZASTimmer.Text = " Immer Zast-Abzug. Evtl. Freistellungsauftrag ist für dieses Konto ungültig."
        Me.chk_ZASTimmer.UseVisualStyleBackColor = False
        Me.chk_ZASTimmer.Visible = False
        '
        'lblwHabenzins
        '
        Me.lblwHabenzins.BackColor = System.Drawing.SystemColors.Window
        Me.lblwHabenzins.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwHabenzins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwHabenzins.Location = New System.Drawing.Point(140, 101)
        Me.lblwHabenzins.Name = "lblwHabenzins"
        Me.lblwHabenzins.Size = New System.Drawing.Size(100, 20)
        Me.lblwHabenzins.TabIndex = 4
        Me.lblwHabenzins.Text = "0,00"
        Me.lblwHabenzins.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox_Sparraten
        '
        Me.GroupBox_Sparraten.Controls.Add(Me.txtdRateBis)
        Me.GroupBox_Sparraten.Controls.Add(Me.Panel1)
        Me.GroupBox_Sparraten.Controls.Add(Me.Label17)
        Me.GroupBox_Sparraten.Controls.Add(Me.ComiIntervallAllMonRaten)
        Me.GroupBox_Sparraten.Controls.Add(Me.txtwRate)
        Me.GroupBox_Sparraten.Controls.Add(Me.comiRateKontoNR)
        Me.GroupBox_Sparraten.Controls.Add(Me.txtdRateAb)
        Me.GroupBox_Sparraten.Controls.Add(Me.comiRateZahlungsart)
        Me.GroupBox_Sparraten.Controls.Add(Me.Label22)
        Me.GroupBox_Sparraten.Controls.Add(Me.Label39)
        Me.GroupBox_Sparraten.Controls.Add(Me.Label20)
        Me.GroupBox_Sparraten.Controls.Add(Me.Label40)
        Me.GroupBox_Sparraten.Controls.Add(Me.Label24)
        Me.GroupBox_Sparraten.Enabled = False
        Me.GroupBox_Sparraten.Location = New System.Drawing.Point(3, 363)
        Me.GroupBox_Sparraten.LookAndFeel.SkinName = "iMaginary"
        Me.GroupBox_Sparraten.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupBox_Sparraten.Name = "GroupBox_Sparraten"
        Me.GroupBox_Sparraten.Size = New System.Drawing.Size(420, 209)
        Me.GroupBox_Sparraten.TabIndex = 2
        Me.GroupBox_Sparraten.Text = " Sparraten"
        '
        'txtdRateBis
        '
        Me.txtdRateBis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdRateBis.Location = New System.Drawing.Point(280, 49)
        Me.txtdRateBis.Name = "txtdRateBis"
        Me.txtdRateBis.Size = New System.Drawing.Size(100, 20)
        Me.txtdRateBis.TabIndex = 3
        Me.txtdRateBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Red
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(363, 167)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(34, 12)
        Me.Panel1.TabIndex = 8
        Me.Panel1.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(5, 26)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(95, 13)
        Me.Label17.TabIndex = 607
        Me.Label17.Text = "Sparrate / Intervall"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComiIntervallAllMonRaten
        '
        Me.ComiIntervallAllMonRaten.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiIntervallAllMonRaten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiIntervallAllMonRaten.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiIntervallAllMonRaten.Location = New System.Drawing.Point(280, 23)
        Me.ComiIntervallAllMonRaten.Name = "ComiIntervallAllMonRaten"
        Me.ComiIntervallAllMonRaten.Size = New System.Drawing.Size(100, 21)
        Me.ComiIntervallAllMonRaten.TabIndex = 1
        '
        'txtwRate
        '
        Me.txtwRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwRate.Location = New System.Drawing.Point(140, 23)
        Me.txtwRate.Name = "txtwRate"
        Me.txtwRate.Size = New System.Drawing.Size(100, 20)
        Me.txtwRate.TabIndex = 0
        Me.txtwRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'comiRateKontoNR
        '
        Me.comiRateKontoNR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiRateKontoNR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiRateKontoNR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiRateKontoNR.Location = New System.Drawing.Point(140, 101)
        Me.comiRateKontoNR.Name = "comiRateKontoNR"
        Me.comiRateKontoNR.Size = New System.Drawing.Size(240, 21)
        Me.comiRateKontoNR.TabIndex = 5
        '
        'txtdRateAb
        '
        Me.txtdRateAb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdRateAb.Location = New System.Drawing.Point(140, 49)
        Me.txtdRateAb.Name = "txtdRateAb"
        Me.txtdRateAb.Size = New System.Drawing.Size(100, 20)
        Me.txtdRateAb.TabIndex = 2
        Me.txtdRateAb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'comiRateZahlungsart
        '
        Me.comiRateZahlungsart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiRateZahlungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiRateZahlungsart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiRateZahlungsart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiRateZahlungsart.Location = New System.Drawing.Point(140, 75)
        Me.comiRateZahlungsart.MaxDropDownItems = 10
        Me.comiRateZahlungsart.Name = "comiRateZahlungsart"
        Me.comiRateZahlungsart.Size = New System.Drawing.Size(240, 21)
        Me.comiRateZahlungsart.TabIndex = 4
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(5, 52)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(117, 13)
        Me.Label22.TabIndex = 614
        Me.Label22.Text = "Zeitraum                   ab"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.DimGray
        Me.Label39.Location = New System.Drawing.Point(5, 104)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(75, 13)
        Me.Label39.TabIndex = 621
        Me.Label39.Text = "vom Konto Nr."
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(257, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(20, 13)
        Me.Label20.TabIndex = 615
        Me.Label20.Text = "bis"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.DimGray
        Me.Label40.Location = New System.Drawing.Point(5, 78)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(81, 13)
        Me.Label40.TabIndex = 620
        Me.Label40.Text = "per Zahlungsart"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(242, 28)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(13, 13)
        Me.Label24.TabIndex = 616
        Me.Label24.Text = "€"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.Label26)
        Me.GroupControl3.Controls.Add(Me.Label16)
        Me.GroupControl3.Controls.Add(Me.TxtdBis)
        Me.GroupControl3.Controls.Add(Me.LabelBis)
        Me.GroupControl3.Controls.Add(Me.but_RechnenKtoStand)
        Me.GroupControl3.Controls.Add(Me.Label14)
        Me.GroupControl3.Controls.Add(Me.lblwWertaktuell)
        Me.GroupControl3.Controls.Add(Me.txtwKontostand)
        Me.GroupControl3.Controls.Add(Me.Label11)
        Me.GroupControl3.Controls.Add(Me.TxtdAb)
        Me.GroupControl3.Controls.Add(Me.dtp_DatumKtoStand)
        Me.GroupControl3.Controls.Add(Me.LabelAb)
        Me.GroupControl3.Controls.Add(Me.Label9)
        Me.GroupControl3.Controls.Add(Me.but_InfoAbBis)
        Me.GroupControl3.Controls.Add(Me.Label1)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 192)
        Me.GroupControl3.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(420, 132)
        Me.GroupControl3.TabIndex = 1
        Me.GroupControl3.Text = "Anlage"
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
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(5, 27)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(61, 13)
        Me.Label16.TabIndex = 125
        Me.Label16.Text = "Kontostand"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtdBis
        '
        Me.TxtdBis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtdBis.Location = New System.Drawing.Point(280, 104)
        Me.TxtdBis.Name = "TxtdBis"
        Me.TxtdBis.Size = New System.Drawing.Size(100, 20)
        Me.TxtdBis.TabIndex = 4
        Me.TxtdBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelBis
        '
        Me.LabelBis.AutoSize = True
        Me.LabelBis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBis.ForeColor = System.Drawing.Color.DimGray
        Me.LabelBis.Location = New System.Drawing.Point(254, 108)
        Me.LabelBis.Name = "LabelBis"
        Me.LabelBis.Size = New System.Drawing.Size(20, 13)
        Me.LabelBis.TabIndex = 597
        Me.LabelBis.Text = "bis"
        Me.LabelBis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.but_RechnenKtoStand.Location = New System.Drawing.Point(265, 47)
        Me.but_RechnenKtoStand.Name = "but_RechnenKtoStand"
        Me.but_RechnenKtoStand.Size = New System.Drawing.Size(21, 21)
        Me.but_RechnenKtoStand.TabIndex = 606
        Me.but_RechnenKtoStand.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(5, 51)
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
        Me.lblwWertaktuell.Location = New System.Drawing.Point(140, 50)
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
        Me.Label11.Location = New System.Drawing.Point(242, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 13)
        Me.Label11.TabIndex = 604
        Me.Label11.Text = "€"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtdAb
        '
        Me.TxtdAb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtdAb.Location = New System.Drawing.Point(140, 104)
        Me.TxtdAb.Name = "TxtdAb"
        Me.TxtdAb.Size = New System.Drawing.Size(100, 20)
        Me.TxtdAb.TabIndex = 3
        Me.TxtdAb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'LabelAb
        '
        Me.LabelAb.AutoSize = True
        Me.LabelAb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAb.ForeColor = System.Drawing.Color.DimGray
        Me.LabelAb.Location = New System.Drawing.Point(5, 105)
        Me.LabelAb.Name = "LabelAb"
        Me.LabelAb.Size = New System.Drawing.Size(112, 13)
        Me.LabelAb.TabIndex = 596
        Me.LabelAb.Text = "Geldanlage             ab"
        Me.LabelAb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(261, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 13)
        Me.Label9.TabIndex = 601
        Me.Label9.Text = "am"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_InfoAbBis
        '
        Me.but_InfoAbBis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoAbBis.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoAbBis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoAbBis.Location = New System.Drawing.Point(385, 102)
        Me.but_InfoAbBis.Name = "but_InfoAbBis"
        Me.but_InfoAbBis.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoAbBis.TabIndex = 5
        Me.but_InfoAbBis.TabStop = False
        Me.but_InfoAbBis.Text = "i"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(5, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 598
        Me.Label1.Text = "optional:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.but_VwzDetails)
        Me.GroupControl2.Controls.Add(Me.lbl_VerwendungText)
        Me.GroupControl2.Controls.Add(Me.Label23)
        Me.GroupControl2.Controls.Add(Me.Label15)
        Me.GroupControl2.Controls.Add(Me.comiSicherheit)
        Me.GroupControl2.Controls.Add(Me.but_Details)
        Me.GroupControl2.Controls.Add(Me.but_InfoSicherheit)
        Me.GroupControl2.Controls.Add(Me.comiVertragseigner)
        Me.GroupControl2.Controls.Add(Me.comiVerwendung)
        Me.GroupControl2.Controls.Add(Me.lbl_Vertragspartner)
        Me.GroupControl2.Controls.Add(Me.Label21)
        Me.GroupControl2.Controls.Add(Me.Label19)
        Me.GroupControl2.Controls.Add(Me.Label10)
        Me.GroupControl2.Controls.Add(Me.txt_Vertragsnummer)
        Me.GroupControl2.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl2.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(420, 183)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Konto"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DimGray
        Me.Label23.Location = New System.Drawing.Point(5, 104)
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
        Me.Label15.Location = New System.Drawing.Point(5, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 106
        Me.Label15.Text = "Konto Nr."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiSicherheit
        '
        Me.comiSicherheit.BackColor = System.Drawing.SystemColors.Window
        Me.comiSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiSicherheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiSicherheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiSicherheit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiSicherheit.Location = New System.Drawing.Point(140, 101)
        Me.comiSicherheit.Name = "comiSicherheit"
        Me.comiSicherheit.Size = New System.Drawing.Size(240, 21)
        Me.comiSicherheit.TabIndex = 4
        '
        'but_Details
        '
        Me.but_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details.FlatAppearance.BorderSize = 0
        Me.but_Details.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Details.Image = CType(resources.GetObject("but_Details.Image"), System.Drawing.Image)
        Me.but_Details.Location = New System.Drawing.Point(386, 46)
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
        Me.but_InfoSicherheit.Location = New System.Drawing.Point(386, 101)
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
        Me.comiVertragseigner.Location = New System.Drawing.Point(140, 75)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(240, 21)
        Me.comiVertragseigner.TabIndex = 3
        '
        'comiVerwendung
        '
        Me.comiVerwendung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVerwendung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVerwendung.FormattingEnabled = True
        Me.comiVerwendung.Location = New System.Drawing.Point(140, 127)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.Size = New System.Drawing.Size(240, 21)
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
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(140, 49)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(240, 20)
        Me.lbl_Vertragspartner.TabIndex = 1
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(5, 78)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 13)
        Me.Label21.TabIndex = 115
        Me.Label21.Text = "Kontoinhaber"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(5, 130)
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
        Me.Label10.Location = New System.Drawing.Point(5, 52)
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
        Me.txt_Vertragsnummer.Location = New System.Drawing.Point(140, 23)
        Me.txt_Vertragsnummer.Name = "txt_Vertragsnummer"
        Me.txt_Vertragsnummer.Size = New System.Drawing.Size(240, 20)
        Me.txt_Vertragsnummer.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(120, 330)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(303, 30)
        Me.Label18.TabIndex = 622
        Me.Label18.Text = "Wenn Sie regelmäßig Geld auf das Sparkonto einzahlen oder überweisen (lassen), da" & _
            "nn tragen Sie hier die Sparraten ein"
        '
        'TabPageZPChart
        '
        Me.TabPageZPChart.AutoScroll = True
        Me.TabPageZPChart.BackColor = System.Drawing.Color.White
        Me.TabPageZPChart.Controls.Add(Me.PanelDiaZP)
        Me.TabPageZPChart.Location = New System.Drawing.Point(4, 26)
        Me.TabPageZPChart.Name = "TabPageZPChart"
        Me.TabPageZPChart.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageZPChart.Size = New System.Drawing.Size(853, 575)
        Me.TabPageZPChart.TabIndex = 4
        Me.TabPageZPChart.Text = "Diagramm / Zahlungsplan"
        '
        'PanelDiaZP
        '
        Me.PanelDiaZP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDiaZP.Location = New System.Drawing.Point(3, 3)
        Me.PanelDiaZP.Name = "PanelDiaZP"
        Me.PanelDiaZP.Size = New System.Drawing.Size(847, 569)
        Me.PanelDiaZP.TabIndex = 1
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.AutoScroll = True
        Me.TabPageDokumente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDokumente.Size = New System.Drawing.Size(853, 575)
        Me.TabPageDokumente.TabIndex = 1
        Me.TabPageDokumente.Text = "Dokumente"
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.AutoScroll = True
        Me.TabPageInformationen.BackColor = System.Drawing.Color.White
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Size = New System.Drawing.Size(853, 575)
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
        Me.chk_KontoAufgeloest.Location = New System.Drawing.Point(684, 0)
        Me.chk_KontoAufgeloest.Name = "chk_KontoAufgeloest"
        Me.chk_KontoAufgeloest.Size = New System.Drawing.Size(150, 30)
        Me.chk_KontoAufgeloest.TabIndex = 675
        Me.chk_KontoAufgeloest.Text = "Konto aufgelöst"
        Me.chk_KontoAufgeloest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_KontoAufgeloest.UseVisualStyleBackColor = False
        Me.chk_KontoAufgeloest.Visible = False
        '
        'Lbl_Uebs
        '
        Me.Lbl_Uebs.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_Uebs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_Uebs.Name = "Lbl_Uebs"
        Me.Lbl_Uebs.Size = New System.Drawing.Size(864, 30)
        Me.Lbl_Uebs.TabIndex = 0
        Me.Lbl_Uebs.Text = " Sparkonto, Sparbuch"
        Me.Lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_weiter
        '
        Me.but_weiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_weiter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_weiter.Location = New System.Drawing.Point(439, 657)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Size = New System.Drawing.Size(75, 23)
        Me.but_weiter.TabIndex = 5
        Me.but_weiter.TabStop = False
        Me.but_weiter.Text = " weiter >"
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Image = My.Resources.Resources.DeleteHS
        Me.but_loeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_loeschen.Location = New System.Drawing.Point(45, 657)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(75, 23)
        Me.but_loeschen.TabIndex = 6
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "Löschen "
        Me.but_loeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'but_zurueck
        '
        Me.but_zurueck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_zurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueck.Enabled = False
        Me.but_zurueck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_zurueck.Location = New System.Drawing.Point(358, 657)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Size = New System.Drawing.Size(75, 23)
        Me.but_zurueck.TabIndex = 4
        Me.but_zurueck.TabStop = False
        Me.but_zurueck.Text = "< zurück"
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(781, 657)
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
        Me.but_ok.Location = New System.Drawing.Point(701, 657)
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
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(545, 657)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(126, 23)
        Me.lbl_LoeschFrage.TabIndex = 414
        Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.BackgroundImage = CType(resources.GetObject("but_Hilfe.BackgroundImage"), System.Drawing.Image)
        Me.but_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.Location = New System.Drawing.Point(10, 657)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(29, 23)
        Me.but_Hilfe.TabIndex = 7
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'but_KontoAufloesen
        '
        Me.but_KontoAufloesen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_KontoAufloesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_KontoAufloesen.ForeColor = System.Drawing.Color.Maroon
        Me.but_KontoAufloesen.Location = New System.Drawing.Point(126, 657)
        Me.but_KontoAufloesen.Name = "but_KontoAufloesen"
        Me.but_KontoAufloesen.Size = New System.Drawing.Size(100, 23)
        Me.but_KontoAufloesen.TabIndex = 627
        Me.but_KontoAufloesen.TabStop = False
        Me.but_KontoAufloesen.Text = "Konto auflösen"
        Me.but_KontoAufloesen.UseVisualStyleBackColor = True
        '
        'lbl_VerwendungText
        '
        Me.lbl_VerwendungText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VerwendungText.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_VerwendungText.Location = New System.Drawing.Point(8, 153)
        Me.lbl_VerwendungText.Name = "lbl_VerwendungText"
        Me.lbl_VerwendungText.Size = New System.Drawing.Size(372, 17)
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
        Me.but_VwzDetails.Location = New System.Drawing.Point(330, 127)
        Me.but_VwzDetails.Name = "but_VwzDetails"
        Me.but_VwzDetails.Size = New System.Drawing.Size(50, 21)
        Me.but_VwzDetails.TabIndex = 794
        Me.but_VwzDetails.TabStop = False
        Me.but_VwzDetails.Text = "Details"
        Me.but_VwzDetails.UseVisualStyleBackColor = True
        Me.but_VwzDetails.Visible = False
        '
        'Form_Sparkonto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(864, 692)
        Me.Controls.Add(Me.but_KontoAufloesen)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.chk_KontoAufgeloest)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.Lbl_Uebs)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "sparkonto.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(870, 560)
        Me.Name = "Form_Sparkonto"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sparkonto"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.NumbKuendSperrfrist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumlKuendfrist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.GroupBox_Sparraten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Sparraten.ResumeLayout(False)
        Me.GroupBox_Sparraten.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        Me.TabPageZPChart.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
