<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_HHAuswertung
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_HHAuswertung))
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.chk_Gitter = New System.Windows.Forms.CheckBox
        Me.rad_ind = New System.Windows.Forms.RadioButton
        Me.rad_all = New System.Windows.Forms.RadioButton
        Me.dtp_bis = New System.Windows.Forms.DateTimePicker
        Me.rad_6M = New System.Windows.Forms.RadioButton
        Me.rad_AktMonat = New System.Windows.Forms.RadioButton
        Me.dtp_von = New System.Windows.Forms.DateTimePicker
        Me.rad_1M = New System.Windows.Forms.RadioButton
        Me.rad_2M = New System.Windows.Forms.RadioButton
        Me.rad_3M = New System.Windows.Forms.RadioButton
        Me.rad_12M = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.but_23D = New System.Windows.Forms.Button
        Me.rad_ChartBalken = New System.Windows.Forms.RadioButton
        Me.Rad_Chart1 = New System.Windows.Forms.RadioButton
        Me.rad_chart2 = New System.Windows.Forms.RadioButton
        Me.rad_Aus = New System.Windows.Forms.RadioButton
        Me.rad_Ein = New System.Windows.Forms.RadioButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.LiV_KatEinAus = New System.Windows.Forms.ListView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AlsPauschaleInRegelmEinnahmenAusgabenÜbertragenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt_Aus = New System.Windows.Forms.TextBox
        Me.txt_EinMon = New System.Windows.Forms.TextBox
        Me.txt_Ein = New System.Windows.Forms.TextBox
        Me.txt_AusMon = New System.Windows.Forms.TextBox
        Me.Chart1 = New SoftwareFX.ChartFX.Lite.Chart
        Me.but_PauschaleAnlegen = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel_unten.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.chk_Gitter)
        Me.Panel_unten.Controls.Add(Me.rad_ind)
        Me.Panel_unten.Controls.Add(Me.rad_all)
        Me.Panel_unten.Controls.Add(Me.dtp_bis)
        Me.Panel_unten.Controls.Add(Me.rad_6M)
        Me.Panel_unten.Controls.Add(Me.rad_AktMonat)
        Me.Panel_unten.Controls.Add(Me.dtp_von)
        Me.Panel_unten.Controls.Add(Me.rad_1M)
        Me.Panel_unten.Controls.Add(Me.rad_2M)
        Me.Panel_unten.Controls.Add(Me.rad_3M)
        Me.Panel_unten.Controls.Add(Me.rad_12M)
        Me.Panel_unten.Controls.Add(Me.Label2)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 622)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(834, 39)
        Me.Panel_unten.TabIndex = 25
        '
        'chk_Gitter
        '
        Me.chk_Gitter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_Gitter.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Gitter.Checked = True
        Me.chk_Gitter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Gitter.ForeColor = System.Drawing.Color.Gray
        Me.chk_Gitter.Location = New System.Drawing.Point(787, 9)
        Me.chk_Gitter.Name = "chk_Gitter"
        Me.chk_Gitter.Size = New System.Drawing.Size(40, 23)
        Me.chk_Gitter.TabIndex = 22
        Me.chk_Gitter.Text = "Gitter"
        Me.chk_Gitter.UseVisualStyleBackColor = True
        '
        'rad_ind
        '
        Me.rad_ind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_ind.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_ind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_ind.Location = New System.Drawing.Point(558, 9)
        Me.rad_ind.Name = "rad_ind"
        Me.rad_ind.Size = New System.Drawing.Size(34, 23)
        Me.rad_ind.TabIndex = 95
        Me.rad_ind.Text = "ind."
        Me.rad_ind.UseVisualStyleBackColor = True
        Me.rad_ind.Visible = False
        '
        'rad_all
        '
        Me.rad_all.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_all.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_all.Checked = True
        Me.rad_all.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_all.Location = New System.Drawing.Point(14, 9)
        Me.rad_all.Name = "rad_all"
        Me.rad_all.Size = New System.Drawing.Size(77, 23)
        Me.rad_all.TabIndex = 95
        Me.rad_all.TabStop = True
        Me.rad_all.Text = "alles"
        Me.rad_all.UseVisualStyleBackColor = True
        '
        'dtp_bis
        '
        Me.dtp_bis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_bis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_bis.Location = New System.Drawing.Point(702, 10)
        Me.dtp_bis.Name = "dtp_bis"
        Me.dtp_bis.Size = New System.Drawing.Size(80, 20)
        Me.dtp_bis.TabIndex = 84
        '
        'rad_6M
        '
        Me.rad_6M.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_6M.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_6M.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_6M.Location = New System.Drawing.Point(432, 9)
        Me.rad_6M.Name = "rad_6M"
        Me.rad_6M.Size = New System.Drawing.Size(77, 23)
        Me.rad_6M.TabIndex = 96
        Me.rad_6M.Text = "6 Monate"
        Me.rad_6M.UseVisualStyleBackColor = True
        '
        'rad_AktMonat
        '
        Me.rad_AktMonat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_AktMonat.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_AktMonat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_AktMonat.Location = New System.Drawing.Point(97, 9)
        Me.rad_AktMonat.Name = "rad_AktMonat"
        Me.rad_AktMonat.Size = New System.Drawing.Size(80, 23)
        Me.rad_AktMonat.TabIndex = 90
        Me.rad_AktMonat.Text = "akt. Monat"
        Me.rad_AktMonat.UseVisualStyleBackColor = True
        '
        'dtp_von
        '
        Me.dtp_von.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_von.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_von.Location = New System.Drawing.Point(598, 10)
        Me.dtp_von.Name = "dtp_von"
        Me.dtp_von.Size = New System.Drawing.Size(80, 20)
        Me.dtp_von.TabIndex = 0
        '
        'rad_1M
        '
        Me.rad_1M.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_1M.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_1M.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_1M.Location = New System.Drawing.Point(183, 10)
        Me.rad_1M.Name = "rad_1M"
        Me.rad_1M.Size = New System.Drawing.Size(77, 23)
        Me.rad_1M.TabIndex = 91
        Me.rad_1M.Text = "letzter Monat"
        Me.rad_1M.UseVisualStyleBackColor = True
        '
        'rad_2M
        '
        Me.rad_2M.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_2M.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_2M.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_2M.Location = New System.Drawing.Point(266, 9)
        Me.rad_2M.Name = "rad_2M"
        Me.rad_2M.Size = New System.Drawing.Size(77, 23)
        Me.rad_2M.TabIndex = 93
        Me.rad_2M.Text = "2 Monate"
        Me.rad_2M.UseVisualStyleBackColor = True
        '
        'rad_3M
        '
        Me.rad_3M.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_3M.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_3M.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_3M.Location = New System.Drawing.Point(349, 9)
        Me.rad_3M.Name = "rad_3M"
        Me.rad_3M.Size = New System.Drawing.Size(77, 23)
        Me.rad_3M.TabIndex = 92
        Me.rad_3M.Text = "3 Monate"
        Me.rad_3M.UseVisualStyleBackColor = True
        '
        'rad_12M
        '
        Me.rad_12M.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_12M.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_12M.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_12M.Location = New System.Drawing.Point(515, 9)
        Me.rad_12M.Name = "rad_12M"
        Me.rad_12M.Size = New System.Drawing.Size(77, 23)
        Me.rad_12M.TabIndex = 94
        Me.rad_12M.Text = "1 Jahr"
        Me.rad_12M.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(680, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 24)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "bis"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_23D
        '
        Me.but_23D.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_23D.ForeColor = System.Drawing.Color.Gray
        Me.but_23D.Location = New System.Drawing.Point(324, 6)
        Me.but_23D.Name = "but_23D"
        Me.but_23D.Size = New System.Drawing.Size(48, 24)
        Me.but_23D.TabIndex = 93
        Me.but_23D.Text = "2D-3D"
        Me.but_23D.UseVisualStyleBackColor = True
        '
        'rad_ChartBalken
        '
        Me.rad_ChartBalken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_ChartBalken.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_ChartBalken.BackColor = System.Drawing.SystemColors.Control
        Me.rad_ChartBalken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_ChartBalken.Location = New System.Drawing.Point(228, 6)
        Me.rad_ChartBalken.Name = "rad_ChartBalken"
        Me.rad_ChartBalken.Size = New System.Drawing.Size(90, 24)
        Me.rad_ChartBalken.TabIndex = 91
        Me.rad_ChartBalken.Text = "Chart Balken"
        Me.rad_ChartBalken.UseVisualStyleBackColor = True
        '
        'Rad_Chart1
        '
        Me.Rad_Chart1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rad_Chart1.Appearance = System.Windows.Forms.Appearance.Button
        Me.Rad_Chart1.BackColor = System.Drawing.SystemColors.Control
        Me.Rad_Chart1.Checked = True
        Me.Rad_Chart1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rad_Chart1.Location = New System.Drawing.Point(36, 6)
        Me.Rad_Chart1.Name = "Rad_Chart1"
        Me.Rad_Chart1.Size = New System.Drawing.Size(90, 24)
        Me.Rad_Chart1.TabIndex = 90
        Me.Rad_Chart1.TabStop = True
        Me.Rad_Chart1.Text = "Chart Kuchen 1"
        Me.Rad_Chart1.UseVisualStyleBackColor = True
        '
        'rad_chart2
        '
        Me.rad_chart2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_chart2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_chart2.BackColor = System.Drawing.SystemColors.Control
        Me.rad_chart2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_chart2.Location = New System.Drawing.Point(132, 6)
        Me.rad_chart2.Name = "rad_chart2"
        Me.rad_chart2.Size = New System.Drawing.Size(90, 24)
        Me.rad_chart2.TabIndex = 89
        Me.rad_chart2.Text = "Chart Kuchen 2"
        Me.rad_chart2.UseVisualStyleBackColor = True
        '
        'rad_Aus
        '
        Me.rad_Aus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_Aus.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Aus.Checked = True
        Me.rad_Aus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Aus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Aus.Location = New System.Drawing.Point(724, 10)
        Me.rad_Aus.Name = "rad_Aus"
        Me.rad_Aus.Size = New System.Drawing.Size(101, 23)
        Me.rad_Aus.TabIndex = 1
        Me.rad_Aus.TabStop = True
        Me.rad_Aus.Text = "Ausgaben"
        Me.rad_Aus.UseVisualStyleBackColor = True
        '
        'rad_Ein
        '
        Me.rad_Ein.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rad_Ein.Appearance = System.Windows.Forms.Appearance.Button
        Me.rad_Ein.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Ein.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Ein.Location = New System.Drawing.Point(619, 10)
        Me.rad_Ein.Name = "rad_Ein"
        Me.rad_Ein.Size = New System.Drawing.Size(99, 23)
        Me.rad_Ein.TabIndex = 0
        Me.rad_Ein.Text = "Einnahmen"
        Me.rad_Ein.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.SplitContainer1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 40)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(834, 582)
        Me.Panel3.TabIndex = 84
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(12, 10)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LiV_KatEinAus)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Chart1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.but_PauschaleAnlegen)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Size = New System.Drawing.Size(810, 564)
        Me.SplitContainer1.SplitterDistance = 431
        Me.SplitContainer1.TabIndex = 90
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 380)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(98, 80)
        Me.DataGridView1.TabIndex = 67
        Me.DataGridView1.Visible = False
        '
        'LiV_KatEinAus
        '
        Me.LiV_KatEinAus.BackColor = System.Drawing.SystemColors.Window
        Me.LiV_KatEinAus.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LiV_KatEinAus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LiV_KatEinAus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_KatEinAus.FullRowSelect = True
        Me.LiV_KatEinAus.GridLines = True
        Me.LiV_KatEinAus.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LiV_KatEinAus.HideSelection = False
        Me.LiV_KatEinAus.Location = New System.Drawing.Point(0, 0)
        Me.LiV_KatEinAus.MultiSelect = False
        Me.LiV_KatEinAus.Name = "LiV_KatEinAus"
        Me.LiV_KatEinAus.Size = New System.Drawing.Size(431, 478)
        Me.LiV_KatEinAus.TabIndex = 65
        Me.LiV_KatEinAus.UseCompatibleStateImageBehavior = False
        Me.LiV_KatEinAus.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlsPauschaleInRegelmEinnahmenAusgabenÜbertragenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(365, 26)
        '
        'AlsPauschaleInRegelmEinnahmenAusgabenÜbertragenToolStripMenuItem
        '
        Me.AlsPauschaleInRegelmEinnahmenAusgabenÜbertragenToolStripMenuItem.Image = CType(resources.GetObject("AlsPauschaleInRegelmEinnahmenAusgabenÜbertragenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AlsPauschaleInRegelmEinnahmenAusgabenÜbertragenToolStripMenuItem.Name = "AlsPauschaleInRegelmEinnahmenAusgabenÜbertragenToolStripMenuItem"
        Me.AlsPauschaleInRegelmEinnahmenAusgabenÜbertragenToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.AlsPauschaleInRegelmEinnahmenAusgabenÜbertragenToolStripMenuItem.Text = "Als Pauschale in regelm. Einnahmen/Ausgaben übertragen"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txt_Aus)
        Me.Panel1.Controls.Add(Me.txt_EinMon)
        Me.Panel1.Controls.Add(Me.txt_Ein)
        Me.Panel1.Controls.Add(Me.txt_AusMon)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 478)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(431, 86)
        Me.Panel1.TabIndex = 66
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(142, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 15)
        Me.Label7.TabIndex = 87
        Me.Label7.Text = "monatl. Durchschnitt"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(347, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 15)
        Me.Label4.TabIndex = 88
        Me.Label4.Text = "Gesamt"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(61, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Einnahmen"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(61, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 15)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Ausgaben"
        '
        'txt_Aus
        '
        Me.txt_Aus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_Aus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Aus.Location = New System.Drawing.Point(333, 54)
        Me.txt_Aus.Name = "txt_Aus"
        Me.txt_Aus.Size = New System.Drawing.Size(95, 20)
        Me.txt_Aus.TabIndex = 86
        Me.txt_Aus.Text = "0,00"
        Me.txt_Aus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_EinMon
        '
        Me.txt_EinMon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_EinMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_EinMon.Location = New System.Drawing.Point(145, 26)
        Me.txt_EinMon.Name = "txt_EinMon"
        Me.txt_EinMon.Size = New System.Drawing.Size(126, 20)
        Me.txt_EinMon.TabIndex = 83
        Me.txt_EinMon.Text = "0,00"
        Me.txt_EinMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_Ein
        '
        Me.txt_Ein.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_Ein.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Ein.Location = New System.Drawing.Point(333, 26)
        Me.txt_Ein.Name = "txt_Ein"
        Me.txt_Ein.Size = New System.Drawing.Size(95, 20)
        Me.txt_Ein.TabIndex = 85
        Me.txt_Ein.Text = "0,00"
        Me.txt_Ein.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_AusMon
        '
        Me.txt_AusMon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_AusMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_AusMon.Location = New System.Drawing.Point(145, 54)
        Me.txt_AusMon.Name = "txt_AusMon"
        Me.txt_AusMon.Size = New System.Drawing.Size(126, 20)
        Me.txt_AusMon.TabIndex = 84
        Me.txt_AusMon.Text = "0,00"
        Me.txt_AusMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Chart1
        '
        Me.Chart1.AxisY.Grid.Color = System.Drawing.SystemColors.Control
        Me.Chart1.AxisY.Grid.Style = System.Drawing.Drawing2D.DashStyle.Dot
        Me.Chart1.AxisY.Gridlines = True
        Me.Chart1.BackColor = System.Drawing.SystemColors.Control
        Me.Chart1.Border = False
        Me.Chart1.BorderObject = New SoftwareFX.ChartFX.Lite.DefaultBorder(CType(1, SoftwareFX.ChartFX.Lite.BorderType), System.Drawing.SystemColors.GradientInactiveCaption)
        Me.Chart1.Chart3D = True
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart1.Gallery = SoftwareFX.ChartFX.Lite.Gallery.Pie
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.NSeries = 1
        Me.Chart1.NValues = 8
        Me.Chart1.PointLabels = True
        Me.Chart1.Size = New System.Drawing.Size(375, 478)
        Me.Chart1.TabIndex = 89
        '
        'but_PauschaleAnlegen
        '
        Me.but_PauschaleAnlegen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PauschaleAnlegen.Location = New System.Drawing.Point(262, 117)
        Me.but_PauschaleAnlegen.Name = "but_PauschaleAnlegen"
        Me.but_PauschaleAnlegen.Size = New System.Drawing.Size(80, 65)
        Me.but_PauschaleAnlegen.TabIndex = 85
        Me.but_PauschaleAnlegen.Text = "Pauschale in regelm. Einn./Ausg. anlegen"
        Me.but_PauschaleAnlegen.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Rad_Chart1)
        Me.Panel2.Controls.Add(Me.rad_chart2)
        Me.Panel2.Controls.Add(Me.rad_ChartBalken)
        Me.Panel2.Controls.Add(Me.but_23D)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 478)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(375, 86)
        Me.Panel2.TabIndex = 90
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.rad_Aus)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Controls.Add(Me.rad_Ein)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(834, 40)
        Me.PanelUEBS.TabIndex = 85
        '
        'LabelUEBS
        '
        Me.LabelUEBS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(489, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Haushaltsbuch  -  Auswertung nach Kategorie"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'Form_HHAuswertung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 661)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel_unten)
        Me.Controls.Add(Me.PanelUEBS)
        Me.HelpProvider1.SetHelpKeyword(Me, "hhauswtg.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Form_HHAuswertung"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Form_HHAuswertung"
        Me.Panel_unten.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.PanelUEBS.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents chk_Gitter As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txt_Aus As System.Windows.Forms.TextBox
    Friend WithEvents txt_Ein As System.Windows.Forms.TextBox
    Friend WithEvents txt_AusMon As System.Windows.Forms.TextBox
    Friend WithEvents txt_EinMon As System.Windows.Forms.TextBox
    Friend WithEvents LiV_KatEinAus As System.Windows.Forms.ListView
    Friend WithEvents Rad_Chart1 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_chart2 As System.Windows.Forms.RadioButton
    Friend WithEvents dtp_von As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtp_bis As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AlsPauschaleInRegelmEinnahmenAusgabenÜbertragenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Chart1 As SoftwareFX.ChartFX.Lite.Chart
    Friend WithEvents rad_all As System.Windows.Forms.RadioButton
    Friend WithEvents rad_12M As System.Windows.Forms.RadioButton
    Friend WithEvents rad_3M As System.Windows.Forms.RadioButton
    Friend WithEvents rad_1M As System.Windows.Forms.RadioButton
    Friend WithEvents rad_AktMonat As System.Windows.Forms.RadioButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rad_2M As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents rad_Ein As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Aus As System.Windows.Forms.RadioButton
    Friend WithEvents rad_6M As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rad_ChartBalken As System.Windows.Forms.RadioButton
    Friend WithEvents but_23D As System.Windows.Forms.Button
    Friend WithEvents rad_ind As System.Windows.Forms.RadioButton
    Friend WithEvents but_PauschaleAnlegen As System.Windows.Forms.Button
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
