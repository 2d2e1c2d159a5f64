<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_EinnAusg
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
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Gehalt", "2.780,00"}, -1)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Zinseinnahmen", "1.025,26"}, -1)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Weihnachtsgeld", "17.891,12"}, -1)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Mieteinnahmen", " ", "", "1", "25.000,00"}, -1)
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Girokonto Soll", "Sparkasse"}, -1)
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Darlehen Hypobank", "DiBa Bank"}, -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_EinnAusg))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.LiV_Einnahmen = New System.Windows.Forms.ListView()
        Me.Bezeichnung = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Betrag = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip_Einn = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnzBearbEINToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NeuRegEinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuVarEINToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoeschenEINToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_Ueberschuss = New System.Windows.Forms.Label()
        Me.Lbl_SummeEinnahmen = New System.Windows.Forms.Label()
        Me.lbl_RV1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LiV_Ausgaben = New System.Windows.Forms.ListView()
        Me.Bezeichnung2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Betrag2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip_Ausg = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnzBearbAUSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.NeuRegAusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuVarAusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoeschenAUSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl_Fehlbetrag = New System.Windows.Forms.Label()
        Me.lbl_SummeAusgaben = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_RV2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rad_monatlich = New System.Windows.Forms.RadioButton()
        Me.rad_jaehrlich = New System.Windows.Forms.RadioButton()
        Me.com_Pers = New System.Windows.Forms.ComboBox()
        Me.chk_Gitter = New System.Windows.Forms.CheckBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.PanelUEBS = New System.Windows.Forms.Panel()
        Me.chk_Filter = New System.Windows.Forms.CheckBox()
        Me.LabelZAST = New System.Windows.Forms.Label()
        Me.Lbl_Jahr = New System.Windows.Forms.Label()
        Me.Lbl_ogV = New System.Windows.Forms.Label()
        Me.Lbl_Name = New System.Windows.Forms.Label()
        Me.LabelUEBS = New System.Windows.Forms.Label()
        Me.Panel_Filter = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LabelT7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.rad_Details = New System.Windows.Forms.RadioButton()
        Me.rad_Kategorien = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox_close = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.num_KalJahr = New System.Windows.Forms.NumericUpDown()
        Me.rad_KalJahr = New System.Windows.Forms.RadioButton()
        Me.rad_Tagesdatum = New System.Windows.Forms.RadioButton()
        Me.chk_ohneVarEA = New System.Windows.Forms.CheckBox()
        Me.chk_ZAST = New System.Windows.Forms.CheckBox()
        Me.Panel_unten = New System.Windows.Forms.Panel()
        Me.but_Hilfe = New System.Windows.Forms.Button()
        Me.but_ExcelExport = New System.Windows.Forms.Button()
        Me.but_NeuAusVar = New System.Windows.Forms.Button()
        Me.but_NeuEinVar = New System.Windows.Forms.Button()
        Me.but_NeuEin = New System.Windows.Forms.Button()
        Me.but_NeuAus = New System.Windows.Forms.Button()
        Me.but_Report_EA = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel3.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ContextMenuStrip_Einn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip_Ausg.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.Panel_Filter.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.num_KalJahr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_unten.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.SplitContainer1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 91)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.Panel3.Size = New System.Drawing.Size(980, 494)
        Me.Panel3.TabIndex = 20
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.LiV_Einnahmen)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel2.Controls.Add(Me.LiV_Ausgaben)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Size = New System.Drawing.Size(974, 490)
        Me.SplitContainer1.SplitterDistance = 482
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 3
        Me.SplitContainer1.TabStop = False
        '
        'LiV_Einnahmen
        '
        Me.LiV_Einnahmen.CausesValidation = False
        Me.LiV_Einnahmen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Bezeichnung, Me.Betrag, Me.ColumnHeader1})
        Me.LiV_Einnahmen.ContextMenuStrip = Me.ContextMenuStrip_Einn
        Me.LiV_Einnahmen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LiV_Einnahmen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Einnahmen.FullRowSelect = True
        Me.LiV_Einnahmen.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem6.StateImageIndex = 0
        ListViewItem7.StateImageIndex = 0
        ListViewItem8.StateImageIndex = 0
        ListViewItem9.Tag = ""
        Me.LiV_Einnahmen.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9})
        Me.LiV_Einnahmen.Location = New System.Drawing.Point(0, 30)
        Me.LiV_Einnahmen.MultiSelect = False
        Me.LiV_Einnahmen.Name = "LiV_Einnahmen"
        Me.LiV_Einnahmen.ShowGroups = False
        Me.LiV_Einnahmen.Size = New System.Drawing.Size(482, 400)
        Me.LiV_Einnahmen.TabIndex = 4
        Me.LiV_Einnahmen.UseCompatibleStateImageBehavior = False
        Me.LiV_Einnahmen.View = System.Windows.Forms.View.Details
        '
        'Bezeichnung
        '
        Me.Bezeichnung.Text = "Bezeichnung"
        Me.Bezeichnung.Width = 270
        '
        'Betrag
        '
        Me.Betrag.Text = "Betrag"
        Me.Betrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Betrag.Width = 120
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 0
        '
        'ContextMenuStrip_Einn
        '
        Me.ContextMenuStrip_Einn.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnzBearbEINToolStripMenuItem, Me.ToolStripSeparator1, Me.NeuRegEinToolStripMenuItem, Me.NeuVarEINToolStripMenuItem, Me.LoeschenEINToolStripMenuItem})
        Me.ContextMenuStrip_Einn.Name = "ContextMenuStrip_Einn"
        Me.ContextMenuStrip_Einn.ShowImageMargin = False
        Me.ContextMenuStrip_Einn.Size = New System.Drawing.Size(301, 98)
        '
        'AnzBearbEINToolStripMenuItem
        '
        Me.AnzBearbEINToolStripMenuItem.Name = "AnzBearbEINToolStripMenuItem"
        Me.AnzBearbEINToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.AnzBearbEINToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.AnzBearbEINToolStripMenuItem.Text = "Anzeigen, Bearbeiten"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(297, 6)
        '
        'NeuRegEinToolStripMenuItem
        '
        Me.NeuRegEinToolStripMenuItem.Name = "NeuRegEinToolStripMenuItem"
        Me.NeuRegEinToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.NeuRegEinToolStripMenuItem.Text = "Neu anlegen: regelmäßige Einnahmen"
        '
        'NeuVarEINToolStripMenuItem
        '
        Me.NeuVarEINToolStripMenuItem.Name = "NeuVarEINToolStripMenuItem"
        Me.NeuVarEINToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.NeuVarEINToolStripMenuItem.Text = "Neu anlegen: Pauschale für variable Einnahmen"
        '
        'LoeschenEINToolStripMenuItem
        '
        Me.LoeschenEINToolStripMenuItem.Name = "LoeschenEINToolStripMenuItem"
        Me.LoeschenEINToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.LoeschenEINToolStripMenuItem.Text = "Löschen"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.lbl_Ueberschuss)
        Me.Panel1.Controls.Add(Me.Lbl_SummeEinnahmen)
        Me.Panel1.Controls.Add(Me.lbl_RV1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 430)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(482, 60)
        Me.Panel1.TabIndex = 1
        '
        'lbl_Ueberschuss
        '
        Me.lbl_Ueberschuss.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Ueberschuss.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_Ueberschuss.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Ueberschuss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ueberschuss.Location = New System.Drawing.Point(339, 32)
        Me.lbl_Ueberschuss.Name = "lbl_Ueberschuss"
        Me.lbl_Ueberschuss.Size = New System.Drawing.Size(123, 20)
        Me.lbl_Ueberschuss.TabIndex = 10
        Me.lbl_Ueberschuss.Text = "000.000,00    "
        Me.lbl_Ueberschuss.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_SummeEinnahmen
        '
        Me.Lbl_SummeEinnahmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_SummeEinnahmen.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SummeEinnahmen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SummeEinnahmen.Location = New System.Drawing.Point(339, 7)
        Me.Lbl_SummeEinnahmen.Name = "Lbl_SummeEinnahmen"
        Me.Lbl_SummeEinnahmen.Size = New System.Drawing.Size(123, 20)
        Me.Lbl_SummeEinnahmen.TabIndex = 9
        Me.Lbl_SummeEinnahmen.Text = "1.234.567,89    "
        Me.Lbl_SummeEinnahmen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_RV1
        '
        Me.lbl_RV1.AutoSize = True
        Me.lbl_RV1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RV1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_RV1.Location = New System.Drawing.Point(10, 34)
        Me.lbl_RV1.Name = "lbl_RV1"
        Me.lbl_RV1.Size = New System.Drawing.Size(76, 15)
        Me.lbl_RV1.TabIndex = 5
        Me.lbl_RV1.Text = "Überschuss"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(10, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Summe Einnahmen"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(482, 30)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "  Einnahmen"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LiV_Ausgaben
        '
        Me.LiV_Ausgaben.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Bezeichnung2, Me.Betrag2, Me.ColumnHeader2})
        Me.LiV_Ausgaben.ContextMenuStrip = Me.ContextMenuStrip_Ausg
        Me.LiV_Ausgaben.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LiV_Ausgaben.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Ausgaben.FullRowSelect = True
        Me.LiV_Ausgaben.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LiV_Ausgaben.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem10, ListViewItem11})
        Me.LiV_Ausgaben.Location = New System.Drawing.Point(0, 30)
        Me.LiV_Ausgaben.MultiSelect = False
        Me.LiV_Ausgaben.Name = "LiV_Ausgaben"
        Me.LiV_Ausgaben.ShowGroups = False
        Me.LiV_Ausgaben.Size = New System.Drawing.Size(490, 400)
        Me.LiV_Ausgaben.TabIndex = 3
        Me.LiV_Ausgaben.UseCompatibleStateImageBehavior = False
        Me.LiV_Ausgaben.View = System.Windows.Forms.View.Details
        '
        'Bezeichnung2
        '
        Me.Bezeichnung2.Text = "Bezeichnung"
        Me.Bezeichnung2.Width = 270
        '
        'Betrag2
        '
        Me.Betrag2.Text = "Betrag"
        Me.Betrag2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Betrag2.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 0
        '
        'ContextMenuStrip_Ausg
        '
        Me.ContextMenuStrip_Ausg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnzBearbAUSToolStripMenuItem, Me.ToolStripSeparator2, Me.NeuRegAusToolStripMenuItem, Me.NeuVarAusToolStripMenuItem, Me.LoeschenAUSToolStripMenuItem})
        Me.ContextMenuStrip_Ausg.Name = "ContextMenuStrip_Ausg"
        Me.ContextMenuStrip_Ausg.ShowImageMargin = False
        Me.ContextMenuStrip_Ausg.Size = New System.Drawing.Size(294, 98)
        '
        'AnzBearbAUSToolStripMenuItem
        '
        Me.AnzBearbAUSToolStripMenuItem.Name = "AnzBearbAUSToolStripMenuItem"
        Me.AnzBearbAUSToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.AnzBearbAUSToolStripMenuItem.Size = New System.Drawing.Size(293, 22)
        Me.AnzBearbAUSToolStripMenuItem.Text = "Anzeigen, Bearbeiten"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(290, 6)
        '
        'NeuRegAusToolStripMenuItem
        '
        Me.NeuRegAusToolStripMenuItem.Name = "NeuRegAusToolStripMenuItem"
        Me.NeuRegAusToolStripMenuItem.Size = New System.Drawing.Size(293, 22)
        Me.NeuRegAusToolStripMenuItem.Text = "Neu anlegen: Regelmäßige Ausgabe"
        '
        'NeuVarAusToolStripMenuItem
        '
        Me.NeuVarAusToolStripMenuItem.Name = "NeuVarAusToolStripMenuItem"
        Me.NeuVarAusToolStripMenuItem.Size = New System.Drawing.Size(293, 22)
        Me.NeuVarAusToolStripMenuItem.Text = "Neu anlegen: Pauschale für variable Ausgaben"
        '
        'LoeschenAUSToolStripMenuItem
        '
        Me.LoeschenAUSToolStripMenuItem.Name = "LoeschenAUSToolStripMenuItem"
        Me.LoeschenAUSToolStripMenuItem.Size = New System.Drawing.Size(293, 22)
        Me.LoeschenAUSToolStripMenuItem.Text = "Löschen"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.lbl_Fehlbetrag)
        Me.Panel2.Controls.Add(Me.lbl_SummeAusgaben)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.lbl_RV2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.ForeColor = System.Drawing.Color.White
        Me.Panel2.Location = New System.Drawing.Point(0, 430)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel2.Size = New System.Drawing.Size(490, 60)
        Me.Panel2.TabIndex = 2
        '
        'lbl_Fehlbetrag
        '
        Me.lbl_Fehlbetrag.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Fehlbetrag.BackColor = System.Drawing.Color.White
        Me.lbl_Fehlbetrag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Fehlbetrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Fehlbetrag.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Fehlbetrag.Location = New System.Drawing.Point(347, 32)
        Me.lbl_Fehlbetrag.Name = "lbl_Fehlbetrag"
        Me.lbl_Fehlbetrag.Size = New System.Drawing.Size(123, 20)
        Me.lbl_Fehlbetrag.TabIndex = 11
        Me.lbl_Fehlbetrag.Text = "000.000,00   "
        Me.lbl_Fehlbetrag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Fehlbetrag.Visible = False
        '
        'lbl_SummeAusgaben
        '
        Me.lbl_SummeAusgaben.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_SummeAusgaben.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SummeAusgaben.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SummeAusgaben.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_SummeAusgaben.Location = New System.Drawing.Point(347, 7)
        Me.lbl_SummeAusgaben.Name = "lbl_SummeAusgaben"
        Me.lbl_SummeAusgaben.Size = New System.Drawing.Size(123, 20)
        Me.lbl_SummeAusgaben.TabIndex = 10
        Me.lbl_SummeAusgaben.Text = "000.000,00   "
        Me.lbl_SummeAusgaben.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(10, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Summe Ausgaben"
        '
        'lbl_RV2
        '
        Me.lbl_RV2.AutoSize = True
        Me.lbl_RV2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RV2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_RV2.Location = New System.Drawing.Point(10, 34)
        Me.lbl_RV2.Name = "lbl_RV2"
        Me.lbl_RV2.Size = New System.Drawing.Size(67, 15)
        Me.lbl_RV2.TabIndex = 9
        Me.lbl_RV2.Text = "Fehlbetrag"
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
        Me.Label3.Size = New System.Drawing.Size(490, 30)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "  Ausgaben"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rad_monatlich
        '
        Me.rad_monatlich.AutoSize = True
        Me.rad_monatlich.BackColor = System.Drawing.Color.Transparent
        Me.rad_monatlich.Checked = True
        Me.rad_monatlich.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_monatlich.Location = New System.Drawing.Point(3, 7)
        Me.rad_monatlich.Name = "rad_monatlich"
        Me.rad_monatlich.Size = New System.Drawing.Size(70, 17)
        Me.rad_monatlich.TabIndex = 13
        Me.rad_monatlich.TabStop = True
        Me.rad_monatlich.Text = "monatlich"
        Me.rad_monatlich.UseVisualStyleBackColor = False
        '
        'rad_jaehrlich
        '
        Me.rad_jaehrlich.AutoSize = True
        Me.rad_jaehrlich.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_jaehrlich.Location = New System.Drawing.Point(3, 29)
        Me.rad_jaehrlich.Name = "rad_jaehrlich"
        Me.rad_jaehrlich.Size = New System.Drawing.Size(58, 17)
        Me.rad_jaehrlich.TabIndex = 14
        Me.rad_jaehrlich.Text = "jährlich"
        Me.rad_jaehrlich.UseVisualStyleBackColor = True
        '
        'com_Pers
        '
        Me.com_Pers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Pers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Pers.FormattingEnabled = True
        Me.com_Pers.Location = New System.Drawing.Point(778, 25)
        Me.com_Pers.Name = "com_Pers"
        Me.com_Pers.Size = New System.Drawing.Size(195, 23)
        Me.com_Pers.TabIndex = 15
        '
        'chk_Gitter
        '
        Me.chk_Gitter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_Gitter.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Gitter.FlatAppearance.BorderSize = 0
        Me.chk_Gitter.Image = CType(resources.GetObject("chk_Gitter.Image"), System.Drawing.Image)
        Me.chk_Gitter.Location = New System.Drawing.Point(664, 8)
        Me.chk_Gitter.Name = "chk_Gitter"
        Me.chk_Gitter.Size = New System.Drawing.Size(25, 25)
        Me.chk_Gitter.TabIndex = 22
        Me.ToolTipController1.SetToolTip(Me.chk_Gitter, "Grid anzeigen")
        Me.chk_Gitter.UseVisualStyleBackColor = True
        Me.chk_Gitter.Visible = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 585)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(980, 1)
        Me.Panel7.TabIndex = 23
        Me.Panel7.Visible = False
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.chk_Filter)
        Me.PanelUEBS.Controls.Add(Me.LabelZAST)
        Me.PanelUEBS.Controls.Add(Me.Lbl_Jahr)
        Me.PanelUEBS.Controls.Add(Me.Lbl_ogV)
        Me.PanelUEBS.Controls.Add(Me.Lbl_Name)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(980, 40)
        Me.PanelUEBS.TabIndex = 24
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
        Me.chk_Filter.Image = My.Resources.Resources.cog
        Me.chk_Filter.Location = New System.Drawing.Point(949, 10)
        Me.chk_Filter.Name = "chk_Filter"
        Me.chk_Filter.Size = New System.Drawing.Size(22, 22)
        Me.chk_Filter.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chk_Filter, "Filter und Einstellungen")
        Me.chk_Filter.UseVisualStyleBackColor = False
        '
        'LabelZAST
        '
        Me.LabelZAST.BackColor = System.Drawing.Color.Transparent
        Me.LabelZAST.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LabelZAST.Location = New System.Drawing.Point(357, 15)
        Me.LabelZAST.Name = "LabelZAST"
        Me.LabelZAST.Size = New System.Drawing.Size(79, 13)
        ToolTipTitleItem1.Text = "Steuerabzug"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = resources.GetString("ToolTipItem1.Text")
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.ToolTipController1.SetSuperTip(Me.LabelZAST, SuperToolTip1)
        Me.LabelZAST.TabIndex = 6
        Me.LabelZAST.Text = "Steuerabzug"
        '
        'Lbl_Jahr
        '
        Me.Lbl_Jahr.AutoSize = True
        Me.Lbl_Jahr.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Jahr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lbl_Jahr.Location = New System.Drawing.Point(215, 15)
        Me.Lbl_Jahr.Name = "Lbl_Jahr"
        Me.Lbl_Jahr.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_Jahr.TabIndex = 5
        Me.Lbl_Jahr.Text = "Jahr xxxx"
        '
        'Lbl_ogV
        '
        Me.Lbl_ogV.AutoSize = True
        Me.Lbl_ogV.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ogV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lbl_ogV.Location = New System.Drawing.Point(271, 15)
        Me.Lbl_ogV.Name = "Lbl_ogV"
        Me.Lbl_ogV.Size = New System.Drawing.Size(80, 13)
        Me.Lbl_ogV.TabIndex = 4
        Me.Lbl_ogV.Text = "(ohne var. E/A)"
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
        'LabelUEBS
        '
        Me.LabelUEBS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(204, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Einnahmen  Ausgaben"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Filter
        '
        Me.Panel_Filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Filter.Controls.Add(Me.Label8)
        Me.Panel_Filter.Controls.Add(Me.LabelT7)
        Me.Panel_Filter.Controls.Add(Me.Label6)
        Me.Panel_Filter.Controls.Add(Me.Label5)
        Me.Panel_Filter.Controls.Add(Me.com_Pers)
        Me.Panel_Filter.Controls.Add(Me.Panel6)
        Me.Panel_Filter.Controls.Add(Me.Panel4)
        Me.Panel_Filter.Controls.Add(Me.Label9)
        Me.Panel_Filter.Controls.Add(Me.PictureBox_close)
        Me.Panel_Filter.Controls.Add(Me.Panel5)
        Me.Panel_Filter.Controls.Add(Me.chk_ohneVarEA)
        Me.Panel_Filter.Controls.Add(Me.chk_ZAST)
        Me.Panel_Filter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filter.Location = New System.Drawing.Point(0, 40)
        Me.Panel_Filter.Name = "Panel_Filter"
        Me.Panel_Filter.Size = New System.Drawing.Size(980, 51)
        Me.Panel_Filter.TabIndex = 25
        Me.Panel_Filter.Visible = False
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(512, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(2, 51)
        Me.Label8.TabIndex = 30
        '
        'LabelT7
        '
        Me.LabelT7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelT7.Location = New System.Drawing.Point(209, 1)
        Me.LabelT7.Name = "LabelT7"
        Me.LabelT7.Size = New System.Drawing.Size(2, 51)
        Me.LabelT7.TabIndex = 29
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(329, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(2, 51)
        Me.Label6.TabIndex = 28
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(420, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(2, 51)
        Me.Label5.TabIndex = 28
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.rad_Details)
        Me.Panel6.Controls.Add(Me.rad_Kategorien)
        Me.Panel6.Location = New System.Drawing.Point(428, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(82, 50)
        Me.Panel6.TabIndex = 20
        '
        'rad_Details
        '
        Me.rad_Details.AutoSize = True
        Me.rad_Details.Checked = True
        Me.rad_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Details.Location = New System.Drawing.Point(3, 7)
        Me.rad_Details.Name = "rad_Details"
        Me.rad_Details.Size = New System.Drawing.Size(57, 17)
        Me.rad_Details.TabIndex = 11
        Me.rad_Details.TabStop = True
        Me.rad_Details.Text = "Details"
        Me.rad_Details.UseVisualStyleBackColor = True
        '
        'rad_Kategorien
        '
        Me.rad_Kategorien.AutoSize = True
        Me.rad_Kategorien.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Kategorien.Location = New System.Drawing.Point(3, 29)
        Me.rad_Kategorien.Name = "rad_Kategorien"
        Me.rad_Kategorien.Size = New System.Drawing.Size(76, 17)
        Me.rad_Kategorien.TabIndex = 12
        Me.rad_Kategorien.TabStop = True
        Me.rad_Kategorien.Text = "Kategorien"
        Me.rad_Kategorien.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.rad_jaehrlich)
        Me.Panel4.Controls.Add(Me.rad_monatlich)
        Me.Panel4.Location = New System.Drawing.Point(337, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(76, 50)
        Me.Panel4.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(779, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 21)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "anzeigen für"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox_close
        '
        Me.PictureBox_close.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_close.Image = CType(resources.GetObject("PictureBox_close.Image"), System.Drawing.Image)
        Me.PictureBox_close.Location = New System.Drawing.Point(948, 0)
        Me.PictureBox_close.Name = "PictureBox_close"
        Me.PictureBox_close.Size = New System.Drawing.Size(30, 31)
        Me.PictureBox_close.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_close.TabIndex = 18
        Me.PictureBox_close.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox_close, "schließen")
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.num_KalJahr)
        Me.Panel5.Controls.Add(Me.rad_KalJahr)
        Me.Panel5.Controls.Add(Me.rad_Tagesdatum)
        Me.Panel5.Location = New System.Drawing.Point(11, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(190, 50)
        Me.Panel5.TabIndex = 5
        '
        'num_KalJahr
        '
        Me.num_KalJahr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num_KalJahr.Location = New System.Drawing.Point(104, 26)
        Me.num_KalJahr.Maximum = New Decimal(New Integer() {2200, 0, 0, 0})
        Me.num_KalJahr.Minimum = New Decimal(New Integer() {2001, 0, 0, 0})
        Me.num_KalJahr.Name = "num_KalJahr"
        Me.num_KalJahr.Size = New System.Drawing.Size(57, 21)
        Me.num_KalJahr.TabIndex = 14
        Me.num_KalJahr.Value = New Decimal(New Integer() {2001, 0, 0, 0})
        '
        'rad_KalJahr
        '
        Me.rad_KalJahr.AutoSize = True
        Me.rad_KalJahr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_KalJahr.Location = New System.Drawing.Point(3, 29)
        Me.rad_KalJahr.Name = "rad_KalJahr"
        Me.rad_KalJahr.Size = New System.Drawing.Size(99, 17)
        ToolTipTitleItem4.Text = "Info Kalenderjahr"
        ToolTipItem2.Appearance.Image = My.Resources.Resources.information
        ToolTipItem2.Appearance.Options.UseImage = True
        ToolTipItem2.Image = My.Resources.Resources.information
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = resources.GetString("ToolTipItem2.Text")
        ToolTipTitleItem2.LeftIndent = 6
        ToolTipTitleItem2.Text = "Nähere Details in der Hilfeseite"
        SuperToolTip2.Items.Add(ToolTipTitleItem4)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        Me.ToolTipController1.SetSuperTip(Me.rad_KalJahr, SuperToolTip2)
        Me.rad_KalJahr.TabIndex = 13
        Me.rad_KalJahr.Text = "für Kalenderjahr"
        Me.rad_KalJahr.UseVisualStyleBackColor = True
        '
        'rad_Tagesdatum
        '
        Me.rad_Tagesdatum.AutoSize = True
        Me.rad_Tagesdatum.Checked = True
        Me.rad_Tagesdatum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Tagesdatum.Location = New System.Drawing.Point(3, 6)
        Me.rad_Tagesdatum.Name = "rad_Tagesdatum"
        Me.rad_Tagesdatum.Size = New System.Drawing.Size(158, 17)
        ToolTipTitleItem6.Text = "Zum Tagesdatum"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Die derzeit aktiven Einnahmen und Ausgaben werden angezeigt. Steuerabzug kann se" & _
            "parat gewählt werden."
        ToolTipTitleItem8.LeftIndent = 6
        ToolTipTitleItem8.Text = "Nöheres siehe Hilfedatei."
        SuperToolTip3.Items.Add(ToolTipTitleItem6)
        SuperToolTip3.Items.Add(ToolTipItem4)
        SuperToolTip3.Items.Add(ToolTipTitleItem8)
        Me.ToolTipController1.SetSuperTip(Me.rad_Tagesdatum, SuperToolTip3)
        Me.rad_Tagesdatum.TabIndex = 12
        Me.rad_Tagesdatum.TabStop = True
        Me.rad_Tagesdatum.Text = "zum Tagesdatum (Standard)"
        Me.rad_Tagesdatum.UseVisualStyleBackColor = True
        '
        'chk_ohneVarEA
        '
        Me.chk_ohneVarEA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ohneVarEA.Location = New System.Drawing.Point(528, 10)
        Me.chk_ohneVarEA.Name = "chk_ohneVarEA"
        Me.chk_ohneVarEA.Size = New System.Drawing.Size(92, 31)
        Me.chk_ohneVarEA.TabIndex = 7
        Me.chk_ohneVarEA.Text = "ohne " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "variable E/A"
        Me.chk_ohneVarEA.UseVisualStyleBackColor = True
        '
        'chk_ZAST
        '
        Me.chk_ZAST.Checked = True
        Me.chk_ZAST.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_ZAST.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ZAST.Location = New System.Drawing.Point(219, 0)
        Me.chk_ZAST.Name = "chk_ZAST"
        Me.chk_ZAST.Size = New System.Drawing.Size(115, 50)
        Me.chk_ZAST.TabIndex = 14
        Me.chk_ZAST.Text = "Abzug von " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ZAST bzw." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Abgeltungssteuer"
        Me.chk_ZAST.UseVisualStyleBackColor = True
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.but_Hilfe)
        Me.Panel_unten.Controls.Add(Me.but_ExcelExport)
        Me.Panel_unten.Controls.Add(Me.but_NeuAusVar)
        Me.Panel_unten.Controls.Add(Me.but_NeuEinVar)
        Me.Panel_unten.Controls.Add(Me.but_NeuEin)
        Me.Panel_unten.Controls.Add(Me.but_NeuAus)
        Me.Panel_unten.Controls.Add(Me.chk_Gitter)
        Me.Panel_unten.Controls.Add(Me.but_Report_EA)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 586)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(980, 40)
        Me.Panel_unten.TabIndex = 26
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
        Me.but_Hilfe.TabIndex = 216
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipController1.SetToolTip(Me.but_Hilfe, "Hilfe")
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_ExcelExport
        '
        Me.but_ExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ExcelExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ExcelExport.FlatAppearance.BorderSize = 0
        Me.but_ExcelExport.Image = My.Resources.Resources.page_excel
        Me.but_ExcelExport.Location = New System.Drawing.Point(922, 8)
        Me.but_ExcelExport.Name = "but_ExcelExport"
        Me.but_ExcelExport.Size = New System.Drawing.Size(50, 25)
        Me.but_ExcelExport.TabIndex = 218
        Me.but_ExcelExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipController1.SetToolTip(Me.but_ExcelExport, "Excel-Export")
        Me.but_ExcelExport.UseVisualStyleBackColor = True
        '
        'but_NeuAusVar
        '
        Me.but_NeuAusVar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_NeuAusVar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuAusVar.ForeColor = System.Drawing.Color.DarkGreen
        Me.but_NeuAusVar.Location = New System.Drawing.Point(419, 8)
        Me.but_NeuAusVar.Name = "but_NeuAusVar"
        Me.but_NeuAusVar.Size = New System.Drawing.Size(140, 25)
        Me.but_NeuAusVar.TabIndex = 30
        Me.but_NeuAusVar.Text = "+ Pauschale für var. Ausg."
        Me.ToolTipController1.SetToolTip(Me.but_NeuAusVar, "Pauschale für variable Ausgaben")
        Me.but_NeuAusVar.UseVisualStyleBackColor = True
        '
        'but_NeuEinVar
        '
        Me.but_NeuEinVar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.but_NeuEinVar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuEinVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_NeuEinVar.ForeColor = System.Drawing.Color.DarkGreen
        Me.but_NeuEinVar.Location = New System.Drawing.Point(273, 8)
        Me.but_NeuEinVar.Name = "but_NeuEinVar"
        Me.but_NeuEinVar.Size = New System.Drawing.Size(140, 25)
        Me.but_NeuEinVar.TabIndex = 29
        Me.but_NeuEinVar.Text = "+ Pauschale für var. Einn."
        Me.ToolTipController1.SetToolTip(Me.but_NeuEinVar, "Pauschale für variable Einnahmen")
        Me.but_NeuEinVar.UseVisualStyleBackColor = True
        '
        'but_NeuEin
        '
        Me.but_NeuEin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuEin.Location = New System.Drawing.Point(41, 8)
        Me.but_NeuEin.Name = "but_NeuEin"
        Me.but_NeuEin.Size = New System.Drawing.Size(110, 25)
        Me.but_NeuEin.TabIndex = 19
        Me.but_NeuEin.Text = "+ regelm. Einnahme"
        Me.ToolTipController1.SetToolTip(Me.but_NeuEin, "neue regelmäßige Einnahme")
        Me.but_NeuEin.UseVisualStyleBackColor = True
        '
        'but_NeuAus
        '
        Me.but_NeuAus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_NeuAus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_NeuAus.Location = New System.Drawing.Point(157, 8)
        Me.but_NeuAus.Name = "but_NeuAus"
        Me.but_NeuAus.Size = New System.Drawing.Size(110, 25)
        Me.but_NeuAus.TabIndex = 20
        Me.but_NeuAus.Text = "+ regelm. Ausgabe"
        Me.ToolTipController1.SetToolTip(Me.but_NeuAus, "neue regelmäßige Ausgabe")
        Me.but_NeuAus.UseVisualStyleBackColor = True
        '
        'but_Report_EA
        '
        Me.but_Report_EA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Report_EA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Report_EA.FlatAppearance.BorderSize = 0
        Me.but_Report_EA.Image = My.Resources.Resources.drucker_pdf
        Me.but_Report_EA.Location = New System.Drawing.Point(866, 8)
        Me.but_Report_EA.Name = "but_Report_EA"
        Me.but_Report_EA.Size = New System.Drawing.Size(50, 25)
        Me.but_Report_EA.TabIndex = 28
        Me.but_Report_EA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipController1.SetToolTip(Me.but_Report_EA, "Drucken / PDF-Export")
        Me.but_Report_EA.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AutoPopDelay = 50000
        Me.ToolTipController1.ToolTipLocation = DevExpress.Utils.ToolTipLocation.TopCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 1000
        Me.ToolTip1.ReshowDelay = 100
        '
        'Form_EinnAusg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(980, 626)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel_Filter)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.Panel_unten)
        Me.HelpProvider1.SetHelpKeyword(Me, "einaus.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Form_EinnAusg"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.Text = "Form_EinnAusg"
        Me.Panel3.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ContextMenuStrip_Einn.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip_Ausg.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.Panel_Filter.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.num_KalJahr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_unten.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents LiV_Einnahmen As System.Windows.Forms.ListView
    Friend WithEvents Bezeichnung As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Ueberschuss As System.Windows.Forms.Label
    Friend WithEvents Lbl_SummeEinnahmen As System.Windows.Forms.Label
    Friend WithEvents lbl_RV1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LiV_Ausgaben As System.Windows.Forms.ListView
    Friend WithEvents Bezeichnung2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Betrag2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Fehlbetrag As System.Windows.Forms.Label
    Friend WithEvents lbl_SummeAusgaben As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_RV2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rad_jaehrlich As System.Windows.Forms.RadioButton
    Friend WithEvents rad_monatlich As System.Windows.Forms.RadioButton
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents chk_Gitter As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip_Einn As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenuStrip_Ausg As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AnzBearbEINToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuRegEinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoeschenEINToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuVarEINToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnzBearbAUSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuRegAusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuVarAusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoeschenAUSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Betrag As System.Windows.Forms.ColumnHeader
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents Lbl_ogV As System.Windows.Forms.Label
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel_Filter As System.Windows.Forms.Panel
    Friend WithEvents PictureBox_close As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rad_Details As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Kategorien As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents but_NeuEin As System.Windows.Forms.Button
    Friend WithEvents but_NeuAus As System.Windows.Forms.Button
    Friend WithEvents but_NeuAusVar As System.Windows.Forms.Button
    Friend WithEvents but_NeuEinVar As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents rad_Tagesdatum As System.Windows.Forms.RadioButton
    Friend WithEvents rad_KalJahr As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl_Jahr As System.Windows.Forms.Label
    Friend WithEvents chk_ZAST As System.Windows.Forms.CheckBox
    Friend WithEvents LabelZAST As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents num_KalJahr As System.Windows.Forms.NumericUpDown
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_Report_EA As System.Windows.Forms.Button
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents but_ExcelExport As System.Windows.Forms.Button
    Friend WithEvents chk_ohneVarEA As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LabelT7 As System.Windows.Forms.Label
End Class
