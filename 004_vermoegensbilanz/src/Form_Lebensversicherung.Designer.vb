Partial Class Form_Lebensversicherung
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist über den Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Lebensversicherung))
        Me.lbl_Uebs = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.but_VwzDetails = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.lbl_VerwendungText = New System.Windows.Forms.Label
        Me.ComiSicherheit = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.but_Assets = New System.Windows.Forms.Button
        Me.comiVerwendung = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.txtsMemo = New System.Windows.Forms.TextBox
        Me.lbl_KreditSicherheit = New System.Windows.Forms.Label
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.but_berechnen = New System.Windows.Forms.Button
        Me.lblpRendite = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.but_InfoDiff = New System.Windows.Forms.Button
        Me.txtwWertAktuell = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_Einbezahlt = New System.Windows.Forms.TextBox
        Me.txt_Diff = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtdWertdatum = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.TxtsBeguenstigter = New System.Windows.Forms.TextBox
        Me.comiKontoNR = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtwNominalbetrag = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtwTodesfallleistung = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtwBetrag = New System.Windows.Forms.TextBox
        Me.but_EinbezBetrag = New System.Windows.Forms.Button
        Me.txtdAb = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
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
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.but_WahlNeu = New System.Windows.Forms.Button
        Me.but_Details = New System.Windows.Forms.Button
        Me.comiArt1 = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lbl_Faelligkeitsdatum = New System.Windows.Forms.Label
        Me.txtdVertragsbeginn = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtdVertragsende = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtsVertragsnummer = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox
        Me.comiArt3 = New System.Windows.Forms.ComboBox
        Me.comiArt2 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.chk_KontoAufgeloest = New System.Windows.Forms.CheckBox
        Me.but_zurueck = New System.Windows.Forms.Button
        Me.but_weiter = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.but_ok = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label28 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_KontoAufloesen = New System.Windows.Forms.Button
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Uebs
        '
        Me.lbl_Uebs.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Uebs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uebs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(855, 30)
        Me.lbl_Uebs.TabIndex = 0
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(42, 22)
        Me.TabControl1.Location = New System.Drawing.Point(1, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(853, 618)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupControl6)
        Me.TabPage1.Controls.Add(Me.GroupControl5)
        Me.TabPage1.Controls.Add(Me.GroupControl4)
        Me.TabPage1.Controls.Add(Me.GroupControl3)
        Me.TabPage1.Controls.Add(Me.GroupControl2)
        Me.TabPage1.Controls.Add(Me.GroupControl1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(845, 588)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "   LV-Daten   "
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.but_VwzDetails)
        Me.GroupControl6.Controls.Add(Me.Label12)
        Me.GroupControl6.Controls.Add(Me.lbl_VerwendungText)
        Me.GroupControl6.Controls.Add(Me.ComiSicherheit)
        Me.GroupControl6.Controls.Add(Me.Label11)
        Me.GroupControl6.Controls.Add(Me.but_Assets)
        Me.GroupControl6.Controls.Add(Me.comiVerwendung)
        Me.GroupControl6.Controls.Add(Me.Label17)
        Me.GroupControl6.Location = New System.Drawing.Point(3, 278)
        Me.GroupControl6.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(410, 137)
        Me.GroupControl6.TabIndex = 1
        Me.GroupControl6.Text = "Eigene Einstellungen"
        '
        'but_VwzDetails
        '
        Me.but_VwzDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VwzDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_VwzDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_VwzDetails.Location = New System.Drawing.Point(335, 54)
        Me.but_VwzDetails.Name = "but_VwzDetails"
        Me.but_VwzDetails.Size = New System.Drawing.Size(50, 25)
        Me.but_VwzDetails.TabIndex = 2
        Me.but_VwzDetails.TabStop = False
        Me.but_VwzDetails.Text = "Details"
        Me.but_VwzDetails.UseVisualStyleBackColor = True
        Me.but_VwzDetails.Visible = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Location = New System.Drawing.Point(5, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 23)
        Me.Label12.TabIndex = 786
        Me.Label12.Text = "Risikoklasse"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_VerwendungText
        '
        Me.lbl_VerwendungText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VerwendungText.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_VerwendungText.Location = New System.Drawing.Point(8, 82)
        Me.lbl_VerwendungText.Name = "lbl_VerwendungText"
        Me.lbl_VerwendungText.Size = New System.Drawing.Size(377, 21)
        Me.lbl_VerwendungText.TabIndex = 793
        Me.lbl_VerwendungText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_VerwendungText.Visible = False
        '
        'ComiSicherheit
        '
        Me.ComiSicherheit.BackColor = System.Drawing.SystemColors.Window
        Me.ComiSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiSicherheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiSicherheit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiSicherheit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComiSicherheit.Location = New System.Drawing.Point(145, 26)
        Me.ComiSicherheit.Name = "ComiSicherheit"
        Me.ComiSicherheit.Size = New System.Drawing.Size(240, 23)
        Me.ComiSicherheit.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(5, 108)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 15)
        Me.Label11.TabIndex = 784
        Me.Label11.Text = "Assetklassen"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Assets
        '
        Me.but_Assets.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Assets.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Assets.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Assets.Location = New System.Drawing.Point(145, 108)
        Me.but_Assets.Name = "but_Assets"
        Me.but_Assets.Size = New System.Drawing.Size(240, 23)
        Me.but_Assets.TabIndex = 3
        Me.but_Assets.Text = "Assetklassenzuordnung"
        Me.but_Assets.UseVisualStyleBackColor = True
        '
        'comiVerwendung
        '
        Me.comiVerwendung.BackColor = System.Drawing.SystemColors.Window
        Me.comiVerwendung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVerwendung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVerwendung.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiVerwendung.Location = New System.Drawing.Point(145, 55)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.Size = New System.Drawing.Size(240, 23)
        Me.comiVerwendung.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(5, 52)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(130, 30)
        Me.Label17.TabIndex = 753
        Me.Label17.Text = "Verwendungszweck der Versicherung"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.txtsMemo)
        Me.GroupControl5.Controls.Add(Me.lbl_KreditSicherheit)
        Me.GroupControl5.Location = New System.Drawing.Point(3, 421)
        Me.GroupControl5.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(410, 161)
        Me.GroupControl5.TabIndex = 2
        Me.GroupControl5.Text = "Bemerkungen"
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
        Me.txtsMemo.Size = New System.Drawing.Size(406, 118)
        Me.txtsMemo.TabIndex = 0
        '
        'lbl_KreditSicherheit
        '
        Me.lbl_KreditSicherheit.BackColor = System.Drawing.SystemColors.Info
        Me.lbl_KreditSicherheit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_KreditSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_KreditSicherheit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbl_KreditSicherheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KreditSicherheit.Location = New System.Drawing.Point(2, 138)
        Me.lbl_KreditSicherheit.Name = "lbl_KreditSicherheit"
        Me.lbl_KreditSicherheit.Size = New System.Drawing.Size(406, 21)
        Me.lbl_KreditSicherheit.TabIndex = 10
        Me.lbl_KreditSicherheit.Text = "Dient als Sicherheit für Kredit/Darlehen (anklicken für Details)"
        Me.lbl_KreditSicherheit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_KreditSicherheit.Visible = False
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.but_berechnen)
        Me.GroupControl4.Controls.Add(Me.lblpRendite)
        Me.GroupControl4.Controls.Add(Me.Label13)
        Me.GroupControl4.Controls.Add(Me.Label7)
        Me.GroupControl4.Controls.Add(Me.but_InfoDiff)
        Me.GroupControl4.Controls.Add(Me.txtwWertAktuell)
        Me.GroupControl4.Controls.Add(Me.Label4)
        Me.GroupControl4.Controls.Add(Me.txt_Einbezahlt)
        Me.GroupControl4.Controls.Add(Me.txt_Diff)
        Me.GroupControl4.Controls.Add(Me.Label9)
        Me.GroupControl4.Controls.Add(Me.Label10)
        Me.GroupControl4.Controls.Add(Me.txtdWertdatum)
        Me.GroupControl4.Controls.Add(Me.Label5)
        Me.GroupControl4.Location = New System.Drawing.Point(419, 421)
        Me.GroupControl4.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(421, 161)
        Me.GroupControl4.TabIndex = 5
        Me.GroupControl4.Text = "Stand"
        '
        'but_berechnen
        '
        Me.but_berechnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_berechnen.Image = My.Resources.Resources.CalculatorHS
        Me.but_berechnen.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_berechnen.Location = New System.Drawing.Point(335, 128)
        Me.but_berechnen.Name = "but_berechnen"
        Me.but_berechnen.Size = New System.Drawing.Size(81, 22)
        Me.but_berechnen.TabIndex = 505
        Me.but_berechnen.Text = "berechnen"
        Me.but_berechnen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblpRendite
        '
        Me.lblpRendite.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblpRendite.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpRendite.Location = New System.Drawing.Point(155, 121)
        Me.lblpRendite.Name = "lblpRendite"
        Me.lblpRendite.Size = New System.Drawing.Size(100, 23)
        Me.lblpRendite.TabIndex = 504
        Me.lblpRendite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(15, 125)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(117, 15)
        Me.Label13.TabIndex = 502
        Me.Label13.Text = "Rendite (bis heute)*"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(257, 125)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(18, 15)
        Me.Label7.TabIndex = 503
        Me.Label7.Text = "%"
        '
        'but_InfoDiff
        '
        Me.but_InfoDiff.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoDiff.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoDiff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoDiff.Location = New System.Drawing.Point(335, 97)
        Me.but_InfoDiff.Name = "but_InfoDiff"
        Me.but_InfoDiff.Size = New System.Drawing.Size(81, 25)
        Me.but_InfoDiff.TabIndex = 5
        Me.but_InfoDiff.Text = "* wichtige Info"
        '
        'txtwWertAktuell
        '
        Me.txtwWertAktuell.BackColor = System.Drawing.SystemColors.Window
        Me.txtwWertAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwWertAktuell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwWertAktuell.Location = New System.Drawing.Point(155, 34)
        Me.txtwWertAktuell.Name = "txtwWertAktuell"
        Me.txtwWertAktuell.Size = New System.Drawing.Size(100, 21)
        Me.txtwWertAktuell.TabIndex = 0
        Me.txtwWertAktuell.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label4.Location = New System.Drawing.Point(15, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 15)
        Me.Label4.TabIndex = 476
        Me.Label4.Text = "Rückkaufswert"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Einbezahlt
        '
        Me.txt_Einbezahlt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txt_Einbezahlt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Einbezahlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_Einbezahlt.Location = New System.Drawing.Point(155, 73)
        Me.txt_Einbezahlt.Name = "txt_Einbezahlt"
        Me.txt_Einbezahlt.ReadOnly = True
        Me.txt_Einbezahlt.Size = New System.Drawing.Size(100, 21)
        Me.txt_Einbezahlt.TabIndex = 2
        Me.txt_Einbezahlt.TabStop = False
        Me.txt_Einbezahlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_Diff
        '
        Me.txt_Diff.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txt_Diff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Diff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_Diff.Location = New System.Drawing.Point(155, 97)
        Me.txt_Diff.Name = "txt_Diff"
        Me.txt_Diff.ReadOnly = True
        Me.txt_Diff.Size = New System.Drawing.Size(100, 21)
        Me.txt_Diff.TabIndex = 4
        Me.txt_Diff.TabStop = False
        Me.txt_Diff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(15, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 15)
        Me.Label9.TabIndex = 471
        Me.Label9.Text = "Gesamtertrag*"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(15, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 15)
        Me.Label10.TabIndex = 466
        Me.Label10.Text = "einbezahlt"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdWertdatum
        '
        Me.txtdWertdatum.BackColor = System.Drawing.SystemColors.Window
        Me.txtdWertdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdWertdatum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtdWertdatum.Location = New System.Drawing.Point(296, 34)
        Me.txtdWertdatum.Name = "txtdWertdatum"
        Me.txtdWertdatum.Size = New System.Drawing.Size(100, 21)
        Me.txtdWertdatum.TabIndex = 1
        Me.txtdWertdatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(261, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 15)
        Me.Label5.TabIndex = 498
        Me.Label5.Text = "zum"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.TxtsBeguenstigter)
        Me.GroupControl3.Controls.Add(Me.comiKontoNR)
        Me.GroupControl3.Controls.Add(Me.Label1)
        Me.GroupControl3.Controls.Add(Me.txtwNominalbetrag)
        Me.GroupControl3.Controls.Add(Me.Label20)
        Me.GroupControl3.Controls.Add(Me.Label19)
        Me.GroupControl3.Controls.Add(Me.Label24)
        Me.GroupControl3.Controls.Add(Me.txtwTodesfallleistung)
        Me.GroupControl3.Controls.Add(Me.Label3)
        Me.GroupControl3.Controls.Add(Me.Label39)
        Me.GroupControl3.Controls.Add(Me.txtwBetrag)
        Me.GroupControl3.Controls.Add(Me.but_EinbezBetrag)
        Me.GroupControl3.Controls.Add(Me.txtdAb)
        Me.GroupControl3.Controls.Add(Me.Label8)
        Me.GroupControl3.Location = New System.Drawing.Point(420, 6)
        Me.GroupControl3.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(421, 184)
        Me.GroupControl3.TabIndex = 3
        Me.GroupControl3.Text = "Leistungen"
        '
        'TxtsBeguenstigter
        '
        Me.TxtsBeguenstigter.BackColor = System.Drawing.SystemColors.Window
        Me.TxtsBeguenstigter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtsBeguenstigter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtsBeguenstigter.Location = New System.Drawing.Point(155, 87)
        Me.TxtsBeguenstigter.Name = "TxtsBeguenstigter"
        Me.TxtsBeguenstigter.Size = New System.Drawing.Size(240, 21)
        Me.TxtsBeguenstigter.TabIndex = 3
        '
        'comiKontoNR
        '
        Me.comiKontoNR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiKontoNR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiKontoNR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiKontoNR.Location = New System.Drawing.Point(155, 151)
        Me.comiKontoNR.Name = "comiKontoNR"
        Me.comiKontoNR.Size = New System.Drawing.Size(240, 23)
        Me.comiKontoNR.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label1.Location = New System.Drawing.Point(14, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 15)
        Me.Label1.TabIndex = 754
        Me.Label1.Text = "Versicherungssumme"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwNominalbetrag
        '
        Me.txtwNominalbetrag.BackColor = System.Drawing.SystemColors.Window
        Me.txtwNominalbetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwNominalbetrag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwNominalbetrag.Location = New System.Drawing.Point(155, 30)
        Me.txtwNominalbetrag.Name = "txtwNominalbetrag"
        Me.txtwNominalbetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwNominalbetrag.TabIndex = 0
        Me.txtwNominalbetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(362, 130)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 15)
        Me.Label20.TabIndex = 757
        Me.Label20.Text = "EUR"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(15, 66)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 15)
        Me.Label19.TabIndex = 755
        Me.Label19.Text = "Todesfallleistung"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.DimGray
        Me.Label24.Location = New System.Drawing.Point(15, 90)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(136, 15)
        Me.Label24.TabIndex = 767
        Me.Label24.Text = "Begünstigter i.Todesfall"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label24, "Name des Begünstigten im Todesfall")
        '
        'txtwTodesfallleistung
        '
        Me.txtwTodesfallleistung.BackColor = System.Drawing.SystemColors.Window
        Me.txtwTodesfallleistung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwTodesfallleistung.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwTodesfallleistung.Location = New System.Drawing.Point(155, 63)
        Me.txtwTodesfallleistung.Name = "txtwTodesfallleistung"
        Me.txtwTodesfallleistung.Size = New System.Drawing.Size(100, 21)
        Me.txtwTodesfallleistung.TabIndex = 1
        Me.txtwTodesfallleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(15, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 15)
        Me.Label3.TabIndex = 756
        Me.Label3.Text = "lebensl. mtl. Rente ab"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.DimGray
        Me.Label39.Location = New System.Drawing.Point(65, 154)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(77, 15)
        Me.Label39.TabIndex = 765
        Me.Label39.Text = "auf Konto Nr."
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwBetrag
        '
        Me.txtwBetrag.BackColor = System.Drawing.SystemColors.Window
        Me.txtwBetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwBetrag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwBetrag.Location = New System.Drawing.Point(261, 127)
        Me.txtwBetrag.Name = "txtwBetrag"
        Me.txtwBetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwBetrag.TabIndex = 5
        Me.txtwBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but_EinbezBetrag
        '
        Me.but_EinbezBetrag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_EinbezBetrag.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_EinbezBetrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_EinbezBetrag.Location = New System.Drawing.Point(296, 63)
        Me.but_EinbezBetrag.Name = "but_EinbezBetrag"
        Me.but_EinbezBetrag.Size = New System.Drawing.Size(99, 21)
        Me.but_EinbezBetrag.TabIndex = 2
        Me.but_EinbezBetrag.Text = "<- einbez. Betrag"
        '
        'txtdAb
        '
        Me.txtdAb.BackColor = System.Drawing.SystemColors.Window
        Me.txtdAb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdAb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtdAb.Location = New System.Drawing.Point(155, 127)
        Me.txtdAb.Name = "txtdAb"
        Me.txtdAb.Size = New System.Drawing.Size(100, 21)
        Me.txtdAb.TabIndex = 4
        Me.txtdAb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(261, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 15)
        Me.Label8.TabIndex = 761
        Me.Label8.Text = "(garantiert)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.but_Loeschen_DGV)
        Me.GroupControl2.Controls.Add(Me.But_Aendern_DGV)
        Me.GroupControl2.Controls.Add(Me.but_Neu_DGV)
        Me.GroupControl2.Controls.Add(Me.DGV)
        Me.GroupControl2.Location = New System.Drawing.Point(419, 196)
        Me.GroupControl2.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(421, 219)
        Me.GroupControl2.TabIndex = 4
        Me.GroupControl2.Text = "Beiträge, Ansparraten"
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
        Me.DGV.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.SystemColors.Control
        Me.DGV.Location = New System.Drawing.Point(2, 20)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowHeadersWidth = 36
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DGV.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV.RowTemplate.Height = 21
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.ShowEditingIcon = False
        Me.DGV.Size = New System.Drawing.Size(417, 197)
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
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Dyn.DefaultCellStyle = DataGridViewCellStyle9
        Me.Dyn.HeaderText = "Dyn."
        Me.Dyn.Name = "Dyn"
        Me.Dyn.ReadOnly = True
        Me.Dyn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Dyn.Width = 35
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.ÄndernToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(94, 70)
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.ÄndernToolStripMenuItem.Text = "Ändern"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.Panel2)
        Me.GroupControl1.Controls.Add(Me.but_Details)
        Me.GroupControl1.Controls.Add(Me.comiArt1)
        Me.GroupControl1.Controls.Add(Me.Label35)
        Me.GroupControl1.Controls.Add(Me.Label22)
        Me.GroupControl1.Controls.Add(Me.lbl_Faelligkeitsdatum)
        Me.GroupControl1.Controls.Add(Me.txtdVertragsbeginn)
        Me.GroupControl1.Controls.Add(Me.Label6)
        Me.GroupControl1.Controls.Add(Me.txtdVertragsende)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.txtsVertragsnummer)
        Me.GroupControl1.Controls.Add(Me.Label18)
        Me.GroupControl1.Controls.Add(Me.Label21)
        Me.GroupControl1.Controls.Add(Me.Label16)
        Me.GroupControl1.Controls.Add(Me.comiVertragseigner)
        Me.GroupControl1.Controls.Add(Me.comiArt3)
        Me.GroupControl1.Controls.Add(Me.comiArt2)
        Me.GroupControl1.Controls.Add(Me.Label15)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 6)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(410, 266)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Vertrag"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbl_Vertragspartner)
        Me.Panel2.Controls.Add(Me.but_WahlNeu)
        Me.Panel2.Location = New System.Drawing.Point(145, 149)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(240, 21)
        Me.Panel2.TabIndex = 4
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(215, 21)
        Me.lbl_Vertragspartner.TabIndex = 0
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.but_WahlNeu.Location = New System.Drawing.Point(216, 0)
        Me.but_WahlNeu.Name = "but_WahlNeu"
        Me.but_WahlNeu.Size = New System.Drawing.Size(24, 21)
        Me.but_WahlNeu.TabIndex = 1
        Me.but_WahlNeu.UseVisualStyleBackColor = True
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
        Me.but_Details.Location = New System.Drawing.Point(387, 149)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(24, 21)
        Me.but_Details.TabIndex = 2
        Me.but_Details.UseVisualStyleBackColor = True
        Me.but_Details.Visible = False
        '
        'comiArt1
        '
        Me.comiArt1.BackColor = System.Drawing.SystemColors.Window
        Me.comiArt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiArt1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiArt1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiArt1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiArt1.Location = New System.Drawing.Point(145, 24)
        Me.comiArt1.Name = "comiArt1"
        Me.comiArt1.Size = New System.Drawing.Size(240, 23)
        Me.comiArt1.TabIndex = 0
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(10, 204)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(87, 15)
        Me.Label35.TabIndex = 758
        Me.Label35.Text = "Vertragsdatum"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(258, 237)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(129, 15)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "(bzw. Ende Ansparzeit)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Faelligkeitsdatum
        '
        Me.lbl_Faelligkeitsdatum.AutoSize = True
        Me.lbl_Faelligkeitsdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Faelligkeitsdatum.Location = New System.Drawing.Point(10, 233)
        Me.lbl_Faelligkeitsdatum.Name = "lbl_Faelligkeitsdatum"
        Me.lbl_Faelligkeitsdatum.Size = New System.Drawing.Size(114, 15)
        Me.lbl_Faelligkeitsdatum.TabIndex = 759
        Me.lbl_Faelligkeitsdatum.Text = "Versicherungsende"
        Me.lbl_Faelligkeitsdatum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbl_Faelligkeitsdatum, "In der Rentenphase einer Rentenversicherung dieses Feld bitte leerlassen.")
        '
        'txtdVertragsbeginn
        '
        Me.txtdVertragsbeginn.BackColor = System.Drawing.SystemColors.Window
        Me.txtdVertragsbeginn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsbeginn.Location = New System.Drawing.Point(145, 205)
        Me.txtdVertragsbeginn.Name = "txtdVertragsbeginn"
        Me.txtdVertragsbeginn.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsbeginn.TabIndex = 9
        Me.txtdVertragsbeginn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(11, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 15)
        Me.Label6.TabIndex = 746
        Me.Label6.Text = "Vertrags Nr."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdVertragsende
        '
        Me.txtdVertragsende.BackColor = System.Drawing.SystemColors.Window
        Me.txtdVertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsende.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtdVertragsende.Location = New System.Drawing.Point(145, 234)
        Me.txtdVertragsende.Name = "txtdVertragsende"
        Me.txtdVertragsende.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsende.TabIndex = 10
        Me.txtdVertragsende.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(11, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 15)
        Me.Label2.TabIndex = 745
        Me.Label2.Text = "Versicherungsges."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label2, "Versicherungsgesellschaft")
        '
        'txtsVertragsnummer
        '
        Me.txtsVertragsnummer.BackColor = System.Drawing.SystemColors.Window
        Me.txtsVertragsnummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsVertragsnummer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtsVertragsnummer.Location = New System.Drawing.Point(145, 121)
        Me.txtsVertragsnummer.Name = "txtsVertragsnummer"
        Me.txtsVertragsnummer.Size = New System.Drawing.Size(240, 21)
        Me.txtsVertragsnummer.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(11, 27)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 15)
        Me.Label18.TabIndex = 752
        Me.Label18.Text = "Art"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(11, 179)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(129, 15)
        Me.Label21.TabIndex = 747
        Me.Label21.Text = "Versicherungsnehmer"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(11, 85)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 15)
        Me.Label16.TabIndex = 751
        Me.Label16.Text = "Förderung"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiVertragseigner
        '
        Me.comiVertragseigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragseigner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragseigner.Location = New System.Drawing.Point(145, 176)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(240, 23)
        Me.comiVertragseigner.TabIndex = 4
        '
        'comiArt3
        '
        Me.comiArt3.BackColor = System.Drawing.SystemColors.Window
        Me.comiArt3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiArt3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiArt3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiArt3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiArt3.Location = New System.Drawing.Point(145, 82)
        Me.comiArt3.Name = "comiArt3"
        Me.comiArt3.Size = New System.Drawing.Size(240, 23)
        Me.comiArt3.TabIndex = 2
        '
        'comiArt2
        '
        Me.comiArt2.BackColor = System.Drawing.SystemColors.Window
        Me.comiArt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiArt2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiArt2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiArt2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiArt2.Location = New System.Drawing.Point(145, 53)
        Me.comiArt2.Name = "comiArt2"
        Me.comiArt2.Size = New System.Drawing.Size(240, 23)
        Me.comiArt2.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(11, 56)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 15)
        Me.Label15.TabIndex = 750
        Me.Label15.Text = "Anlage"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDokumente.Size = New System.Drawing.Size(845, 588)
        Me.TabPageDokumente.TabIndex = 1
        Me.TabPageDokumente.Text = "Dokumente"
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Size = New System.Drawing.Size(845, 588)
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
        Me.chk_KontoAufgeloest.Location = New System.Drawing.Point(704, 0)
        Me.chk_KontoAufgeloest.Name = "chk_KontoAufgeloest"
        Me.chk_KontoAufgeloest.Size = New System.Drawing.Size(150, 30)
        Me.chk_KontoAufgeloest.TabIndex = 8
        Me.chk_KontoAufgeloest.Text = "Vertrag aufgelöst"
        Me.chk_KontoAufgeloest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_KontoAufgeloest.UseVisualStyleBackColor = False
        Me.chk_KontoAufgeloest.Visible = False
        '
        'but_zurueck
        '
        Me.but_zurueck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_zurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueck.Enabled = False
        Me.but_zurueck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_zurueck.Location = New System.Drawing.Point(258, 662)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Size = New System.Drawing.Size(75, 23)
        Me.but_zurueck.TabIndex = 4
        Me.but_zurueck.Text = "< zurück"
        '
        'but_weiter
        '
        Me.but_weiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_weiter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_weiter.Location = New System.Drawing.Point(339, 662)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Size = New System.Drawing.Size(75, 23)
        Me.but_weiter.TabIndex = 5
        Me.but_weiter.Text = " weiter >"
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(775, 662)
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
        Me.but_ok.Location = New System.Drawing.Point(694, 662)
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
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(562, 663)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(126, 23)
        Me.lbl_LoeschFrage.TabIndex = 4
        Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        '
        'Label28
        '
        Me.Label28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Location = New System.Drawing.Point(0, 30)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(858, 2)
        Me.Label28.TabIndex = 5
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
        Me.but_KontoAufloesen.Location = New System.Drawing.Point(152, 662)
        Me.but_KontoAufloesen.Name = "but_KontoAufloesen"
        Me.but_KontoAufloesen.Size = New System.Drawing.Size(100, 23)
        Me.but_KontoAufloesen.TabIndex = 411
        Me.but_KontoAufloesen.TabStop = False
        Me.but_KontoAufloesen.Text = "Vertrag auflösen"
        Me.but_KontoAufloesen.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(5, 662)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(60, 23)
        Me.but_Hilfe.TabIndex = 218
        Me.but_Hilfe.Text = "Hilfe "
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
        Me.but_loeschen.Location = New System.Drawing.Point(71, 662)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(75, 23)
        Me.but_loeschen.TabIndex = 3
        Me.but_loeschen.Text = "Löschen "
        Me.but_loeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'Form_Lebensversicherung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(855, 692)
        Me.Controls.Add(Me.but_KontoAufloesen)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.chk_KontoAufgeloest)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lbl_Uebs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "lv.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Lebensversicherung"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Lebensversicherung"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
