<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Vertragspartner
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Vertragspartner))
        Me.ToolStrip_Filter = New System.Windows.Forms.ToolStrip
        Me.TSB_Ausblenden = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSplitButton_Filter = New System.Windows.Forms.ToolStripSplitButton
        Me.AlleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BankenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VersicherungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DGV_VP = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.ÄndernToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.but_Repot = New System.Windows.Forms.Button
        Me.but_Neu = New System.Windows.Forms.Button
        Me.but_Aendern = New System.Windows.Forms.Button
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.but_Anzeigen = New System.Windows.Forms.Button
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.Chk_nurKunde = New System.Windows.Forms.CheckBox
        Me.chk_Filter = New System.Windows.Forms.CheckBox
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.but_ExcelExport = New System.Windows.Forms.Button
        Me.ToolStrip_Filter.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGV_VP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel_unten.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip_Filter
        '
        Me.ToolStrip_Filter.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip_Filter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Ausblenden, Me.ToolStripSeparator4, Me.ToolStripLabel5, Me.ToolStripSplitButton_Filter})
        Me.ToolStrip_Filter.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip_Filter.Name = "ToolStrip_Filter"
        Me.ToolStrip_Filter.ShowItemToolTips = False
        Me.ToolStrip_Filter.Size = New System.Drawing.Size(1112, 31)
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
        Me.TSB_Ausblenden.Size = New System.Drawing.Size(89, 28)
        Me.TSB_Ausblenden.Text = "ausblenden"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(53, 28)
        Me.ToolStripLabel5.Text = "  Filter:"
        '
        'ToolStripSplitButton_Filter
        '
        Me.ToolStripSplitButton_Filter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton_Filter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlleToolStripMenuItem, Me.BankenToolStripMenuItem, Me.VersicherungenToolStripMenuItem})
        Me.ToolStripSplitButton_Filter.Image = CType(resources.GetObject("ToolStripSplitButton_Filter.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton_Filter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton_Filter.Name = "ToolStripSplitButton_Filter"
        Me.ToolStripSplitButton_Filter.Size = New System.Drawing.Size(129, 28)
        Me.ToolStripSplitButton_Filter.Text = "bitte auswählen"
        '
        'AlleToolStripMenuItem
        '
        Me.AlleToolStripMenuItem.Name = "AlleToolStripMenuItem"
        Me.AlleToolStripMenuItem.Size = New System.Drawing.Size(178, 24)
        Me.AlleToolStripMenuItem.Text = "alle"
        '
        'BankenToolStripMenuItem
        '
        Me.BankenToolStripMenuItem.Name = "BankenToolStripMenuItem"
        Me.BankenToolStripMenuItem.Size = New System.Drawing.Size(178, 24)
        Me.BankenToolStripMenuItem.Text = "Banken"
        '
        'VersicherungenToolStripMenuItem
        '
        Me.VersicherungenToolStripMenuItem.Name = "VersicherungenToolStripMenuItem"
        Me.VersicherungenToolStripMenuItem.Size = New System.Drawing.Size(178, 24)
        Me.VersicherungenToolStripMenuItem.Text = "Versicherungen"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.Controls.Add(Me.DGV_VP)
        Me.Panel1.Controls.Add(Me.Panel_unten)
        Me.Panel1.Controls.Add(Me.ToolStrip_Filter)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 49)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1112, 762)
        Me.Panel1.TabIndex = 13
        '
        'DGV_VP
        '
        Me.DGV_VP.AllowUserToAddRows = False
        Me.DGV_VP.AllowUserToDeleteRows = False
        Me.DGV_VP.AllowUserToResizeRows = False
        Me.DGV_VP.BackgroundColor = System.Drawing.Color.White
        Me.DGV_VP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_VP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_VP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_VP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV_VP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_VP.Location = New System.Drawing.Point(0, 0)
        Me.DGV_VP.Margin = New System.Windows.Forms.Padding(4)
        Me.DGV_VP.MultiSelect = False
        Me.DGV_VP.Name = "DGV_VP"
        Me.DGV_VP.ReadOnly = True
        Me.DGV_VP.RowHeadersVisible = False
        Me.DGV_VP.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_VP.RowTemplate.Height = 24
        Me.DGV_VP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_VP.ShowCellToolTips = False
        Me.DGV_VP.Size = New System.Drawing.Size(1112, 713)
        Me.DGV_VP.TabIndex = 1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnzeigenToolStripMenuItem, Me.ÄndernToolStripMenuItem, Me.ÄndernToolStripMenuItem1, Me.NeuAnlegenToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(163, 106)
        '
        'AnzeigenToolStripMenuItem
        '
        Me.AnzeigenToolStripMenuItem.Image = CType(resources.GetObject("AnzeigenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AnzeigenToolStripMenuItem.Name = "AnzeigenToolStripMenuItem"
        Me.AnzeigenToolStripMenuItem.Size = New System.Drawing.Size(162, 24)
        Me.AnzeigenToolStripMenuItem.Text = "Anzeigen"
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(159, 6)
        '
        'ÄndernToolStripMenuItem1
        '
        Me.ÄndernToolStripMenuItem1.Image = CType(resources.GetObject("ÄndernToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ÄndernToolStripMenuItem1.Name = "ÄndernToolStripMenuItem1"
        Me.ÄndernToolStripMenuItem1.Size = New System.Drawing.Size(162, 24)
        Me.ÄndernToolStripMenuItem1.Text = "Ändern"
        '
        'NeuAnlegenToolStripMenuItem
        '
        Me.NeuAnlegenToolStripMenuItem.Image = CType(resources.GetObject("NeuAnlegenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NeuAnlegenToolStripMenuItem.Name = "NeuAnlegenToolStripMenuItem"
        Me.NeuAnlegenToolStripMenuItem.Size = New System.Drawing.Size(162, 24)
        Me.NeuAnlegenToolStripMenuItem.Text = "Neu anlegen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = CType(resources.GetObject("LöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(162, 24)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'Panel_unten
        '
        Me.Panel_unten.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_unten.Controls.Add(Me.but_ExcelExport)
        Me.Panel_unten.Controls.Add(Me.but_Repot)
        Me.Panel_unten.Controls.Add(Me.but_Neu)
        Me.Panel_unten.Controls.Add(Me.but_Aendern)
        Me.Panel_unten.Controls.Add(Me.but_Loeschen)
        Me.Panel_unten.Controls.Add(Me.but_Anzeigen)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 713)
        Me.Panel_unten.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(1112, 49)
        Me.Panel_unten.TabIndex = 29
        '
        'but_Repot
        '
        Me.but_Repot.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Repot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Repot.Image = My.Resources.Resources.drucker_pdf
        Me.but_Repot.Location = New System.Drawing.Point(957, 10)
        Me.but_Repot.Margin = New System.Windows.Forms.Padding(4)
        Me.but_Repot.Name = "but_Repot"
        Me.but_Repot.Size = New System.Drawing.Size(67, 31)
        Me.but_Repot.TabIndex = 32
        Me.but_Repot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Repot.UseVisualStyleBackColor = True
        '
        'but_Neu
        '
        Me.but_Neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Neu.Location = New System.Drawing.Point(240, 10)
        Me.but_Neu.Margin = New System.Windows.Forms.Padding(4)
        Me.but_Neu.Name = "but_Neu"
        Me.but_Neu.Size = New System.Drawing.Size(107, 31)
        Me.but_Neu.TabIndex = 31
        Me.but_Neu.Text = "Neu anlegen"
        Me.but_Neu.UseVisualStyleBackColor = True
        '
        'but_Aendern
        '
        Me.but_Aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Aendern.Location = New System.Drawing.Point(125, 10)
        Me.but_Aendern.Margin = New System.Windows.Forms.Padding(4)
        Me.but_Aendern.Name = "but_Aendern"
        Me.but_Aendern.Size = New System.Drawing.Size(107, 31)
        Me.but_Aendern.TabIndex = 30
        Me.but_Aendern.Text = "Ändern"
        Me.but_Aendern.UseVisualStyleBackColor = True
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.Location = New System.Drawing.Point(355, 10)
        Me.but_Loeschen.Margin = New System.Windows.Forms.Padding(4)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(107, 31)
        Me.but_Loeschen.TabIndex = 29
        Me.but_Loeschen.Text = "Löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'but_Anzeigen
        '
        Me.but_Anzeigen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Anzeigen.Location = New System.Drawing.Point(11, 10)
        Me.but_Anzeigen.Margin = New System.Windows.Forms.Padding(4)
        Me.but_Anzeigen.Name = "but_Anzeigen"
        Me.but_Anzeigen.Size = New System.Drawing.Size(107, 31)
        Me.but_Anzeigen.TabIndex = 19
        Me.but_Anzeigen.Text = "Anzeigen"
        Me.but_Anzeigen.UseVisualStyleBackColor = True
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.Chk_nurKunde)
        Me.PanelUEBS.Controls.Add(Me.chk_Filter)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(1112, 49)
        Me.PanelUEBS.TabIndex = 28
        '
        'Chk_nurKunde
        '
        Me.Chk_nurKunde.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chk_nurKunde.AutoSize = True
        Me.Chk_nurKunde.BackColor = System.Drawing.Color.Transparent
        Me.Chk_nurKunde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chk_nurKunde.ForeColor = System.Drawing.Color.White
        Me.Chk_nurKunde.Location = New System.Drawing.Point(809, 17)
        Me.Chk_nurKunde.Margin = New System.Windows.Forms.Padding(4)
        Me.Chk_nurKunde.Name = "Chk_nurKunde"
        Me.Chk_nurKunde.Size = New System.Drawing.Size(235, 21)
        Me.Chk_nurKunde.TabIndex = 4
        Me.Chk_nurKunde.Text = "nur Vertragspartner des Kunden"
        Me.Chk_nurKunde.UseVisualStyleBackColor = False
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
        Me.chk_Filter.Location = New System.Drawing.Point(1078, 17)
        Me.chk_Filter.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_Filter.Name = "chk_Filter"
        Me.chk_Filter.Size = New System.Drawing.Size(22, 22)
        Me.chk_Filter.TabIndex = 3
        Me.chk_Filter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_Filter.UseVisualStyleBackColor = False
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
        Me.LabelUEBS.Size = New System.Drawing.Size(540, 37)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Vertragspartner"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'but_ExcelExport
        '
        Me.but_ExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ExcelExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ExcelExport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.but_ExcelExport.Image = My.Resources.Resources.page_excel
        Me.but_ExcelExport.Location = New System.Drawing.Point(1032, 10)
        Me.but_ExcelExport.Margin = New System.Windows.Forms.Padding(4)
        Me.but_ExcelExport.Name = "but_ExcelExport"
        Me.but_ExcelExport.Size = New System.Drawing.Size(67, 31)
        Me.but_ExcelExport.TabIndex = 220
        Me.but_ExcelExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_ExcelExport.UseVisualStyleBackColor = True
        '
        'Form_Vertragspartner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1112, 811)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelUEBS)
        Me.HelpProvider1.SetHelpKeyword(Me, "vpliste.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form_Vertragspartner"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "VermögensBilanz"
        Me.ToolStrip_Filter.ResumeLayout(False)
        Me.ToolStrip_Filter.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGV_VP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel_unten.ResumeLayout(False)
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStrip_Filter As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Ausblenden As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSplitButton_Filter As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÄndernToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuAnlegenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÄndernToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV_VP As System.Windows.Forms.DataGridView
    Friend WithEvents AlleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents but_Aendern As System.Windows.Forms.Button
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents but_Anzeigen As System.Windows.Forms.Button
    Friend WithEvents but_Neu As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents VersicherungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Chk_nurKunde As System.Windows.Forms.CheckBox
    Friend WithEvents but_Repot As System.Windows.Forms.Button
    Friend WithEvents but_ExcelExport As System.Windows.Forms.Button
End Class
