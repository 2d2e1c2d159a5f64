<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Gesamtdokument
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Gesamtdokument))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Deckblatt")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Persönliche Daten")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vermögen + Verbindlichkeiten")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vermögen")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Verbindlichkeiten")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vermögen Verbindlichkeiten  Details")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Anlagediagramm")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Risikoklassen")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Liquidität")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Verwendungszweck")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Renditen")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Assetklassen 1")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Assetklassen 2")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vermögensentwicklung 1 (Chart)")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vermögensentwicklung 2 (Chart)")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vermögensentwicklung (Zahlen)")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vermögen Verbindlichkeiten", New System.Windows.Forms.TreeNode() {TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7, TreeNode8, TreeNode9, TreeNode10, TreeNode11, TreeNode12, TreeNode13, TreeNode14, TreeNode15, TreeNode16})
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Einnahmen Ausgaben monatl. (nach ZAST/AbgSt,Soli)")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Einnahmen Ausgaben monatl. (brutto)")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Einnahmen Ausgaben jährlich (nach ZAST/AbgSt,Soli)")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Einnahmen Ausgaben jährlich (brutto)")
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Freistellungsaufträge")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Einnahmen u. Ausgaben", New System.Windows.Forms.TreeNode() {TreeNode18, TreeNode19, TreeNode20, TreeNode21, TreeNode22})
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Termine")
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Verträge nach Vertragsart")
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Verträge nach Vertragspartner")
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Versicherungen")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vertragspartner")
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vertraege", New System.Windows.Forms.TreeNode() {TreeNode25, TreeNode26, TreeNode27, TreeNode28})
        Me.LabelHW = New System.Windows.Forms.Label
        Me.com_Pers = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.but_SetLoeschen = New System.Windows.Forms.Button
        Me.but_SetAnlegen = New System.Windows.Forms.Button
        Me.but_ReportDesign_PersDaten = New System.Windows.Forms.Button
        Me.but_ReportDesign_Deckblatt = New System.Windows.Forms.Button
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Com_DocWahl = New System.Windows.Forms.ComboBox
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.rad_newWindow = New System.Windows.Forms.RadioButton
        Me.rad_ThisWindow = New System.Windows.Forms.RadioButton
        Me.but_BildErstellen = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_OK = New System.Windows.Forms.Button
        Me.txt_ZusTextDeckblatt = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelHW
        '
        Me.LabelHW.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelHW.Location = New System.Drawing.Point(519, 596)
        Me.LabelHW.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelHW.Name = "LabelHW"
        Me.LabelHW.Size = New System.Drawing.Size(523, 16)
        Me.LabelHW.TabIndex = 226
        Me.LabelHW.Text = "Dokumente werden erstellt. Bitte warten ..."
        Me.LabelHW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelHW.Visible = False
        '
        'com_Pers
        '
        Me.com_Pers.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Pers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_Pers.FormattingEnabled = True
        Me.com_Pers.Location = New System.Drawing.Point(647, 210)
        Me.com_Pers.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.com_Pers.Name = "com_Pers"
        Me.com_Pers.Size = New System.Drawing.Size(393, 25)
        Me.com_Pers.TabIndex = 223
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(489, 116)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(600, 46)
        Me.Label3.TabIndex = 220
        Me.Label3.Text = "Erstellen Sie eine Dokumentenvoransicht mit den gewählten Inhalten. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sie können das Dokument im gewünschten Format" & _
            " speichern oder ausdrucken."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(149, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Wählen Sie die Inhalte"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(519, 615)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(523, 23)
        Me.ProgressBar1.TabIndex = 225
        Me.ProgressBar1.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(644, 191)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 17)
        Me.Label1.TabIndex = 222
        Me.Label1.Text = "Für"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TreeView1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 98)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(481, 641)
        Me.Panel1.TabIndex = 219
        '
        'TreeView1
        '
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeView1.CheckBoxes = True
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.Name = "deckblatt"
        TreeNode1.Text = "Deckblatt"
        TreeNode2.Name = "persdaten"
        TreeNode2.Text = "Persönliche Daten"
        TreeNode3.Name = "vv"
        TreeNode3.Text = "Vermögen + Verbindlichkeiten"
        TreeNode4.Name = "vermoegen"
        TreeNode4.Text = "Vermögen"
        TreeNode5.Name = "verbindlichkeiten"
        TreeNode5.Text = "Verbindlichkeiten"
        TreeNode6.Name = "VermVerbDetails"
        TreeNode6.Text = "Vermögen Verbindlichkeiten  Details"
        TreeNode7.Name = "Anlagediagramm"
        TreeNode7.Text = "Anlagediagramm"
        TreeNode8.Name = "VV_Sicherheit"
        TreeNode8.Text = "Risikoklassen"
        TreeNode9.Name = "VV_Verfuegbarkeit"
        TreeNode9.Text = "Liquidität"
        TreeNode10.Name = "VV_Verwendungszweck"
        TreeNode10.Text = "Verwendungszweck"
        TreeNode11.Name = "VV_Rendite"
        TreeNode11.Text = "Renditen"
        TreeNode12.Name = "Assetklassen 1"
        TreeNode12.Text = "Assetklassen 1"
        TreeNode13.Name = "Assetklassen 2"
        TreeNode13.Text = "Assetklassen 2"
        TreeNode14.Name = "vermentw1_chart"
        TreeNode14.Text = "Vermögensentwicklung 1 (Chart)"
        TreeNode15.Name = "VermEntw_Chart"
        TreeNode15.Text = "Vermögensentwicklung 2 (Chart)"
        TreeNode16.Name = "VermEntw_Zahlen"
        TreeNode16.Text = "Vermögensentwicklung (Zahlen)"
        TreeNode17.Name = "xVV"
        TreeNode17.Text = "Vermögen Verbindlichkeiten"
        TreeNode18.Name = "ea_netto_mon"
        TreeNode18.Text = "Einnahmen Ausgaben monatl. (nach ZAST/AbgSt,Soli)"
        TreeNode19.Name = "ea_brutto_mon"
        TreeNode19.Text = "Einnahmen Ausgaben monatl. (brutto)"
        TreeNode20.Name = "ea_netto_jahr"
        TreeNode20.Text = "Einnahmen Ausgaben jährlich (nach ZAST/AbgSt,Soli)"
        TreeNode21.Name = "ea_brutto_jahr"
        TreeNode21.Text = "Einnahmen Ausgaben jährlich (brutto)"
        TreeNode22.Name = "ea_fsta"
        TreeNode22.Text = "Freistellungsaufträge"
        TreeNode23.Name = "xEA"
        TreeNode23.Text = "Einnahmen u. Ausgaben"
        TreeNode24.Name = "tt"
        TreeNode24.Text = "Termine"
        TreeNode25.Name = "v_kat"
        TreeNode25.Text = "Verträge nach Vertragsart"
        TreeNode26.Name = "v_vp"
        TreeNode26.Text = "Verträge nach Vertragspartner"
        TreeNode27.Name = "v_versicherungen"
        TreeNode27.Text = "Versicherungen"
        TreeNode28.Name = "v_vertragspartner"
        TreeNode28.Text = "Vertragspartner"
        TreeNode29.Name = "xV"
        TreeNode29.Text = "Vertraege"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode17, TreeNode23, TreeNode24, TreeNode29})
        Me.TreeView1.ShowRootLines = False
        Me.TreeView1.Size = New System.Drawing.Size(481, 641)
        Me.TreeView1.TabIndex = 44
        '
        'LabelUEBS
        '
        Me.LabelUEBS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(7, 6)
        Me.LabelUEBS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(707, 37)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = "Gesamtdokument erstellen"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel5.Controls.Add(Me.but_SetLoeschen)
        Me.Panel5.Controls.Add(Me.but_SetAnlegen)
        Me.Panel5.Controls.Add(Me.but_ReportDesign_PersDaten)
        Me.Panel5.Controls.Add(Me.but_ReportDesign_Deckblatt)
        Me.Panel5.Controls.Add(Me.but_Hilfe)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 739)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1100, 49)
        Me.Panel5.TabIndex = 218
        '
        'but_SetLoeschen
        '
        Me.but_SetLoeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_SetLoeschen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_SetLoeschen.Image = My.Resources.Resources.DeleteHS
        Me.but_SetLoeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_SetLoeschen.Location = New System.Drawing.Point(185, 10)
        Me.but_SetLoeschen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_SetLoeschen.Name = "but_SetLoeschen"
        Me.but_SetLoeschen.Size = New System.Drawing.Size(116, 31)
        Me.but_SetLoeschen.TabIndex = 233
        Me.but_SetLoeschen.Text = "Set löschen"
        Me.but_SetLoeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_SetLoeschen.UseVisualStyleBackColor = True
        '
        'but_SetAnlegen
        '
        Me.but_SetAnlegen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_SetAnlegen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_SetAnlegen.Image = CType(resources.GetObject("but_SetAnlegen.Image"), System.Drawing.Image)
        Me.but_SetAnlegen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_SetAnlegen.Location = New System.Drawing.Point(55, 10)
        Me.but_SetAnlegen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_SetAnlegen.Name = "but_SetAnlegen"
        Me.but_SetAnlegen.Size = New System.Drawing.Size(123, 31)
        Me.but_SetAnlegen.TabIndex = 232
        Me.but_SetAnlegen.Text = "Set anlegen"
        Me.but_SetAnlegen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_SetAnlegen.UseVisualStyleBackColor = True
        '
        'but_ReportDesign_PersDaten
        '
        Me.but_ReportDesign_PersDaten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ReportDesign_PersDaten.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ReportDesign_PersDaten.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_ReportDesign_PersDaten.Location = New System.Drawing.Point(721, 10)
        Me.but_ReportDesign_PersDaten.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_ReportDesign_PersDaten.Name = "but_ReportDesign_PersDaten"
        Me.but_ReportDesign_PersDaten.Size = New System.Drawing.Size(180, 28)
        Me.but_ReportDesign_PersDaten.TabIndex = 231
        Me.but_ReportDesign_PersDaten.Text = "ReportDesign PersDaten"
        Me.but_ReportDesign_PersDaten.UseVisualStyleBackColor = True
        Me.but_ReportDesign_PersDaten.Visible = False
        '
        'but_ReportDesign_Deckblatt
        '
        Me.but_ReportDesign_Deckblatt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ReportDesign_Deckblatt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ReportDesign_Deckblatt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_ReportDesign_Deckblatt.Location = New System.Drawing.Point(909, 11)
        Me.but_ReportDesign_Deckblatt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_ReportDesign_Deckblatt.Name = "but_ReportDesign_Deckblatt"
        Me.but_ReportDesign_Deckblatt.Size = New System.Drawing.Size(180, 28)
        Me.but_ReportDesign_Deckblatt.TabIndex = 230
        Me.but_ReportDesign_Deckblatt.Text = "ReportDesign Deckblatt"
        Me.but_ReportDesign_Deckblatt.UseVisualStyleBackColor = True
        Me.but_ReportDesign_Deckblatt.Visible = False
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(11, 10)
        Me.but_Hilfe.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(36, 31)
        Me.but_Hilfe.TabIndex = 217
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Com_DocWahl)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 49)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1100, 49)
        Me.Panel3.TabIndex = 221
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(224, 16)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 17)
        Me.Label5.TabIndex = 225
        Me.Label5.Text = "Set:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Com_DocWahl
        '
        Me.Com_DocWahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Com_DocWahl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Com_DocWahl.FormattingEnabled = True
        Me.Com_DocWahl.Location = New System.Drawing.Point(260, 11)
        Me.Com_DocWahl.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Com_DocWahl.Name = "Com_DocWahl"
        Me.Com_DocWahl.Size = New System.Drawing.Size(220, 25)
        Me.Com_DocWahl.TabIndex = 224
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(1100, 49)
        Me.PanelUEBS.TabIndex = 217
        '
        'rad_newWindow
        '
        Me.rad_newWindow.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rad_newWindow.AutoSize = True
        Me.rad_newWindow.Checked = True
        Me.rad_newWindow.Location = New System.Drawing.Point(648, 390)
        Me.rad_newWindow.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rad_newWindow.Name = "rad_newWindow"
        Me.rad_newWindow.Size = New System.Drawing.Size(269, 21)
        Me.rad_newWindow.TabIndex = 227
        Me.rad_newWindow.TabStop = True
        Me.rad_newWindow.Text = "Dokument in neuem Fenster anzeigen"
        Me.rad_newWindow.UseVisualStyleBackColor = True
        '
        'rad_ThisWindow
        '
        Me.rad_ThisWindow.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rad_ThisWindow.AutoSize = True
        Me.rad_ThisWindow.Location = New System.Drawing.Point(648, 418)
        Me.rad_ThisWindow.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rad_ThisWindow.Name = "rad_ThisWindow"
        Me.rad_ThisWindow.Size = New System.Drawing.Size(271, 21)
        Me.rad_ThisWindow.TabIndex = 228
        Me.rad_ThisWindow.Text = "Dokument in diesem Fenster anzeigen"
        Me.rad_ThisWindow.UseVisualStyleBackColor = True
        '
        'but_BildErstellen
        '
        Me.but_BildErstellen.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.but_BildErstellen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_BildErstellen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_BildErstellen.Location = New System.Drawing.Point(493, 708)
        Me.but_BildErstellen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_BildErstellen.Name = "but_BildErstellen"
        Me.but_BildErstellen.Size = New System.Drawing.Size(131, 28)
        Me.but_BildErstellen.TabIndex = 229
        Me.but_BildErstellen.Text = "Test BildErstellen"
        Me.but_BildErstellen.UseVisualStyleBackColor = True
        Me.but_BildErstellen.Visible = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'but_OK
        '
        Me.but_OK.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Image = My.Resources.Resources.tick
        Me.but_OK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_OK.Location = New System.Drawing.Point(648, 480)
        Me.but_OK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(272, 46)
        Me.but_OK.TabIndex = 224
        Me.but_OK.Text = "Dokument erstellen"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'txt_ZusTextDeckblatt
        '
        Me.txt_ZusTextDeckblatt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txt_ZusTextDeckblatt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ZusTextDeckblatt.Location = New System.Drawing.Point(647, 298)
        Me.txt_ZusTextDeckblatt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt_ZusTextDeckblatt.MaxLength = 255
        Me.txt_ZusTextDeckblatt.Multiline = True
        Me.txt_ZusTextDeckblatt.Name = "txt_ZusTextDeckblatt"
        Me.txt_ZusTextDeckblatt.Size = New System.Drawing.Size(393, 69)
        Me.txt_ZusTextDeckblatt.TabIndex = 230
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(644, 278)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(224, 17)
        Me.Label4.TabIndex = 231
        Me.Label4.Text = "Zusätzliche Angabe auf Deckblatt:"
        '
        'Form_Gesamtdokument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1100, 788)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_ZusTextDeckblatt)
        Me.Controls.Add(Me.but_BildErstellen)
        Me.Controls.Add(Me.rad_ThisWindow)
        Me.Controls.Add(Me.rad_newWindow)
        Me.Controls.Add(Me.LabelHW)
        Me.Controls.Add(Me.com_Pers)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.but_OK)
        Me.HelpProvider1.SetHelpKeyword(Me, "gesamtdokument.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Form_Gesamtdokument"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Form_Gesamtdokument"
        Me.Panel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PanelUEBS.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelHW As System.Windows.Forms.Label
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents rad_newWindow As System.Windows.Forms.RadioButton
    Friend WithEvents rad_ThisWindow As System.Windows.Forms.RadioButton
    Friend WithEvents but_BildErstellen As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents but_ReportDesign_Deckblatt As System.Windows.Forms.Button
    Friend WithEvents but_ReportDesign_PersDaten As System.Windows.Forms.Button
    Friend WithEvents txt_ZusTextDeckblatt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Com_DocWahl As System.Windows.Forms.ComboBox
    Friend WithEvents but_SetLoeschen As System.Windows.Forms.Button
    Friend WithEvents but_SetAnlegen As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
