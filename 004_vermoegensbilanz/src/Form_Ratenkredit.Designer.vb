Partial Class Form_Ratenkredit
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Ratenkredit))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txtdWertdatum = New System.Windows.Forms.TextBox
        Me.radJRSBerAuto = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtwWertAktuell = New System.Windows.Forms.TextBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.txtsMemo = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.but_VPDetails = New System.Windows.Forms.Button
        Me.but_VPWahlNeu = New System.Windows.Forms.Button
        Me.txt_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtsVertragsnummer = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtdVertragsbeginn = New System.Windows.Forms.TextBox
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox
        Me.comiProMoJa = New System.Windows.Forms.ComboBox
        Me.lblpRendite = New System.Windows.Forms.Label
        Me.but_InfoAuszBetrag = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtwStartwert = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtdStartdatum = New System.Windows.Forms.TextBox
        Me.txtpZinssatz = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lbldbis = New System.Windows.Forms.Label
        Me.txtiRatenanzahl = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.comiEAKategorie = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.comiKontoNR = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.comiZahlungsart = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtdAb = New System.Windows.Forms.TextBox
        Me.Lbl_Intervall = New System.Windows.Forms.Label
        Me.txtwBetrag = New System.Windows.Forms.TextBox
        Me.comiIntervallAllMon = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.lbl_Zinsen = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtwAbwErsteRate = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtwAbwLetzteRate = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtdDatGeb1 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.RadJKV1 = New System.Windows.Forms.RadioButton
        Me.radJGebuehr1 = New System.Windows.Forms.RadioButton
        Me.RadJKV2 = New System.Windows.Forms.RadioButton
        Me.radJGebuehr2 = New System.Windows.Forms.RadioButton
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtwgeb2 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtwgeb1 = New System.Windows.Forms.TextBox
        Me.txtdDatGeb2 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TabPageKreditsicherheiten = New System.Windows.Forms.TabPage
        Me.TabPage_Dokumente = New System.Windows.Forms.TabPage
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.chk_KontoAufgeloest = New System.Windows.Forms.CheckBox
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.but_Help = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_NeuBerechnen = New System.Windows.Forms.Button
        Me.But_Speichern = New System.Windows.Forms.Button
        Me.Lbl_Uebs = New System.Windows.Forms.Label
        Me.but_KontoAufloesen = New System.Windows.Forms.Button
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPageKreditsicherheiten)
        Me.TabControl1.Controls.Add(Me.TabPage_Dokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.ItemSize = New System.Drawing.Size(66, 22)
        Me.TabControl1.Location = New System.Drawing.Point(2, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(841, 611)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupControl1)
        Me.TabPage1.Controls.Add(Me.GroupControl2)
        Me.TabPage1.Controls.Add(Me.GroupControl3)
        Me.TabPage1.Controls.Add(Me.GroupControl4)
        Me.TabPage1.Controls.Add(Me.GroupControl5)
        Me.TabPage1.Controls.Add(Me.GroupControl6)
        Me.TabPage1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(833, 581)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Kreditdaten"
        '
        'txtdWertdatum
        '
        Me.txtdWertdatum.BackColor = System.Drawing.SystemColors.Window
        Me.txtdWertdatum.Enabled = False
        Me.txtdWertdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdWertdatum.Location = New System.Drawing.Point(209, 90)
        Me.txtdWertdatum.Name = "txtdWertdatum"
        Me.txtdWertdatum.Size = New System.Drawing.Size(87, 21)
        Me.txtdWertdatum.TabIndex = 4
        Me.txtdWertdatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'radJRSBerAuto
        '
        Me.radJRSBerAuto.Checked = True
        Me.radJRSBerAuto.Location = New System.Drawing.Point(7, 24)
        Me.radJRSBerAuto.Name = "radJRSBerAuto"
        Me.radJRSBerAuto.Size = New System.Drawing.Size(196, 57)
        Me.radJRSBerAuto.TabIndex = 0
        Me.radJRSBerAuto.TabStop = True
        Me.radJRSBerAuto.Text = "Restschuld automatisch berechnen bei regelmäßigen Kreditverlauf"
        Me.radJRSBerAuto.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(5, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 23)
        Me.Label9.TabIndex = 222
        Me.Label9.Text = "Stand"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(158, 93)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 15)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "€    zum"
        '
        'txtwWertAktuell
        '
        Me.txtwWertAktuell.BackColor = System.Drawing.SystemColors.Window
        Me.txtwWertAktuell.Enabled = False
        Me.txtwWertAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwWertAktuell.Location = New System.Drawing.Point(52, 90)
        Me.txtwWertAktuell.Name = "txtwWertAktuell"
        Me.txtwWertAktuell.Size = New System.Drawing.Size(100, 21)
        Me.txtwWertAktuell.TabIndex = 2
        Me.txtwWertAktuell.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(209, 26)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(187, 55)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Restschuldstand manuell erfassen bei unregelm. Kreditverlauf"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'txtsMemo
        '
        Me.txtsMemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtsMemo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsMemo.Location = New System.Drawing.Point(2, 20)
        Me.txtsMemo.Multiline = True
        Me.txtsMemo.Name = "txtsMemo"
        Me.txtsMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtsMemo.Size = New System.Drawing.Size(406, 148)
        Me.txtsMemo.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbl_Vertragspartner)
        Me.Panel2.Controls.Add(Me.but_VPDetails)
        Me.Panel2.Controls.Add(Me.but_VPWahlNeu)
        Me.Panel2.Location = New System.Drawing.Point(135, 49)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(240, 21)
        Me.Panel2.TabIndex = 1
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(194, 21)
        Me.lbl_Vertragspartner.TabIndex = 0
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_VPDetails
        '
        Me.but_VPDetails.BackgroundImage = CType(resources.GetObject("but_VPDetails.BackgroundImage"), System.Drawing.Image)
        Me.but_VPDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_VPDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VPDetails.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.but_VPDetails.FlatAppearance.BorderSize = 0
        Me.but_VPDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_VPDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_VPDetails.ForeColor = System.Drawing.Color.Transparent
        Me.but_VPDetails.Location = New System.Drawing.Point(216, 0)
        Me.but_VPDetails.Name = "but_VPDetails"
        Me.but_VPDetails.Size = New System.Drawing.Size(24, 21)
        Me.but_VPDetails.TabIndex = 2
        Me.but_VPDetails.UseVisualStyleBackColor = True
        '
        'but_VPWahlNeu
        '
        Me.but_VPWahlNeu.BackgroundImage = CType(resources.GetObject("but_VPWahlNeu.BackgroundImage"), System.Drawing.Image)
        Me.but_VPWahlNeu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_VPWahlNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VPWahlNeu.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.but_VPWahlNeu.FlatAppearance.BorderSize = 0
        Me.but_VPWahlNeu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_VPWahlNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_VPWahlNeu.ForeColor = System.Drawing.Color.Transparent
        Me.but_VPWahlNeu.Location = New System.Drawing.Point(193, 0)
        Me.but_VPWahlNeu.Name = "but_VPWahlNeu"
        Me.but_VPWahlNeu.Size = New System.Drawing.Size(24, 21)
        Me.but_VPWahlNeu.TabIndex = 1
        Me.but_VPWahlNeu.UseVisualStyleBackColor = True
        '
        'txt_Bezeichnung
        '
        Me.txt_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Bezeichnung.Location = New System.Drawing.Point(135, 25)
        Me.txt_Bezeichnung.Name = "txt_Bezeichnung"
        Me.txt_Bezeichnung.Size = New System.Drawing.Size(240, 21)
        Me.txt_Bezeichnung.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(5, 28)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(109, 15)
        Me.Label26.TabIndex = 202
        Me.Label26.Text = "Kreditbezeichnung"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(5, 74)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(110, 23)
        Me.Label42.TabIndex = 200
        Me.Label42.Text = "Kreditnehmer"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtsVertragsnummer
        '
        Me.txtsVertragsnummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsVertragsnummer.Location = New System.Drawing.Point(135, 125)
        Me.txtsVertragsnummer.Name = "txtsVertragsnummer"
        Me.txtsVertragsnummer.Size = New System.Drawing.Size(240, 21)
        Me.txtsVertragsnummer.TabIndex = 4
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(5, 128)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(88, 15)
        Me.Label45.TabIndex = 197
        Me.Label45.Text = "Kredit-/Darl. Nr"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(5, 99)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(101, 23)
        Me.Label44.TabIndex = 198
        Me.Label44.Text = "Vertragsdatum"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label43.Location = New System.Drawing.Point(5, 48)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(81, 23)
        Me.Label43.TabIndex = 199
        Me.Label43.Text = "Kreditgeber"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdVertragsbeginn
        '
        Me.txtdVertragsbeginn.BackColor = System.Drawing.SystemColors.Window
        Me.txtdVertragsbeginn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsbeginn.Location = New System.Drawing.Point(135, 100)
        Me.txtdVertragsbeginn.Name = "txtdVertragsbeginn"
        Me.txtdVertragsbeginn.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsbeginn.TabIndex = 3
        Me.txtdVertragsbeginn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'comiVertragseigner
        '
        Me.comiVertragseigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragseigner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragseigner.Location = New System.Drawing.Point(135, 74)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(240, 23)
        Me.comiVertragseigner.TabIndex = 2
        '
        'comiProMoJa
        '
        Me.comiProMoJa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiProMoJa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiProMoJa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiProMoJa.FormattingEnabled = True
        Me.comiProMoJa.Location = New System.Drawing.Point(280, 72)
        Me.comiProMoJa.Name = "comiProMoJa"
        Me.comiProMoJa.Size = New System.Drawing.Size(100, 23)
        Me.comiProMoJa.TabIndex = 4
        '
        'lblpRendite
        '
        Me.lblpRendite.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblpRendite.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpRendite.Location = New System.Drawing.Point(133, 97)
        Me.lblpRendite.Name = "lblpRendite"
        Me.lblpRendite.Size = New System.Drawing.Size(100, 21)
        Me.lblpRendite.TabIndex = 5
        Me.lblpRendite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'but_InfoAuszBetrag
        '
        Me.but_InfoAuszBetrag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoAuszBetrag.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoAuszBetrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoAuszBetrag.Location = New System.Drawing.Point(359, 23)
        Me.but_InfoAuszBetrag.Name = "but_InfoAuszBetrag"
        Me.but_InfoAuszBetrag.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoAuszBetrag.TabIndex = 1
        Me.but_InfoAuszBetrag.TabStop = False
        Me.but_InfoAuszBetrag.Text = "i"
        Me.but_InfoAuszBetrag.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(3, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 23)
        Me.Label1.TabIndex = 203
        Me.Label1.Text = "Kreditauszahlung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(3, 94)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(130, 22)
        Me.Label11.TabIndex = 230
        Me.Label11.Text = "(anf) effekt. Jahreszins"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwStartwert
        '
        Me.txtwStartwert.BackColor = System.Drawing.SystemColors.Window
        Me.txtwStartwert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwStartwert.Location = New System.Drawing.Point(133, 23)
        Me.txtwStartwert.Name = "txtwStartwert"
        Me.txtwStartwert.Size = New System.Drawing.Size(100, 21)
        Me.txtwStartwert.TabIndex = 0
        Me.txtwStartwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(249, 76)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(25, 15)
        Me.Label16.TabIndex = 237
        Me.Label16.Text = "pro"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(239, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(14, 15)
        Me.Label8.TabIndex = 220
        Me.Label8.Text = "€"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(233, 74)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(18, 15)
        Me.Label15.TabIndex = 236
        Me.Label15.Text = "%"
        '
        'txtdStartdatum
        '
        Me.txtdStartdatum.BackColor = System.Drawing.SystemColors.Window
        Me.txtdStartdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdStartdatum.Location = New System.Drawing.Point(133, 47)
        Me.txtdStartdatum.Name = "txtdStartdatum"
        Me.txtdStartdatum.Size = New System.Drawing.Size(100, 21)
        Me.txtdStartdatum.TabIndex = 2
        Me.txtdStartdatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtpZinssatz
        '
        Me.txtpZinssatz.BackColor = System.Drawing.SystemColors.Window
        Me.txtpZinssatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpZinssatz.Location = New System.Drawing.Point(133, 72)
        Me.txtpZinssatz.Name = "txtpZinssatz"
        Me.txtpZinssatz.Size = New System.Drawing.Size(100, 21)
        Me.txtpZinssatz.TabIndex = 3
        Me.txtpZinssatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(3, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 23)
        Me.Label10.TabIndex = 228
        Me.Label10.Text = "Auszahlungsdatum"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(3, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(130, 23)
        Me.Label14.TabIndex = 234
        Me.Label14.Text = "vereinbarter Zinssatz"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(234, 101)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 15)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "% p.a."
        '
        'lbldbis
        '
        Me.lbldbis.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbldbis.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldbis.Location = New System.Drawing.Point(322, 23)
        Me.lbldbis.Name = "lbldbis"
        Me.lbldbis.Size = New System.Drawing.Size(80, 21)
        Me.lbldbis.TabIndex = 2
        Me.lbldbis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtiRatenanzahl
        '
        Me.txtiRatenanzahl.BackColor = System.Drawing.SystemColors.Window
        Me.txtiRatenanzahl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtiRatenanzahl.Location = New System.Drawing.Point(153, 47)
        Me.txtiRatenanzahl.Name = "txtiRatenanzahl"
        Me.txtiRatenanzahl.Size = New System.Drawing.Size(56, 21)
        Me.txtiRatenanzahl.TabIndex = 3
        Me.txtiRatenanzahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(5, 46)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(78, 23)
        Me.Label28.TabIndex = 226
        Me.Label28.Text = "Ratenanzahl"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(5, 224)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(114, 15)
        Me.Label27.TabIndex = 225
        Me.Label27.Text = "Ausgabenkategorie"
        '
        'comiEAKategorie
        '
        Me.comiEAKategorie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiEAKategorie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiEAKategorie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiEAKategorie.FormattingEnabled = True
        Me.comiEAKategorie.Location = New System.Drawing.Point(153, 221)
        Me.comiEAKategorie.MaxDropDownItems = 20
        Me.comiEAKategorie.Name = "comiEAKategorie"
        Me.comiEAKategorie.Size = New System.Drawing.Size(226, 23)
        Me.comiEAKategorie.TabIndex = 13
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.DimGray
        Me.Label39.Location = New System.Drawing.Point(5, 195)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(80, 20)
        Me.Label39.TabIndex = 223
        Me.Label39.Text = "von Konto Nr."
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiKontoNR
        '
        Me.comiKontoNR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiKontoNR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiKontoNR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiKontoNR.Location = New System.Drawing.Point(153, 195)
        Me.comiKontoNR.Name = "comiKontoNR"
        Me.comiKontoNR.Size = New System.Drawing.Size(167, 23)
        Me.comiKontoNR.TabIndex = 12
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.DimGray
        Me.Label40.Location = New System.Drawing.Point(5, 169)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(84, 20)
        Me.Label40.TabIndex = 222
        Me.Label40.Text = "Zahlungsart "
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiZahlungsart
        '
        Me.comiZahlungsart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiZahlungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiZahlungsart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiZahlungsart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiZahlungsart.Location = New System.Drawing.Point(153, 169)
        Me.comiZahlungsart.Name = "comiZahlungsart"
        Me.comiZahlungsart.Size = New System.Drawing.Size(167, 23)
        Me.comiZahlungsart.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 23)
        Me.Label2.TabIndex = 205
        Me.Label2.Text = "Erste Rate am"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdAb
        '
        Me.txtdAb.BackColor = System.Drawing.SystemColors.Window
        Me.txtdAb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdAb.Location = New System.Drawing.Point(153, 23)
        Me.txtdAb.Name = "txtdAb"
        Me.txtdAb.Size = New System.Drawing.Size(100, 21)
        Me.txtdAb.TabIndex = 0
        Me.txtdAb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Intervall
        '
        Me.Lbl_Intervall.AutoSize = True
        Me.Lbl_Intervall.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Intervall.Location = New System.Drawing.Point(5, 98)
        Me.Lbl_Intervall.Name = "Lbl_Intervall"
        Me.Lbl_Intervall.Size = New System.Drawing.Size(82, 15)
        Me.Lbl_Intervall.TabIndex = 211
        Me.Lbl_Intervall.Text = "Ratenintervall"
        '
        'txtwBetrag
        '
        Me.txtwBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBetrag.Location = New System.Drawing.Point(153, 71)
        Me.txtwBetrag.Name = "txtwBetrag"
        Me.txtwBetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwBetrag.TabIndex = 4
        Me.txtwBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'comiIntervallAllMon
        '
        Me.comiIntervallAllMon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiIntervallAllMon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiIntervallAllMon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiIntervallAllMon.FormattingEnabled = True
        Me.comiIntervallAllMon.Location = New System.Drawing.Point(153, 95)
        Me.comiIntervallAllMon.Name = "comiIntervallAllMon"
        Me.comiIntervallAllMon.Size = New System.Drawing.Size(118, 23)
        Me.comiIntervallAllMon.TabIndex = 6
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(256, 74)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(14, 15)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "€"
        '
        'lbl_Zinsen
        '
        Me.lbl_Zinsen.AutoSize = True
        Me.lbl_Zinsen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zinsen.Location = New System.Drawing.Point(5, 74)
        Me.lbl_Zinsen.Name = "lbl_Zinsen"
        Me.lbl_Zinsen.Size = New System.Drawing.Size(113, 15)
        Me.lbl_Zinsen.TabIndex = 212
        Me.lbl_Zinsen.Text = "Ratenhöhe regelm."
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(5, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 23)
        Me.Label5.TabIndex = 215
        Me.Label5.Text = "abweichende erste Rate"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwAbwErsteRate
        '
        Me.txtwAbwErsteRate.BackColor = System.Drawing.SystemColors.Window
        Me.txtwAbwErsteRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwAbwErsteRate.Location = New System.Drawing.Point(153, 121)
        Me.txtwAbwErsteRate.Name = "txtwAbwErsteRate"
        Me.txtwAbwErsteRate.Size = New System.Drawing.Size(100, 21)
        Me.txtwAbwErsteRate.TabIndex = 7
        Me.txtwAbwErsteRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(5, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 23)
        Me.Label4.TabIndex = 217
        Me.Label4.Text = "abweichende letzte Rate"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwAbwLetzteRate
        '
        Me.txtwAbwLetzteRate.BackColor = System.Drawing.SystemColors.Window
        Me.txtwAbwLetzteRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwAbwLetzteRate.Location = New System.Drawing.Point(153, 145)
        Me.txtwAbwLetzteRate.Name = "txtwAbwLetzteRate"
        Me.txtwAbwLetzteRate.Size = New System.Drawing.Size(100, 21)
        Me.txtwAbwLetzteRate.TabIndex = 9
        Me.txtwAbwLetzteRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(256, 148)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(14, 15)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "€"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(256, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(14, 15)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "€"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(256, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 23)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "letzte Rate"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdDatGeb1
        '
        Me.txtdDatGeb1.BackColor = System.Drawing.SystemColors.Window
        Me.txtdDatGeb1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdDatGeb1.Location = New System.Drawing.Point(135, 46)
        Me.txtdDatGeb1.Name = "txtdDatGeb1"
        Me.txtdDatGeb1.Size = New System.Drawing.Size(100, 21)
        Me.txtdDatGeb1.TabIndex = 1
        Me.txtdDatGeb1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadJKV1)
        Me.Panel1.Controls.Add(Me.radJGebuehr1)
        Me.Panel1.Location = New System.Drawing.Point(135, 21)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 19)
        Me.Panel1.TabIndex = 0
        '
        'RadJKV1
        '
        Me.RadJKV1.AutoSize = True
        Me.RadJKV1.Location = New System.Drawing.Point(72, 0)
        Me.RadJKV1.Name = "RadJKV1"
        Me.RadJKV1.Size = New System.Drawing.Size(128, 19)
        Me.RadJKV1.TabIndex = 1
        Me.RadJKV1.Text = "Kreditversicherung"
        Me.RadJKV1.UseVisualStyleBackColor = True
        '
        'radJGebuehr1
        '
        Me.radJGebuehr1.AutoSize = True
        Me.radJGebuehr1.Checked = True
        Me.radJGebuehr1.Location = New System.Drawing.Point(0, 0)
        Me.radJGebuehr1.Name = "radJGebuehr1"
        Me.radJGebuehr1.Size = New System.Drawing.Size(66, 19)
        Me.radJGebuehr1.TabIndex = 0
        Me.radJGebuehr1.TabStop = True
        Me.radJGebuehr1.Text = "Gebühr"
        Me.radJGebuehr1.UseVisualStyleBackColor = True
        '
        'RadJKV2
        '
        Me.RadJKV2.AutoSize = True
        Me.RadJKV2.Location = New System.Drawing.Point(207, 98)
        Me.RadJKV2.Name = "RadJKV2"
        Me.RadJKV2.Size = New System.Drawing.Size(128, 19)
        Me.RadJKV2.TabIndex = 4
        Me.RadJKV2.Text = "Kreditversicherung"
        Me.RadJKV2.UseVisualStyleBackColor = True
        '
        'radJGebuehr2
        '
        Me.radJGebuehr2.AutoSize = True
        Me.radJGebuehr2.Checked = True
        Me.radJGebuehr2.Location = New System.Drawing.Point(135, 98)
        Me.radJGebuehr2.Name = "radJGebuehr2"
        Me.radJGebuehr2.Size = New System.Drawing.Size(66, 19)
        Me.radJGebuehr2.TabIndex = 3
        Me.radJGebuehr2.TabStop = True
        Me.radJGebuehr2.Text = "Gebühr"
        Me.radJGebuehr2.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(5, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(148, 23)
        Me.Label17.TabIndex = 246
        Me.Label17.Text = "Datum der Belastung"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DimGray
        Me.Label22.Location = New System.Drawing.Point(5, 98)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 19)
        Me.Label22.TabIndex = 249
        Me.Label22.Text = "Art"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwgeb2
        '
        Me.txtwgeb2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwgeb2.Location = New System.Drawing.Point(135, 147)
        Me.txtwgeb2.Name = "txtwgeb2"
        Me.txtwgeb2.Size = New System.Drawing.Size(100, 21)
        Me.txtwgeb2.TabIndex = 6
        Me.txtwgeb2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(235, 153)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(14, 15)
        Me.Label24.TabIndex = 252
        Me.Label24.Text = "€"
        '
        'txtwgeb1
        '
        Me.txtwgeb1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwgeb1.Location = New System.Drawing.Point(135, 70)
        Me.txtwgeb1.Name = "txtwgeb1"
        Me.txtwgeb1.Size = New System.Drawing.Size(100, 21)
        Me.txtwgeb1.TabIndex = 2
        Me.txtwgeb1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdDatGeb2
        '
        Me.txtdDatGeb2.BackColor = System.Drawing.SystemColors.Window
        Me.txtdDatGeb2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdDatGeb2.Location = New System.Drawing.Point(135, 123)
        Me.txtdDatGeb2.Name = "txtdDatGeb2"
        Me.txtdDatGeb2.Size = New System.Drawing.Size(100, 21)
        Me.txtdDatGeb2.TabIndex = 5
        Me.txtdDatGeb2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(5, 21)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 23)
        Me.Label20.TabIndex = 241
        Me.Label20.Text = "Art"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(235, 76)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(14, 15)
        Me.Label19.TabIndex = 244
        Me.Label19.Text = "€"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.DimGray
        Me.Label25.Location = New System.Drawing.Point(5, 150)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 15)
        Me.Label25.TabIndex = 251
        Me.Label25.Text = "Betrag"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DimGray
        Me.Label18.Location = New System.Drawing.Point(5, 73)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 15)
        Me.Label18.TabIndex = 243
        Me.Label18.Text = "Betrag"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.Location = New System.Drawing.Point(5, 122)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(124, 23)
        Me.Label21.TabIndex = 254
        Me.Label21.Text = "Datum der Belastung"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageKreditsicherheiten
        '
        Me.TabPageKreditsicherheiten.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageKreditsicherheiten.Location = New System.Drawing.Point(4, 26)
        Me.TabPageKreditsicherheiten.Name = "TabPageKreditsicherheiten"
        Me.TabPageKreditsicherheiten.Size = New System.Drawing.Size(894, 581)
        Me.TabPageKreditsicherheiten.TabIndex = 3
        Me.TabPageKreditsicherheiten.Text = "Kreditsicherheiten"
        '
        'TabPage_Dokumente
        '
        Me.TabPage_Dokumente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage_Dokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Dokumente.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_Dokumente.Name = "TabPage_Dokumente"
        Me.TabPage_Dokumente.Size = New System.Drawing.Size(894, 581)
        Me.TabPage_Dokumente.TabIndex = 1
        Me.TabPage_Dokumente.Text = "Dokumente"
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Size = New System.Drawing.Size(894, 581)
        Me.TabPageInformationen.TabIndex = 2
        Me.TabPageInformationen.Text = "@ Informationen"
        '
        'chk_KontoAufgeloest
        '
        Me.chk_KontoAufgeloest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_KontoAufgeloest.BackColor = System.Drawing.Color.Red
        Me.chk_KontoAufgeloest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_KontoAufgeloest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_KontoAufgeloest.ForeColor = System.Drawing.Color.Yellow
        Me.chk_KontoAufgeloest.Location = New System.Drawing.Point(688, 0)
        Me.chk_KontoAufgeloest.Name = "chk_KontoAufgeloest"
        Me.chk_KontoAufgeloest.Size = New System.Drawing.Size(155, 30)
        Me.chk_KontoAufgeloest.TabIndex = 676
        Me.chk_KontoAufgeloest.Text = "Konto aufgelöst"
        Me.chk_KontoAufgeloest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_KontoAufgeloest.UseVisualStyleBackColor = False
        Me.chk_KontoAufgeloest.Visible = False
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.DarkRed
        Me.but_loeschen.Location = New System.Drawing.Point(92, 660)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(80, 23)
        Me.but_loeschen.TabIndex = 5
        Me.but_loeschen.Text = "Löschen"
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'but_Help
        '
        Me.but_Help.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Help.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Help.Location = New System.Drawing.Point(6, 660)
        Me.but_Help.Name = "but_Help"
        Me.but_Help.Size = New System.Drawing.Size(80, 23)
        Me.but_Help.TabIndex = 6
        Me.but_Help.Text = "Hilfe"
        Me.but_Help.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(650, 660)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(90, 23)
        Me.but_OK.TabIndex = 1
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(746, 660)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(90, 23)
        Me.but_Abbrechen.TabIndex = 2
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(508, 660)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(133, 23)
        Me.lbl_LoeschFrage.TabIndex = 209
        Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'but_NeuBerechnen
        '
        Me.but_NeuBerechnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_NeuBerechnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuBerechnen.Image = CType(resources.GetObject("but_NeuBerechnen.Image"), System.Drawing.Image)
        Me.but_NeuBerechnen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_NeuBerechnen.Location = New System.Drawing.Point(397, 660)
        Me.but_NeuBerechnen.Name = "but_NeuBerechnen"
        Me.but_NeuBerechnen.Size = New System.Drawing.Size(105, 23)
        Me.but_NeuBerechnen.TabIndex = 631
        Me.but_NeuBerechnen.TabStop = False
        Me.but_NeuBerechnen.Text = "neu berechnen"
        Me.but_NeuBerechnen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_NeuBerechnen.UseVisualStyleBackColor = True
        '
        'But_Speichern
        '
        Me.But_Speichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.But_Speichern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Speichern.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Speichern.Image = My.Resources.Resources.saveHS
        Me.But_Speichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Speichern.Location = New System.Drawing.Point(309, 660)
        Me.But_Speichern.Name = "But_Speichern"
        Me.But_Speichern.Size = New System.Drawing.Size(82, 23)
        Me.But_Speichern.TabIndex = 632
        Me.But_Speichern.Text = "Speichern"
        Me.But_Speichern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Speichern.UseVisualStyleBackColor = True
        '
        'Lbl_Uebs
        '
        Me.Lbl_Uebs.BackColor = System.Drawing.Color.Cornsilk
        Me.Lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_Uebs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_Uebs.Name = "Lbl_Uebs"
        Me.Lbl_Uebs.Size = New System.Drawing.Size(843, 30)
        Me.Lbl_Uebs.TabIndex = 0
        Me.Lbl_Uebs.Text = " Ratenkredit"
        Me.Lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_KontoAufloesen
        '
        Me.but_KontoAufloesen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_KontoAufloesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_KontoAufloesen.ForeColor = System.Drawing.Color.DarkRed
        Me.but_KontoAufloesen.Location = New System.Drawing.Point(178, 660)
        Me.but_KontoAufloesen.Name = "but_KontoAufloesen"
        Me.but_KontoAufloesen.Size = New System.Drawing.Size(100, 23)
        Me.but_KontoAufloesen.TabIndex = 633
        Me.but_KontoAufloesen.TabStop = False
        Me.but_KontoAufloesen.Text = "Vertrag auflösen"
        Me.but_KontoAufloesen.UseVisualStyleBackColor = True
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.comiProMoJa)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.lblpRendite)
        Me.GroupControl1.Controls.Add(Me.Label12)
        Me.GroupControl1.Controls.Add(Me.but_InfoAuszBetrag)
        Me.GroupControl1.Controls.Add(Me.Label14)
        Me.GroupControl1.Controls.Add(Me.Label10)
        Me.GroupControl1.Controls.Add(Me.Label11)
        Me.GroupControl1.Controls.Add(Me.txtpZinssatz)
        Me.GroupControl1.Controls.Add(Me.txtwStartwert)
        Me.GroupControl1.Controls.Add(Me.txtdStartdatum)
        Me.GroupControl1.Controls.Add(Me.Label16)
        Me.GroupControl1.Controls.Add(Me.Label15)
        Me.GroupControl1.Controls.Add(Me.Label8)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 6)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(410, 127)
        Me.GroupControl1.TabIndex = 677
        Me.GroupControl1.Text = "Kreditdaten"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.txtdDatGeb1)
        Me.GroupControl2.Controls.Add(Me.Label20)
        Me.GroupControl2.Controls.Add(Me.Panel1)
        Me.GroupControl2.Controls.Add(Me.Label21)
        Me.GroupControl2.Controls.Add(Me.RadJKV2)
        Me.GroupControl2.Controls.Add(Me.Label18)
        Me.GroupControl2.Controls.Add(Me.radJGebuehr2)
        Me.GroupControl2.Controls.Add(Me.Label25)
        Me.GroupControl2.Controls.Add(Me.Label17)
        Me.GroupControl2.Controls.Add(Me.Label19)
        Me.GroupControl2.Controls.Add(Me.Label22)
        Me.GroupControl2.Controls.Add(Me.txtdDatGeb2)
        Me.GroupControl2.Controls.Add(Me.txtwgeb2)
        Me.GroupControl2.Controls.Add(Me.txtwgeb1)
        Me.GroupControl2.Controls.Add(Me.Label24)
        Me.GroupControl2.Location = New System.Drawing.Point(3, 139)
        Me.GroupControl2.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(410, 176)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Gebühren"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.Panel2)
        Me.GroupControl3.Controls.Add(Me.Label26)
        Me.GroupControl3.Controls.Add(Me.txt_Bezeichnung)
        Me.GroupControl3.Controls.Add(Me.comiVertragseigner)
        Me.GroupControl3.Controls.Add(Me.txtdVertragsbeginn)
        Me.GroupControl3.Controls.Add(Me.Label42)
        Me.GroupControl3.Controls.Add(Me.Label43)
        Me.GroupControl3.Controls.Add(Me.txtsVertragsnummer)
        Me.GroupControl3.Controls.Add(Me.Label44)
        Me.GroupControl3.Controls.Add(Me.Label45)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 321)
        Me.GroupControl3.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(410, 257)
        Me.GroupControl3.TabIndex = 0
        Me.GroupControl3.Text = "Vertrag"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.lbldbis)
        Me.GroupControl4.Controls.Add(Me.Label2)
        Me.GroupControl4.Controls.Add(Me.txtiRatenanzahl)
        Me.GroupControl4.Controls.Add(Me.Label3)
        Me.GroupControl4.Controls.Add(Me.Label28)
        Me.GroupControl4.Controls.Add(Me.Label7)
        Me.GroupControl4.Controls.Add(Me.Label27)
        Me.GroupControl4.Controls.Add(Me.Label6)
        Me.GroupControl4.Controls.Add(Me.comiEAKategorie)
        Me.GroupControl4.Controls.Add(Me.txtwAbwLetzteRate)
        Me.GroupControl4.Controls.Add(Me.Label39)
        Me.GroupControl4.Controls.Add(Me.Label4)
        Me.GroupControl4.Controls.Add(Me.comiKontoNR)
        Me.GroupControl4.Controls.Add(Me.txtwAbwErsteRate)
        Me.GroupControl4.Controls.Add(Me.Label40)
        Me.GroupControl4.Controls.Add(Me.Label5)
        Me.GroupControl4.Controls.Add(Me.comiZahlungsart)
        Me.GroupControl4.Controls.Add(Me.lbl_Zinsen)
        Me.GroupControl4.Controls.Add(Me.Label23)
        Me.GroupControl4.Controls.Add(Me.txtdAb)
        Me.GroupControl4.Controls.Add(Me.comiIntervallAllMon)
        Me.GroupControl4.Controls.Add(Me.Lbl_Intervall)
        Me.GroupControl4.Controls.Add(Me.txtwBetrag)
        Me.GroupControl4.Location = New System.Drawing.Point(419, 6)
        Me.GroupControl4.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(410, 260)
        Me.GroupControl4.TabIndex = 0
        Me.GroupControl4.Text = "Rückzahlung"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.txtdWertdatum)
        Me.GroupControl5.Controls.Add(Me.radJRSBerAuto)
        Me.GroupControl5.Controls.Add(Me.RadioButton2)
        Me.GroupControl5.Controls.Add(Me.Label9)
        Me.GroupControl5.Controls.Add(Me.txtwWertAktuell)
        Me.GroupControl5.Controls.Add(Me.Label13)
        Me.GroupControl5.Location = New System.Drawing.Point(419, 272)
        Me.GroupControl5.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(410, 130)
        Me.GroupControl5.TabIndex = 0
        Me.GroupControl5.Text = "Stand"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.txtsMemo)
        Me.GroupControl6.Location = New System.Drawing.Point(419, 408)
        Me.GroupControl6.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(410, 170)
        Me.GroupControl6.TabIndex = 0
        Me.GroupControl6.Text = "Bemerkungen"
        '
        'Form_Ratenkredit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(843, 692)
        Me.Controls.Add(Me.chk_KontoAufgeloest)
        Me.Controls.Add(Me.but_KontoAufloesen)
        Me.Controls.Add(Me.Lbl_Uebs)
        Me.Controls.Add(Me.But_Speichern)
        Me.Controls.Add(Me.but_NeuBerechnen)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_Help)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "ratenkredit.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Ratenkredit"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Ratenkredit"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
