Partial Class Form_Sonstiges
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Sie kann mit dem Windows Form-Designer geändert werden.
    'Das Bearbeiten mithilfe des Code-Editors ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Sonstiges))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1_A As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2_A As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3_A As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12_A As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11_A As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lbl_Uebs = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.txtdVertragsende = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.but_Details = New System.Windows.Forms.Button
        Me.but_WahlNeu = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.comiVKategorie = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtdVertragsbeginn = New System.Windows.Forms.TextBox
        Me.txt_VBezeichnung = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtsVertragsnummer = New System.Windows.Forms.TextBox
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.lbl_Faelligkeitsdatum = New System.Windows.Forms.Label
        Me.GroupControlVV = New DevExpress.XtraEditors.GroupControl
        Me.LabelArt = New System.Windows.Forms.Label
        Me.comiArt = New System.Windows.Forms.ComboBox
        Me.LabelKategorie = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.ComiVVKategorie = New System.Windows.Forms.ComboBox
        Me.TxtdAb = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelBis = New System.Windows.Forms.Label
        Me.PanelVermFord = New System.Windows.Forms.Panel
        Me.lbl_VerwendungText = New System.Windows.Forms.Label
        Me.but_VwzDetails = New System.Windows.Forms.Button
        Me.but_Assets = New System.Windows.Forms.Button
        Me.labelAssetklassen = New System.Windows.Forms.Label
        Me.ComiLiquiditaet = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.comiVerwendung = New System.Windows.Forms.ComboBox
        Me.comiSicherheit = New System.Windows.Forms.ComboBox
        Me.but_InfoAbBis = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtdBis = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabelAb = New System.Windows.Forms.Label
        Me.lbl_KreditSicherheit = New System.Windows.Forms.Label
        Me.txt_Bezeichnung = New System.Windows.Forms.TextBox
        Me.txtwWertAktuell = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtdWertdatum = New System.Windows.Forms.TextBox
        Me.txtwNominalbetrag = New System.Windows.Forms.TextBox
        Me.txtpRendite = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.txtsMemo = New System.Windows.Forms.TextBox
        Me.ContextMenuStrip_E = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_Neu_E = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Aendern_E = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Loeschen_E = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.Label12 = New System.Windows.Forms.Label
        Me.txt_Termin = New System.Windows.Forms.TextBox
        Me.txtdTermin = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TabPageEinAus = New System.Windows.Forms.TabPage
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.but_Neu_E = New DevExpress.XtraEditors.SimpleButton
        Me.But_Aendern_E = New DevExpress.XtraEditors.SimpleButton
        Me.but_Loeschen_E = New DevExpress.XtraEditors.SimpleButton
        Me.DGV_E = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AB_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bis_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bezeichnung_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Beitrag_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Intervall_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Dyn_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.but_Neu_A = New DevExpress.XtraEditors.SimpleButton
        Me.but_Aendern_A = New DevExpress.XtraEditors.SimpleButton
        Me.but_Loeschen_A = New DevExpress.XtraEditors.SimpleButton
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
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.chk_KontoAufgeloest = New System.Windows.Forms.CheckBox
        Me.but_zurueck = New System.Windows.Forms.Button
        Me.but_weiter = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.but_ok = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.LabelTrennstrich = New System.Windows.Forms.Label
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_KontoAufloesen = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.GroupControlVV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlVV.SuspendLayout()
        Me.PanelVermFord.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        Me.ContextMenuStrip_E.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        Me.TabPageEinAus.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.DGV_E, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Uebs
        '
        Me.lbl_Uebs.BackColor = System.Drawing.Color.Cornsilk
        Me.lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Uebs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uebs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(984, 30)
        Me.lbl_Uebs.TabIndex = 369
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPageEinAus)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(42, 22)
        Me.TabControl1.Location = New System.Drawing.Point(2, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(982, 621)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupControl4)
        Me.TabPage1.Controls.Add(Me.GroupControlVV)
        Me.TabPage1.Controls.Add(Me.GroupControl5)
        Me.TabPage1.Controls.Add(Me.GroupControl6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(974, 591)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Vermögen / Verbindlichkeit"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.txtdVertragsende)
        Me.GroupControl4.Controls.Add(Me.Panel2)
        Me.GroupControl4.Controls.Add(Me.Label15)
        Me.GroupControl4.Controls.Add(Me.Label18)
        Me.GroupControl4.Controls.Add(Me.Label6)
        Me.GroupControl4.Controls.Add(Me.comiVKategorie)
        Me.GroupControl4.Controls.Add(Me.Label2)
        Me.GroupControl4.Controls.Add(Me.txtdVertragsbeginn)
        Me.GroupControl4.Controls.Add(Me.txt_VBezeichnung)
        Me.GroupControl4.Controls.Add(Me.Label35)
        Me.GroupControl4.Controls.Add(Me.txtsVertragsnummer)
        Me.GroupControl4.Controls.Add(Me.comiVertragseigner)
        Me.GroupControl4.Controls.Add(Me.Label21)
        Me.GroupControl4.Controls.Add(Me.lbl_Faelligkeitsdatum)
        Me.GroupControl4.Location = New System.Drawing.Point(489, 6)
        Me.GroupControl4.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(480, 197)
        Me.GroupControl4.TabIndex = 1
        Me.GroupControl4.Text = "Vertrag"
        '
        'txtdVertragsende
        '
        Me.txtdVertragsende.BackColor = System.Drawing.SystemColors.Window
        Me.txtdVertragsende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsende.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtdVertragsende.Location = New System.Drawing.Point(300, 157)
        Me.txtdVertragsende.Name = "txtdVertragsende"
        Me.txtdVertragsende.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsende.TabIndex = 5
        Me.txtdVertragsende.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbl_Vertragspartner)
        Me.Panel2.Controls.Add(Me.but_Details)
        Me.Panel2.Controls.Add(Me.but_WahlNeu)
        Me.Panel2.Location = New System.Drawing.Point(150, 133)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(250, 21)
        Me.Panel2.TabIndex = 4
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(194, 21)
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
        Me.but_Details.Location = New System.Drawing.Point(224, 0)
        Me.but_Details.Name = "but_Details"
        Me.but_Details.Size = New System.Drawing.Size(24, 21)
        Me.but_Details.TabIndex = 2
        Me.but_Details.UseVisualStyleBackColor = True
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
        Me.but_WahlNeu.Location = New System.Drawing.Point(198, 0)
        Me.but_WahlNeu.Name = "but_WahlNeu"
        Me.but_WahlNeu.Size = New System.Drawing.Size(24, 21)
        Me.but_WahlNeu.TabIndex = 1
        Me.but_WahlNeu.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(15, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(130, 23)
        Me.Label15.TabIndex = 485
        Me.Label15.Text = "Bezeichnung (Vertrag)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(15, 56)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 23)
        Me.Label18.TabIndex = 489
        Me.Label18.Text = "Vertragskategorie"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(15, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 23)
        Me.Label6.TabIndex = 427
        Me.Label6.Text = "Vertrags Nr."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiVKategorie
        '
        Me.comiVKategorie.BackColor = System.Drawing.SystemColors.Window
        Me.comiVKategorie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVKategorie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVKategorie.DropDownWidth = 260
        Me.comiVKategorie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVKategorie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiVKategorie.Location = New System.Drawing.Point(150, 57)
        Me.comiVKategorie.MaxDropDownItems = 20
        Me.comiVKategorie.Name = "comiVKategorie"
        Me.comiVKategorie.Size = New System.Drawing.Size(250, 23)
        Me.comiVKategorie.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(15, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 21)
        Me.Label2.TabIndex = 426
        Me.Label2.Text = "Vertragspartner"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdVertragsbeginn
        '
        Me.txtdVertragsbeginn.BackColor = System.Drawing.SystemColors.Window
        Me.txtdVertragsbeginn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdVertragsbeginn.Location = New System.Drawing.Point(150, 158)
        Me.txtdVertragsbeginn.Name = "txtdVertragsbeginn"
        Me.txtdVertragsbeginn.Size = New System.Drawing.Size(100, 21)
        Me.txtdVertragsbeginn.TabIndex = 4
        Me.txtdVertragsbeginn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_VBezeichnung
        '
        Me.txt_VBezeichnung.BackColor = System.Drawing.SystemColors.Window
        Me.txt_VBezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VBezeichnung.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VBezeichnung.Location = New System.Drawing.Point(150, 33)
        Me.txt_VBezeichnung.Name = "txt_VBezeichnung"
        Me.txt_VBezeichnung.Size = New System.Drawing.Size(250, 21)
        Me.txt_VBezeichnung.TabIndex = 0
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DimGray
        Me.Label35.Location = New System.Drawing.Point(15, 157)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(130, 23)
        Me.Label35.TabIndex = 512
        Me.Label35.Text = "Vertragsbeginn"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtsVertragsnummer
        '
        Me.txtsVertragsnummer.BackColor = System.Drawing.SystemColors.Window
        Me.txtsVertragsnummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsVertragsnummer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtsVertragsnummer.Location = New System.Drawing.Point(150, 83)
        Me.txtsVertragsnummer.Name = "txtsVertragsnummer"
        Me.txtsVertragsnummer.Size = New System.Drawing.Size(250, 21)
        Me.txtsVertragsnummer.TabIndex = 2
        '
        'comiVertragseigner
        '
        Me.comiVertragseigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragseigner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragseigner.Location = New System.Drawing.Point(150, 107)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(250, 23)
        Me.comiVertragseigner.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(15, 106)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(130, 23)
        Me.Label21.TabIndex = 428
        Me.Label21.Text = "Inhaber"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Faelligkeitsdatum
        '
        Me.lbl_Faelligkeitsdatum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Faelligkeitsdatum.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_Faelligkeitsdatum.Location = New System.Drawing.Point(264, 157)
        Me.lbl_Faelligkeitsdatum.Name = "lbl_Faelligkeitsdatum"
        Me.lbl_Faelligkeitsdatum.Size = New System.Drawing.Size(35, 23)
        Me.lbl_Faelligkeitsdatum.TabIndex = 513
        Me.lbl_Faelligkeitsdatum.Text = "-ende"
        Me.lbl_Faelligkeitsdatum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupControlVV
        '
        Me.GroupControlVV.Controls.Add(Me.LabelArt)
        Me.GroupControlVV.Controls.Add(Me.comiArt)
        Me.GroupControlVV.Controls.Add(Me.LabelKategorie)
        Me.GroupControlVV.Controls.Add(Me.Label16)
        Me.GroupControlVV.Controls.Add(Me.ComiVVKategorie)
        Me.GroupControlVV.Controls.Add(Me.TxtdAb)
        Me.GroupControlVV.Controls.Add(Me.Label3)
        Me.GroupControlVV.Controls.Add(Me.LabelBis)
        Me.GroupControlVV.Controls.Add(Me.PanelVermFord)
        Me.GroupControlVV.Controls.Add(Me.but_InfoAbBis)
        Me.GroupControlVV.Controls.Add(Me.Label26)
        Me.GroupControlVV.Controls.Add(Me.TxtdBis)
        Me.GroupControlVV.Controls.Add(Me.Label4)
        Me.GroupControlVV.Controls.Add(Me.LabelAb)
        Me.GroupControlVV.Controls.Add(Me.lbl_KreditSicherheit)
        Me.GroupControlVV.Controls.Add(Me.txt_Bezeichnung)
        Me.GroupControlVV.Controls.Add(Me.txtwWertAktuell)
        Me.GroupControlVV.Controls.Add(Me.Label1)
        Me.GroupControlVV.Controls.Add(Me.txtdWertdatum)
        Me.GroupControlVV.Controls.Add(Me.txtwNominalbetrag)
        Me.GroupControlVV.Controls.Add(Me.txtpRendite)
        Me.GroupControlVV.Controls.Add(Me.Label5)
        Me.GroupControlVV.Controls.Add(Me.Label22)
        Me.GroupControlVV.Location = New System.Drawing.Point(3, 6)
        Me.GroupControlVV.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControlVV.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlVV.Name = "GroupControlVV"
        Me.GroupControlVV.Size = New System.Drawing.Size(480, 578)
        Me.GroupControlVV.TabIndex = 0
        Me.GroupControlVV.Text = "Vermögen / Verbindlichkeit"
        '
        'LabelArt
        '
        Me.LabelArt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelArt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelArt.Location = New System.Drawing.Point(18, 56)
        Me.LabelArt.Name = "LabelArt"
        Me.LabelArt.Size = New System.Drawing.Size(120, 23)
        Me.LabelArt.TabIndex = 695
        Me.LabelArt.Text = "Art"
        Me.LabelArt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiArt
        '
        Me.comiArt.BackColor = System.Drawing.SystemColors.Window
        Me.comiArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiArt.DropDownWidth = 240
        Me.comiArt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiArt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiArt.Location = New System.Drawing.Point(150, 57)
        Me.comiArt.MaxDropDownItems = 20
        Me.comiArt.Name = "comiArt"
        Me.comiArt.Size = New System.Drawing.Size(250, 23)
        Me.comiArt.TabIndex = 694
        '
        'LabelKategorie
        '
        Me.LabelKategorie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelKategorie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelKategorie.Location = New System.Drawing.Point(18, 82)
        Me.LabelKategorie.Name = "LabelKategorie"
        Me.LabelKategorie.Size = New System.Drawing.Size(130, 23)
        Me.LabelKategorie.TabIndex = 693
        Me.LabelKategorie.Text = "Vermögenskategorie"
        Me.LabelKategorie.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(18, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 23)
        Me.Label16.TabIndex = 681
        Me.Label16.Text = "Bezeichnung"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComiVVKategorie
        '
        Me.ComiVVKategorie.BackColor = System.Drawing.SystemColors.Window
        Me.ComiVVKategorie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiVVKategorie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiVVKategorie.DropDownWidth = 240
        Me.ComiVVKategorie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiVVKategorie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComiVVKategorie.Location = New System.Drawing.Point(150, 83)
        Me.ComiVVKategorie.MaxDropDownItems = 20
        Me.ComiVVKategorie.Name = "ComiVVKategorie"
        Me.ComiVVKategorie.Size = New System.Drawing.Size(250, 23)
        Me.ComiVVKategorie.TabIndex = 1
        '
        'TxtdAb
        '
        Me.TxtdAb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtdAb.Location = New System.Drawing.Point(150, 109)
        Me.TxtdAb.Name = "TxtdAb"
        Me.TxtdAb.Size = New System.Drawing.Size(100, 21)
        Me.TxtdAb.TabIndex = 2
        Me.TxtdAb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(18, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 23)
        Me.Label3.TabIndex = 691
        Me.Label3.Text = "Laufzeit"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelBis
        '
        Me.LabelBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBis.ForeColor = System.Drawing.Color.DimGray
        Me.LabelBis.Location = New System.Drawing.Point(264, 109)
        Me.LabelBis.Name = "LabelBis"
        Me.LabelBis.Size = New System.Drawing.Size(25, 23)
        Me.LabelBis.TabIndex = 680
        Me.LabelBis.Text = "bis"
        Me.LabelBis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelVermFord
        '
        Me.PanelVermFord.Controls.Add(Me.lbl_VerwendungText)
        Me.PanelVermFord.Controls.Add(Me.but_VwzDetails)
        Me.PanelVermFord.Controls.Add(Me.but_Assets)
        Me.PanelVermFord.Controls.Add(Me.labelAssetklassen)
        Me.PanelVermFord.Controls.Add(Me.ComiLiquiditaet)
        Me.PanelVermFord.Controls.Add(Me.Label23)
        Me.PanelVermFord.Controls.Add(Me.Label17)
        Me.PanelVermFord.Controls.Add(Me.Label25)
        Me.PanelVermFord.Controls.Add(Me.comiVerwendung)
        Me.PanelVermFord.Controls.Add(Me.comiSicherheit)
        Me.PanelVermFord.Location = New System.Drawing.Point(7, 153)
        Me.PanelVermFord.Name = "PanelVermFord"
        Me.PanelVermFord.Size = New System.Drawing.Size(409, 128)
        Me.PanelVermFord.TabIndex = 5
        '
        'lbl_VerwendungText
        '
        Me.lbl_VerwendungText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VerwendungText.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_VerwendungText.Location = New System.Drawing.Point(17, 80)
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
        Me.but_VwzDetails.Location = New System.Drawing.Point(344, 51)
        Me.but_VwzDetails.Name = "but_VwzDetails"
        Me.but_VwzDetails.Size = New System.Drawing.Size(50, 25)
        Me.but_VwzDetails.TabIndex = 789
        Me.but_VwzDetails.TabStop = False
        Me.but_VwzDetails.Text = "Details"
        Me.but_VwzDetails.UseVisualStyleBackColor = True
        Me.but_VwzDetails.Visible = False
        '
        'but_Assets
        '
        Me.but_Assets.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Assets.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Assets.Location = New System.Drawing.Point(144, 101)
        Me.but_Assets.Name = "but_Assets"
        Me.but_Assets.Size = New System.Drawing.Size(250, 23)
        Me.but_Assets.TabIndex = 788
        Me.but_Assets.Text = "Assetklassenzuordnung"
        Me.but_Assets.UseVisualStyleBackColor = True
        Me.but_Assets.Visible = False
        '
        'labelAssetklassen
        '
        Me.labelAssetklassen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelAssetklassen.Location = New System.Drawing.Point(14, 105)
        Me.labelAssetklassen.Name = "labelAssetklassen"
        Me.labelAssetklassen.Size = New System.Drawing.Size(127, 15)
        Me.labelAssetklassen.TabIndex = 787
        Me.labelAssetklassen.Text = "Assetklassen"
        Me.labelAssetklassen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelAssetklassen.Visible = False
        '
        'ComiLiquiditaet
        '
        Me.ComiLiquiditaet.BackColor = System.Drawing.SystemColors.Window
        Me.ComiLiquiditaet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiLiquiditaet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiLiquiditaet.DropDownWidth = 240
        Me.ComiLiquiditaet.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiLiquiditaet.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComiLiquiditaet.Location = New System.Drawing.Point(144, 0)
        Me.ComiLiquiditaet.Name = "ComiLiquiditaet"
        Me.ComiLiquiditaet.Size = New System.Drawing.Size(250, 23)
        Me.ComiLiquiditaet.TabIndex = 0
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DimGray
        Me.Label23.Location = New System.Drawing.Point(14, 26)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(124, 23)
        Me.Label23.TabIndex = 530
        Me.Label23.Text = "Risikoklasse"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(14, 52)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(124, 23)
        Me.Label17.TabIndex = 503
        Me.Label17.Text = "Verwendungszweck"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.DimGray
        Me.Label25.Location = New System.Drawing.Point(14, -1)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 23)
        Me.Label25.TabIndex = 688
        Me.Label25.Text = "Verfügbarkeit"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiVerwendung
        '
        Me.comiVerwendung.BackColor = System.Drawing.SystemColors.Window
        Me.comiVerwendung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVerwendung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVerwendung.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiVerwendung.Location = New System.Drawing.Point(144, 52)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.Size = New System.Drawing.Size(250, 23)
        Me.comiVerwendung.TabIndex = 2
        '
        'comiSicherheit
        '
        Me.comiSicherheit.BackColor = System.Drawing.SystemColors.Window
        Me.comiSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiSicherheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiSicherheit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiSicherheit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiSicherheit.Location = New System.Drawing.Point(144, 26)
        Me.comiSicherheit.Name = "comiSicherheit"
        Me.comiSicherheit.Size = New System.Drawing.Size(250, 23)
        Me.comiSicherheit.TabIndex = 1
        '
        'but_InfoAbBis
        '
        Me.but_InfoAbBis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoAbBis.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoAbBis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoAbBis.Location = New System.Drawing.Point(406, 109)
        Me.but_InfoAbBis.Name = "but_InfoAbBis"
        Me.but_InfoAbBis.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoAbBis.TabIndex = 4
        Me.but_InfoAbBis.TabStop = False
        Me.but_InfoAbBis.Text = "i"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.DimGray
        Me.Label26.Location = New System.Drawing.Point(251, 360)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(134, 21)
        Me.Label26.TabIndex = 689
        Me.Label26.Text = "%  (Gesamtlaufzeit)"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtdBis
        '
        Me.TxtdBis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtdBis.Location = New System.Drawing.Point(300, 109)
        Me.TxtdBis.Name = "TxtdBis"
        Me.TxtdBis.Size = New System.Drawing.Size(100, 21)
        Me.TxtdBis.TabIndex = 3
        Me.TxtdBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label4.Location = New System.Drawing.Point(18, 308)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 23)
        Me.Label4.TabIndex = 476
        Me.Label4.Text = "aktueller Wert"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAb
        '
        Me.LabelAb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAb.ForeColor = System.Drawing.Color.DimGray
        Me.LabelAb.Location = New System.Drawing.Point(124, 108)
        Me.LabelAb.Name = "LabelAb"
        Me.LabelAb.Size = New System.Drawing.Size(24, 23)
        Me.LabelAb.TabIndex = 1
        Me.LabelAb.Text = "ab"
        Me.LabelAb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_KreditSicherheit
        '
        Me.lbl_KreditSicherheit.BackColor = System.Drawing.SystemColors.Info
        Me.lbl_KreditSicherheit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_KreditSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_KreditSicherheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KreditSicherheit.Location = New System.Drawing.Point(21, 537)
        Me.lbl_KreditSicherheit.Name = "lbl_KreditSicherheit"
        Me.lbl_KreditSicherheit.Size = New System.Drawing.Size(379, 27)
        Me.lbl_KreditSicherheit.TabIndex = 10
        Me.lbl_KreditSicherheit.Text = "Dient als Sicherheit für Kredit/Darlehen (anklicken für Details)"
        Me.lbl_KreditSicherheit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_KreditSicherheit.Visible = False
        '
        'txt_Bezeichnung
        '
        Me.txt_Bezeichnung.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Bezeichnung.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Bezeichnung.Location = New System.Drawing.Point(150, 32)
        Me.txt_Bezeichnung.Name = "txt_Bezeichnung"
        Me.txt_Bezeichnung.Size = New System.Drawing.Size(250, 21)
        Me.txt_Bezeichnung.TabIndex = 0
        '
        'txtwWertAktuell
        '
        Me.txtwWertAktuell.BackColor = System.Drawing.SystemColors.Window
        Me.txtwWertAktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwWertAktuell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwWertAktuell.Location = New System.Drawing.Point(150, 309)
        Me.txtwWertAktuell.Name = "txtwWertAktuell"
        Me.txtwWertAktuell.Size = New System.Drawing.Size(100, 21)
        Me.txtwWertAktuell.TabIndex = 6
        Me.txtwWertAktuell.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(18, 359)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 23)
        Me.Label1.TabIndex = 677
        Me.Label1.Text = "Rendite / eff.Zins"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdWertdatum
        '
        Me.txtdWertdatum.BackColor = System.Drawing.SystemColors.Window
        Me.txtdWertdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdWertdatum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtdWertdatum.Location = New System.Drawing.Point(300, 309)
        Me.txtdWertdatum.Name = "txtdWertdatum"
        Me.txtdWertdatum.Size = New System.Drawing.Size(100, 21)
        Me.txtdWertdatum.TabIndex = 7
        Me.txtdWertdatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtwNominalbetrag
        '
        Me.txtwNominalbetrag.BackColor = System.Drawing.SystemColors.Window
        Me.txtwNominalbetrag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwNominalbetrag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwNominalbetrag.Location = New System.Drawing.Point(150, 336)
        Me.txtwNominalbetrag.Name = "txtwNominalbetrag"
        Me.txtwNominalbetrag.Size = New System.Drawing.Size(100, 21)
        Me.txtwNominalbetrag.TabIndex = 8
        Me.txtwNominalbetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtpRendite
        '
        Me.txtpRendite.BackColor = System.Drawing.SystemColors.Window
        Me.txtpRendite.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpRendite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtpRendite.Location = New System.Drawing.Point(150, 360)
        Me.txtpRendite.Name = "txtpRendite"
        Me.txtpRendite.Size = New System.Drawing.Size(100, 21)
        Me.txtpRendite.TabIndex = 9
        Me.txtpRendite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(266, 308)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 23)
        Me.Label5.TabIndex = 498
        Me.Label5.Text = "zum"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DimGray
        Me.Label22.Location = New System.Drawing.Point(18, 335)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(124, 23)
        Me.Label22.TabIndex = 686
        Me.Label22.Text = "Nominalbetrag"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.txtsMemo)
        Me.GroupControl5.Location = New System.Drawing.Point(489, 314)
        Me.GroupControl5.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(480, 270)
        Me.GroupControl5.TabIndex = 2
        Me.GroupControl5.Text = "Bemerkungen"
        '
        'txtsMemo
        '
        Me.txtsMemo.AcceptsReturn = True
        Me.txtsMemo.ContextMenuStrip = Nothing
        Me.txtsMemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtsMemo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsMemo.Location = New System.Drawing.Point(2, 20)
        Me.txtsMemo.Multiline = True
        Me.txtsMemo.Name = "txtsMemo"
        Me.txtsMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtsMemo.Size = New System.Drawing.Size(476, 248)
        Me.txtsMemo.TabIndex = 0
        '
        'ContextMenuStrip_E
        '
        Me.ContextMenuStrip_E.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_Neu_E, Me.TSMI_Aendern_E, Me.TSMI_Loeschen_E})
        Me.ContextMenuStrip_E.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_E.ShowImageMargin = False
        Me.ContextMenuStrip_E.Size = New System.Drawing.Size(94, 70)
        '
        'TSMI_Neu_E
        '
        Me.TSMI_Neu_E.Name = "TSMI_Neu_E"
        Me.TSMI_Neu_E.Size = New System.Drawing.Size(93, 22)
        Me.TSMI_Neu_E.Text = "Neu"
        '
        'TSMI_Aendern_E
        '
        Me.TSMI_Aendern_E.Name = "TSMI_Aendern_E"
        Me.TSMI_Aendern_E.Size = New System.Drawing.Size(93, 22)
        Me.TSMI_Aendern_E.Text = "Ändern"
        '
        'TSMI_Loeschen_E
        '
        Me.TSMI_Loeschen_E.Name = "TSMI_Loeschen_E"
        Me.TSMI_Loeschen_E.Size = New System.Drawing.Size(93, 22)
        Me.TSMI_Loeschen_E.Text = "Löschen"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.Label12)
        Me.GroupControl6.Controls.Add(Me.txt_Termin)
        Me.GroupControl6.Controls.Add(Me.txtdTermin)
        Me.GroupControl6.Controls.Add(Me.Label13)
        Me.GroupControl6.Location = New System.Drawing.Point(489, 209)
        Me.GroupControl6.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(480, 99)
        Me.GroupControl6.TabIndex = 3
        Me.GroupControl6.Text = "Termin"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Location = New System.Drawing.Point(15, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(124, 23)
        Me.Label12.TabIndex = 476
        Me.Label12.Text = "Terminbezeichnung"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Termin
        '
        Me.txt_Termin.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Termin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Termin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_Termin.Location = New System.Drawing.Point(150, 30)
        Me.txt_Termin.MaxLength = 39
        Me.txt_Termin.Name = "txt_Termin"
        Me.txt_Termin.Size = New System.Drawing.Size(250, 21)
        Me.txt_Termin.TabIndex = 0
        '
        'txtdTermin
        '
        Me.txtdTermin.BackColor = System.Drawing.SystemColors.Window
        Me.txtdTermin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdTermin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtdTermin.Location = New System.Drawing.Point(150, 57)
        Me.txtdTermin.Name = "txtdTermin"
        Me.txtdTermin.Size = New System.Drawing.Size(100, 21)
        Me.txtdTermin.TabIndex = 1
        Me.txtdTermin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(15, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 23)
        Me.Label13.TabIndex = 498
        Me.Label13.Text = "Termin am"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageEinAus
        '
        Me.TabPageEinAus.BackColor = System.Drawing.Color.White
        Me.TabPageEinAus.Controls.Add(Me.GroupControl3)
        Me.TabPageEinAus.Controls.Add(Me.GroupControl2)
        Me.TabPageEinAus.Controls.Add(Me.Label7)
        Me.TabPageEinAus.Location = New System.Drawing.Point(4, 26)
        Me.TabPageEinAus.Name = "TabPageEinAus"
        Me.TabPageEinAus.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageEinAus.Size = New System.Drawing.Size(974, 591)
        Me.TabPageEinAus.TabIndex = 4
        Me.TabPageEinAus.Text = "Einnahmen / Ausgaben"
        '
        'GroupControl3
        '
        Me.GroupControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GroupControl3.CaptionImage = My.Resources.Resources.add
        Me.GroupControl3.Controls.Add(Me.but_Neu_E)
        Me.GroupControl3.Controls.Add(Me.But_Aendern_E)
        Me.GroupControl3.Controls.Add(Me.but_Loeschen_E)
        Me.GroupControl3.Controls.Add(Me.DGV_E)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 35)
        Me.GroupControl3.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(480, 553)
        Me.GroupControl3.TabIndex = 6
        Me.GroupControl3.Text = "Ertrag / Einnahme"
        '
        'but_Neu_E
        '
        Me.but_Neu_E.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_Neu_E.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Neu_E.Appearance.Options.UseBackColor = True
        Me.but_Neu_E.Appearance.Options.UseFont = True
        Me.but_Neu_E.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_Neu_E.Location = New System.Drawing.Point(300, 1)
        Me.but_Neu_E.Name = "but_Neu_E"
        Me.but_Neu_E.Size = New System.Drawing.Size(45, 17)
        Me.but_Neu_E.TabIndex = 4
        Me.but_Neu_E.Text = "Neu"
        '
        'But_Aendern_E
        '
        Me.But_Aendern_E.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.But_Aendern_E.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Aendern_E.Appearance.Options.UseBackColor = True
        Me.But_Aendern_E.Appearance.Options.UseFont = True
        Me.But_Aendern_E.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.But_Aendern_E.Location = New System.Drawing.Point(349, 1)
        Me.But_Aendern_E.Name = "But_Aendern_E"
        Me.But_Aendern_E.Size = New System.Drawing.Size(45, 17)
        Me.But_Aendern_E.TabIndex = 4
        Me.But_Aendern_E.Text = "Ändern"
        '
        'but_Loeschen_E
        '
        Me.but_Loeschen_E.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_Loeschen_E.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Loeschen_E.Appearance.Options.UseBackColor = True
        Me.but_Loeschen_E.Appearance.Options.UseFont = True
        Me.but_Loeschen_E.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_Loeschen_E.Location = New System.Drawing.Point(398, 1)
        Me.but_Loeschen_E.Name = "but_Loeschen_E"
        Me.but_Loeschen_E.Size = New System.Drawing.Size(45, 17)
        Me.but_Loeschen_E.TabIndex = 4
        Me.but_Loeschen_E.Text = "Löschen"
        '
        'DGV_E
        '
        Me.DGV_E.AllowUserToAddRows = False
        Me.DGV_E.AllowUserToDeleteRows = False
        Me.DGV_E.AllowUserToResizeRows = False
        Me.DGV_E.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.DGV_E.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_E.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_E.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGV_E.ColumnHeadersHeight = 22
        Me.DGV_E.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_E.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.AB_E, Me.Bis_E, Me.Bezeichnung_E, Me.Beitrag_E, Me.Intervall_E, Me.Dyn_E})
        Me.DGV_E.ContextMenuStrip = Me.ContextMenuStrip_E
        Me.DGV_E.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_E.GridColor = System.Drawing.SystemColors.Control
        Me.DGV_E.Location = New System.Drawing.Point(2, 20)
        Me.DGV_E.MultiSelect = False
        Me.DGV_E.Name = "DGV_E"
        Me.DGV_E.ReadOnly = True
        Me.DGV_E.RowHeadersVisible = False
        Me.DGV_E.RowHeadersWidth = 36
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.NullValue = Nothing
        Me.DGV_E.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.DGV_E.RowTemplate.Height = 21
        Me.DGV_E.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_E.ShowEditingIcon = False
        Me.DGV_E.Size = New System.Drawing.Size(476, 531)
        Me.DGV_E.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 5
        '
        'AB_E
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "d"
        DataGridViewCellStyle24.NullValue = Nothing
        Me.AB_E.DefaultCellStyle = DataGridViewCellStyle24
        Me.AB_E.HeaderText = "ab"
        Me.AB_E.Name = "AB_E"
        Me.AB_E.ReadOnly = True
        Me.AB_E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AB_E.Width = 70
        '
        'Bis_E
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "d"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Bis_E.DefaultCellStyle = DataGridViewCellStyle11
        Me.Bis_E.HeaderText = "bis inkl."
        Me.Bis_E.Name = "Bis_E"
        Me.Bis_E.ReadOnly = True
        Me.Bis_E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Bis_E.Width = 70
        '
        'Bezeichnung_E
        '
        Me.Bezeichnung_E.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Bezeichnung_E.HeaderText = "Bezeichnung"
        Me.Bezeichnung_E.Name = "Bezeichnung_E"
        Me.Bezeichnung_E.ReadOnly = True
        '
        'Beitrag_E
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.Beitrag_E.DefaultCellStyle = DataGridViewCellStyle12
        Me.Beitrag_E.HeaderText = "Beitrag"
        Me.Beitrag_E.Name = "Beitrag_E"
        Me.Beitrag_E.ReadOnly = True
        Me.Beitrag_E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Beitrag_E.Width = 70
        '
        'Intervall_E
        '
        Me.Intervall_E.HeaderText = "Intervall"
        Me.Intervall_E.Name = "Intervall_E"
        Me.Intervall_E.ReadOnly = True
        Me.Intervall_E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Intervall_E.Width = 70
        '
        'Dyn_E
        '
        Me.Dyn_E.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Dyn_E.DefaultCellStyle = DataGridViewCellStyle13
        Me.Dyn_E.HeaderText = "Dyn."
        Me.Dyn_E.Name = "Dyn_E"
        Me.Dyn_E.ReadOnly = True
        Me.Dyn_E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Dyn_E.Width = 35
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.CaptionImage = My.Resources.Resources.delete
        Me.GroupControl2.Controls.Add(Me.but_Neu_A)
        Me.GroupControl2.Controls.Add(Me.but_Aendern_A)
        Me.GroupControl2.Controls.Add(Me.but_Loeschen_A)
        Me.GroupControl2.Controls.Add(Me.DGV)
        Me.GroupControl2.Location = New System.Drawing.Point(489, 36)
        Me.GroupControl2.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(480, 552)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Aufwand / Ausgabe"
        '
        'but_Neu_A
        '
        Me.but_Neu_A.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_Neu_A.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Neu_A.Appearance.Options.UseBackColor = True
        Me.but_Neu_A.Appearance.Options.UseFont = True
        Me.but_Neu_A.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_Neu_A.Location = New System.Drawing.Point(299, 1)
        Me.but_Neu_A.Name = "but_Neu_A"
        Me.but_Neu_A.Size = New System.Drawing.Size(45, 17)
        Me.but_Neu_A.TabIndex = 9
        Me.but_Neu_A.Text = "Neu"
        '
        'but_Aendern_A
        '
        Me.but_Aendern_A.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_Aendern_A.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Aendern_A.Appearance.Options.UseBackColor = True
        Me.but_Aendern_A.Appearance.Options.UseFont = True
        Me.but_Aendern_A.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_Aendern_A.Location = New System.Drawing.Point(348, 1)
        Me.but_Aendern_A.Name = "but_Aendern_A"
        Me.but_Aendern_A.Size = New System.Drawing.Size(45, 17)
        Me.but_Aendern_A.TabIndex = 8
        Me.but_Aendern_A.Text = "Ändern"
        '
        'but_Loeschen_A
        '
        Me.but_Loeschen_A.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_Loeschen_A.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Loeschen_A.Appearance.Options.UseBackColor = True
        Me.but_Loeschen_A.Appearance.Options.UseFont = True
        Me.but_Loeschen_A.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_Loeschen_A.Location = New System.Drawing.Point(397, 1)
        Me.but_Loeschen_A.Name = "but_Loeschen_A"
        Me.but_Loeschen_A.Size = New System.Drawing.Size(45, 17)
        Me.but_Loeschen_A.TabIndex = 7
        Me.but_Loeschen_A.Text = "Löschen"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV.ColumnHeadersHeight = 22
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.AB, Me.Bis, Me.Bezeichnung, Me.Betrag, Me.Intervall, Me.Dyn})
        Me.DGV.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.SystemColors.Control
        Me.DGV.Location = New System.Drawing.Point(2, 20)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowHeadersWidth = 36
        DataGridViewCellStyle1_A.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1_A.NullValue = Nothing
        Me.DGV.RowsDefaultCellStyle = DataGridViewCellStyle1_A
        Me.DGV.RowTemplate.Height = 21
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.ShowEditingIcon = False
        Me.DGV.Size = New System.Drawing.Size(476, 530)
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
        DataGridViewCellStyle2_A.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2_A.Format = "d"
        DataGridViewCellStyle2_A.NullValue = Nothing
        Me.AB.DefaultCellStyle = DataGridViewCellStyle2_A
        Me.AB.HeaderText = "ab"
        Me.AB.Name = "AB"
        Me.AB.ReadOnly = True
        Me.AB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AB.Width = 70
        '
        'Bis
        '
        DataGridViewCellStyle3_A.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3_A.Format = "d"
        DataGridViewCellStyle3_A.NullValue = Nothing
        Me.Bis.DefaultCellStyle = DataGridViewCellStyle3_A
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
        DataGridViewCellStyle12_A.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12_A.Format = "N2"
        DataGridViewCellStyle12_A.NullValue = Nothing
        Me.Betrag.DefaultCellStyle = DataGridViewCellStyle12_A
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
        DataGridViewCellStyle11_A.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Dyn.DefaultCellStyle = DataGridViewCellStyle11_A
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
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(664, 23)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Mit der Forderung / Beteiligung bzw. der Verbindlichkeit zusammenhängende Erträge" & _
            " oder Ausgaben (z.B. Zinsen):"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDokumente.Size = New System.Drawing.Size(974, 591)
        Me.TabPageDokumente.TabIndex = 1
        Me.TabPageDokumente.Text = "Dokumente"
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageInformationen.Size = New System.Drawing.Size(974, 591)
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
        Me.chk_KontoAufgeloest.Location = New System.Drawing.Point(835, 0)
        Me.chk_KontoAufgeloest.Name = "chk_KontoAufgeloest"
        Me.chk_KontoAufgeloest.Size = New System.Drawing.Size(150, 30)
        Me.chk_KontoAufgeloest.TabIndex = 499
        Me.chk_KontoAufgeloest.Text = "Konto aufgelöst"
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
        Me.but_zurueck.Location = New System.Drawing.Point(413, 669)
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
        Me.but_weiter.Location = New System.Drawing.Point(494, 669)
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
        Me.but_abbrechen.Location = New System.Drawing.Point(902, 669)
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
        Me.but_ok.Location = New System.Drawing.Point(821, 669)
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
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(690, 780)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(126, 23)
        Me.lbl_LoeschFrage.TabIndex = 400
        Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        '
        'LabelTrennstrich
        '
        Me.LabelTrennstrich.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelTrennstrich.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelTrennstrich.Location = New System.Drawing.Point(0, 30)
        Me.LabelTrennstrich.Name = "LabelTrennstrich"
        Me.LabelTrennstrich.Size = New System.Drawing.Size(985, 2)
        Me.LabelTrennstrich.TabIndex = 401
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.DarkRed
        Me.but_loeschen.Image = My.Resources.Resources.DeleteHS
        Me.but_loeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_loeschen.Location = New System.Drawing.Point(72, 669)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(75, 23)
        Me.but_loeschen.TabIndex = 3
        Me.but_loeschen.Text = "    Löschen"
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(6, 669)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(60, 23)
        Me.but_Hilfe.TabIndex = 402
        Me.but_Hilfe.Text = "Hilfe "
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.but_KontoAufloesen.ForeColor = System.Drawing.Color.DarkRed
        Me.but_KontoAufloesen.Location = New System.Drawing.Point(153, 669)
        Me.but_KontoAufloesen.Name = "but_KontoAufloesen"
        Me.but_KontoAufloesen.Size = New System.Drawing.Size(100, 23)
        Me.but_KontoAufloesen.TabIndex = 411
        Me.but_KontoAufloesen.TabStop = False
        Me.but_KontoAufloesen.Text = "Vertrag auflösen"
        Me.but_KontoAufloesen.UseVisualStyleBackColor = True
        '
        'Form_Sonstiges
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(984, 702)
        Me.Controls.Add(Me.chk_KontoAufgeloest)
        Me.Controls.Add(Me.LabelTrennstrich)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.but_KontoAufloesen)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.but_loeschen)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.lbl_Uebs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "sonstigevv.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(990, 558)
        Me.Name = "Form_Sonstiges"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sonstige Forderung / Verbindlichkeit"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.GroupControlVV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlVV.ResumeLayout(False)
        Me.GroupControlVV.PerformLayout()
        Me.PanelVermFord.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        Me.ContextMenuStrip_E.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        Me.TabPageEinAus.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.DGV_E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
