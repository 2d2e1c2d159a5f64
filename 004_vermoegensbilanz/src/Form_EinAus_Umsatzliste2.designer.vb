<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_EinAus_Umsatzliste2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_EinAus_Umsatzliste2))
        Me.PanelUEBS = New System.Windows.Forms.Panel()
        Me.chk_Filter = New System.Windows.Forms.CheckBox()
        Me.LabelUEBS = New System.Windows.Forms.Label()
        Me.Panel_Filter = New System.Windows.Forms.Panel()
        Me.but_einlesen = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Lil_Heute = New System.Windows.Forms.LinkLabel()
        Me.chk_ohneVarEA = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComibisJahr = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComivonJahr = New System.Windows.Forms.ComboBox()
        Me.LabelAnzFuer = New System.Windows.Forms.Label()
        Me.com_Pers = New System.Windows.Forms.ComboBox()
        Me.PictureBox_close = New System.Windows.Forms.PictureBox()
        Me.Panel_unten = New System.Windows.Forms.Panel()
        Me.LabelHinweis = New System.Windows.Forms.Label()
        Me.but_Report = New System.Windows.Forms.Button()
        Me.but_ExcelExport = New System.Windows.Forms.Button()
        Me.but_Hilfe = New System.Windows.Forms.Button()
        Me.LabelVI = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.LiV_Umsaetze = New System.Windows.Forms.ListView()
        Me.PanelUEBS.SuspendLayout()
        Me.Panel_Filter.SuspendLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_unten.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.chk_Filter)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(857, 40)
        Me.PanelUEBS.TabIndex = 29
        '
        'chk_Filter
        '
        Me.chk_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_Filter.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Filter.AutoSize = True
        Me.chk_Filter.BackColor = System.Drawing.Color.Transparent
        Me.chk_Filter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Filter.FlatAppearance.BorderSize = 0
        Me.chk_Filter.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.chk_Filter.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chk_Filter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.chk_Filter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_Filter.ForeColor = System.Drawing.Color.White
        Me.chk_Filter.Image = Global.vermoegensbilanz.My.Resources.Resources.cog
        Me.chk_Filter.Location = New System.Drawing.Point(826, 10)
        Me.chk_Filter.Name = "chk_Filter"
        Me.chk_Filter.Size = New System.Drawing.Size(22, 22)
        Me.chk_Filter.TabIndex = 2
        Me.chk_Filter.UseVisualStyleBackColor = False
        Me.chk_Filter.Visible = False
        '
        'LabelUEBS
        '
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(348, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = "Einnahmen Ausgaben chronologisch"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Filter
        '
        Me.Panel_Filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Filter.Controls.Add(Me.but_einlesen)
        Me.Panel_Filter.Controls.Add(Me.LinkLabel1)
        Me.Panel_Filter.Controls.Add(Me.Lil_Heute)
        Me.Panel_Filter.Controls.Add(Me.chk_ohneVarEA)
        Me.Panel_Filter.Controls.Add(Me.Label2)
        Me.Panel_Filter.Controls.Add(Me.ComibisJahr)
        Me.Panel_Filter.Controls.Add(Me.Label1)
        Me.Panel_Filter.Controls.Add(Me.ComivonJahr)
        Me.Panel_Filter.Controls.Add(Me.LabelAnzFuer)
        Me.Panel_Filter.Controls.Add(Me.com_Pers)
        Me.Panel_Filter.Controls.Add(Me.PictureBox_close)
        Me.Panel_Filter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filter.Location = New System.Drawing.Point(0, 40)
        Me.Panel_Filter.Name = "Panel_Filter"
        Me.Panel_Filter.Size = New System.Drawing.Size(857, 40)
        Me.Panel_Filter.TabIndex = 31
        '
        'but_einlesen
        '
        Me.but_einlesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_einlesen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.but_einlesen.Location = New System.Drawing.Point(437, 9)
        Me.but_einlesen.Name = "but_einlesen"
        Me.but_einlesen.Size = New System.Drawing.Size(85, 23)
        Me.but_einlesen.TabIndex = 651
        Me.but_einlesen.Text = "neu einlesen"
        Me.but_einlesen.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.Location = New System.Drawing.Point(674, 5)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(77, 13)
        Me.LinkLabel1.TabIndex = 650
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Gehe zu heute"
        '
        'Lil_Heute
        '
        Me.Lil_Heute.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.Lil_Heute.Location = New System.Drawing.Point(675, 19)
        Me.Lil_Heute.Name = "Lil_Heute"
        Me.Lil_Heute.Size = New System.Drawing.Size(143, 13)
        Me.Lil_Heute.TabIndex = 649
        Me.Lil_Heute.TabStop = True
        Me.Lil_Heute.Text = ".."
        '
        'chk_ohneVarEA
        '
        Me.chk_ohneVarEA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ohneVarEA.Location = New System.Drawing.Point(539, 2)
        Me.chk_ohneVarEA.Name = "chk_ohneVarEA"
        Me.chk_ohneVarEA.Size = New System.Drawing.Size(128, 37)
        Me.chk_ohneVarEA.TabIndex = 648
        Me.chk_ohneVarEA.Text = "ohne Pauschalen für variable Einn./Ausg."
        Me.chk_ohneVarEA.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(355, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 647
        Me.Label2.Text = "bis"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComibisJahr
        '
        Me.ComibisJahr.DisplayMember = "1"
        Me.ComibisJahr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComibisJahr.FormattingEnabled = True
        Me.ComibisJahr.IntegralHeight = False
        Me.ComibisJahr.Location = New System.Drawing.Point(376, 10)
        Me.ComibisJahr.MaxDropDownItems = 10
        Me.ComibisJahr.Name = "ComibisJahr"
        Me.ComibisJahr.Size = New System.Drawing.Size(55, 21)
        Me.ComibisJahr.TabIndex = 646
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(270, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 645
        Me.Label1.Text = "von"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComivonJahr
        '
        Me.ComivonJahr.DisplayMember = "1"
        Me.ComivonJahr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComivonJahr.FormattingEnabled = True
        Me.ComivonJahr.IntegralHeight = False
        Me.ComivonJahr.Location = New System.Drawing.Point(297, 10)
        Me.ComivonJahr.MaxDropDownItems = 10
        Me.ComivonJahr.Name = "ComivonJahr"
        Me.ComivonJahr.Size = New System.Drawing.Size(55, 21)
        Me.ComivonJahr.TabIndex = 644
        '
        'LabelAnzFuer
        '
        Me.LabelAnzFuer.AutoSize = True
        Me.LabelAnzFuer.Location = New System.Drawing.Point(9, 14)
        Me.LabelAnzFuer.Name = "LabelAnzFuer"
        Me.LabelAnzFuer.Size = New System.Drawing.Size(65, 13)
        Me.LabelAnzFuer.TabIndex = 642
        Me.LabelAnzFuer.Text = "anzeigen für"
        Me.LabelAnzFuer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'com_Pers
        '
        Me.com_Pers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Pers.FormattingEnabled = True
        Me.com_Pers.Location = New System.Drawing.Point(77, 10)
        Me.com_Pers.Name = "com_Pers"
        Me.com_Pers.Size = New System.Drawing.Size(174, 21)
        Me.com_Pers.TabIndex = 643
        '
        'PictureBox_close
        '
        Me.PictureBox_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_close.Image = CType(resources.GetObject("PictureBox_close.Image"), System.Drawing.Image)
        Me.PictureBox_close.Location = New System.Drawing.Point(823, 10)
        Me.PictureBox_close.Name = "PictureBox_close"
        Me.PictureBox_close.Size = New System.Drawing.Size(26, 22)
        Me.PictureBox_close.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_close.TabIndex = 18
        Me.PictureBox_close.TabStop = False
        Me.PictureBox_close.Visible = False
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.LabelHinweis)
        Me.Panel_unten.Controls.Add(Me.but_Report)
        Me.Panel_unten.Controls.Add(Me.but_ExcelExport)
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Controls.Add(Me.LabelVI)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 583)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(857, 40)
        Me.Panel_unten.TabIndex = 32
        '
        'LabelHinweis
        '
        Me.LabelHinweis.AutoSize = True
        Me.LabelHinweis.Location = New System.Drawing.Point(191, 14)
        Me.LabelHinweis.Name = "LabelHinweis"
        Me.LabelHinweis.Size = New System.Drawing.Size(0, 13)
        Me.LabelHinweis.TabIndex = 453
        '
        'but_Report
        '
        Me.but_Report.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Report.AutoSize = True
        Me.but_Report.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Report.Image = Global.vermoegensbilanz.My.Resources.Resources.drucker_pdf
        Me.but_Report.Location = New System.Drawing.Point(746, 8)
        Me.but_Report.Name = "but_Report"
        Me.but_Report.Size = New System.Drawing.Size(50, 25)
        Me.but_Report.TabIndex = 452
        Me.but_Report.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Report.UseVisualStyleBackColor = True
        Me.but_Report.Visible = False
        '
        'but_ExcelExport
        '
        Me.but_ExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ExcelExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ExcelExport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.but_ExcelExport.Image = Global.vermoegensbilanz.My.Resources.Resources.page_excel
        Me.but_ExcelExport.Location = New System.Drawing.Point(799, 8)
        Me.but_ExcelExport.Name = "but_ExcelExport"
        Me.but_ExcelExport.Size = New System.Drawing.Size(50, 25)
        Me.but_ExcelExport.TabIndex = 219
        Me.but_ExcelExport.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = Global.vermoegensbilanz.My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(8, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(29, 25)
        Me.but_Hilfe.TabIndex = 217
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'LabelVI
        '
        Me.LabelVI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelVI.Location = New System.Drawing.Point(538, 8)
        Me.LabelVI.Name = "LabelVI"
        Me.LabelVI.Size = New System.Drawing.Size(56, 25)
        Me.LabelVI.TabIndex = 450
        Me.LabelVI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.DGV.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.GridColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DGV.Location = New System.Drawing.Point(0, 80)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(857, 503)
        Me.DGV.StandardTab = True
        Me.DGV.TabIndex = 33
        '
        'LiV_Umsaetze
        '
        Me.LiV_Umsaetze.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LiV_Umsaetze.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Umsaetze.FullRowSelect = True
        Me.LiV_Umsaetze.GridLines = True
        Me.LiV_Umsaetze.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LiV_Umsaetze.Location = New System.Drawing.Point(0, 80)
        Me.LiV_Umsaetze.MultiSelect = False
        Me.LiV_Umsaetze.Name = "LiV_Umsaetze"
        Me.LiV_Umsaetze.ShowGroups = False
        Me.LiV_Umsaetze.Size = New System.Drawing.Size(857, 503)
        Me.LiV_Umsaetze.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LiV_Umsaetze.TabIndex = 34
        Me.LiV_Umsaetze.UseCompatibleStateImageBehavior = False
        Me.LiV_Umsaetze.View = System.Windows.Forms.View.Details
        '
        'Form_EinAus_Umsatzliste2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(857, 623)
        Me.Controls.Add(Me.LiV_Umsaetze)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Panel_unten)
        Me.Controls.Add(Me.Panel_Filter)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Name = "Form_EinAus_Umsatzliste2"
        Me.Text = "Form_EinAus_Umsatzliste2"
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.Panel_Filter.ResumeLayout(False)
        Me.Panel_Filter.PerformLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_unten.ResumeLayout(False)
        Me.Panel_unten.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel_Filter As System.Windows.Forms.Panel
    Friend WithEvents LabelAnzFuer As System.Windows.Forms.Label
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox_close As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents LabelHinweis As System.Windows.Forms.Label
    Friend WithEvents but_Report As System.Windows.Forms.Button
    Friend WithEvents but_ExcelExport As System.Windows.Forms.Button
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents LabelVI As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ComivonJahr As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComibisJahr As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chk_ohneVarEA As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Lil_Heute As System.Windows.Forms.LinkLabel
    Friend WithEvents LiV_Umsaetze As System.Windows.Forms.ListView
    Friend WithEvents but_einlesen As System.Windows.Forms.Button
End Class
