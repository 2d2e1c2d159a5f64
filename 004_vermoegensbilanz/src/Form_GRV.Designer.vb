<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_GRV
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer


    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label7 = New System.Windows.Forms.Label
        Me.lbl_Uebs = New System.Windows.Forms.Label
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.but_Loeschen_DGV = New DevExpress.XtraEditors.SimpleButton
        Me.but_Aendern = New DevExpress.XtraEditors.SimpleButton
        Me.but_Neu = New DevExpress.XtraEditors.SimpleButton
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AB = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Betrag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Intervall = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Dyn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip_Ausg = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_Aus_Aendern = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Aus_Neu = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Aus_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.txtdRegelaltersgrenze = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbl_Faelligkeitsdatum = New System.Windows.Forms.Label
        Me.GroupBoxGesRVDaten = New DevExpress.XtraEditors.GroupControl
        Me.txtwRI_RenteMitWE = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtwRI_RenteOhneWE = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtwRI_RenteErwMindg = New System.Windows.Forms.TextBox
        Me.txt_VMerkmale = New System.Windows.Forms.TextBox
        Me.TSMI_Ein_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Ein_Neu = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Ein_Aendern = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip_Einn = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DYN_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.but_E_Loeschen3 = New DevExpress.XtraEditors.SimpleButton
        Me.but_E_Aendern3 = New DevExpress.XtraEditors.SimpleButton
        Me.but_E_Neu3 = New DevExpress.XtraEditors.SimpleButton
        Me.But_Report = New System.Windows.Forms.Button
        Me.but_Speichern = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabPageDokumente = New System.Windows.Forms.TabPage
        Me.TabPageInformationen = New System.Windows.Forms.TabPage
        Me.INTERVALL_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BETRAG_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.DGV_E = New System.Windows.Forms.DataGridView
        Me.ID_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AB_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BIS_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BEZEICHNUNG_E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControlBemerkungen = New DevExpress.XtraEditors.GroupControl
        Me.TxtsMemo = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage_Vertrag = New System.Windows.Forms.TabPage
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.comiArt1 = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txt_Vertragsnummer = New System.Windows.Forms.TextBox
        Me.comiVertragseigner = New System.Windows.Forms.ComboBox
        Me.lbl_Vertragspartner = New System.Windows.Forms.Label
        Me.ContextMenuStrip_Deckung = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lbl_LoeschFrage = New System.Windows.Forms.Label
        Me.But_Hilfe = New System.Windows.Forms.Button
        Me.but_zurueck = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_weiter = New System.Windows.Forms.Button
        Me.but_loeschen = New System.Windows.Forms.Button
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Ausg.SuspendLayout()
        CType(Me.GroupBoxGesRVDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGesRVDaten.SuspendLayout()
        Me.ContextMenuStrip_Einn.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.DGV_E, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlBemerkungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlBemerkungen.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_Vertrag.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.ContextMenuStrip_Deckung.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 18)
        Me.Label7.TabIndex = 772
        Me.Label7.Text = "Regulärer Rentenbeginn"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Uebs
        '
        Me.lbl_Uebs.BackColor = System.Drawing.Color.Cornsilk
        Me.lbl_Uebs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Uebs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uebs.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(854, 30)
        Me.lbl_Uebs.TabIndex = 228
        Me.lbl_Uebs.Text = " Gesetzliche Rentenversicherung"
        Me.lbl_Uebs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl5
        '
        Me.GroupControl5.CaptionImage = My.Resources.Resources.coins_delete
        Me.GroupControl5.Controls.Add(Me.but_Loeschen_DGV)
        Me.GroupControl5.Controls.Add(Me.but_Aendern)
        Me.GroupControl5.Controls.Add(Me.but_Neu)
        Me.GroupControl5.Controls.Add(Me.DGV)
        Me.GroupControl5.Location = New System.Drawing.Point(3, 167)
        Me.GroupControl5.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(410, 210)
        Me.GroupControl5.TabIndex = 144
        Me.GroupControl5.Text = "Beiträge"
        '
        'but_Loeschen_DGV
        '
        Me.but_Loeschen_DGV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen_DGV.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_Loeschen_DGV.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Loeschen_DGV.Appearance.Options.UseBackColor = True
        Me.but_Loeschen_DGV.Appearance.Options.UseFont = True
        Me.but_Loeschen_DGV.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.but_Loeschen_DGV.Location = New System.Drawing.Point(363, 1)
        Me.but_Loeschen_DGV.Name = "but_Loeschen_DGV"
        Me.but_Loeschen_DGV.Size = New System.Drawing.Size(45, 17)
        Me.but_Loeschen_DGV.TabIndex = 10
        Me.but_Loeschen_DGV.Text = "Löschen"
        '
        'but_Aendern
        '
        Me.but_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Aendern.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_Aendern.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Aendern.Appearance.Options.UseBackColor = True
        Me.but_Aendern.Appearance.Options.UseFont = True
        Me.but_Aendern.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.but_Aendern.Location = New System.Drawing.Point(315, 1)
        Me.but_Aendern.Name = "but_Aendern"
        Me.but_Aendern.Size = New System.Drawing.Size(45, 17)
        Me.but_Aendern.TabIndex = 9
        Me.but_Aendern.Text = "Ändern"
        '
        'but_Neu
        '
        Me.but_Neu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Neu.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_Neu.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Neu.Appearance.Options.UseBackColor = True
        Me.but_Neu.Appearance.Options.UseFont = True
        Me.but_Neu.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.but_Neu.Location = New System.Drawing.Point(267, 1)
        Me.but_Neu.Name = "but_Neu"
        Me.but_Neu.Size = New System.Drawing.Size(45, 17)
        Me.but_Neu.TabIndex = 5
        Me.but_Neu.Text = "Neu"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGV.ColumnHeadersHeight = 22
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.AB, Me.Bis, Me.Bezeichnung, Me.Betrag, Me.Intervall, Me.Dyn})
        Me.DGV.ContextMenuStrip = Me.ContextMenuStrip_Ausg
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle10
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.SystemColors.Control
        Me.DGV.Location = New System.Drawing.Point(2, 20)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowHeadersWidth = 36
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.NullValue = Nothing
        Me.DGV.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGV.RowTemplate.Height = 21
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.ShowEditingIcon = False
        Me.DGV.Size = New System.Drawing.Size(406, 188)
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.AB.DefaultCellStyle = DataGridViewCellStyle6
        Me.AB.HeaderText = "ab"
        Me.AB.Name = "AB"
        Me.AB.ReadOnly = True
        Me.AB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AB.Width = 70
        '
        'Bis
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "dd.MM.yyyy"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Bis.DefaultCellStyle = DataGridViewCellStyle9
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Betrag.DefaultCellStyle = DataGridViewCellStyle2
        Me.Betrag.HeaderText = "Beitrag"
        Me.Betrag.Name = "Betrag"
        Me.Betrag.ReadOnly = True
        Me.Betrag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Betrag.Width = 75
        '
        'Intervall
        '
        Me.Intervall.HeaderText = "Intervall"
        Me.Intervall.Name = "Intervall"
        Me.Intervall.ReadOnly = True
        Me.Intervall.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Intervall.Width = 80
        '
        'Dyn
        '
        Me.Dyn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Dyn.DefaultCellStyle = DataGridViewCellStyle7
        Me.Dyn.HeaderText = "Dyn."
        Me.Dyn.Name = "Dyn"
        Me.Dyn.ReadOnly = True
        Me.Dyn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Dyn.Width = 35
        '
        'ContextMenuStrip_Ausg
        '
        Me.ContextMenuStrip_Ausg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_Aus_Aendern, Me.TSMI_Aus_Neu, Me.TSMI_Aus_Loeschen})
        Me.ContextMenuStrip_Ausg.Name = "ContextMenuStrip_Deckung"
        Me.ContextMenuStrip_Ausg.Size = New System.Drawing.Size(116, 70)
        '
        'TSMI_Aus_Aendern
        '
        Me.TSMI_Aus_Aendern.Image = My.Resources.Resources.page_white_edit
        Me.TSMI_Aus_Aendern.Name = "TSMI_Aus_Aendern"
        Me.TSMI_Aus_Aendern.Size = New System.Drawing.Size(115, 22)
        Me.TSMI_Aus_Aendern.Text = "ändern"
        '
        'TSMI_Aus_Neu
        '
        Me.TSMI_Aus_Neu.Image = My.Resources.Resources.add
        Me.TSMI_Aus_Neu.Name = "TSMI_Aus_Neu"
        Me.TSMI_Aus_Neu.Size = New System.Drawing.Size(115, 22)
        Me.TSMI_Aus_Neu.Text = "neu"
        '
        'TSMI_Aus_Loeschen
        '
        Me.TSMI_Aus_Loeschen.Image = My.Resources.Resources.delete
        Me.TSMI_Aus_Loeschen.Name = "TSMI_Aus_Loeschen"
        Me.TSMI_Aus_Loeschen.Size = New System.Drawing.Size(115, 22)
        Me.TSMI_Aus_Loeschen.Text = "löschen"
        '
        'txtdRegelaltersgrenze
        '
        Me.txtdRegelaltersgrenze.BackColor = System.Drawing.SystemColors.Window
        Me.txtdRegelaltersgrenze.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdRegelaltersgrenze.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtdRegelaltersgrenze.Location = New System.Drawing.Point(225, 108)
        Me.txtdRegelaltersgrenze.Name = "txtdRegelaltersgrenze"
        Me.txtdRegelaltersgrenze.Size = New System.Drawing.Size(100, 21)
        Me.txtdRegelaltersgrenze.TabIndex = 3
        Me.txtdRegelaltersgrenze.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label5.Location = New System.Drawing.Point(5, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(202, 21)
        Me.Label5.TabIndex = 769
        Me.Label5.Text = "Rente bei weiterer Einzahlung ca. *"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Faelligkeitsdatum
        '
        Me.lbl_Faelligkeitsdatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Faelligkeitsdatum.Location = New System.Drawing.Point(6, 132)
        Me.lbl_Faelligkeitsdatum.Name = "lbl_Faelligkeitsdatum"
        Me.lbl_Faelligkeitsdatum.Size = New System.Drawing.Size(119, 18)
        Me.lbl_Faelligkeitsdatum.TabIndex = 771
        Me.lbl_Faelligkeitsdatum.Text = "(Regelaltersgrenze)"
        Me.lbl_Faelligkeitsdatum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxGesRVDaten
        '
        Me.GroupBoxGesRVDaten.Controls.Add(Me.Label7)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.txtdRegelaltersgrenze)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.lbl_Faelligkeitsdatum)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.Label5)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.txtwRI_RenteMitWE)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.Label3)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.txtwRI_RenteOhneWE)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.Label4)
        Me.GroupBoxGesRVDaten.Controls.Add(Me.txtwRI_RenteErwMindg)
        Me.GroupBoxGesRVDaten.Location = New System.Drawing.Point(419, 3)
        Me.GroupBoxGesRVDaten.LookAndFeel.SkinName = "iMaginary"
        Me.GroupBoxGesRVDaten.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupBoxGesRVDaten.Name = "GroupBoxGesRVDaten"
        Me.GroupBoxGesRVDaten.Size = New System.Drawing.Size(420, 157)
        Me.GroupBoxGesRVDaten.TabIndex = 122
        Me.GroupBoxGesRVDaten.Text = "Voraussichtliche Werte lt. letzter Renteninformation"
        Me.GroupBoxGesRVDaten.Visible = False
        '
        'txtwRI_RenteMitWE
        '
        Me.txtwRI_RenteMitWE.BackColor = System.Drawing.SystemColors.Window
        Me.txtwRI_RenteMitWE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwRI_RenteMitWE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwRI_RenteMitWE.Location = New System.Drawing.Point(225, 81)
        Me.txtwRI_RenteMitWE.Name = "txtwRI_RenteMitWE"
        Me.txtwRI_RenteMitWE.Size = New System.Drawing.Size(100, 21)
        Me.txtwRI_RenteMitWE.TabIndex = 2
        Me.txtwRI_RenteMitWE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label3.Location = New System.Drawing.Point(5, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(208, 21)
        Me.Label3.TabIndex = 768
        Me.Label3.Text = "Rente ohne weitere Einzahlung ca. *"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwRI_RenteOhneWE
        '
        Me.txtwRI_RenteOhneWE.BackColor = System.Drawing.SystemColors.Window
        Me.txtwRI_RenteOhneWE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwRI_RenteOhneWE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwRI_RenteOhneWE.Location = New System.Drawing.Point(225, 54)
        Me.txtwRI_RenteOhneWE.Name = "txtwRI_RenteOhneWE"
        Me.txtwRI_RenteOhneWE.Size = New System.Drawing.Size(100, 21)
        Me.txtwRI_RenteOhneWE.TabIndex = 1
        Me.txtwRI_RenteOhneWE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label4.Location = New System.Drawing.Point(5, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(203, 21)
        Me.Label4.TabIndex = 767
        Me.Label4.Text = "Rente bei voller Erwerbsminderung"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtwRI_RenteErwMindg
        '
        Me.txtwRI_RenteErwMindg.BackColor = System.Drawing.SystemColors.Window
        Me.txtwRI_RenteErwMindg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwRI_RenteErwMindg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtwRI_RenteErwMindg.Location = New System.Drawing.Point(225, 27)
        Me.txtwRI_RenteErwMindg.Name = "txtwRI_RenteErwMindg"
        Me.txtwRI_RenteErwMindg.Size = New System.Drawing.Size(100, 21)
        Me.txtwRI_RenteErwMindg.TabIndex = 0
        Me.txtwRI_RenteErwMindg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_VMerkmale
        '
        Me.txt_VMerkmale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_VMerkmale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VMerkmale.Location = New System.Drawing.Point(413, 20)
        Me.txt_VMerkmale.MaxLength = 255
        Me.txt_VMerkmale.Multiline = True
        Me.txt_VMerkmale.Name = "txt_VMerkmale"
        Me.txt_VMerkmale.Size = New System.Drawing.Size(421, 179)
        Me.txt_VMerkmale.TabIndex = 14
        '
        'TSMI_Ein_Loeschen
        '
        Me.TSMI_Ein_Loeschen.Image = My.Resources.Resources.delete
        Me.TSMI_Ein_Loeschen.Name = "TSMI_Ein_Loeschen"
        Me.TSMI_Ein_Loeschen.Size = New System.Drawing.Size(115, 22)
        Me.TSMI_Ein_Loeschen.Text = "löschen"
        '
        'TSMI_Ein_Neu
        '
        Me.TSMI_Ein_Neu.Image = My.Resources.Resources.add
        Me.TSMI_Ein_Neu.Name = "TSMI_Ein_Neu"
        Me.TSMI_Ein_Neu.Size = New System.Drawing.Size(115, 22)
        Me.TSMI_Ein_Neu.Text = "neu"
        '
        'TSMI_Ein_Aendern
        '
        Me.TSMI_Ein_Aendern.Image = My.Resources.Resources.page_white_edit
        Me.TSMI_Ein_Aendern.Name = "TSMI_Ein_Aendern"
        Me.TSMI_Ein_Aendern.Size = New System.Drawing.Size(115, 22)
        Me.TSMI_Ein_Aendern.Text = "ändern"
        '
        'ContextMenuStrip_Einn
        '
        Me.ContextMenuStrip_Einn.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_Ein_Aendern, Me.TSMI_Ein_Neu, Me.TSMI_Ein_Loeschen})
        Me.ContextMenuStrip_Einn.Name = "ContextMenuStrip_Deckung"
        Me.ContextMenuStrip_Einn.Size = New System.Drawing.Size(116, 70)
        '
        'DYN_E
        '
        Me.DYN_E.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DYN_E.DefaultCellStyle = DataGridViewCellStyle4
        Me.DYN_E.HeaderText = "Dyn."
        Me.DYN_E.Name = "DYN_E"
        Me.DYN_E.ReadOnly = True
        Me.DYN_E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DYN_E.Width = 37
        '
        'but_E_Loeschen3
        '
        Me.but_E_Loeschen3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_E_Loeschen3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_E_Loeschen3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_E_Loeschen3.Appearance.Options.UseBackColor = True
        Me.but_E_Loeschen3.Appearance.Options.UseFont = True
        Me.but_E_Loeschen3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.but_E_Loeschen3.Location = New System.Drawing.Point(373, 1)
        Me.but_E_Loeschen3.Name = "but_E_Loeschen3"
        Me.but_E_Loeschen3.Size = New System.Drawing.Size(45, 17)
        Me.but_E_Loeschen3.TabIndex = 13
        Me.but_E_Loeschen3.Text = "Löschen"
        '
        'but_E_Aendern3
        '
        Me.but_E_Aendern3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_E_Aendern3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_E_Aendern3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_E_Aendern3.Appearance.Options.UseBackColor = True
        Me.but_E_Aendern3.Appearance.Options.UseFont = True
        Me.but_E_Aendern3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.but_E_Aendern3.Location = New System.Drawing.Point(325, 1)
        Me.but_E_Aendern3.Name = "but_E_Aendern3"
        Me.but_E_Aendern3.Size = New System.Drawing.Size(45, 17)
        Me.but_E_Aendern3.TabIndex = 12
        Me.but_E_Aendern3.Text = "Ändern"
        '
        'but_E_Neu3
        '
        Me.but_E_Neu3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_E_Neu3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.but_E_Neu3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_E_Neu3.Appearance.Options.UseBackColor = True
        Me.but_E_Neu3.Appearance.Options.UseFont = True
        Me.but_E_Neu3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.but_E_Neu3.Location = New System.Drawing.Point(277, 1)
        Me.but_E_Neu3.Name = "but_E_Neu3"
        Me.but_E_Neu3.Size = New System.Drawing.Size(45, 17)
        Me.but_E_Neu3.TabIndex = 11
        Me.but_E_Neu3.Text = "Neu"
        '
        'But_Report
        '
        Me.But_Report.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Report.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Report.FlatAppearance.BorderSize = 0
        Me.But_Report.Image = My.Resources.Resources.drucker_pdf
        Me.But_Report.Location = New System.Drawing.Point(465, 663)
        Me.But_Report.Name = "But_Report"
        Me.But_Report.Size = New System.Drawing.Size(58, 23)
        Me.But_Report.TabIndex = 235
        Me.But_Report.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Report.UseVisualStyleBackColor = True
        Me.But_Report.Visible = False
        '
        'but_Speichern
        '
        Me.but_Speichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Speichern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Speichern.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Speichern.Image = My.Resources.Resources.saveHS
        Me.but_Speichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Speichern.Location = New System.Drawing.Point(381, 663)
        Me.but_Speichern.Name = "but_Speichern"
        Me.but_Speichern.Size = New System.Drawing.Size(78, 23)
        Me.but_Speichern.TabIndex = 234
        Me.but_Speichern.Text = "Speichern"
        Me.but_Speichern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Speichern.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 100000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 20
        '
        'TabPageDokumente
        '
        Me.TabPageDokumente.AutoScroll = True
        Me.TabPageDokumente.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TabPageDokumente.Location = New System.Drawing.Point(4, 26)
        Me.TabPageDokumente.Name = "TabPageDokumente"
        Me.TabPageDokumente.Size = New System.Drawing.Size(845, 587)
        Me.TabPageDokumente.TabIndex = 6
        Me.TabPageDokumente.Text = "Dokumente"
        Me.TabPageDokumente.UseVisualStyleBackColor = True
        '
        'TabPageInformationen
        '
        Me.TabPageInformationen.AutoScroll = True
        Me.TabPageInformationen.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TabPageInformationen.Location = New System.Drawing.Point(4, 26)
        Me.TabPageInformationen.Name = "TabPageInformationen"
        Me.TabPageInformationen.Size = New System.Drawing.Size(845, 587)
        Me.TabPageInformationen.TabIndex = 3
        Me.TabPageInformationen.Text = "@ Informationen"
        Me.TabPageInformationen.UseVisualStyleBackColor = True
        '
        'INTERVALL_E
        '
        Me.INTERVALL_E.HeaderText = "Intervall"
        Me.INTERVALL_E.Name = "INTERVALL_E"
        Me.INTERVALL_E.ReadOnly = True
        Me.INTERVALL_E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.INTERVALL_E.Width = 80
        '
        'BETRAG_E
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.BETRAG_E.DefaultCellStyle = DataGridViewCellStyle3
        Me.BETRAG_E.HeaderText = "Beitrag"
        Me.BETRAG_E.Name = "BETRAG_E"
        Me.BETRAG_E.ReadOnly = True
        Me.BETRAG_E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BETRAG_E.Width = 75
        '
        'GroupControl6
        '
        Me.GroupControl6.CaptionImage = My.Resources.Resources.money_add
        Me.GroupControl6.Controls.Add(Me.DGV_E)
        Me.GroupControl6.Controls.Add(Me.but_E_Loeschen3)
        Me.GroupControl6.Controls.Add(Me.but_E_Aendern3)
        Me.GroupControl6.Controls.Add(Me.but_E_Neu3)
        Me.GroupControl6.Location = New System.Drawing.Point(419, 167)
        Me.GroupControl6.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(420, 210)
        Me.GroupControl6.TabIndex = 5
        Me.GroupControl6.Text = "Rentenzahlungen"
        '
        'DGV_E
        '
        Me.DGV_E.AllowUserToAddRows = False
        Me.DGV_E.AllowUserToDeleteRows = False
        Me.DGV_E.AllowUserToResizeRows = False
        Me.DGV_E.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.DGV_E.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_E.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_E.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_E.ColumnHeadersHeight = 22
        Me.DGV_E.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_E.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_E, Me.AB_E, Me.BIS_E, Me.BEZEICHNUNG_E, Me.BETRAG_E, Me.INTERVALL_E, Me.DYN_E})
        Me.DGV_E.ContextMenuStrip = Me.ContextMenuStrip_Einn
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_E.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_E.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_E.GridColor = System.Drawing.SystemColors.Control
        Me.DGV_E.Location = New System.Drawing.Point(2, 20)
        Me.DGV_E.MultiSelect = False
        Me.DGV_E.Name = "DGV_E"
        Me.DGV_E.ReadOnly = True
        Me.DGV_E.RowHeadersVisible = False
        Me.DGV_E.RowHeadersWidth = 36
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.NullValue = Nothing
        Me.DGV_E.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGV_E.RowTemplate.Height = 21
        Me.DGV_E.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_E.ShowEditingIcon = False
        Me.DGV_E.Size = New System.Drawing.Size(416, 188)
        Me.DGV_E.TabIndex = 0
        '
        'ID_E
        '
        Me.ID_E.HeaderText = "ID"
        Me.ID_E.Name = "ID_E"
        Me.ID_E.ReadOnly = True
        Me.ID_E.Visible = False
        Me.ID_E.Width = 5
        '
        'AB_E
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "d"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.AB_E.DefaultCellStyle = DataGridViewCellStyle13
        Me.AB_E.HeaderText = "ab"
        Me.AB_E.Name = "AB_E"
        Me.AB_E.ReadOnly = True
        Me.AB_E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AB_E.Width = 70
        '
        'BIS_E
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "dd.MM.yyyy"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.BIS_E.DefaultCellStyle = DataGridViewCellStyle14
        Me.BIS_E.HeaderText = "bis inkl."
        Me.BIS_E.Name = "BIS_E"
        Me.BIS_E.ReadOnly = True
        Me.BIS_E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BIS_E.Width = 70
        '
        'BEZEICHNUNG_E
        '
        Me.BEZEICHNUNG_E.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.BEZEICHNUNG_E.HeaderText = "Bezeichnung"
        Me.BEZEICHNUNG_E.Name = "BEZEICHNUNG_E"
        Me.BEZEICHNUNG_E.ReadOnly = True
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.LöschenToolStripMenuItem.Text = "löschen"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Image = My.Resources.Resources.add
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.NeuToolStripMenuItem.Text = "neu"
        '
        'GroupControlBemerkungen
        '
        Me.GroupControlBemerkungen.Controls.Add(Me.txt_VMerkmale)
        Me.GroupControlBemerkungen.Controls.Add(Me.TxtsMemo)
        Me.GroupControlBemerkungen.Location = New System.Drawing.Point(3, 383)
        Me.GroupControlBemerkungen.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControlBemerkungen.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlBemerkungen.Name = "GroupControlBemerkungen"
        Me.GroupControlBemerkungen.Size = New System.Drawing.Size(836, 201)
        Me.GroupControlBemerkungen.TabIndex = 143
        Me.GroupControlBemerkungen.Text = "Bemerkungen"
        '
        'TxtsMemo
        '
        Me.TxtsMemo.AcceptsReturn = True
        Me.TxtsMemo.Dock = System.Windows.Forms.DockStyle.Left
        Me.TxtsMemo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtsMemo.Location = New System.Drawing.Point(2, 20)
        Me.TxtsMemo.Multiline = True
        Me.TxtsMemo.Name = "TxtsMemo"
        Me.TxtsMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtsMemo.Size = New System.Drawing.Size(411, 179)
        Me.TxtsMemo.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage_Vertrag)
        Me.TabControl1.Controls.Add(Me.TabPageDokumente)
        Me.TabControl1.Controls.Add(Me.TabPageInformationen)
        Me.TabControl1.ItemSize = New System.Drawing.Size(140, 22)
        Me.TabControl1.Location = New System.Drawing.Point(1, 40)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(853, 617)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 225
        Me.TabControl1.TabStop = False
        '
        'TabPage_Vertrag
        '
        Me.TabPage_Vertrag.AutoScroll = True
        Me.TabPage_Vertrag.BackColor = System.Drawing.Color.White
        Me.TabPage_Vertrag.Controls.Add(Me.GroupControl5)
        Me.TabPage_Vertrag.Controls.Add(Me.GroupControl6)
        Me.TabPage_Vertrag.Controls.Add(Me.GroupControl1)
        Me.TabPage_Vertrag.Controls.Add(Me.GroupControlBemerkungen)
        Me.TabPage_Vertrag.Controls.Add(Me.GroupBoxGesRVDaten)
        Me.TabPage_Vertrag.Location = New System.Drawing.Point(4, 26)
        Me.TabPage_Vertrag.Name = "TabPage_Vertrag"
        Me.TabPage_Vertrag.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Vertrag.Size = New System.Drawing.Size(845, 587)
        Me.TabPage_Vertrag.TabIndex = 4
        Me.TabPage_Vertrag.Text = "Versicherung"
        Me.TabPage_Vertrag.UseVisualStyleBackColor = True
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImage = My.Resources.Resources.shield
        Me.GroupControl1.Controls.Add(Me.comiArt1)
        Me.GroupControl1.Controls.Add(Me.Label21)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.Label6)
        Me.GroupControl1.Controls.Add(Me.Label11)
        Me.GroupControl1.Controls.Add(Me.txt_Vertragsnummer)
        Me.GroupControl1.Controls.Add(Me.comiVertragseigner)
        Me.GroupControl1.Controls.Add(Me.lbl_Vertragspartner)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(410, 157)
        Me.GroupControl1.TabIndex = 141
        Me.GroupControl1.Text = "Versicherung"
        '
        'comiArt1
        '
        Me.comiArt1.BackColor = System.Drawing.SystemColors.Window
        Me.comiArt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiArt1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiArt1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiArt1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comiArt1.Location = New System.Drawing.Point(141, 87)
        Me.comiArt1.Name = "comiArt1"
        Me.comiArt1.Size = New System.Drawing.Size(240, 23)
        Me.comiArt1.TabIndex = 149
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(5, 26)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(130, 36)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "Versicherungsnehmer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bzw. Leistungsempf."
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "bei"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(5, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 23)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Versicherungsnr."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(5, 86)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(128, 23)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Versicherungsart"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Vertragsnummer
        '
        Me.txt_Vertragsnummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vertragsnummer.Location = New System.Drawing.Point(141, 116)
        Me.txt_Vertragsnummer.Name = "txt_Vertragsnummer"
        Me.txt_Vertragsnummer.Size = New System.Drawing.Size(240, 21)
        Me.txt_Vertragsnummer.TabIndex = 8
        '
        'comiVertragseigner
        '
        Me.comiVertragseigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comiVertragseigner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiVertragseigner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiVertragseigner.Location = New System.Drawing.Point(141, 27)
        Me.comiVertragseigner.MaxDropDownItems = 10
        Me.comiVertragseigner.Name = "comiVertragseigner"
        Me.comiVertragseigner.Size = New System.Drawing.Size(240, 23)
        Me.comiVertragseigner.TabIndex = 0
        '
        'lbl_Vertragspartner
        '
        Me.lbl_Vertragspartner.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Vertragspartner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Vertragspartner.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vertragspartner.Location = New System.Drawing.Point(141, 61)
        Me.lbl_Vertragspartner.Name = "lbl_Vertragspartner"
        Me.lbl_Vertragspartner.Size = New System.Drawing.Size(240, 21)
        Me.lbl_Vertragspartner.TabIndex = 1
        Me.lbl_Vertragspartner.Text = "Deutsche Rentenversicherung"
        Me.lbl_Vertragspartner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ContextMenuStrip_Deckung
        '
        Me.ContextMenuStrip_Deckung.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÄndernToolStripMenuItem, Me.NeuToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStrip_Deckung.Name = "ContextMenuStrip_Deckung"
        Me.ContextMenuStrip_Deckung.Size = New System.Drawing.Size(116, 70)
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Image = My.Resources.Resources.page_white_edit
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.ÄndernToolStripMenuItem.Text = "ändern"
        '
        'lbl_LoeschFrage
        '
        Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_LoeschFrage.Location = New System.Drawing.Point(529, 663)
        Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
        Me.lbl_LoeschFrage.Size = New System.Drawing.Size(109, 23)
        Me.lbl_LoeschFrage.TabIndex = 233
        Me.lbl_LoeschFrage.Text = "alles löschen?"
        Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_LoeschFrage.Visible = False
        '
        'But_Hilfe
        '
        Me.But_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.But_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.But_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Hilfe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Hilfe.Location = New System.Drawing.Point(5, 663)
        Me.But_Hilfe.Name = "But_Hilfe"
        Me.But_Hilfe.Size = New System.Drawing.Size(80, 23)
        Me.But_Hilfe.TabIndex = 231
        Me.But_Hilfe.TabStop = False
        Me.But_Hilfe.Text = "Hilfe"
        Me.But_Hilfe.UseVisualStyleBackColor = True
        '
        'but_zurueck
        '
        Me.but_zurueck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_zurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zurueck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_zurueck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_zurueck.Location = New System.Drawing.Point(185, 663)
        Me.but_zurueck.Name = "but_zurueck"
        Me.but_zurueck.Size = New System.Drawing.Size(80, 23)
        Me.but_zurueck.TabIndex = 232
        Me.but_zurueck.TabStop = False
        Me.but_zurueck.Text = "< zurück"
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_OK.Location = New System.Drawing.Point(640, 663)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(100, 23)
        Me.but_OK.TabIndex = 226
        Me.but_OK.Text = "OK"
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Abbrechen.Location = New System.Drawing.Point(746, 663)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(100, 23)
        Me.but_Abbrechen.TabIndex = 227
        Me.but_Abbrechen.Text = "Abbrechen"
        '
        'but_weiter
        '
        Me.but_weiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_weiter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_weiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_weiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_weiter.Location = New System.Drawing.Point(266, 663)
        Me.but_weiter.Name = "but_weiter"
        Me.but_weiter.Size = New System.Drawing.Size(80, 23)
        Me.but_weiter.TabIndex = 229
        Me.but_weiter.TabStop = False
        Me.but_weiter.Text = "weiter >"
        '
        'but_loeschen
        '
        Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_loeschen.Image = My.Resources.Resources.DeleteHS
        Me.but_loeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_loeschen.Location = New System.Drawing.Point(91, 663)
        Me.but_loeschen.Name = "but_loeschen"
        Me.but_loeschen.Size = New System.Drawing.Size(88, 23)
        Me.but_loeschen.TabIndex = 230
        Me.but_loeschen.TabStop = False
        Me.but_loeschen.Text = "Löschen  "
        Me.but_loeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_loeschen.UseVisualStyleBackColor = True
        '
        'Form_GRV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(854, 692)
        Me.Controls.Add(Me.lbl_Uebs)
        Me.Controls.Add(Me.But_Report)
        Me.Controls.Add(Me.but_Speichern)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lbl_LoeschFrage)
        Me.Controls.Add(Me.But_Hilfe)
        Me.Controls.Add(Me.but_zurueck)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_weiter)
        Me.Controls.Add(Me.but_loeschen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 720)
        Me.Name = "Form_GRV"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Gesetzliche Rentenversicherung"
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Ausg.ResumeLayout(False)
        CType(Me.GroupBoxGesRVDaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGesRVDaten.ResumeLayout(False)
        Me.GroupBoxGesRVDaten.PerformLayout()
        Me.ContextMenuStrip_Einn.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.DGV_E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlBemerkungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlBemerkungen.ResumeLayout(False)
        Me.GroupControlBemerkungen.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_Vertrag.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        Me.ContextMenuStrip_Deckung.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents but_Loeschen_DGV As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_Aendern As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_Neu As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Betrag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Intervall As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dyn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip_Ausg As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_Aus_Aendern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Aus_Neu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Aus_Loeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtdRegelaltersgrenze As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Faelligkeitsdatum As System.Windows.Forms.Label
    Friend WithEvents GroupBoxGesRVDaten As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtwRI_RenteMitWE As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtwRI_RenteOhneWE As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtwRI_RenteErwMindg As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txt_VMerkmale As System.Windows.Forms.TextBox
    Friend WithEvents TSMI_Ein_Loeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Ein_Neu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Ein_Aendern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip_Einn As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DYN_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents but_E_Loeschen3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_E_Aendern3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_E_Neu3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents But_Report As System.Windows.Forms.Button
    Friend WithEvents but_Speichern As System.Windows.Forms.Button
    Friend WithEvents TabPageDokumente As System.Windows.Forms.TabPage
    Friend WithEvents TabPageInformationen As System.Windows.Forms.TabPage
    Friend WithEvents INTERVALL_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BETRAG_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DGV_E As System.Windows.Forms.DataGridView
    Friend WithEvents ID_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AB_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BIS_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BEZEICHNUNG_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupControlBemerkungen As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TxtsMemo As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_Vertrag As System.Windows.Forms.TabPage
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_Vertragsnummer As System.Windows.Forms.TextBox
    Friend WithEvents comiVertragseigner As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Vertragspartner As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip_Deckung As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ÄndernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_LoeschFrage As System.Windows.Forms.Label
    Friend WithEvents But_Hilfe As System.Windows.Forms.Button
    Friend WithEvents but_zurueck As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_weiter As System.Windows.Forms.Button
    Friend WithEvents but_loeschen As System.Windows.Forms.Button
    Friend WithEvents comiArt1 As System.Windows.Forms.ComboBox
End Class
