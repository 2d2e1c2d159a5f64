<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Kundenwahl
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Kundenwahl))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip_Filter = New System.Windows.Forms.ToolStrip()
        Me.TSB_Ausblenden = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSplitButton_Filter = New System.Windows.Forms.ToolStripSplitButton()
        Me.AlleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelPersonen = New System.Windows.Forms.Panel()
        Me.PanelVerbundenePersonen = New System.Windows.Forms.Panel()
        Me.Label3Prof = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.but_NeuKind = New System.Windows.Forms.Button()
        Me.DGV_Pers = New System.Windows.Forms.DataGridView()
        Me.but_PersLoeschen = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.But_PersAendern = New System.Windows.Forms.Button()
        Me.but_NeuPartner = New System.Windows.Forms.Button()
        Me.PanelKunden = New System.Windows.Forms.Panel()
        Me.but_NeuKunde = New System.Windows.Forms.Button()
        Me.but_Wahl = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGV_KU = New System.Windows.Forms.DataGridView()
        Me.but_loe = New System.Windows.Forms.Button()
        Me.Text_Suche = New System.Windows.Forms.TextBox()
        Me.but_Loeschen = New System.Windows.Forms.Button()
        Me.Panel_unten = New System.Windows.Forms.Panel()
        Me.but_Test = New System.Windows.Forms.Button()
        Me.but_schliessen = New System.Windows.Forms.Button()
        Me.but_Hilfe = New System.Windows.Forms.Button()
        Me.but_RepDesign = New System.Windows.Forms.Button()
        Me.but_Report = New System.Windows.Forms.Button()
        Me.PanelUEBS = New System.Windows.Forms.Panel()
        Me.LabelUEBS = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolStrip_Filter.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelPersonen.SuspendLayout()
        Me.PanelVerbundenePersonen.SuspendLayout()
        CType(Me.DGV_Pers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelKunden.SuspendLayout()
        CType(Me.DGV_KU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_unten.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip_Filter
        '
        Me.ToolStrip_Filter.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip_Filter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Ausblenden, Me.ToolStripSeparator4, Me.ToolStripLabel5, Me.ToolStripSplitButton_Filter})
        Me.ToolStrip_Filter.Location = New System.Drawing.Point(0, 40)
        Me.ToolStrip_Filter.Name = "ToolStrip_Filter"
        Me.ToolStrip_Filter.ShowItemToolTips = False
        Me.ToolStrip_Filter.Size = New System.Drawing.Size(1012, 25)
        Me.ToolStrip_Filter.TabIndex = 10
        Me.ToolStrip_Filter.Visible = False
        '
        'TSB_Ausblenden
        '
        Me.TSB_Ausblenden.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSB_Ausblenden.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Ausblenden.Image = CType(resources.GetObject("TSB_Ausblenden.Image"), System.Drawing.Image)
        Me.TSB_Ausblenden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Ausblenden.Name = "TSB_Ausblenden"
        Me.TSB_Ausblenden.Size = New System.Drawing.Size(72, 22)
        Me.TSB_Ausblenden.Text = "ausblenden"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel5.Text = "  Filter:"
        '
        'ToolStripSplitButton_Filter
        '
        Me.ToolStripSplitButton_Filter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton_Filter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlleToolStripMenuItem, Me.BankenToolStripMenuItem})
        Me.ToolStripSplitButton_Filter.Image = CType(resources.GetObject("ToolStripSplitButton_Filter.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton_Filter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton_Filter.Name = "ToolStripSplitButton_Filter"
        Me.ToolStripSplitButton_Filter.Size = New System.Drawing.Size(106, 22)
        Me.ToolStripSplitButton_Filter.Text = "bitte auswählen"
        '
        'AlleToolStripMenuItem
        '
        Me.AlleToolStripMenuItem.Name = "AlleToolStripMenuItem"
        Me.AlleToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.AlleToolStripMenuItem.Text = "alle"
        '
        'BankenToolStripMenuItem
        '
        Me.BankenToolStripMenuItem.Name = "BankenToolStripMenuItem"
        Me.BankenToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.BankenToolStripMenuItem.Text = "Banken"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.PanelPersonen)
        Me.Panel1.Controls.Add(Me.PanelKunden)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1012, 622)
        Me.Panel1.TabIndex = 1
        '
        'PanelPersonen
        '
        Me.PanelPersonen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPersonen.Controls.Add(Me.PanelVerbundenePersonen)
        Me.PanelPersonen.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelPersonen.Location = New System.Drawing.Point(608, 0)
        Me.PanelPersonen.Name = "PanelPersonen"
        Me.PanelPersonen.Size = New System.Drawing.Size(400, 618)
        Me.PanelPersonen.TabIndex = 1
        '
        'PanelVerbundenePersonen
        '
        Me.PanelVerbundenePersonen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelVerbundenePersonen.Controls.Add(Me.Label3Prof)
        Me.PanelVerbundenePersonen.Controls.Add(Me.Label2)
        Me.PanelVerbundenePersonen.Controls.Add(Me.but_NeuKind)
        Me.PanelVerbundenePersonen.Controls.Add(Me.DGV_Pers)
        Me.PanelVerbundenePersonen.Controls.Add(Me.but_PersLoeschen)
        Me.PanelVerbundenePersonen.Controls.Add(Me.Label18)
        Me.PanelVerbundenePersonen.Controls.Add(Me.But_PersAendern)
        Me.PanelVerbundenePersonen.Controls.Add(Me.but_NeuPartner)
        Me.PanelVerbundenePersonen.Location = New System.Drawing.Point(1, 1)
        Me.PanelVerbundenePersonen.Name = "PanelVerbundenePersonen"
        Me.PanelVerbundenePersonen.Size = New System.Drawing.Size(392, 325)
        Me.PanelVerbundenePersonen.TabIndex = 53
        '
        'Label3Prof
        '
        Me.Label3Prof.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3Prof.Location = New System.Drawing.Point(3, 304)
        Me.Label3Prof.Name = "Label3Prof"
        Me.Label3Prof.Size = New System.Drawing.Size(381, 14)
        Me.Label3Prof.TabIndex = 53
        Me.Label3Prof.Text = "Der Betreuer wird bei der 1. Person zugeordnet."
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 17)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "verbundene Personen"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_NeuKind
        '
        Me.but_NeuKind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_NeuKind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuKind.Location = New System.Drawing.Point(213, 237)
        Me.but_NeuKind.Name = "but_NeuKind"
        Me.but_NeuKind.Size = New System.Drawing.Size(100, 25)
        Me.but_NeuKind.TabIndex = 3
        Me.but_NeuKind.TabStop = False
        Me.but_NeuKind.Text = "Kind neu anlegen"
        Me.but_NeuKind.UseVisualStyleBackColor = True
        '
        'DGV_Pers
        '
        Me.DGV_Pers.AllowUserToAddRows = False
        Me.DGV_Pers.AllowUserToDeleteRows = False
        Me.DGV_Pers.AllowUserToResizeRows = False
        Me.DGV_Pers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Pers.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Pers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Pers.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Pers.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Pers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Pers.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Pers.Location = New System.Drawing.Point(6, 38)
        Me.DGV_Pers.Name = "DGV_Pers"
        Me.DGV_Pers.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Pers.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_Pers.RowHeadersVisible = False
        Me.DGV_Pers.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_Pers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Pers.ShowCellToolTips = False
        Me.DGV_Pers.Size = New System.Drawing.Size(378, 191)
        Me.DGV_Pers.TabIndex = 0
        '
        'but_PersLoeschen
        '
        Me.but_PersLoeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_PersLoeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PersLoeschen.ForeColor = System.Drawing.Color.Maroon
        Me.but_PersLoeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_PersLoeschen.Location = New System.Drawing.Point(319, 237)
        Me.but_PersLoeschen.Name = "but_PersLoeschen"
        Me.but_PersLoeschen.Size = New System.Drawing.Size(65, 25)
        Me.but_PersLoeschen.TabIndex = 4
        Me.but_PersLoeschen.TabStop = False
        Me.but_PersLoeschen.Text = "Löschen"
        Me.but_PersLoeschen.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.Location = New System.Drawing.Point(3, 272)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(381, 29)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "Erfassen Sie die Daten des Partners und der Kinder nur dann, wenn deren Vermögens" & _
            "werte und Verträge auch erfasst werden sollen."
        '
        'But_PersAendern
        '
        Me.But_PersAendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.But_PersAendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_PersAendern.Location = New System.Drawing.Point(6, 237)
        Me.But_PersAendern.Name = "But_PersAendern"
        Me.But_PersAendern.Size = New System.Drawing.Size(80, 25)
        Me.But_PersAendern.TabIndex = 1
        Me.But_PersAendern.TabStop = False
        Me.But_PersAendern.Text = "Ändern"
        Me.But_PersAendern.UseVisualStyleBackColor = True
        '
        'but_NeuPartner
        '
        Me.but_NeuPartner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_NeuPartner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuPartner.Location = New System.Drawing.Point(92, 237)
        Me.but_NeuPartner.Name = "but_NeuPartner"
        Me.but_NeuPartner.Size = New System.Drawing.Size(115, 25)
        Me.but_NeuPartner.TabIndex = 2
        Me.but_NeuPartner.TabStop = False
        Me.but_NeuPartner.Text = "Partner neu anlegen"
        Me.but_NeuPartner.UseVisualStyleBackColor = True
        '
        'PanelKunden
        '
        Me.PanelKunden.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelKunden.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelKunden.Controls.Add(Me.but_NeuKunde)
        Me.PanelKunden.Controls.Add(Me.but_Wahl)
        Me.PanelKunden.Controls.Add(Me.Label1)
        Me.PanelKunden.Controls.Add(Me.DGV_KU)
        Me.PanelKunden.Controls.Add(Me.but_loe)
        Me.PanelKunden.Controls.Add(Me.Text_Suche)
        Me.PanelKunden.Controls.Add(Me.but_Loeschen)
        Me.PanelKunden.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelKunden.Location = New System.Drawing.Point(0, 0)
        Me.PanelKunden.Name = "PanelKunden"
        Me.PanelKunden.Size = New System.Drawing.Size(1008, 618)
        Me.PanelKunden.TabIndex = 0
        '
        'but_NeuKunde
        '
        Me.but_NeuKunde.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_NeuKunde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuKunde.Location = New System.Drawing.Point(503, 38)
        Me.but_NeuKunde.Name = "but_NeuKunde"
        Me.but_NeuKunde.Size = New System.Drawing.Size(88, 27)
        Me.but_NeuKunde.TabIndex = 4
        Me.but_NeuKunde.Text = "Neu anlegen"
        Me.but_NeuKunde.UseVisualStyleBackColor = True
        '
        'but_Wahl
        '
        Me.but_Wahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Wahl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Wahl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Wahl.Location = New System.Drawing.Point(503, 101)
        Me.but_Wahl.Name = "but_Wahl"
        Me.but_Wahl.Size = New System.Drawing.Size(88, 201)
        Me.but_Wahl.TabIndex = 3
        Me.but_Wahl.Text = "Mandant laden"
        Me.but_Wahl.UseVisualStyleBackColor = True
        Me.but_Wahl.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(165, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "suchen"
        '
        'DGV_KU
        '
        Me.DGV_KU.AllowUserToAddRows = False
        Me.DGV_KU.AllowUserToDeleteRows = False
        Me.DGV_KU.AllowUserToResizeRows = False
        Me.DGV_KU.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_KU.BackgroundColor = System.Drawing.Color.White
        Me.DGV_KU.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_KU.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_KU.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_KU.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_KU.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_KU.Location = New System.Drawing.Point(13, 38)
        Me.DGV_KU.Name = "DGV_KU"
        Me.DGV_KU.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_KU.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV_KU.RowHeadersVisible = False
        Me.DGV_KU.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_KU.RowTemplate.Height = 18
        Me.DGV_KU.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_KU.ShowCellToolTips = False
        Me.DGV_KU.Size = New System.Drawing.Size(484, 573)
        Me.DGV_KU.TabIndex = 2
        '
        'but_loe
        '
        Me.but_loe.BackColor = System.Drawing.SystemColors.Control
        Me.but_loe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_loe.Location = New System.Drawing.Point(227, 10)
        Me.but_loe.Name = "but_loe"
        Me.but_loe.Size = New System.Drawing.Size(104, 22)
        Me.but_loe.TabIndex = 1
        Me.but_loe.TabStop = False
        Me.but_loe.Text = "Suchtext löschen"
        Me.but_loe.UseVisualStyleBackColor = True
        '
        'Text_Suche
        '
        Me.Text_Suche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Suche.Location = New System.Drawing.Point(13, 11)
        Me.Text_Suche.Name = "Text_Suche"
        Me.Text_Suche.Size = New System.Drawing.Size(150, 21)
        Me.Text_Suche.TabIndex = 0
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.ForeColor = System.Drawing.Color.Maroon
        Me.but_Loeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Loeschen.Location = New System.Drawing.Point(503, 70)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(88, 25)
        Me.but_Loeschen.TabIndex = 5
        Me.but_Loeschen.Text = "Löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.but_Test)
        Me.Panel_unten.Controls.Add(Me.but_schliessen)
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Controls.Add(Me.but_RepDesign)
        Me.Panel_unten.Controls.Add(Me.but_Report)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 662)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(1012, 40)
        Me.Panel_unten.TabIndex = 1
        '
        'but_Test
        '
        Me.but_Test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Test.Location = New System.Drawing.Point(41, 8)
        Me.but_Test.Name = "but_Test"
        Me.but_Test.Size = New System.Drawing.Size(88, 25)
        Me.but_Test.TabIndex = 624
        Me.but_Test.Text = "Neu anlegen"
        Me.but_Test.UseVisualStyleBackColor = True
        Me.but_Test.Visible = False
        '
        'but_schliessen
        '
        Me.but_schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.Location = New System.Drawing.Point(922, 8)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(82, 25)
        Me.but_schliessen.TabIndex = 0
        Me.but_schliessen.TabStop = False
        Me.but_schliessen.Text = "Schließen"
        Me.but_schliessen.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.BackgroundImage = CType(resources.GetObject("but_Hilfe.BackgroundImage"), System.Drawing.Image)
        Me.but_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.Location = New System.Drawing.Point(8, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(27, 25)
        Me.but_Hilfe.TabIndex = 623
        Me.but_Hilfe.TabStop = False
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_RepDesign
        '
        Me.but_RepDesign.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_RepDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_RepDesign.Location = New System.Drawing.Point(767, 8)
        Me.but_RepDesign.Name = "but_RepDesign"
        Me.but_RepDesign.Size = New System.Drawing.Size(93, 25)
        Me.but_RepDesign.TabIndex = 28
        Me.but_RepDesign.TabStop = False
        Me.but_RepDesign.Text = "Design Report"
        Me.but_RepDesign.UseVisualStyleBackColor = True
        Me.but_RepDesign.Visible = False
        '
        'but_Report
        '
        Me.but_Report.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Report.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Report.Image = My.Resources.Resources.drucker_pdf
        Me.but_Report.Location = New System.Drawing.Point(866, 7)
        Me.but_Report.Name = "but_Report"
        Me.but_Report.Size = New System.Drawing.Size(50, 25)
        Me.but_Report.TabIndex = 1
        Me.but_Report.TabStop = False
        Me.but_Report.UseVisualStyleBackColor = True
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(1012, 40)
        Me.PanelUEBS.TabIndex = 0
        '
        'LabelUEBS
        '
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.Black
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(390, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Mandanten"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'Form_Kundenwahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1012, 702)
        Me.Controls.Add(Me.ToolStrip_Filter)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.Panel_unten)
        Me.HelpProvider1.SetHelpKeyword(Me, "")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1020, 726)
        Me.Name = "Form_Kundenwahl"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Vermögensbilanz"
        Me.ToolStrip_Filter.ResumeLayout(False)
        Me.ToolStrip_Filter.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.PanelPersonen.ResumeLayout(False)
        Me.PanelVerbundenePersonen.ResumeLayout(False)
        CType(Me.DGV_Pers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelKunden.ResumeLayout(False)
        Me.PanelKunden.PerformLayout()
        CType(Me.DGV_KU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_unten.ResumeLayout(False)
        Me.PanelUEBS.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip_Filter As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Ausblenden As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSplitButton_Filter As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DGV_KU As System.Windows.Forms.DataGridView
    Friend WithEvents AlleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents but_Report As System.Windows.Forms.Button
    Friend WithEvents but_NeuKunde As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text_Suche As System.Windows.Forms.TextBox
    Friend WithEvents but_Wahl As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents But_PersAendern As System.Windows.Forms.Button
    Friend WithEvents but_NeuPartner As System.Windows.Forms.Button
    Friend WithEvents but_NeuKind As System.Windows.Forms.Button
    Friend WithEvents but_PersLoeschen As System.Windows.Forms.Button
    Friend WithEvents DGV_Pers As System.Windows.Forms.DataGridView
    Friend WithEvents but_loe As System.Windows.Forms.Button
    Friend WithEvents but_schliessen As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PanelKunden As System.Windows.Forms.Panel
    Friend WithEvents PanelPersonen As System.Windows.Forms.Panel
    Friend WithEvents but_RepDesign As System.Windows.Forms.Button
    Friend WithEvents PanelVerbundenePersonen As System.Windows.Forms.Panel
    Friend WithEvents but_Test As System.Windows.Forms.Button
    Friend WithEvents Label3Prof As System.Windows.Forms.Label

End Class
