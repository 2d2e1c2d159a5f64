<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_VVBilanz
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ListViewGroup5 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Bankguthaben", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup6 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("ListViewGroup", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"ETW Ismaning 3 Zi", "", "", "1", "139.528.123,58"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Girokonto", "123456789012", "SSKM", "1", "528,35"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Cashkonto", "12345678", "Ing-DiBa", "1", "17891,12"}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Gemälde", " ", "", "1", "25.000,00"}, -1)
        Dim ListViewGroup7 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Immobiliendarlehen", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup8 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Bankkredite (kurz/mittelfr.)", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup9 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Privatkredite", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup10 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Bürgschaften", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup11 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Leasing", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Girokonto Soll", "Sparkasse"}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Darlehen Hypobank", "DiBa Bank"}, -1)
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_VVBilanz))
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Me.Panel_VV = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.LiV_Vermoegen = New System.Windows.Forms.ListView
        Me.Vermoegen = New System.Windows.Forms.ColumnHeader
        Me.KontoNr = New System.Windows.Forms.ColumnHeader
        Me.VP = New System.Windows.Forms.ColumnHeader
        Me.Inhaber = New System.Windows.Forms.ColumnHeader
        Me.Wert = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AufloesenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lbl_RV1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbl_Reinvermoegen = New System.Windows.Forms.Label
        Me.Lbl_SummeVermoegen = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LiV_Verbindlichkeiten = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMI_Anzeigen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CMI_Neu = New System.Windows.Forms.ToolStripMenuItem
        Me.AufloesenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMI_Loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_SummeVerbindlichkeiten = New System.Windows.Forms.Label
        Me.lbl_Reinverbindlichkeit = New System.Windows.Forms.Label
        Me.lbl_RV2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.but_NeuVerb = New System.Windows.Forms.Button
        Me.but_NeuVerm = New System.Windows.Forms.Button
        Me.Panel_Filter = New System.Windows.Forms.Panel
        Me.but_EinstOhneKZ = New System.Windows.Forms.Button
        Me.com_Pers = New System.Windows.Forms.ComboBox
        Me.chk_WPimDepot = New System.Windows.Forms.CheckBox
        Me.PictureBox_close = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chk_ohneKZ = New System.Windows.Forms.CheckBox
        Me.rad_Details = New System.Windows.Forms.RadioButton
        Me.rad_Kategorien = New System.Windows.Forms.RadioButton
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.but_HistVermEntw = New System.Windows.Forms.Button
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_ExcelExport = New System.Windows.Forms.Button
        Me.But_Report = New System.Windows.Forms.Button
        Me.ContextMenuStripReportwahl = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Standard_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Details_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.but_WPKurse = New System.Windows.Forms.Button
        Me.but_Schnellerfassung = New System.Windows.Forms.Button
        Me.LabelVI = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chk_Filter = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.Lbl_ogV = New System.Windows.Forms.Label
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Lbl_Name = New System.Windows.Forms.Label
        Me.Panel_VV.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel_Filter.SuspendLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_unten.SuspendLayout()
        Me.ContextMenuStripReportwahl.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_VV
        '
        Me.Panel_VV.BackColor = System.Drawing.Color.Transparent
        Me.Panel_VV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel_VV.Controls.Add(Me.SplitContainer1)
        Me.Panel_VV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_VV.Location = New System.Drawing.Point(0, 70)
        Me.Panel_VV.Name = "Panel_VV"
        Me.Panel_VV.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.Panel_VV.Size = New System.Drawing.Size(834, 516)
        Me.Panel_VV.TabIndex = 10
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(2, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel1.Controls.Add(Me.LiV_Vermoegen)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel2.Controls.Add(Me.LiV_Verbindlichkeiten)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Size = New System.Drawing.Size(828, 512)
        Me.SplitContainer1.SplitterDistance = 412
        Me.SplitContainer1.SplitterIncrement = 2
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 3
        '
        'LiV_Vermoegen
        '
        Me.LiV_Vermoegen.BackColor = System.Drawing.Color.White
        Me.LiV_Vermoegen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Vermoegen, Me.KontoNr, Me.VP, Me.Inhaber, Me.Wert, Me.ColumnHeader6})
        Me.LiV_Vermoegen.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LiV_Vermoegen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LiV_Vermoegen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Vermoegen.FullRowSelect = True
        ListViewGroup5.Header = "Bankguthaben"
        ListViewGroup5.Name = "Bankguthaben"
        ListViewGroup6.Header = "ListViewGroup"
        ListViewGroup6.Name = "ListViewGroup1"
        Me.LiV_Vermoegen.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup5, ListViewGroup6})
        Me.LiV_Vermoegen.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem1.Group = ListViewGroup5
        ListViewItem1.StateImageIndex = 0
        ListViewItem2.Group = ListViewGroup5
        ListViewItem2.StateImageIndex = 0
        ListViewItem3.Group = ListViewGroup5
        ListViewItem3.StateImageIndex = 0
        ListViewItem4.Group = ListViewGroup5
        ListViewItem4.Tag = ""
        Me.LiV_Vermoegen.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4})
        Me.LiV_Vermoegen.Location = New System.Drawing.Point(0, 30)
        Me.LiV_Vermoegen.MultiSelect = False
        Me.LiV_Vermoegen.Name = "LiV_Vermoegen"
        Me.LiV_Vermoegen.Size = New System.Drawing.Size(412, 422)
        Me.LiV_Vermoegen.TabIndex = 4
        Me.LiV_Vermoegen.UseCompatibleStateImageBehavior = False
        Me.LiV_Vermoegen.View = System.Windows.Forms.View.Details
        '
        'Vermoegen
        '
        Me.Vermoegen.Text = "Bezeichnung"
        Me.Vermoegen.Width = 120
        '
        'KontoNr
        '
        Me.KontoNr.Text = "Vertr. Nr"
        Me.KontoNr.Width = 87
        '
        'VP
        '
        Me.VP.Text = "VPartner"
        Me.VP.Width = 63
        '
        'Inhaber
        '
        Me.Inhaber.Text = "VI"
        Me.Inhaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Inhaber.Width = 20
        '
        'Wert
        '
        Me.Wert.Text = "Wert"
        Me.Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Wert.Width = 100
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Prozent"
        Me.ColumnHeader6.Width = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnzeigenToolStripMenuItem, Me.ToolStripSeparator2, Me.NeuToolStripMenuItem, Me.AufloesenToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowCheckMargin = True
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(169, 98)
        '
        'AnzeigenToolStripMenuItem
        '
        Me.AnzeigenToolStripMenuItem.Name = "AnzeigenToolStripMenuItem"
        Me.AnzeigenToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AnzeigenToolStripMenuItem.Text = "Anzeigen, Ändern"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(165, 6)
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'AufloesenToolStripMenuItem
        '
        Me.AufloesenToolStripMenuItem.Name = "AufloesenToolStripMenuItem"
        Me.AufloesenToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AufloesenToolStripMenuItem.Text = "Auflösen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.lbl_RV1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lbl_Reinvermoegen)
        Me.Panel1.Controls.Add(Me.Lbl_SummeVermoegen)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 452)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(412, 60)
        Me.Panel1.TabIndex = 1
        '
        'lbl_RV1
        '
        Me.lbl_RV1.AutoSize = True
        Me.lbl_RV1.BackColor = System.Drawing.Color.Cornsilk
        Me.lbl_RV1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RV1.ForeColor = System.Drawing.Color.Black
        Me.lbl_RV1.Location = New System.Drawing.Point(10, 34)
        Me.lbl_RV1.Name = "lbl_RV1"
        Me.lbl_RV1.Size = New System.Drawing.Size(89, 15)
        Me.lbl_RV1.TabIndex = 5
        Me.lbl_RV1.Text = "Reinvermögen"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Summe Vermögen"
        '
        'lbl_Reinvermoegen
        '
        Me.lbl_Reinvermoegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Reinvermoegen.BackColor = System.Drawing.Color.White
        Me.lbl_Reinvermoegen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Reinvermoegen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Reinvermoegen.ForeColor = System.Drawing.Color.Black
        Me.lbl_Reinvermoegen.Location = New System.Drawing.Point(270, 31)
        Me.lbl_Reinvermoegen.Name = "lbl_Reinvermoegen"
        Me.lbl_Reinvermoegen.Size = New System.Drawing.Size(123, 20)
        Me.lbl_Reinvermoegen.TabIndex = 10
        Me.lbl_Reinvermoegen.Text = "263.485,13"
        Me.lbl_Reinvermoegen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_SummeVermoegen
        '
        Me.Lbl_SummeVermoegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_SummeVermoegen.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SummeVermoegen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SummeVermoegen.Location = New System.Drawing.Point(7, 7)
        Me.Lbl_SummeVermoegen.Name = "Lbl_SummeVermoegen"
        Me.Lbl_SummeVermoegen.Size = New System.Drawing.Size(386, 20)
        Me.Lbl_SummeVermoegen.TabIndex = 9
        Me.Lbl_SummeVermoegen.Text = "263.485,13"
        Me.Lbl_SummeVermoegen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(412, 30)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "  Vermögen"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LiV_Verbindlichkeiten
        '
        Me.LiV_Verbindlichkeiten.BackColor = System.Drawing.Color.White
        Me.LiV_Verbindlichkeiten.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader7})
        Me.LiV_Verbindlichkeiten.ContextMenuStrip = Me.ContextMenuStrip2
        Me.LiV_Verbindlichkeiten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LiV_Verbindlichkeiten.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Verbindlichkeiten.FullRowSelect = True
        ListViewGroup7.Header = "Immobiliendarlehen"
        ListViewGroup7.Name = "ListViewGroup1"
        ListViewGroup8.Header = "Bankkredite (kurz/mittelfr.)"
        ListViewGroup8.Name = "ListViewGroup2"
        ListViewGroup9.Header = "Privatkredite"
        ListViewGroup9.Name = "ListViewGroup3"
        ListViewGroup10.Header = "Bürgschaften"
        ListViewGroup10.Name = "ListViewGroup4"
        ListViewGroup11.Header = "Leasing"
        ListViewGroup11.Name = "ListViewGroup5"
        Me.LiV_Verbindlichkeiten.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup7, ListViewGroup8, ListViewGroup9, ListViewGroup10, ListViewGroup11})
        Me.LiV_Verbindlichkeiten.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem5.Group = ListViewGroup8
        ListViewItem6.Group = ListViewGroup7
        Me.LiV_Verbindlichkeiten.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem5, ListViewItem6})
        Me.LiV_Verbindlichkeiten.Location = New System.Drawing.Point(0, 30)
        Me.LiV_Verbindlichkeiten.MultiSelect = False
        Me.LiV_Verbindlichkeiten.Name = "LiV_Verbindlichkeiten"
        Me.LiV_Verbindlichkeiten.Size = New System.Drawing.Size(414, 422)
        Me.LiV_Verbindlichkeiten.TabIndex = 3
        Me.LiV_Verbindlichkeiten.UseCompatibleStateImageBehavior = False
        Me.LiV_Verbindlichkeiten.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Bezeichnung"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "VertragsNr"
        Me.ColumnHeader2.Width = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "V.Partner"
        Me.ColumnHeader3.Width = 70
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "I"
        Me.ColumnHeader4.Width = 20
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Betrag"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 100
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "%"
        Me.ColumnHeader7.Width = 0
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMI_Anzeigen, Me.ToolStripSeparator1, Me.CMI_Neu, Me.AufloesenToolStripMenuItem1, Me.CMI_Loeschen})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.ShowImageMargin = False
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(144, 98)
        '
        'CMI_Anzeigen
        '
        Me.CMI_Anzeigen.Name = "CMI_Anzeigen"
        Me.CMI_Anzeigen.Size = New System.Drawing.Size(143, 22)
        Me.CMI_Anzeigen.Text = "Anzeigen, Ändern"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(140, 6)
        '
        'CMI_Neu
        '
        Me.CMI_Neu.Name = "CMI_Neu"
        Me.CMI_Neu.Size = New System.Drawing.Size(143, 22)
        Me.CMI_Neu.Text = "Neu"
        '
        'AufloesenToolStripMenuItem1
        '
        Me.AufloesenToolStripMenuItem1.Name = "AufloesenToolStripMenuItem1"
        Me.AufloesenToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.AufloesenToolStripMenuItem1.Text = "Auflösen"
        '
        'CMI_Loeschen
        '
        Me.CMI_Loeschen.Name = "CMI_Loeschen"
        Me.CMI_Loeschen.Size = New System.Drawing.Size(143, 22)
        Me.CMI_Loeschen.Text = "Löschen"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.lbl_SummeVerbindlichkeiten)
        Me.Panel2.Controls.Add(Me.lbl_Reinverbindlichkeit)
        Me.Panel2.Controls.Add(Me.lbl_RV2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 452)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(414, 60)
        Me.Panel2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Summe Verbindlichkeiten"
        '
        'lbl_SummeVerbindlichkeiten
        '
        Me.lbl_SummeVerbindlichkeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_SummeVerbindlichkeiten.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SummeVerbindlichkeiten.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SummeVerbindlichkeiten.Location = New System.Drawing.Point(8, 7)
        Me.lbl_SummeVerbindlichkeiten.Name = "lbl_SummeVerbindlichkeiten"
        Me.lbl_SummeVerbindlichkeiten.Size = New System.Drawing.Size(385, 20)
        Me.lbl_SummeVerbindlichkeiten.TabIndex = 10
        Me.lbl_SummeVerbindlichkeiten.Text = "263.485,13"
        Me.lbl_SummeVerbindlichkeiten.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Reinverbindlichkeit
        '
        Me.lbl_Reinverbindlichkeit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Reinverbindlichkeit.BackColor = System.Drawing.Color.White
        Me.lbl_Reinverbindlichkeit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Reinverbindlichkeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Reinverbindlichkeit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Reinverbindlichkeit.Location = New System.Drawing.Point(270, 32)
        Me.lbl_Reinverbindlichkeit.Name = "lbl_Reinverbindlichkeit"
        Me.lbl_Reinverbindlichkeit.Size = New System.Drawing.Size(123, 20)
        Me.lbl_Reinverbindlichkeit.TabIndex = 11
        Me.lbl_Reinverbindlichkeit.Text = "263.485,13"
        Me.lbl_Reinverbindlichkeit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Reinverbindlichkeit.Visible = False
        '
        'lbl_RV2
        '
        Me.lbl_RV2.AutoSize = True
        Me.lbl_RV2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RV2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_RV2.Location = New System.Drawing.Point(10, 34)
        Me.lbl_RV2.Name = "lbl_RV2"
        Me.lbl_RV2.Size = New System.Drawing.Size(89, 15)
        Me.lbl_RV2.TabIndex = 9
        Me.lbl_RV2.Text = "Reinvermögen"
        Me.lbl_RV2.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(414, 30)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "  Verbindlichkeiten"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_NeuVerb
        '
        Me.but_NeuVerb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuVerb.FlatAppearance.BorderSize = 0
        Me.but_NeuVerb.Image = My.Resources.Resources.DocumentHS
        Me.but_NeuVerb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_NeuVerb.Location = New System.Drawing.Point(122, 8)
        Me.but_NeuVerb.Name = "but_NeuVerb"
        Me.but_NeuVerb.Size = New System.Drawing.Size(75, 25)
        Me.but_NeuVerb.TabIndex = 20
        Me.but_NeuVerb.Text = "Verb neu"
        Me.but_NeuVerb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_NeuVerb.UseVisualStyleBackColor = True
        '
        'but_NeuVerm
        '
        Me.but_NeuVerm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuVerm.FlatAppearance.BorderSize = 0
        Me.but_NeuVerm.Image = My.Resources.Resources.DocumentHS
        Me.but_NeuVerm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_NeuVerm.Location = New System.Drawing.Point(41, 8)
        Me.but_NeuVerm.Name = "but_NeuVerm"
        Me.but_NeuVerm.Size = New System.Drawing.Size(75, 25)
        Me.but_NeuVerm.TabIndex = 19
        Me.but_NeuVerm.Text = "Verm neu"
        Me.but_NeuVerm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_NeuVerm.UseVisualStyleBackColor = True
        '
        'Panel_Filter
        '
        Me.Panel_Filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Filter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Filter.Controls.Add(Me.but_EinstOhneKZ)
        Me.Panel_Filter.Controls.Add(Me.com_Pers)
        Me.Panel_Filter.Controls.Add(Me.chk_WPimDepot)
        Me.Panel_Filter.Controls.Add(Me.PictureBox_close)
        Me.Panel_Filter.Controls.Add(Me.Label5)
        Me.Panel_Filter.Controls.Add(Me.chk_ohneKZ)
        Me.Panel_Filter.Controls.Add(Me.rad_Details)
        Me.Panel_Filter.Controls.Add(Me.rad_Kategorien)
        Me.Panel_Filter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filter.Location = New System.Drawing.Point(0, 40)
        Me.Panel_Filter.Name = "Panel_Filter"
        Me.Panel_Filter.Size = New System.Drawing.Size(834, 30)
        Me.Panel_Filter.TabIndex = 12
        Me.Panel_Filter.Visible = False
        '
        'but_EinstOhneKZ
        '
        Me.but_EinstOhneKZ.AutoSize = True
        Me.but_EinstOhneKZ.BackgroundImage = My.Resources.Resources.PropertiesHS
        Me.but_EinstOhneKZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.but_EinstOhneKZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_EinstOhneKZ.FlatAppearance.BorderSize = 0
        Me.but_EinstOhneKZ.Location = New System.Drawing.Point(512, 4)
        Me.but_EinstOhneKZ.Name = "but_EinstOhneKZ"
        Me.but_EinstOhneKZ.Size = New System.Drawing.Size(22, 23)
        Me.but_EinstOhneKZ.TabIndex = 220
        Me.ToolTip1.SetToolTip(Me.but_EinstOhneKZ, "Hier einstellen, welches Vermögen nicht angezeigt werden soll.")
        Me.but_EinstOhneKZ.UseVisualStyleBackColor = True
        '
        'com_Pers
        '
        Me.com_Pers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Pers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Pers.FormattingEnabled = True
        Me.com_Pers.Location = New System.Drawing.Point(606, 4)
        Me.com_Pers.Name = "com_Pers"
        Me.com_Pers.Size = New System.Drawing.Size(195, 23)
        Me.com_Pers.TabIndex = 17
        '
        'chk_WPimDepot
        '
        Me.chk_WPimDepot.AutoSize = True
        Me.chk_WPimDepot.BackColor = System.Drawing.Color.Transparent
        Me.chk_WPimDepot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_WPimDepot.Location = New System.Drawing.Point(171, 7)
        Me.chk_WPimDepot.Name = "chk_WPimDepot"
        Me.chk_WPimDepot.Size = New System.Drawing.Size(129, 17)
        ToolTipTitleItem5.Text = "Wertpapiere im Depot"
        ToolTipItem3.Appearance.Image = My.Resources.Resources.information
        ToolTipItem3.Appearance.Options.UseImage = True
        ToolTipItem3.Image = My.Resources.Resources.information
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = resources.GetString("ToolTipItem1.Text")
        ToolTipTitleItem6.Appearance.Image = My.Resources.Resources.saveHS
        ToolTipTitleItem6.Appearance.Options.UseImage = True
        ToolTipTitleItem6.Image = My.Resources.Resources.saveHS
        ToolTipTitleItem6.LeftIndent = 6
        ToolTipTitleItem6.Text = "Die gewählte Einstellung wird gespeichert."
        SuperToolTip3.Items.Add(ToolTipTitleItem5)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip3.Items.Add(ToolTipTitleItem6)
        Me.ToolTipController1.SetSuperTip(Me.chk_WPimDepot, SuperToolTip3)
        Me.chk_WPimDepot.TabIndex = 19
        Me.chk_WPimDepot.Text = "Wertpapiere im Depot"
        Me.chk_WPimDepot.UseVisualStyleBackColor = False
        '
        'PictureBox_close
        '
        Me.PictureBox_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_close.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_close.Image = CType(resources.GetObject("PictureBox_close.Image"), System.Drawing.Image)
        Me.PictureBox_close.Location = New System.Drawing.Point(802, 5)
        Me.PictureBox_close.Name = "PictureBox_close"
        Me.PictureBox_close.Size = New System.Drawing.Size(26, 22)
        Me.PictureBox_close.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_close.TabIndex = 18
        Me.PictureBox_close.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox_close, "schließen")
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(541, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 21)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "anzeigen für"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_ohneKZ
        '
        Me.chk_ohneKZ.BackColor = System.Drawing.Color.Transparent
        Me.chk_ohneKZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ohneKZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ohneKZ.Location = New System.Drawing.Point(306, 5)
        Me.chk_ohneKZ.Name = "chk_ohneKZ"
        Me.chk_ohneKZ.Size = New System.Drawing.Size(233, 21)
        Me.chk_ohneKZ.TabIndex = 7
        Me.chk_ohneKZ.Text = "ohne gekennz. Vermögen/Verbindlichk."
        Me.chk_ohneKZ.UseVisualStyleBackColor = False
        '
        'rad_Details
        '
        Me.rad_Details.BackColor = System.Drawing.Color.Transparent
        Me.rad_Details.Checked = True
        Me.rad_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Details.Location = New System.Drawing.Point(17, 3)
        Me.rad_Details.Name = "rad_Details"
        Me.rad_Details.Size = New System.Drawing.Size(61, 25)
        Me.rad_Details.TabIndex = 11
        Me.rad_Details.TabStop = True
        Me.rad_Details.Text = "Details"
        Me.rad_Details.UseVisualStyleBackColor = False
        '
        'rad_Kategorien
        '
        Me.rad_Kategorien.BackColor = System.Drawing.Color.Transparent
        Me.rad_Kategorien.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Kategorien.Location = New System.Drawing.Point(83, 2)
        Me.rad_Kategorien.Name = "rad_Kategorien"
        Me.rad_Kategorien.Size = New System.Drawing.Size(77, 25)
        Me.rad_Kategorien.TabIndex = 12
        Me.rad_Kategorien.TabStop = True
        Me.rad_Kategorien.Text = "Kategorien"
        Me.rad_Kategorien.UseVisualStyleBackColor = False
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.but_HistVermEntw)
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Controls.Add(Me.but_ExcelExport)
        Me.Panel_unten.Controls.Add(Me.But_Report)
        Me.Panel_unten.Controls.Add(Me.but_WPKurse)
        Me.Panel_unten.Controls.Add(Me.but_Schnellerfassung)
        Me.Panel_unten.Controls.Add(Me.but_NeuVerm)
        Me.Panel_unten.Controls.Add(Me.but_NeuVerb)
        Me.Panel_unten.Controls.Add(Me.LabelVI)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 586)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(834, 40)
        Me.Panel_unten.TabIndex = 13
        '
        'but_HistVermEntw
        '
        Me.but_HistVermEntw.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.but_HistVermEntw.Location = New System.Drawing.Point(548, 8)
        Me.but_HistVermEntw.Name = "but_HistVermEntw"
        Me.but_HistVermEntw.Size = New System.Drawing.Size(50, 25)
        Me.but_HistVermEntw.TabIndex = 451
        Me.but_HistVermEntw.Text = "HVE"
        Me.ToolTipController1.SetTitle(Me.but_HistVermEntw, "Vermögensentwicklung")
        Me.ToolTipController1.SetToolTip(Me.but_HistVermEntw, "Historie")
        Me.but_HistVermEntw.UseVisualStyleBackColor = True
        Me.but_HistVermEntw.Visible = False
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.FlatAppearance.BorderSize = 0
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(8, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(27, 25)
        Me.but_Hilfe.TabIndex = 215
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipController1.SetToolTip(Me.but_Hilfe, "Hilfe")
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_ExcelExport
        '
        Me.but_ExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ExcelExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ExcelExport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.but_ExcelExport.Image = My.Resources.Resources.page_excel
        Me.but_ExcelExport.Location = New System.Drawing.Point(776, 8)
        Me.but_ExcelExport.Name = "but_ExcelExport"
        Me.but_ExcelExport.Size = New System.Drawing.Size(50, 25)
        Me.but_ExcelExport.TabIndex = 32
        Me.but_ExcelExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipController1.SetToolTip(Me.but_ExcelExport, "Excel-Export")
        Me.but_ExcelExport.UseVisualStyleBackColor = True
        '
        'But_Report
        '
        Me.But_Report.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Report.ContextMenuStrip = Me.ContextMenuStripReportwahl
        Me.But_Report.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Report.FlatAppearance.BorderSize = 0
        Me.But_Report.Image = My.Resources.Resources.drucker_pdf
        Me.But_Report.Location = New System.Drawing.Point(720, 8)
        Me.But_Report.Name = "But_Report"
        Me.But_Report.Size = New System.Drawing.Size(50, 25)
        Me.But_Report.TabIndex = 32
        Me.But_Report.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipController1.SetToolTip(Me.But_Report, "Drucken / PDF-Export")
        Me.But_Report.UseVisualStyleBackColor = True
        '
        'ContextMenuStripReportwahl
        '
        Me.ContextMenuStripReportwahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Standard_ToolStripMenuItem, Me.Details_ToolStripMenuItem})
        Me.ContextMenuStripReportwahl.Name = "ContextMenuStripReportwahl"
        Me.ContextMenuStripReportwahl.Size = New System.Drawing.Size(122, 48)
        '
        'Standard_ToolStripMenuItem
        '
        Me.Standard_ToolStripMenuItem.Image = My.Resources.Resources.DocumentHS
        Me.Standard_ToolStripMenuItem.Name = "Standard_ToolStripMenuItem"
        Me.Standard_ToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.Standard_ToolStripMenuItem.Text = "Standard"
        '
        'Details_ToolStripMenuItem
        '
        Me.Details_ToolStripMenuItem.Image = My.Resources.Resources.DocumentHS
        Me.Details_ToolStripMenuItem.Name = "Details_ToolStripMenuItem"
        Me.Details_ToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.Details_ToolStripMenuItem.Text = "Details"
        '
        'but_WPKurse
        '
        Me.but_WPKurse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_WPKurse.FlatAppearance.BorderSize = 0
        Me.but_WPKurse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_WPKurse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_WPKurse.Image = My.Resources.Resources.GRAPH01
        Me.but_WPKurse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_WPKurse.Location = New System.Drawing.Point(359, 8)
        Me.but_WPKurse.Name = "but_WPKurse"
        Me.but_WPKurse.Size = New System.Drawing.Size(180, 25)
        Me.but_WPKurse.TabIndex = 31
        Me.but_WPKurse.Text = "Wertpapier- und Devisenkurse"
        Me.but_WPKurse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_WPKurse.UseVisualStyleBackColor = True
        '
        'but_Schnellerfassung
        '
        Me.but_Schnellerfassung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Schnellerfassung.FlatAppearance.BorderSize = 0
        Me.but_Schnellerfassung.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Schnellerfassung.Image = My.Resources.Resources.page_white_edit
        Me.but_Schnellerfassung.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Schnellerfassung.Location = New System.Drawing.Point(203, 8)
        Me.but_Schnellerfassung.Name = "but_Schnellerfassung"
        Me.but_Schnellerfassung.Size = New System.Drawing.Size(150, 25)
        Me.but_Schnellerfassung.TabIndex = 25
        Me.but_Schnellerfassung.Text = "Kontostände und Werte"
        Me.but_Schnellerfassung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Schnellerfassung.UseVisualStyleBackColor = True
        '
        'LabelVI
        '
        Me.LabelVI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelVI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVI.Location = New System.Drawing.Point(545, 8)
        Me.LabelVI.Name = "LabelVI"
        Me.LabelVI.Size = New System.Drawing.Size(142, 25)
        Me.LabelVI.TabIndex = 449
        Me.LabelVI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_Filter
        '
        Me.chk_Filter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.chk_Filter.Image = My.Resources.Resources.cog
        Me.chk_Filter.Location = New System.Drawing.Point(803, 10)
        Me.chk_Filter.Name = "chk_Filter"
        Me.chk_Filter.Size = New System.Drawing.Size(22, 22)
        Me.chk_Filter.TabIndex = 2
        Me.chk_Filter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chk_Filter, "Filter und Einstellungen")
        Me.chk_Filter.UseVisualStyleBackColor = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AutoPopDelay = 500000
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 500000
        Me.ToolTip2.InitialDelay = 5
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ReshowDelay = 100
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.BackgroundImage = CType(resources.GetObject("PanelUEBS.BackgroundImage"), System.Drawing.Image)
        Me.PanelUEBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelUEBS.Controls.Add(Me.chk_Filter)
        Me.PanelUEBS.Controls.Add(Me.Lbl_ogV)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Controls.Add(Me.Lbl_Name)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(834, 40)
        Me.PanelUEBS.TabIndex = 4
        '
        'Lbl_ogV
        '
        Me.Lbl_ogV.AutoSize = True
        Me.Lbl_ogV.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ogV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lbl_ogV.Image = My.Resources.Resources.Filter2HS
        Me.Lbl_ogV.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_ogV.Location = New System.Drawing.Point(350, 15)
        Me.Lbl_ogV.Name = "Lbl_ogV"
        Me.Lbl_ogV.Size = New System.Drawing.Size(59, 13)
        Me.Lbl_ogV.TabIndex = 4
        Me.Lbl_ogV.Text = "      gefiltert"
        Me.Lbl_ogV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelUEBS
        '
        Me.LabelUEBS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(287, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Vermögen Verbindlichkeiten"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Name
        '
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lbl_Name.Location = New System.Drawing.Point(450, 15)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(22, 13)
        Me.Lbl_Name.TabIndex = 3
        Me.Lbl_Name.Text = "xxx"
        '
        'Form_VVBilanz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Cornsilk
        Me.ClientSize = New System.Drawing.Size(834, 626)
        Me.Controls.Add(Me.Panel_VV)
        Me.Controls.Add(Me.Panel_Filter)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.Panel_unten)
        Me.HelpProvider1.SetHelpKeyword(Me, "vermverb.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Form_VVBilanz"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Form_VVBilanz"
        Me.Panel_VV.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel_Filter.ResumeLayout(False)
        Me.Panel_Filter.PerformLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_unten.ResumeLayout(False)
        Me.ContextMenuStripReportwahl.ResumeLayout(False)
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_VV As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents LiV_Vermoegen As System.Windows.Forms.ListView
    Friend WithEvents Vermoegen As System.Windows.Forms.ColumnHeader
    Friend WithEvents KontoNr As System.Windows.Forms.ColumnHeader
    Friend WithEvents VP As System.Windows.Forms.ColumnHeader
    Friend WithEvents Inhaber As System.Windows.Forms.ColumnHeader
    Friend WithEvents Wert As System.Windows.Forms.ColumnHeader
    Friend WithEvents LiV_Verbindlichkeiten As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Reinverbindlichkeit As System.Windows.Forms.Label
    Friend WithEvents lbl_SummeVerbindlichkeiten As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_RV2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Reinvermoegen As System.Windows.Forms.Label
    Friend WithEvents Lbl_SummeVermoegen As System.Windows.Forms.Label
    Friend WithEvents lbl_RV1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CMI_Anzeigen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMI_Neu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMI_Loeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents but_NeuVerb As System.Windows.Forms.Button
    Friend WithEvents but_NeuVerm As System.Windows.Forms.Button
    Friend WithEvents DokumenteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents but_Schnellerfassung As System.Windows.Forms.Button
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel_Filter As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents chk_ohneKZ As System.Windows.Forms.CheckBox
    Friend WithEvents rad_Details As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Kategorien As System.Windows.Forms.RadioButton
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox_close As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents Lbl_ogV As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chk_WPimDepot As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents but_WPKurse As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents But_Report As System.Windows.Forms.Button
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents AufloesenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AufloesenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents but_ExcelExport As System.Windows.Forms.Button
    Friend WithEvents LabelVI As System.Windows.Forms.Label
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents but_EinstOhneKZ As System.Windows.Forms.Button
    Friend WithEvents but_HistVermEntw As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStripReportwahl As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Standard_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Details_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
