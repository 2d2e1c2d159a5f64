Partial Public Class Form_VEA
    Inherits System.Windows.Forms.Form

    'The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_VEA))
        Me.but_zurueck = New System.Windows.Forms.Button
        Me.But_Hilfe = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage_EinAus = New System.Windows.Forms.TabPage
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.DTP_Faellig = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtsEABezeichnung = New System.Windows.Forms.TextBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblwMonBetrag = New System.Windows.Forms.Label
        Me.but_Seite1 = New System.Windows.Forms.Button
        Me.lbl_mB = New System.Windows.Forms.Label
        Me.but_InfoFaellig = New System.Windows.Forms.Button
        Me.txtdBis = New System.Windows.Forms.TextBox
        Me.txtdAb = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.RaB_Einnahme = New System.Windows.Forms.RadioButton
        Me.RaB_Ausgabe = New System.Windows.Forms.RadioButton
        Me.lbl_EA = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComiKontoNr = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.comiZahlungsart = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.comiIntervallAllMon = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtwBetrag = New System.Windows.Forms.TextBox
        Me.comiEAArt = New System.Windows.Forms.ComboBox
        Me.comiEAKategorie = New System.Windows.Forms.ComboBox
        Me.TabPageVertrag = New System.Windows.Forms.TabPage
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.but_KuendMoeglBis = New System.Windows.Forms.Button
        Me.txtbKuendigungsfristMon = New System.Windows.Forms.TextBox
        Me.txtdgekuendigtZum = New System.Windows.Forms.TextBox
        Me.txtdgekuendigtAm = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtdKuendFruehestens = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.com_KueMoeglZum = New System.Windows.Forms.ComboBox
        Me.chk_autoVerlg = New System.Windows.Forms.CheckBox
        Me.lbl_Vertragskategorie = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lbl_VArt = New System.Windows.Forms.Label
        Me.but_VP_loeschen = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.but_Seite2 = New System.Windows.Forms.Button
        Me.txtsVBezeichnung = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.lbl_VtrgUebs = New System.Windows.Forms.Label
        Me.but_WahlNeu = New System.Windows.Forms.Button
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.but_Details = New System.Windows.Forms.Button
        Me.txt_Memo = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtdVertragsende = New System.Windows.Forms.TextBox
        Me.lbl_Vertragsende = New System.Windows.Forms.Label
        Me.txtdVertragsbeginn = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.comiVKat = New System.Windows.Forms.ComboBox
        Me.txt_Vertragsnummer = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.ContextMenuStrip_Dok = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.ÄndernToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.but_weiter = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.but_Aenderungsmodus = New System.Windows.Forms.Button
        Me.lbl_Uebs = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage_EinAus.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageVertrag.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Dok.SuspendLayout()
        Me.SuspendLayout()
        '
        'but_zurueck
        '
        Me.but_zurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_zurueck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_zurueck.Location = New System.Drawing.Point(245, 497)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Size = New System.Drawing.Size(80, 25)
        Me.but_zurueck.TabIndex = 114
        Me.but_zurueck.TabStop = False
        Me.but_zurueck.Text = "< zurück"
        '
        'But_Hilfe
        '
        Me.But_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.But_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Hilfe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Hilfe.Image = My.Resources.Resources.Help
        Me.But_Hilfe.Location = New System.Drawing.Point(6, 498)
        Me.But_Hilfe.Name = "But_Hilfe"
        Me.But_Hilfe.Size = New System.Drawing.Size(27, 25)
        Me.But_Hilfe.TabIndex = 113
        Me.But_Hilfe.TabStop = False
        Me.But_Hilfe.UseVisualStyleBackColor = True
        '
        'but_loeschen
        '
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Image = My.Resources.Resources.DeleteHS
        Me.but_loeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_loeschen.Location = New System.Drawing.Point(41, 497)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(78, 25)
        Me.but_loeschen.TabIndex = 111
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "Löschen  "
        Me.but_loeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_OK.Location = New System.Drawing.Point(530, 497)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(100, 25)
        Me.but_OK.TabIndex = 1
        Me.but_OK.Text = "OK"
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Abbrechen.Location = New System.Drawing.Point(636, 497)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(100, 25)
        Me.but_Abbrechen.TabIndex = 2
        Me.but_Abbrechen.Text = "Abbrechen"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage_EinAus)
        Me.TabControl1.Controls.Add(Me.TabPageVertrag)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.ItemSize = New System.Drawing.Size(130, 22)
        Me.TabControl1.Location = New System.Drawing.Point(2, 40)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(742, 446)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabStop = False
        '
        'TabPage_EinAus
        '
        Me.TabPage_EinAus.BackColor = System.Drawing.Color.Transparent
        Me.TabPage_EinAus.Controls.Add(Me.Label14)
        Me.TabPage_EinAus.Controls.Add(Me.Label27)
        Me.TabPage_EinAus.Controls.Add(Me.DTP_Faellig)
        Me.TabPage_EinAus.Controls.Add(Me.Label10)
        Me.TabPage_EinAus.Controls.Add(Me.txtsEABezeichnung)
        Me.TabPage_EinAus.Controls.Add(Me.PictureBox2)
        Me.TabPage_EinAus.Controls.Add(Me.lblwMonBetrag)
        Me.TabPage_EinAus.Controls.Add(Me.but_Seite1)
        Me.TabPage_EinAus.Controls.Add(Me.lbl_mB)
        Me.TabPage_EinAus.Controls.Add(Me.but_InfoFaellig)
        Me.TabPage_EinAus.Controls.Add(Me.txtdBis)
        Me.TabPage_EinAus.Controls.Add(Me.txtdAb)
        Me.TabPage_EinAus.Controls.Add(Me.Label24)
        Me.TabPage_EinAus.Controls.Add(Me.Label23)
        Me.TabPage_EinAus.Controls.Add(Me.RaB_Einnahme)
        Me.TabPage_EinAus.Controls.Add(Me.RaB_Ausgabe)
        Me.TabPage_EinAus.Controls.Add(Me.lbl_EA)
        Me.TabPage_EinAus.Controls.Add(Me.Label9)
        Me.TabPage_EinAus.Controls.Add(Me.ComiKontoNr)
        Me.TabPage_EinAus.Controls.Add(Me.Label8)
        Me.TabPage_EinAus.Controls.Add(Me.comiZahlungsart)
        Me.TabPage_EinAus.Controls.Add(Me.Label7)
        Me.TabPage_EinAus.Controls.Add(Me.Label5)
        Me.TabPage_EinAus.Controls.Add(Me.Label4)
        Me.TabPage_EinAus.Controls.Add(Me.Label2)
        Me.TabPage_EinAus.Controls.Add(Me.comiIntervallAllMon)
        Me.TabPage_EinAus.Controls.Add(Me.Label3)
        Me.TabPage_EinAus.Controls.Add(Me.txtwBetrag)
        Me.TabPage_EinAus.Controls.Add(Me.comiEAArt)
        Me.TabPage_EinAus.Controls.Add(Me.comiEAKategorie)
        Me.TabPage_EinAus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage_EinAus.ImageIndex = 0
        Me.TabPage_EinAus.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_EinAus.Name = "TabPage_EinAus"
        Me.TabPage_EinAus.Size = New System.Drawing.Size(734, 416)
        Me.TabPage_EinAus.TabIndex = 0
        Me.TabPage_EinAus.Text = "Einnahmen / Ausgaben"
        Me.TabPage_EinAus.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(258, 277)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(145, 23)
        Me.Label14.TabIndex = 112
        Me.Label14.Text = "unbefristet = keine Eingabe"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(2, 415)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(213, 20)
        Me.Label27.TabIndex = 111
        Me.Label27.Text = "Hier bitte keine Versicherungen eintragen!"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DTP_Faellig
        '
        Me.DTP_Faellig.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_Faellig.Location = New System.Drawing.Point(152, 223)
        Me.DTP_Faellig.Name = "DTP_Faellig"
        Me.DTP_Faellig.Size = New System.Drawing.Size(120, 21)
        Me.DTP_Faellig.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(16, 123)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 20)
        Me.Label10.TabIndex = 110
        Me.Label10.Text = "Ihre Bezeichnung"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtsEABezeichnung
        '
        Me.txtsEABezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsEABezeichnung.Location = New System.Drawing.Point(152, 123)
        Me.txtsEABezeichnung.Name = "txtsEABezeichnung"
        Me.txtsEABezeichnung.Size = New System.Drawing.Size(300, 21)
        Me.txtsEABezeichnung.TabIndex = 5
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(702, 9)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 108
        Me.PictureBox2.TabStop = False
        '
        'lblwMonBetrag
        '
        Me.lblwMonBetrag.BackColor = System.Drawing.Color.Transparent
        Me.lblwMonBetrag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblwMonBetrag.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwMonBetrag.ForeColor = System.Drawing.Color.Gray
        Me.lblwMonBetrag.Location = New System.Drawing.Point(630, 168)
        Me.lblwMonBetrag.Name = "lblwMonBetrag"
        Me.lblwMonBetrag.Size = New System.Drawing.Size(81, 20)
        Me.lblwMonBetrag.TabIndex = 96
        Me.lblwMonBetrag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Seite1
        '
        Me.but_Seite1.BackColor = System.Drawing.SystemColors.Control
        Me.but_Seite1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Seite1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Seite1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Seite1.Location = New System.Drawing.Point(646, 382)
        Me.but_Seite1.Name = "but_Seite1"
        Me.but_Seite1.Size = New System.Drawing.Size(72, 23)
        Me.but_Seite1.TabIndex = 13
        Me.but_Seite1.Text = "Vertrag >"
        Me.but_Seite1.UseVisualStyleBackColor = False
        '
        'lbl_mB
        '
        Me.lbl_mB.BackColor = System.Drawing.Color.Transparent
        Me.lbl_mB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mB.ForeColor = System.Drawing.Color.Gray
        Me.lbl_mB.Location = New System.Drawing.Point(576, 168)
        Me.lbl_mB.Name = "lbl_mB"
        Me.lbl_mB.Size = New System.Drawing.Size(48, 20)
        Me.lbl_mB.TabIndex = 98
        Me.lbl_mB.Text = "=monatl."
        Me.lbl_mB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_mB.Visible = False
        '
        'but_InfoFaellig
        '
        Me.but_InfoFaellig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoFaellig.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoFaellig.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoFaellig.Location = New System.Drawing.Point(278, 223)
        Me.but_InfoFaellig.Name = "but_InfoFaellig"
        Me.but_InfoFaellig.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoFaellig.TabIndex = 9
        Me.but_InfoFaellig.TabStop = False
        Me.but_InfoFaellig.Text = "i"
        '
        'txtdBis
        '
        Me.txtdBis.BackColor = System.Drawing.SystemColors.Window
        Me.txtdBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdBis.Location = New System.Drawing.Point(152, 278)
        Me.txtdBis.Name = "txtdBis"
        Me.txtdBis.Size = New System.Drawing.Size(100, 21)
        Me.txtdBis.TabIndex = 10
        Me.txtdBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdAb
        '
        Me.txtdAb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdAb.Location = New System.Drawing.Point(152, 250)
        Me.txtdAb.Name = "txtdAb"
        Me.txtdAb.Size = New System.Drawing.Size(100, 21)
        Me.txtdAb.TabIndex = 9
        Me.txtdAb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.DimGray
        Me.Label24.Location = New System.Drawing.Point(16, 278)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(126, 20)
        Me.Label24.TabIndex = 91
        Me.Label24.Text = "bis einschließlich"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DimGray
        Me.Label23.Location = New System.Drawing.Point(16, 250)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(68, 20)
        Me.Label23.TabIndex = 90
        Me.Label23.Text = "ab"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RaB_Einnahme
        '
        Me.RaB_Einnahme.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB_Einnahme.BackColor = System.Drawing.SystemColors.Control
        Me.RaB_Einnahme.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RaB_Einnahme.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaB_Einnahme.Location = New System.Drawing.Point(288, 35)
        Me.RaB_Einnahme.Name = "RaB_Einnahme"
        Me.RaB_Einnahme.Size = New System.Drawing.Size(72, 24)
        Me.RaB_Einnahme.TabIndex = 1
        Me.RaB_Einnahme.Text = "Einnahme"
        Me.RaB_Einnahme.UseVisualStyleBackColor = True
        '
        'RaB_Ausgabe
        '
        Me.RaB_Ausgabe.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaB_Ausgabe.BackColor = System.Drawing.SystemColors.Control
        Me.RaB_Ausgabe.Checked = True
        Me.RaB_Ausgabe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RaB_Ausgabe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaB_Ausgabe.Location = New System.Drawing.Point(360, 35)
        Me.RaB_Ausgabe.Name = "RaB_Ausgabe"
        Me.RaB_Ausgabe.Size = New System.Drawing.Size(72, 24)
        Me.RaB_Ausgabe.TabIndex = 2
        Me.RaB_Ausgabe.TabStop = True
        Me.RaB_Ausgabe.Text = "Ausgabe"
        Me.RaB_Ausgabe.UseVisualStyleBackColor = True
        '
        'lbl_EA
        '
        Me.lbl_EA.BackColor = System.Drawing.Color.MistyRose
        Me.lbl_EA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_EA.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EA.Location = New System.Drawing.Point(152, 35)
        Me.lbl_EA.Name = "lbl_EA"
        Me.lbl_EA.Size = New System.Drawing.Size(128, 23)
        Me.lbl_EA.TabIndex = 0
        Me.lbl_EA.Text = "Ausgabe"
        Me.lbl_EA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(16, 355)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 20)
        Me.Label9.TabIndex = 84
        Me.Label9.Text = "Konto"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComiKontoNr
        '
        Me.ComiKontoNr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiKontoNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiKontoNr.DropDownWidth = 300
        Me.ComiKontoNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiKontoNr.Location = New System.Drawing.Point(152, 355)
        Me.ComiKontoNr.Name = "ComiKontoNr"
        Me.ComiKontoNr.Size = New System.Drawing.Size(147, 23)
        Me.ComiKontoNr.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(16, 327)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 20)
        Me.Label8.TabIndex = 82
        Me.Label8.Text = "Zahlungsart"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiZahlungsart
        '
        Me.comiZahlungsart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiZahlungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiZahlungsart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiZahlungsart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiZahlungsart.Location = New System.Drawing.Point(152, 327)
        Me.comiZahlungsart.MaxDropDownItems = 10
        Me.comiZahlungsart.Name = "comiZahlungsart"
        Me.comiZahlungsart.Size = New System.Drawing.Size(147, 23)
        Me.comiZahlungsart.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(16, 195)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 20)
        Me.Label7.TabIndex = 80
        Me.Label7.Text = "Intervall"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 20)
        Me.Label5.TabIndex = 79
        Me.Label5.Text = "Art"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 78
        Me.Label4.Text = "Kategorie"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 223)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "ein Fälligkeitsdatum"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiIntervallAllMon
        '
        Me.comiIntervallAllMon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiIntervallAllMon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiIntervallAllMon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiIntervallAllMon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiIntervallAllMon.Location = New System.Drawing.Point(152, 195)
        Me.comiIntervallAllMon.Name = "comiIntervallAllMon"
        Me.comiIntervallAllMon.Size = New System.Drawing.Size(120, 23)
        Me.comiIntervallAllMon.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 167)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 20)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "Betrag"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwBetrag
        '
        Me.txtwBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBetrag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwBetrag.Location = New System.Drawing.Point(152, 167)
        Me.txtwBetrag.Name = "txtwBetrag"
        Me.txtwBetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwBetrag.TabIndex = 6
        Me.txtwBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'comiEAArt
        '
        Me.comiEAArt.Cursor = System.Windows.Forms.Cursors.Default
        Me.comiEAArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiEAArt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiEAArt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiEAArt.Location = New System.Drawing.Point(152, 94)
        Me.comiEAArt.MaxDropDownItems = 20
        Me.comiEAArt.Name = "comiEAArt"
        Me.comiEAArt.Size = New System.Drawing.Size(299, 23)
        Me.comiEAArt.TabIndex = 4
        '
        'comiEAKategorie
        '
        Me.comiEAKategorie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiEAKategorie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiEAKategorie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiEAKategorie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.comiEAKategorie.Location = New System.Drawing.Point(152, 65)
        Me.comiEAKategorie.MaxDropDownItems = 20
        Me.comiEAKategorie.Name = "comiEAKategorie"
        Me.comiEAKategorie.Size = New System.Drawing.Size(299, 23)
        Me.comiEAKategorie.TabIndex = 3
        '
        'TabPageVertrag
        '
        Me.TabPageVertrag.BackColor = System.Drawing.Color.Transparent
        Me.TabPageVertrag.Controls.Add(Me.GroupControl1)
        Me.TabPageVertrag.Controls.Add(Me.chk_autoVerlg)
        Me.TabPageVertrag.Controls.Add(Me.lbl_Vertragskategorie)
        Me.TabPageVertrag.Controls.Add(Me.Label12)
        Me.TabPageVertrag.Controls.Add(Me.lbl_VArt)
        Me.TabPageVertrag.Controls.Add(Me.but_VP_loeschen)
        Me.TabPageVertrag.Controls.Add(Me.PictureBox1)
        Me.TabPageVertrag.Controls.Add(Me.but_Seite2)
        Me.TabPageVertrag.Controls.Add(Me.txtsVBezeichnung)
        Me.TabPageVertrag.Controls.Add(Me.Label26)
        Me.TabPageVertrag.Controls.Add(Me.lbl_VtrgUebs)
        Me.TabPageVertrag.Controls.Add(Me.but_WahlNeu)
        Me.TabPageVertrag.Controls.Add(Me.lbl_Vertragspartner)
        Me.TabPageVertrag.Controls.Add(Me.but_Details)
        Me.TabPageVertrag.Controls.Add(Me.txt_Memo)
        Me.TabPageVertrag.Controls.Add(Me.Label20)
        Me.TabPageVertrag.Controls.Add(Me.comiVertragseigner)
        Me.TabPageVertrag.Controls.Add(Me.Label21)
        Me.TabPageVertrag.Controls.Add(Me.txtdVertragsende)
        Me.TabPageVertrag.Controls.Add(Me.lbl_Vertragsende)
        Me.TabPageVertrag.Controls.Add(Me.txtdVertragsbeginn)
        Me.TabPageVertrag.Controls.Add(Me.Label13)
        Me.TabPageVertrag.Controls.Add(Me.comiVKat)
        Me.TabPageVertrag.Controls.Add(Me.txt_Vertragsnummer)
        Me.TabPageVertrag.Controls.Add(Me.Label11)
        Me.TabPageVertrag.Controls.Add(Me.Label6)
        Me.TabPageVertrag.Controls.Add(Me.Label1)
        Me.TabPageVertrag.Controls.Add(Me.Label25)
        Me.TabPageVertrag.ImageIndex = 1
        Me.TabPageVertrag.Location = New System.Drawing.Point(4, 26)
        Me.TabPageVertrag.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPageVertrag.Name = "TabPageVertrag"
        Me.TabPageVertrag.Size = New System.Drawing.Size(734, 416)
        Me.TabPageVertrag.TabIndex = 1
        Me.TabPageVertrag.Text = "Vertragsdaten"
        Me.TabPageVertrag.UseVisualStyleBackColor = True
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.but_KuendMoeglBis)
        Me.GroupControl1.Controls.Add(Me.txtbKuendigungsfristMon)
        Me.GroupControl1.Controls.Add(Me.txtdgekuendigtZum)
        Me.GroupControl1.Controls.Add(Me.txtdgekuendigtAm)
        Me.GroupControl1.Controls.Add(Me.Label19)
        Me.GroupControl1.Controls.Add(Me.Label28)
        Me.GroupControl1.Controls.Add(Me.txtdKuendFruehestens)
        Me.GroupControl1.Controls.Add(Me.Label29)
        Me.GroupControl1.Controls.Add(Me.Label30)
        Me.GroupControl1.Controls.Add(Me.Label31)
        Me.GroupControl1.Controls.Add(Me.Label32)
        Me.GroupControl1.Controls.Add(Me.com_KueMoeglZum)
        Me.GroupControl1.Location = New System.Drawing.Point(421, 35)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(297, 133)
        Me.GroupControl1.TabIndex = 13
        Me.GroupControl1.Text = "Kündigungsmöglichkeit"
        '
        'but_KuendMoeglBis
        '
        Me.but_KuendMoeglBis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_KuendMoeglBis.Image = My.Resources.Resources.CalculatorHS
        Me.but_KuendMoeglBis.Location = New System.Drawing.Point(264, 78)
        Me.but_KuendMoeglBis.Name = "but_KuendMoeglBis"
        Me.but_KuendMoeglBis.Size = New System.Drawing.Size(24, 21)
        Me.but_KuendMoeglBis.TabIndex = 112
        Me.but_KuendMoeglBis.Text = "="
        '
        'txtbKuendigungsfristMon
        '
        Me.txtbKuendigungsfristMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbKuendigungsfristMon.Location = New System.Drawing.Point(183, 52)
        Me.txtbKuendigungsfristMon.Name = "txtbKuendigungsfristMon"
        Me.txtbKuendigungsfristMon.Size = New System.Drawing.Size(56, 20)
        Me.txtbKuendigungsfristMon.TabIndex = 1
        '
        'txtdgekuendigtZum
        '
        Me.txtdgekuendigtZum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdgekuendigtZum.Location = New System.Drawing.Point(189, 105)
        Me.txtdgekuendigtZum.Name = "txtdgekuendigtZum"
        Me.txtdgekuendigtZum.Size = New System.Drawing.Size(75, 20)
        Me.txtdgekuendigtZum.TabIndex = 4
        '
        'txtdgekuendigtAm
        '
        Me.txtdgekuendigtAm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdgekuendigtAm.Location = New System.Drawing.Point(82, 105)
        Me.txtdgekuendigtAm.Name = "txtdgekuendigtAm"
        Me.txtdgekuendigtAm.Size = New System.Drawing.Size(75, 20)
        Me.txtdgekuendigtAm.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(8, 29)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(132, 13)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "Kündigung ist möglich zum"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.DimGray
        Me.Label28.Location = New System.Drawing.Point(241, 55)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Monaten"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdKuendFruehestens
        '
        Me.txtdKuendFruehestens.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdKuendFruehestens.Location = New System.Drawing.Point(183, 79)
        Me.txtdKuendFruehestens.Name = "txtdKuendFruehestens"
        Me.txtdKuendFruehestens.Size = New System.Drawing.Size(75, 20)
        Me.txtdKuendFruehestens.TabIndex = 2
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.DimGray
        Me.Label29.Location = New System.Drawing.Point(8, 55)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(142, 13)
        Me.Label29.TabIndex = 12
        Me.Label29.Text = "mit einer Kündigungsfrist von"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DimGray
        Me.Label30.Location = New System.Drawing.Point(8, 108)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(71, 13)
        Me.Label30.TabIndex = 17
        Me.Label30.Text = "gekündigt am"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.DimGray
        Me.Label31.Location = New System.Drawing.Point(8, 83)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(167, 13)
        Me.Label31.TabIndex = 31
        Me.Label31.Text = "Nächste Kündigung ist möglich bis"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(160, 108)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(26, 13)
        Me.Label32.TabIndex = 16
        Me.Label32.Text = "zum"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'com_KueMoeglZum
        '
        Me.com_KueMoeglZum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.com_KueMoeglZum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_KueMoeglZum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_KueMoeglZum.ItemHeight = 13
        Me.com_KueMoeglZum.Items.AddRange(New Object() {"", "Ende Vertragslaufzeit", "taggenau", "Monatsende", "Quartalsende", "Jahresende"})
        Me.com_KueMoeglZum.Location = New System.Drawing.Point(146, 26)
        Me.com_KueMoeglZum.Name = "com_KueMoeglZum"
        Me.com_KueMoeglZum.Size = New System.Drawing.Size(142, 21)
        Me.com_KueMoeglZum.TabIndex = 0
        '
        'chk_autoVerlg
        '
        Me.chk_autoVerlg.AutoSize = True
        Me.chk_autoVerlg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_autoVerlg.ForeColor = System.Drawing.Color.DimGray
        Me.chk_autoVerlg.Location = New System.Drawing.Point(19, 281)
        Me.chk_autoVerlg.Name = "chk_autoVerlg"
        Me.chk_autoVerlg.Size = New System.Drawing.Size(279, 19)
        Me.chk_autoVerlg.TabIndex = 11
        Me.chk_autoVerlg.Text = "automatische Vertragsverlängerung um 1 Jahr"
        Me.ToolTip1.SetToolTip(Me.chk_autoVerlg, "automatische Verlängerung, wenn nicht gekündigt wird")
        Me.chk_autoVerlg.UseVisualStyleBackColor = True
        '
        'lbl_Vertragskategorie
        '
        Me.lbl_Vertragskategorie.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Vertragskategorie.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragskategorie.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragskategorie.Location = New System.Drawing.Point(152, 114)
        Me.lbl_Vertragskategorie.Name = "lbl_Vertragskategorie"
        Me.lbl_Vertragskategorie.Size = New System.Drawing.Size(246, 21)
        Me.lbl_Vertragskategorie.TabIndex = 5
        Me.lbl_Vertragskategorie.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(16, 144)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 23)
        Me.Label12.TabIndex = 111
        Me.Label12.Text = "Vertragsart"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_VArt
        '
        Me.lbl_VArt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_VArt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_VArt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VArt.Location = New System.Drawing.Point(152, 145)
        Me.lbl_VArt.Name = "lbl_VArt"
        Me.lbl_VArt.Size = New System.Drawing.Size(246, 21)
        Me.lbl_VArt.TabIndex = 6
        Me.lbl_VArt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_VP_loeschen
        '
        Me.but_VP_loeschen.BackColor = System.Drawing.SystemColors.Control
        Me.but_VP_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VP_loeschen.Location = New System.Drawing.Point(307, 89)
        Me.but_VP_loeschen.Name = "but_VP_loeschen"
        Me.but_VP_loeschen.Size = New System.Drawing.Size(64, 21)
        Me.but_VP_loeschen.TabIndex = 4
        Me.but_VP_loeschen.TabStop = False
        Me.but_VP_loeschen.Text = "löschen"
        Me.but_VP_loeschen.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(702, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 105
        Me.PictureBox1.TabStop = False
        '
        'but_Seite2
        '
        Me.but_Seite2.BackColor = System.Drawing.SystemColors.Control
        Me.but_Seite2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Seite2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Seite2.Location = New System.Drawing.Point(646, 382)
        Me.but_Seite2.Name = "but_Seite2"
        Me.but_Seite2.Size = New System.Drawing.Size(72, 23)
        Me.but_Seite2.TabIndex = 14
        Me.but_Seite2.Text = "< Ein / Aus"
        Me.but_Seite2.UseVisualStyleBackColor = False
        '
        'txtsVBezeichnung
        '
        Me.txtsVBezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsVBezeichnung.Location = New System.Drawing.Point(152, 173)
        Me.txtsVBezeichnung.Name = "txtsVBezeichnung"
        Me.txtsVBezeichnung.Size = New System.Drawing.Size(246, 21)
        Me.txtsVBezeichnung.TabIndex = 7
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(16, 172)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(130, 23)
        Me.Label26.TabIndex = 95
        Me.Label26.Text = "Ihre Vertr.Bezeichnung"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_VtrgUebs
        '
        Me.lbl_VtrgUebs.BackColor = System.Drawing.Color.Transparent
        Me.lbl_VtrgUebs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_VtrgUebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_VtrgUebs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VtrgUebs.ForeColor = System.Drawing.Color.Gray
        Me.lbl_VtrgUebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_VtrgUebs.Name = "lbl_VtrgUebs"
        Me.lbl_VtrgUebs.Size = New System.Drawing.Size(734, 30)
        Me.lbl_VtrgUebs.TabIndex = 93
        Me.lbl_VtrgUebs.Text = "      Erfassen Sie die Daten des Vertrags, der der Einnahme / Ausgabe zugrunde lieg" & _
            "t."
        Me.lbl_VtrgUebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_WahlNeu
        '
        Me.but_WahlNeu.BackColor = System.Drawing.SystemColors.Control
        Me.but_WahlNeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WahlNeu.Image = My.Resources.Resources.openfolderHS
        Me.but_WahlNeu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_WahlNeu.Location = New System.Drawing.Point(152, 89)
        Me.but_WahlNeu.Name = "but_WahlNeu"
        Me.but_WahlNeu.Size = New System.Drawing.Size(85, 21)
        Me.but_WahlNeu.TabIndex = 2
        Me.but_WahlNeu.Text = "wahl  |  neu"
        Me.but_WahlNeu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_WahlNeu.UseVisualStyleBackColor = True
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(152, 65)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(246, 21)
        Me.lbl_Vertragspartner.TabIndex = 1
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Details
        '
        Me.but_Details.BackColor = System.Drawing.SystemColors.Control
        Me.but_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Details.Image = My.Resources.Resources.PropertiesHS
        Me.but_Details.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Details.Location = New System.Drawing.Point(240, 89)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(64, 21)
        Me.but_Details.TabIndex = 3
        Me.but_Details.Text = "Details"
        Me.but_Details.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Details.UseVisualStyleBackColor = True
        '
        'txt_Memo
        '
        Me.txt_Memo.AcceptsReturn = True
        Me.txt_Memo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Memo.Location = New System.Drawing.Point(19, 329)
        Me.txt_Memo.Multiline = True
        Me.txt_Memo.Name = "txt_Memo"
        Me.txt_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Memo.Size = New System.Drawing.Size(379, 76)
        Me.txt_Memo.TabIndex = 12
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(16, 303)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(121, 23)
        Me.Label20.TabIndex = 27
        Me.Label20.Text = "Bemerkungen"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiVertragseigner
        '
        Me.comiVertragseigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragseigner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragseigner.Location = New System.Drawing.Point(152, 36)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(246, 23)
        Me.comiVertragseigner.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(16, 35)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(130, 23)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "Vertragsinhaber"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdVertragsende
        '
        Me.txtdVertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsende.Location = New System.Drawing.Point(152, 254)
        Me.txtdVertragsende.Name = "txtdVertragsende"
        Me.txtdVertragsende.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsende.TabIndex = 10
        '
        'lbl_Vertragsende
        '
        Me.lbl_Vertragsende.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Vertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragsende.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_Vertragsende.Location = New System.Drawing.Point(16, 253)
        Me.lbl_Vertragsende.Name = "lbl_Vertragsende"
        Me.lbl_Vertragsende.Size = New System.Drawing.Size(128, 23)
        Me.lbl_Vertragsende.TabIndex = 10
        Me.lbl_Vertragsende.Text = "Vertragsende"
        Me.lbl_Vertragsende.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdVertragsbeginn
        '
        Me.txtdVertragsbeginn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsbeginn.Location = New System.Drawing.Point(152, 227)
        Me.txtdVertragsbeginn.Name = "txtdVertragsbeginn"
        Me.txtdVertragsbeginn.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsbeginn.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(16, 229)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(128, 23)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Vertragsbeginn"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiVKat
        '
        Me.comiVKat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVKat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVKat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVKat.Location = New System.Drawing.Point(152, 114)
        Me.comiVKat.Name = "comiVKat"
        Me.comiVKat.Size = New System.Drawing.Size(246, 23)
        Me.comiVKat.TabIndex = 7
        '
        'txt_Vertragsnummer
        '
        Me.txt_Vertragsnummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vertragsnummer.Location = New System.Drawing.Point(152, 200)
        Me.txt_Vertragsnummer.Name = "txt_Vertragsnummer"
        Me.txt_Vertragsnummer.Size = New System.Drawing.Size(246, 21)
        Me.txt_Vertragsnummer.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(16, 115)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(128, 23)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Vertragskategorie"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(16, 199)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 23)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Vertrags Nr."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Vertragspartner"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.DimGray
        Me.Label25.Location = New System.Drawing.Point(257, 253)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(145, 23)
        Me.Label25.TabIndex = 109
        Me.Label25.Text = "unbefristet = keine Eingabe"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabPageDokumente.ImageIndex = 2
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDokumente.Size = New System.Drawing.Size(734, 416)
        Me.TabPageDokumente.TabIndex = 2
        Me.TabPageDokumente.Text = "Dokumente"
        Me.TabPageDokumente.UseVisualStyleBackColor = True
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Size = New System.Drawing.Size(734, 416)
        Me.TabPageInformationen.TabIndex = 3
        Me.TabPageInformationen.Text = "@ Informationen"
        Me.TabPageInformationen.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip_Dok
        '
        Me.ContextMenuStrip_Dok.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnzeigenToolStripMenuItem, Me.ÄndernToolStripMenuItem, Me.ÄndernToolStripMenuItem1, Me.NeuAnlegenToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStrip_Dok.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_Dok.ShowImageMargin = False
        Me.ContextMenuStrip_Dok.Size = New System.Drawing.Size(187, 98)
        '
        'AnzeigenToolStripMenuItem
        '
        Me.AnzeigenToolStripMenuItem.Image = CType(resources.GetObject("AnzeigenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AnzeigenToolStripMenuItem.Name = "AnzeigenToolStripMenuItem"
        Me.AnzeigenToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.AnzeigenToolStripMenuItem.Text = "Dokument anzeigen"
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(183, 6)
        '
        'ÄndernToolStripMenuItem1
        '
        Me.ÄndernToolStripMenuItem1.Image = CType(resources.GetObject("ÄndernToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ÄndernToolStripMenuItem1.Name = "ÄndernToolStripMenuItem1"
        Me.ÄndernToolStripMenuItem1.Size = New System.Drawing.Size(186, 22)
        Me.ÄndernToolStripMenuItem1.Text = "Verknüpfung ändern"
        '
        'NeuAnlegenToolStripMenuItem
        '
        Me.NeuAnlegenToolStripMenuItem.Image = CType(resources.GetObject("NeuAnlegenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NeuAnlegenToolStripMenuItem.Name = "NeuAnlegenToolStripMenuItem"
        Me.NeuAnlegenToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.NeuAnlegenToolStripMenuItem.Text = "Verknüpfung neu anlegen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = CType(resources.GetObject("LöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.LöschenToolStripMenuItem.Text = "Verknüpfung löschen"
        '
        'but_weiter
        '
        Me.but_weiter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_weiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_weiter.Location = New System.Drawing.Point(331, 498)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Size = New System.Drawing.Size(80, 25)
        Me.but_weiter.TabIndex = 3
        Me.but_weiter.TabStop = False
        Me.but_weiter.Text = "weiter >"
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(419, 498)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(109, 23)
        Me.lbl_LoeschFrage.TabIndex = 116
        Me.lbl_LoeschFrage.Text = "alles löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_LoeschFrage.Visible = False
        '
        'but_Aenderungsmodus
        '
        Me.but_Aenderungsmodus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Aenderungsmodus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Aenderungsmodus.Location = New System.Drawing.Point(125, 497)
        Me.but_Aenderungsmodus.Name = "but_Aenderungsmodus"
        Me.but_Aenderungsmodus.Size = New System.Drawing.Size(104, 25)
        Me.but_Aenderungsmodus.TabIndex = 112
        Me.but_Aenderungsmodus.TabStop = False
        Me.but_Aenderungsmodus.Text = "Änderungsmodus"
        '
        'lbl_Uebs
        '
        Me.lbl_Uebs.BackColor = System.Drawing.Color.Cornsilk
        Me.lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Uebs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(744, 30)
        Me.lbl_Uebs.TabIndex = 211
        Me.lbl_Uebs.Text = " Vertrag mit Einnahmen / Ausgabe"
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'Form_VEA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(744, 532)
        Me.Controls.Add(Me.lbl_Uebs)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.But_Hilfe)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.but_Aenderungsmodus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "einausvertrag.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.Name = "Form_VEA"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vertrag mit Einnahme / Ausgabe"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_EinAus.ResumeLayout(False)
        Me.TabPage_EinAus.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageVertrag.ResumeLayout(False)
        Me.TabPageVertrag.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Dok.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
