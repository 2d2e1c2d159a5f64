Partial Class Form_Vermoegenswerte
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Vermoegenswerte))
        Me.lab_Startwert = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lbl_Verzinsung = New System.Windows.Forms.Label
        Me.LabelVerz = New System.Windows.Forms.Label
        Me.TabPage_Vertragsverknuepfung = New System.Windows.Forms.TabPage
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EntfernenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label8 = New System.Windows.Forms.Label
        Me.but_Hinzufuegen = New System.Windows.Forms.Button
        Me.But_INFOverzinsung = New System.Windows.Forms.Button
        Me.but_Entfernen = New System.Windows.Forms.Button
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl
        Me.Label13 = New System.Windows.Forms.Label
        Me.tex_Differenz = New System.Windows.Forms.TextBox
        Me.tex_Einnahmen = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.tex_Ausgaben = New System.Windows.Forms.TextBox
        Me.but_speichern = New System.Windows.Forms.Button
        Me.but_zurueck = New System.Windows.Forms.Button
        Me.but_weiter = New System.Windows.Forms.Button
        Me.but_ok = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.txtwWertaktuell = New System.Windows.Forms.TextBox
        Me.dtp_WertDatum = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtwStartwert = New System.Windows.Forms.TextBox
        Me.dtp_Anschaffungsdatum = New System.Windows.Forms.DateTimePicker
        Me.but_InfoBezeichnung = New System.Windows.Forms.Button
        Me.comiEigentuemer = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txt_Bezeichnung = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage_Immobilie = New System.Windows.Forms.TabPage
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl
        Me.txtsMemo = New System.Windows.Forms.TextBox
        Me.lbl_KreditSicherheit = New System.Windows.Forms.Label
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.LabelP2 = New System.Windows.Forms.Label
        Me.labelP1 = New System.Windows.Forms.Label
        Me.txtpAnteil2 = New System.Windows.Forms.TextBox
        Me.labelAnteil2 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.labelAnteil1 = New System.Windows.Forms.Label
        Me.txtpAnteil1 = New System.Windows.Forms.TextBox
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.comiArt1 = New System.Windows.Forms.ComboBox
        Me.txt_Adresse = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.lbl_VerwendungText = New System.Windows.Forms.Label
        Me.but_VwzDetails = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.comiVerwendung = New System.Windows.Forms.ComboBox
        Me.ComiSicherheit = New System.Windows.Forms.ComboBox
        Me.ComiLiquiditaet = New System.Windows.Forms.ComboBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.but_NeuBild = New DevExpress.XtraEditors.SimpleButton
        Me.but_LoeschenBild = New DevExpress.XtraEditors.SimpleButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.ContextMenuStrip_Dok = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.ÄndernToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lbl_Uebs = New System.Windows.Forms.Label
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_InfoVW = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        Me.TabPage_Vertragsverknuepfung.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_Immobilie.SuspendLayout()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Dok.SuspendLayout()
        Me.SuspendLayout()
        '
        'lab_Startwert
        '
        Me.lab_Startwert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_Startwert.Location = New System.Drawing.Point(642, 388)
        Me.lab_Startwert.Name = "lab_Startwert"
        Me.lab_Startwert.Size = New System.Drawing.Size(100, 15)
        Me.lab_Startwert.TabIndex = 6
        Me.lab_Startwert.Text = "0,00"
        Me.lab_Startwert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(496, 388)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(55, 15)
        Me.Label24.TabIndex = 11
        Me.Label24.Text = "Startwert"
        '
        'lbl_Verzinsung
        '
        Me.lbl_Verzinsung.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_Verzinsung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Verzinsung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Verzinsung.Location = New System.Drawing.Point(642, 406)
        Me.lbl_Verzinsung.Name = "lbl_Verzinsung"
        Me.lbl_Verzinsung.Size = New System.Drawing.Size(100, 21)
        Me.lbl_Verzinsung.TabIndex = 7
        Me.lbl_Verzinsung.Text = "0,00"
        Me.lbl_Verzinsung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelVerz
        '
        Me.LabelVerz.AutoSize = True
        Me.LabelVerz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVerz.Location = New System.Drawing.Point(496, 409)
        Me.LabelVerz.Name = "LabelVerz"
        Me.LabelVerz.Size = New System.Drawing.Size(67, 15)
        Me.LabelVerz.TabIndex = 13
        Me.LabelVerz.Text = "Verzinsung"
        '
        'TabPage_Vertragsverknuepfung
        '
        Me.TabPage_Vertragsverknuepfung.AutoScroll = True
        Me.TabPage_Vertragsverknuepfung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.DGV)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.Label8)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.but_Hinzufuegen)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.But_INFOverzinsung)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.but_Entfernen)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.GroupControl9)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.lbl_Verzinsung)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.tex_Differenz)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.tex_Einnahmen)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.Label12)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.LabelVerz)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.Label11)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.Label10)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.Label24)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.lab_Startwert)
        Me.TabPage_Vertragsverknuepfung.Controls.Add(Me.tex_Ausgaben)
        Me.TabPage_Vertragsverknuepfung.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Vertragsverknuepfung.Name = "TabPage_Vertragsverknuepfung"
        Me.TabPage_Vertragsverknuepfung.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Vertragsverknuepfung.Size = New System.Drawing.Size(855, 590)
        Me.TabPage_Vertragsverknuepfung.TabIndex = 2
        Me.TabPage_Vertragsverknuepfung.Text = "Verknüpfungen mit Ausgaben und Einnahmen"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle16
        Me.DGV.Location = New System.Drawing.Point(6, 40)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DGV.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV.Size = New System.Drawing.Size(736, 239)
        Me.DGV.TabIndex = 0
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
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(10)
        Me.Label8.Size = New System.Drawing.Size(267, 36)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Verknüpfte Ausgaben und Einnahmen"
        '
        'but_Hinzufuegen
        '
        Me.but_Hinzufuegen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hinzufuegen.Image = Global.vermoegensbilanz.My.Resources.Resources.add
        Me.but_Hinzufuegen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hinzufuegen.Location = New System.Drawing.Point(750, 143)
        Me.but_Hinzufuegen.Name = "but_Hinzufuegen"
        Me.but_Hinzufuegen.Size = New System.Drawing.Size(100, 25)
        Me.but_Hinzufuegen.TabIndex = 1
        Me.but_Hinzufuegen.Text = "hinzufügen"
        Me.but_Hinzufuegen.UseVisualStyleBackColor = True
        '
        'But_INFOverzinsung
        '
        Me.But_INFOverzinsung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_INFOverzinsung.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_INFOverzinsung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_INFOverzinsung.Location = New System.Drawing.Point(748, 404)
        Me.But_INFOverzinsung.Name = "But_INFOverzinsung"
        Me.But_INFOverzinsung.Size = New System.Drawing.Size(20, 20)
        Me.But_INFOverzinsung.TabIndex = 8
        Me.But_INFOverzinsung.TabStop = False
        Me.But_INFOverzinsung.Text = "i"
        '
        'but_Entfernen
        '
        Me.but_Entfernen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Entfernen.Image = Global.vermoegensbilanz.My.Resources.Resources.delete
        Me.but_Entfernen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Entfernen.Location = New System.Drawing.Point(749, 175)
        Me.but_Entfernen.Name = "but_Entfernen"
        Me.but_Entfernen.Size = New System.Drawing.Size(100, 25)
        Me.but_Entfernen.TabIndex = 2
        Me.but_Entfernen.Text = "entfernen"
        Me.but_Entfernen.UseVisualStyleBackColor = True
        '
        'GroupControl9
        '
        Me.GroupControl9.Controls.Add(Me.Label13)
        Me.GroupControl9.Location = New System.Drawing.Point(6, 490)
        Me.GroupControl9.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(841, 84)
        Me.GroupControl9.TabIndex = 15
        Me.GroupControl9.Text = "Hinweis"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(2, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(2)
        Me.Label13.Size = New System.Drawing.Size(837, 62)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = resources.GetString("Label13.Text")
        '
        'tex_Differenz
        '
        Me.tex_Differenz.BackColor = System.Drawing.SystemColors.Window
        Me.tex_Differenz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tex_Differenz.Location = New System.Drawing.Point(642, 338)
        Me.tex_Differenz.Name = "tex_Differenz"
        Me.tex_Differenz.ReadOnly = True
        Me.tex_Differenz.Size = New System.Drawing.Size(100, 21)
        Me.tex_Differenz.TabIndex = 5
        Me.tex_Differenz.TabStop = False
        Me.tex_Differenz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tex_Einnahmen
        '
        Me.tex_Einnahmen.BackColor = System.Drawing.SystemColors.Window
        Me.tex_Einnahmen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tex_Einnahmen.Location = New System.Drawing.Point(642, 285)
        Me.tex_Einnahmen.Name = "tex_Einnahmen"
        Me.tex_Einnahmen.ReadOnly = True
        Me.tex_Einnahmen.Size = New System.Drawing.Size(100, 21)
        Me.tex_Einnahmen.TabIndex = 3
        Me.tex_Einnahmen.TabStop = False
        Me.tex_Einnahmen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(496, 341)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 15)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Netto-Ertrag"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(496, 315)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 15)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Summe Ausgaben"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(496, 288)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(118, 15)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Summe Einnahmen"
        '
        'tex_Ausgaben
        '
        Me.tex_Ausgaben.BackColor = System.Drawing.SystemColors.Window
        Me.tex_Ausgaben.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tex_Ausgaben.Location = New System.Drawing.Point(642, 312)
        Me.tex_Ausgaben.Name = "tex_Ausgaben"
        Me.tex_Ausgaben.ReadOnly = True
        Me.tex_Ausgaben.Size = New System.Drawing.Size(100, 21)
        Me.tex_Ausgaben.TabIndex = 4
        Me.tex_Ausgaben.TabStop = False
        Me.tex_Ausgaben.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but_speichern
        '
        Me.but_speichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_speichern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_speichern.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_speichern.Location = New System.Drawing.Point(174, 670)
        Me.but_speichern.Name = "but_speichern"
        Me.but_speichern.Size = New System.Drawing.Size(75, 23)
        Me.but_speichern.TabIndex = 6
        Me.but_speichern.Text = "&Speichern"
        '
        'but_zurueck
        '
        Me.but_zurueck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_zurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueck.Enabled = False
        Me.but_zurueck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_zurueck.Location = New System.Drawing.Point(311, 670)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Size = New System.Drawing.Size(80, 23)
        Me.but_zurueck.TabIndex = 4
        Me.but_zurueck.TabStop = False
        Me.but_zurueck.Text = "< zurück"
        '
        'but_weiter
        '
        Me.but_weiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_weiter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_weiter.Location = New System.Drawing.Point(397, 670)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Size = New System.Drawing.Size(80, 23)
        Me.but_weiter.TabIndex = 5
        Me.but_weiter.TabStop = False
        Me.but_weiter.Text = " weiter >"
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Location = New System.Drawing.Point(701, 670)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(75, 23)
        Me.but_ok.TabIndex = 2
        Me.but_ok.Text = "&OK"
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(781, 670)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_abbrechen.TabIndex = 3
        Me.but_abbrechen.Text = "&Abbrechen"
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(569, 670)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(126, 23)
        Me.lbl_LoeschFrage.TabIndex = 79
        Me.lbl_LoeschFrage.Text = "Wirklich löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_LoeschFrage.Visible = False
        '
        'txtwWertaktuell
        '
        Me.txtwWertaktuell.BackColor = System.Drawing.SystemColors.Window
        Me.txtwWertaktuell.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwWertaktuell.Location = New System.Drawing.Point(144, 120)
        Me.txtwWertaktuell.Name = "txtwWertaktuell"
        Me.txtwWertaktuell.Size = New System.Drawing.Size(100, 21)
        Me.txtwWertaktuell.TabIndex = 12
        Me.txtwWertaktuell.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dtp_WertDatum
        '
        Me.dtp_WertDatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_WertDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_WertDatum.Location = New System.Drawing.Point(144, 93)
        Me.dtp_WertDatum.Name = "dtp_WertDatum"
        Me.dtp_WertDatum.Size = New System.Drawing.Size(100, 21)
        Me.dtp_WertDatum.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 123)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 15)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Verkehrswert"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(127, 15)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Datum Wertermittlung"
        '
        'txtwStartwert
        '
        Me.txtwStartwert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwStartwert.Location = New System.Drawing.Point(144, 54)
        Me.txtwStartwert.Name = "txtwStartwert"
        Me.txtwStartwert.Size = New System.Drawing.Size(100, 21)
        Me.txtwStartwert.TabIndex = 10
        Me.txtwStartwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtwStartwert, "Bei Geschenken und Erbschaften können Sie auch ""0"" erfassen.")
        '
        'dtp_Anschaffungsdatum
        '
        Me.dtp_Anschaffungsdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Anschaffungsdatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Anschaffungsdatum.Location = New System.Drawing.Point(144, 27)
        Me.dtp_Anschaffungsdatum.Name = "dtp_Anschaffungsdatum"
        Me.dtp_Anschaffungsdatum.Size = New System.Drawing.Size(100, 21)
        Me.dtp_Anschaffungsdatum.TabIndex = 9
        '
        'but_InfoBezeichnung
        '
        Me.but_InfoBezeichnung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoBezeichnung.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_InfoBezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoBezeichnung.Location = New System.Drawing.Point(387, 29)
        Me.but_InfoBezeichnung.Name = "but_InfoBezeichnung"
        Me.but_InfoBezeichnung.Size = New System.Drawing.Size(21, 21)
        Me.but_InfoBezeichnung.TabIndex = 1
        Me.but_InfoBezeichnung.TabStop = False
        Me.but_InfoBezeichnung.Text = "i"
        '
        'comiEigentuemer
        '
        Me.comiEigentuemer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiEigentuemer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiEigentuemer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiEigentuemer.Location = New System.Drawing.Point(142, 29)
        Me.comiEigentuemer.MaxDropDownItems = 10
        Me.comiEigentuemer.Name = "comiEigentuemer"
        Me.comiEigentuemer.Size = New System.Drawing.Size(240, 23)
        Me.comiEigentuemer.TabIndex = 4
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(12, 32)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(71, 15)
        Me.Label34.TabIndex = 119
        Me.Label34.Text = "Eigentümer"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Bezeichnung
        '
        Me.txt_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Bezeichnung.Location = New System.Drawing.Point(141, 30)
        Me.txt_Bezeichnung.Name = "txt_Bezeichnung"
        Me.txt_Bezeichnung.Size = New System.Drawing.Size(240, 21)
        Me.txt_Bezeichnung.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage_Immobilie)
        Me.TabControl1.Controls.Add(Me.TabPage_Vertragsverknuepfung)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.ItemSize = New System.Drawing.Size(55, 22)
        Me.TabControl1.Location = New System.Drawing.Point(2, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(863, 620)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage_Immobilie
        '
        Me.TabPage_Immobilie.AutoScroll = True
        Me.TabPage_Immobilie.BackColor = System.Drawing.Color.White
        Me.TabPage_Immobilie.Controls.Add(Me.GroupControl10)
        Me.TabPage_Immobilie.Controls.Add(Me.GroupControl2)
        Me.TabPage_Immobilie.Controls.Add(Me.GroupControl3)
        Me.TabPage_Immobilie.Controls.Add(Me.GroupControl5)
        Me.TabPage_Immobilie.Controls.Add(Me.GroupControl1)
        Me.TabPage_Immobilie.Controls.Add(Me.GroupControl4)
        Me.TabPage_Immobilie.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Immobilie.Name = "TabPage_Immobilie"
        Me.TabPage_Immobilie.Size = New System.Drawing.Size(855, 590)
        Me.TabPage_Immobilie.TabIndex = 0
        Me.TabPage_Immobilie.Text = "    Vermögensgegenstand    "
        '
        'GroupControl10
        '
        Me.GroupControl10.Controls.Add(Me.txtsMemo)
        Me.GroupControl10.Controls.Add(Me.lbl_KreditSicherheit)
        Me.GroupControl10.Location = New System.Drawing.Point(3, 443)
        Me.GroupControl10.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(847, 144)
        Me.GroupControl10.TabIndex = 14
        Me.GroupControl10.Text = "Bemerkungen"
        '
        'txtsMemo
        '
        Me.txtsMemo.AcceptsReturn = True
        Me.txtsMemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtsMemo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsMemo.Location = New System.Drawing.Point(2, 41)
        Me.txtsMemo.Multiline = True
        Me.txtsMemo.Name = "txtsMemo"
        Me.txtsMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtsMemo.Size = New System.Drawing.Size(843, 101)
        Me.txtsMemo.TabIndex = 0
        '
        'lbl_KreditSicherheit
        '
        Me.lbl_KreditSicherheit.BackColor = System.Drawing.SystemColors.Info
        Me.lbl_KreditSicherheit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_KreditSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_KreditSicherheit.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_KreditSicherheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KreditSicherheit.Location = New System.Drawing.Point(2, 20)
        Me.lbl_KreditSicherheit.Name = "lbl_KreditSicherheit"
        Me.lbl_KreditSicherheit.Size = New System.Drawing.Size(843, 21)
        Me.lbl_KreditSicherheit.TabIndex = 13
        Me.lbl_KreditSicherheit.Text = "Dient als Sicherheit für Kredit/Darlehen (anklicken für Details)"
        Me.lbl_KreditSicherheit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_KreditSicherheit.Visible = False
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.Label4)
        Me.GroupControl2.Controls.Add(Me.Label5)
        Me.GroupControl2.Controls.Add(Me.txtwWertaktuell)
        Me.GroupControl2.Controls.Add(Me.dtp_Anschaffungsdatum)
        Me.GroupControl2.Controls.Add(Me.dtp_WertDatum)
        Me.GroupControl2.Controls.Add(Me.txtwStartwert)
        Me.GroupControl2.Controls.Add(Me.Label6)
        Me.GroupControl2.Controls.Add(Me.Label7)
        Me.GroupControl2.Location = New System.Drawing.Point(430, 282)
        Me.GroupControl2.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(420, 155)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "Wert"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 15)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Anschaffung am"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Anschaffungspreis"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.LabelP2)
        Me.GroupControl3.Controls.Add(Me.Label34)
        Me.GroupControl3.Controls.Add(Me.labelP1)
        Me.GroupControl3.Controls.Add(Me.comiEigentuemer)
        Me.GroupControl3.Controls.Add(Me.txtpAnteil2)
        Me.GroupControl3.Controls.Add(Me.labelAnteil2)
        Me.GroupControl3.Controls.Add(Me.Label37)
        Me.GroupControl3.Controls.Add(Me.labelAnteil1)
        Me.GroupControl3.Controls.Add(Me.txtpAnteil1)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 147)
        Me.GroupControl3.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(421, 129)
        Me.GroupControl3.TabIndex = 1
        Me.GroupControl3.Text = "Eigentümer"
        '
        'LabelP2
        '
        Me.LabelP2.AutoSize = True
        Me.LabelP2.Location = New System.Drawing.Point(244, 105)
        Me.LabelP2.Name = "LabelP2"
        Me.LabelP2.Size = New System.Drawing.Size(15, 13)
        Me.LabelP2.TabIndex = 608
        Me.LabelP2.Text = "%"
        '
        'labelP1
        '
        Me.labelP1.AutoSize = True
        Me.labelP1.Location = New System.Drawing.Point(244, 81)
        Me.labelP1.Name = "labelP1"
        Me.labelP1.Size = New System.Drawing.Size(15, 13)
        Me.labelP1.TabIndex = 609
        Me.labelP1.Text = "%"
        '
        'txtpAnteil2
        '
        Me.txtpAnteil2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpAnteil2.Location = New System.Drawing.Point(185, 102)
        Me.txtpAnteil2.Name = "txtpAnteil2"
        Me.txtpAnteil2.Size = New System.Drawing.Size(57, 21)
        Me.txtpAnteil2.TabIndex = 604
        Me.txtpAnteil2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelAnteil2
        '
        Me.labelAnteil2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelAnteil2.Location = New System.Drawing.Point(21, 105)
        Me.labelAnteil2.Name = "labelAnteil2"
        Me.labelAnteil2.Size = New System.Drawing.Size(163, 15)
        Me.labelAnteil2.TabIndex = 607
        Me.labelAnteil2.Text = "2. >>>>>"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(12, 62)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(104, 15)
        Me.Label37.TabIndex = 605
        Me.Label37.Text = "Eigentumsanteile"
        '
        'labelAnteil1
        '
        Me.labelAnteil1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelAnteil1.Location = New System.Drawing.Point(21, 81)
        Me.labelAnteil1.Name = "labelAnteil1"
        Me.labelAnteil1.Size = New System.Drawing.Size(164, 15)
        Me.labelAnteil1.TabIndex = 606
        Me.labelAnteil1.Text = "1. >>>>>"
        '
        'txtpAnteil1
        '
        Me.txtpAnteil1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpAnteil1.Location = New System.Drawing.Point(185, 78)
        Me.txtpAnteil1.Name = "txtpAnteil1"
        Me.txtpAnteil1.Size = New System.Drawing.Size(57, 21)
        Me.txtpAnteil1.TabIndex = 603
        Me.txtpAnteil1.Text = "100,000"
        Me.txtpAnteil1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.Label32)
        Me.GroupControl5.Controls.Add(Me.Label2)
        Me.GroupControl5.Controls.Add(Me.comiArt1)
        Me.GroupControl5.Controls.Add(Me.txt_Adresse)
        Me.GroupControl5.Controls.Add(Me.Label3)
        Me.GroupControl5.Controls.Add(Me.txt_Bezeichnung)
        Me.GroupControl5.Controls.Add(Me.but_InfoBezeichnung)
        Me.GroupControl5.Location = New System.Drawing.Point(3, 6)
        Me.GroupControl5.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(421, 135)
        Me.GroupControl5.TabIndex = 0
        Me.GroupControl5.Text = "Vermögensgegenstand"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(11, 38)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(78, 15)
        Me.Label32.TabIndex = 21
        Me.Label32.Text = "Bezeichnung"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(11, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Standort"
        '
        'comiArt1
        '
        Me.comiArt1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiArt1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiArt1.FormattingEnabled = True
        Me.comiArt1.Location = New System.Drawing.Point(141, 57)
        Me.comiArt1.MaxDropDownItems = 20
        Me.comiArt1.Name = "comiArt1"
        Me.comiArt1.Size = New System.Drawing.Size(241, 23)
        Me.comiArt1.TabIndex = 2
        '
        'txt_Adresse
        '
        Me.txt_Adresse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Adresse.Location = New System.Drawing.Point(141, 86)
        Me.txt_Adresse.Name = "txt_Adresse"
        Me.txt_Adresse.Size = New System.Drawing.Size(241, 21)
        Me.txt_Adresse.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 15)
        Me.Label3.TabIndex = 121
        Me.Label3.Text = "Art"
        Me.ToolTip1.SetToolTip(Me.Label3, "Aus der Liste wählen -oder-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "selbst eine Art eintragen")
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.lbl_VerwendungText)
        Me.GroupControl1.Controls.Add(Me.but_VwzDetails)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.comiVerwendung)
        Me.GroupControl1.Controls.Add(Me.ComiSicherheit)
        Me.GroupControl1.Controls.Add(Me.ComiLiquiditaet)
        Me.GroupControl1.Controls.Add(Me.Label36)
        Me.GroupControl1.Controls.Add(Me.Label14)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 282)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(421, 155)
        Me.GroupControl1.TabIndex = 4
        Me.GroupControl1.Text = "eigene Einstellungen"
        '
        'lbl_VerwendungText
        '
        Me.lbl_VerwendungText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VerwendungText.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_VerwendungText.Location = New System.Drawing.Point(14, 118)
        Me.lbl_VerwendungText.Name = "lbl_VerwendungText"
        Me.lbl_VerwendungText.Size = New System.Drawing.Size(385, 17)
        Me.lbl_VerwendungText.TabIndex = 793
        Me.lbl_VerwendungText.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_VerwendungText.Visible = False
        '
        'but_VwzDetails
        '
        Me.but_VwzDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_VwzDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_VwzDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_VwzDetails.Location = New System.Drawing.Point(332, 88)
        Me.but_VwzDetails.Name = "but_VwzDetails"
        Me.but_VwzDetails.Size = New System.Drawing.Size(50, 25)
        Me.but_VwzDetails.TabIndex = 680
        Me.but_VwzDetails.TabStop = False
        Me.but_VwzDetails.Text = "Details"
        Me.but_VwzDetails.UseVisualStyleBackColor = True
        Me.but_VwzDetails.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(11, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 23)
        Me.Label1.TabIndex = 677
        Me.Label1.Text = "Verwertbarkeit"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comiVerwendung
        '
        Me.comiVerwendung.BackColor = System.Drawing.SystemColors.Window
        Me.comiVerwendung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVerwendung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVerwendung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVerwendung.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiVerwendung.Location = New System.Drawing.Point(142, 89)
        Me.comiVerwendung.Name = "comiVerwendung"
        Me.comiVerwendung.Size = New System.Drawing.Size(240, 23)
        Me.comiVerwendung.TabIndex = 7
        '
        'ComiSicherheit
        '
        Me.ComiSicherheit.BackColor = System.Drawing.SystemColors.Window
        Me.ComiSicherheit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiSicherheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiSicherheit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiSicherheit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComiSicherheit.Location = New System.Drawing.Point(142, 31)
        Me.ComiSicherheit.Name = "ComiSicherheit"
        Me.ComiSicherheit.Size = New System.Drawing.Size(240, 23)
        Me.ComiSicherheit.TabIndex = 6
        '
        'ComiLiquiditaet
        '
        Me.ComiLiquiditaet.BackColor = System.Drawing.SystemColors.Window
        Me.ComiLiquiditaet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComiLiquiditaet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComiLiquiditaet.DropDownWidth = 263
        Me.ComiLiquiditaet.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComiLiquiditaet.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComiLiquiditaet.Location = New System.Drawing.Point(142, 60)
        Me.ComiLiquiditaet.Name = "ComiLiquiditaet"
        Me.ComiLiquiditaet.Size = New System.Drawing.Size(240, 23)
        Me.ComiLiquiditaet.TabIndex = 5
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.DimGray
        Me.Label36.Location = New System.Drawing.Point(11, 88)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(127, 23)
        Me.Label36.TabIndex = 593
        Me.Label36.Text = "Verwendungszweck"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(11, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 23)
        Me.Label14.TabIndex = 679
        Me.Label14.Text = "Risikoklasse"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.but_NeuBild)
        Me.GroupControl4.Controls.Add(Me.but_LoeschenBild)
        Me.GroupControl4.Controls.Add(Me.PictureBox1)
        Me.GroupControl4.Location = New System.Drawing.Point(430, 6)
        Me.GroupControl4.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(420, 270)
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
        Me.but_NeuBild.Location = New System.Drawing.Point(308, 1)
        Me.but_NeuBild.Name = "but_NeuBild"
        Me.but_NeuBild.Size = New System.Drawing.Size(58, 17)
        Me.but_NeuBild.TabIndex = 16
        Me.but_NeuBild.Text = "Hinzufügen"
        '
        'but_LoeschenBild
        '
        Me.but_LoeschenBild.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_LoeschenBild.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_LoeschenBild.Appearance.Options.UseBackColor = True
        Me.but_LoeschenBild.Appearance.Options.UseFont = True
        Me.but_LoeschenBild.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.but_LoeschenBild.Location = New System.Drawing.Point(370, 1)
        Me.but_LoeschenBild.Name = "but_LoeschenBild"
        Me.but_LoeschenBild.Size = New System.Drawing.Size(45, 17)
        Me.but_LoeschenBild.TabIndex = 15
        Me.but_LoeschenBild.Text = "Löschen"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(2, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(416, 248)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Size = New System.Drawing.Size(855, 590)
        Me.TabPageDokumente.TabIndex = 3
        Me.TabPageDokumente.Text = " Dokumente "
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Size = New System.Drawing.Size(855, 590)
        Me.TabPageInformationen.TabIndex = 4
        Me.TabPageInformationen.Text = "@ Informationen"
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
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'lbl_Uebs
        '
        Me.lbl_Uebs.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Uebs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uebs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(865, 30)
        Me.lbl_Uebs.TabIndex = 0
        Me.lbl_Uebs.Text = " Vermögensgegenstand"
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = Global.vermoegensbilanz.My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(6, 670)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(27, 23)
        Me.but_Hilfe.TabIndex = 226
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_InfoVW
        '
        Me.but_InfoVW.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_InfoVW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_InfoVW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_InfoVW.Image = Global.vermoegensbilanz.My.Resources.Resources.information
        Me.but_InfoVW.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_InfoVW.Location = New System.Drawing.Point(39, 670)
        Me.but_InfoVW.Name = "but_InfoVW"
        Me.but_InfoVW.Size = New System.Drawing.Size(52, 23)
        Me.but_InfoVW.TabIndex = 225
        Me.but_InfoVW.TabStop = False
        Me.but_InfoVW.Text = "Info"
        Me.but_InfoVW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_InfoVW.UseVisualStyleBackColor = True
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Image = Global.vermoegensbilanz.My.Resources.Resources.DeleteHS
        Me.but_loeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_loeschen.Location = New System.Drawing.Point(97, 670)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(71, 23)
        Me.but_loeschen.TabIndex = 3
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "Löschen"
        Me.but_loeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'Form_Vermoegenswerte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.but_abbrechen
        Me.ClientSize = New System.Drawing.Size(865, 702)
        Me.Controls.Add(Me.lbl_Uebs)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.but_InfoVW)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.but_speichern)
        Me.Controls.Add(Me.but_loeschen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "vgegenstand.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(870, 560)
        Me.Name = "Form_Vermoegenswerte"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vermögensgegenstand"
        Me.TabPage_Vertragsverknuepfung.ResumeLayout(False)
        Me.TabPage_Vertragsverknuepfung.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_Immobilie.ResumeLayout(False)
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl10.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Dok.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
