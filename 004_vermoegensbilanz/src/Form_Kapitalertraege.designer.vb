<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Kapitalertraege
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel1 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim StackedBarSeriesView1 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions1 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim StackedBarSeriesLabel3 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim StackedBarSeriesView2 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Dim RectangleGradientFillOptions2 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim StackedBarSeriesLabel2 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel
        Dim StackedBarSeriesView3 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.lblArt = New System.Windows.Forms.Label
        Me.NUD_Jahr = New System.Windows.Forms.NumericUpDown
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.But_ReportDesign = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.But_Report = New System.Windows.Forms.Button
        Me.DGV_KE = New System.Windows.Forms.DataGridView
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.DGV_FSTA = New System.Windows.Forms.DataGridView
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel_O = New System.Windows.Forms.Panel
        Me.Panel_SU = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_KiSt = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lbl_QuellenSt = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lbl_Brutto = New System.Windows.Forms.Label
        Me.lbl_QSt = New System.Windows.Forms.Label
        Me.lbl_ZAST = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lbl_Soli = New System.Windows.Forms.Label
        Me.lbl_Netto = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl
        Me.PanelUEBS.SuspendLayout()
        CType(Me.NUD_Jahr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_unten.SuspendLayout()
        CType(Me.DGV_KE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_FSTA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_O.SuspendLayout()
        Me.Panel_SU.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.lblArt)
        Me.PanelUEBS.Controls.Add(Me.NUD_Jahr)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.HelpProvider1.SetHelpKeyword(Me.PanelUEBS, "einkapverm.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.PanelUEBS, System.Windows.Forms.HelpNavigator.Topic)
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.HelpProvider1.SetShowHelp(Me.PanelUEBS, True)
        Me.PanelUEBS.Size = New System.Drawing.Size(834, 40)
        Me.PanelUEBS.TabIndex = 28
        '
        'lblArt
        '
        Me.lblArt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblArt.AutoSize = True
        Me.lblArt.BackColor = System.Drawing.Color.Transparent
        Me.lblArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArt.ForeColor = System.Drawing.Color.White
        Me.lblArt.Location = New System.Drawing.Point(712, 13)
        Me.lblArt.Name = "lblArt"
        Me.lblArt.Size = New System.Drawing.Size(38, 16)
        Me.lblArt.TabIndex = 5
        Me.lblArt.Text = "Jahr"
        '
        'NUD_Jahr
        '
        Me.NUD_Jahr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NUD_Jahr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUD_Jahr.Location = New System.Drawing.Point(756, 11)
        Me.NUD_Jahr.Maximum = New Decimal(New Integer() {2099, 0, 0, 0})
        Me.NUD_Jahr.Minimum = New Decimal(New Integer() {2001, 0, 0, 0})
        Me.NUD_Jahr.Name = "NUD_Jahr"
        Me.NUD_Jahr.Size = New System.Drawing.Size(66, 22)
        Me.NUD_Jahr.TabIndex = 2
        Me.NUD_Jahr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD_Jahr.Value = New Decimal(New Integer() {2001, 0, 0, 0})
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
        Me.LabelUEBS.Size = New System.Drawing.Size(322, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Einnahmen aus Kapitalvermögen"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.But_ReportDesign)
        Me.Panel_unten.Controls.Add(Me.Label13)
        Me.Panel_unten.Controls.Add(Me.Label12)
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 621)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(834, 40)
        Me.Panel_unten.TabIndex = 29
        '
        'But_ReportDesign
        '
        Me.But_ReportDesign.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_ReportDesign.BackgroundImage = My.Resources.Resources.page_white_edit
        Me.But_ReportDesign.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.But_ReportDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_ReportDesign.FlatAppearance.BorderSize = 0
        Me.But_ReportDesign.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_ReportDesign.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_ReportDesign.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_ReportDesign.Location = New System.Drawing.Point(797, 8)
        Me.But_ReportDesign.Name = "But_ReportDesign"
        Me.But_ReportDesign.Size = New System.Drawing.Size(25, 25)
        Me.But_ReportDesign.TabIndex = 448
        Me.But_ReportDesign.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_ReportDesign.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(458, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 13)
        Me.Label13.TabIndex = 218
        Me.Label13.Text = "* bzw. ZAST"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(72, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(368, 13)
        Me.Label12.TabIndex = 217
        Me.Label12.Text = "<- Bitte beachten Sie die Einschränkungen, die in der Hilfe beschrieben sind!"
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(8, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(58, 25)
        Me.but_Hilfe.TabIndex = 216
        Me.but_Hilfe.Text = "Hilfe"
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'But_Report
        '
        Me.But_Report.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Report.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Report.FlatAppearance.BorderSize = 0
        Me.But_Report.Image = My.Resources.Resources.drucker_pdf
        Me.But_Report.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Report.Location = New System.Drawing.Point(692, 335)
        Me.But_Report.Name = "But_Report"
        Me.But_Report.Size = New System.Drawing.Size(126, 25)
        Me.But_Report.TabIndex = 219
        Me.But_Report.Text = "Dokument FStA"
        Me.But_Report.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Report.UseVisualStyleBackColor = True
        '
        'DGV_KE
        '
        Me.DGV_KE.AllowUserToAddRows = False
        Me.DGV_KE.AllowUserToDeleteRows = False
        Me.DGV_KE.AllowUserToResizeRows = False
        Me.DGV_KE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_KE.BackgroundColor = System.Drawing.Color.White
        Me.DGV_KE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_KE.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_KE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_KE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_KE.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_KE.Location = New System.Drawing.Point(10, 30)
        Me.DGV_KE.MultiSelect = False
        Me.DGV_KE.Name = "DGV_KE"
        Me.DGV_KE.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_KE.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV_KE.RowHeadersVisible = False
        Me.DGV_KE.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_KE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_KE.ShowCellToolTips = False
        Me.DGV_KE.Size = New System.Drawing.Size(811, 479)
        Me.DGV_KE.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 16)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = " Einnahmen"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(377, 16)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Voraussichtliche Beanspruchung der Freistellungsaufträge"
        '
        'DGV_FSTA
        '
        Me.DGV_FSTA.AllowUserToAddRows = False
        Me.DGV_FSTA.AllowUserToDeleteRows = False
        Me.DGV_FSTA.AllowUserToResizeRows = False
        Me.DGV_FSTA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_FSTA.BackgroundColor = System.Drawing.Color.White
        Me.DGV_FSTA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_FSTA.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_FSTA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_FSTA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_FSTA.DefaultCellStyle = DataGridViewCellStyle7
        Me.DGV_FSTA.Location = New System.Drawing.Point(10, 30)
        Me.DGV_FSTA.MultiSelect = False
        Me.DGV_FSTA.Name = "DGV_FSTA"
        Me.DGV_FSTA.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_FSTA.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGV_FSTA.RowHeadersVisible = False
        Me.DGV_FSTA.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.DGV_FSTA.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_FSTA.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DGV_FSTA.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DGV_FSTA.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_FSTA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_FSTA.ShowCellToolTips = False
        Me.DGV_FSTA.Size = New System.Drawing.Size(808, 145)
        Me.DGV_FSTA.TabIndex = 33
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(7, 335)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(802, 30)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Alle Daten dienen nur zur Orientierung bei der Verteilung der Freistellungsaufträ" & _
            "ge an mehrere Banken." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stückzinstöpfe und" & _
            " Spekulationsgewinne / -verluste sind nicht berücksichtigt."
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 318)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 15)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "* Wichtiger Hinweis:"
        '
        'Panel_O
        '
        Me.Panel_O.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_O.Controls.Add(Me.Panel_SU)
        Me.Panel_O.Controls.Add(Me.Label2)
        Me.Panel_O.Controls.Add(Me.DGV_KE)
        Me.Panel_O.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_O.Location = New System.Drawing.Point(0, 0)
        Me.Panel_O.Name = "Panel_O"
        Me.Panel_O.Size = New System.Drawing.Size(826, 552)
        Me.Panel_O.TabIndex = 40
        '
        'Panel_SU
        '
        Me.Panel_SU.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_SU.Controls.Add(Me.Label7)
        Me.Panel_SU.Controls.Add(Me.Label1)
        Me.Panel_SU.Controls.Add(Me.lbl_KiSt)
        Me.Panel_SU.Controls.Add(Me.Label11)
        Me.Panel_SU.Controls.Add(Me.lbl_QuellenSt)
        Me.Panel_SU.Controls.Add(Me.Label9)
        Me.Panel_SU.Controls.Add(Me.Label8)
        Me.Panel_SU.Controls.Add(Me.lbl_Brutto)
        Me.Panel_SU.Controls.Add(Me.lbl_QSt)
        Me.Panel_SU.Controls.Add(Me.lbl_ZAST)
        Me.Panel_SU.Controls.Add(Me.Label10)
        Me.Panel_SU.Controls.Add(Me.lbl_Soli)
        Me.Panel_SU.Controls.Add(Me.lbl_Netto)
        Me.Panel_SU.Location = New System.Drawing.Point(124, 514)
        Me.Panel_SU.Name = "Panel_SU"
        Me.Panel_SU.Size = New System.Drawing.Size(666, 36)
        Me.Panel_SU.TabIndex = 42
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(575, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Nettoertrag"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(502, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Kirchensteuer"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_KiSt
        '
        Me.lbl_KiSt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_KiSt.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_KiSt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_KiSt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KiSt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_KiSt.Location = New System.Drawing.Point(503, 1)
        Me.lbl_KiSt.Name = "lbl_KiSt"
        Me.lbl_KiSt.Size = New System.Drawing.Size(70, 18)
        Me.lbl_KiSt.TabIndex = 51
        Me.lbl_KiSt.Text = "0,00"
        Me.lbl_KiSt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lbl_KiSt, "Kirchensteuer")
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(153, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 13)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "Bruttoertrag"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_QuellenSt
        '
        Me.lbl_QuellenSt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_QuellenSt.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_QuellenSt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_QuellenSt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_QuellenSt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_QuellenSt.Location = New System.Drawing.Point(233, 1)
        Me.lbl_QuellenSt.Name = "lbl_QuellenSt"
        Me.lbl_QuellenSt.Size = New System.Drawing.Size(80, 18)
        Me.lbl_QuellenSt.TabIndex = 49
        Me.lbl_QuellenSt.Text = "0,00"
        Me.lbl_QuellenSt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lbl_QuellenSt, "Quellensteuer (Ausland)")
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(314, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 13)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Abgeltungs St.*"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(432, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 13)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Soli-Zuschlag"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Brutto
        '
        Me.lbl_Brutto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Brutto.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_Brutto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Brutto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Brutto.Location = New System.Drawing.Point(154, 1)
        Me.lbl_Brutto.Name = "lbl_Brutto"
        Me.lbl_Brutto.Size = New System.Drawing.Size(80, 18)
        Me.lbl_Brutto.TabIndex = 45
        Me.lbl_Brutto.Text = "0,00"
        Me.lbl_Brutto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lbl_Brutto, "Brutto")
        '
        'lbl_QSt
        '
        Me.lbl_QSt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_QSt.Location = New System.Drawing.Point(232, 21)
        Me.lbl_QSt.Name = "lbl_QSt"
        Me.lbl_QSt.Size = New System.Drawing.Size(80, 13)
        Me.lbl_QSt.TabIndex = 47
        Me.lbl_QSt.Text = "Quellensteuer"
        Me.lbl_QSt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ZAST
        '
        Me.lbl_ZAST.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ZAST.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_ZAST.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ZAST.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ZAST.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_ZAST.Location = New System.Drawing.Point(314, 1)
        Me.lbl_ZAST.Name = "lbl_ZAST"
        Me.lbl_ZAST.Size = New System.Drawing.Size(80, 18)
        Me.lbl_ZAST.TabIndex = 46
        Me.lbl_ZAST.Text = "0,00"
        Me.lbl_ZAST.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lbl_ZAST, "ZAST Zinsabschlagsteuer bzw. Abgeltungssteuer")
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(55, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 13)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Jahressummen:"
        '
        'lbl_Soli
        '
        Me.lbl_Soli.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Soli.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_Soli.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Soli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Soli.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Soli.Location = New System.Drawing.Point(433, 1)
        Me.lbl_Soli.Name = "lbl_Soli"
        Me.lbl_Soli.Size = New System.Drawing.Size(70, 18)
        Me.lbl_Soli.TabIndex = 43
        Me.lbl_Soli.Text = "0,00"
        Me.lbl_Soli.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lbl_Soli, "Solidaritätszuschlag")
        '
        'lbl_Netto
        '
        Me.lbl_Netto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Netto.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_Netto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Netto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Netto.Location = New System.Drawing.Point(573, 1)
        Me.lbl_Netto.Name = "lbl_Netto"
        Me.lbl_Netto.Size = New System.Drawing.Size(80, 18)
        Me.lbl_Netto.TabIndex = 42
        Me.lbl_Netto.Text = "0,00"
        Me.lbl_Netto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lbl_Netto, "Netto")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.DGV_FSTA)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(826, 185)
        Me.Panel1.TabIndex = 41
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 0
        Me.ToolTip1.InitialDelay = 0
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 0
        Me.ToolTip1.ShowAlways = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(167, 21)
        Me.TabControl1.Location = New System.Drawing.Point(0, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(834, 581)
        Me.TabControl1.TabIndex = 42
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel_O)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(826, 552)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Einnahmen aus Kapitalvermögen"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(826, 552)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "vorauss. Beanspruchung der Freistellungsaufträge"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.ChartControl1)
        Me.Panel2.Controls.Add(Me.But_Report)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 185)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(826, 367)
        Me.Panel2.TabIndex = 43
        '
        'ChartControl1
        '
        Me.ChartControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChartControl1.AppearanceName = "Light"
        Me.ChartControl1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControl1.BorderOptions.Color = System.Drawing.Color.DarkGray
        XyDiagram1.AxisX.Label.Antialiasing = True
        XyDiagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.Tickmarks.MinorVisible = False
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.GridLines.Color = System.Drawing.Color.Silver
        XyDiagram1.AxisY.GridLines.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        XyDiagram1.AxisY.InterlacedColor = System.Drawing.Color.WhiteSmoke
        XyDiagram1.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        XyDiagram1.AxisY.NumericOptions.Precision = 0
        XyDiagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.Tickmarks.MinorVisible = False
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        XyDiagram1.DefaultPane.BackColor = System.Drawing.Color.White
        Me.ChartControl1.Diagram = XyDiagram1
        Me.ChartControl1.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Right
        Me.ChartControl1.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.TopOutside
        Me.ChartControl1.Legend.BackColor = System.Drawing.Color.Transparent
        Me.ChartControl1.Legend.Border.Visible = False
        Me.ChartControl1.Legend.Direction = DevExpress.XtraCharts.LegendDirection.RightToLeft
        Me.ChartControl1.Location = New System.Drawing.Point(10, 1)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PaletteName = "Nature Colors"
        Series1.ArgumentDataMember = "KIuName"
        StackedBarSeriesLabel1.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel1.Border.Visible = False
        StackedBarSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel1.TextColor = System.Drawing.Color.Black
        Series1.Label = StackedBarSeriesLabel1
        Series1.Name = "beansprucht"
        Series1.ValueDataMembersSerializable = "beansprucht"
        StackedBarSeriesView1.Border.Color = System.Drawing.Color.DarkGray
        StackedBarSeriesView1.Color = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(8, Byte), Integer))
        StackedBarSeriesView1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions1.Color2 = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(124, Byte), Integer))
        RectangleGradientFillOptions1.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView1.FillStyle.Options = RectangleGradientFillOptions1
        Series1.View = StackedBarSeriesView1
        Series2.ArgumentDataMember = "KIuName"
        StackedBarSeriesLabel3.BackColor = System.Drawing.Color.Transparent
        StackedBarSeriesLabel3.Border.Visible = False
        StackedBarSeriesLabel3.OverlappingOptionsTypeName = "OverlappingOptions"
        StackedBarSeriesLabel3.TextColor = System.Drawing.Color.Black
        Series2.Label = StackedBarSeriesLabel3
        Series2.Name = "frei"
        Series2.ValueDataMembersSerializable = "frei"
        StackedBarSeriesView2.Border.Color = System.Drawing.Color.DarkGray
        StackedBarSeriesView2.Color = System.Drawing.Color.Honeydew
        StackedBarSeriesView2.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions2.Color2 = System.Drawing.Color.White
        RectangleGradientFillOptions2.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.ToCenterHorizontal
        StackedBarSeriesView2.FillStyle.Options = RectangleGradientFillOptions2
        Series2.View = StackedBarSeriesView2
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2}
        StackedBarSeriesLabel2.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.ChartControl1.SeriesTemplate.Label = StackedBarSeriesLabel2
        Me.ChartControl1.SeriesTemplate.View = StackedBarSeriesView3
        Me.ChartControl1.Size = New System.Drawing.Size(808, 314)
        Me.ChartControl1.TabIndex = 42
        '
        'Form_Kapitalertraege
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(834, 661)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel_unten)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Name = "Form_Kapitalertraege"
        Me.Text = "Form_Kapitalertraege"
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        CType(Me.NUD_Jahr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_unten.ResumeLayout(False)
        Me.Panel_unten.PerformLayout()
        CType(Me.DGV_KE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_FSTA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_O.ResumeLayout(False)
        Me.Panel_O.PerformLayout()
        Me.Panel_SU.ResumeLayout(False)
        Me.Panel_SU.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents DGV_KE As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DGV_FSTA As System.Windows.Forms.DataGridView
    Friend WithEvents NUD_Jahr As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblArt As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel_O As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel_SU As System.Windows.Forms.Panel
    Friend WithEvents lbl_ZAST As System.Windows.Forms.Label
    Friend WithEvents lbl_Brutto As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbl_Soli As System.Windows.Forms.Label
    Friend WithEvents lbl_Netto As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_QSt As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbl_QuellenSt As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_KiSt As System.Windows.Forms.Label
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents But_Report As System.Windows.Forms.Button
    Friend WithEvents But_ReportDesign As System.Windows.Forms.Button
End Class
