<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Freistellungsauftraege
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Freistellungsauftraege))
        Me.DGV2 = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.but_Loeschen = New System.Windows.Forms.Button
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_Info = New System.Windows.Forms.Button
        Me.but_Aendern = New System.Windows.Forms.Button
        Me.but_neu = New System.Windows.Forms.Button
        Me.Panel_Mi = New System.Windows.Forms.Panel
        Me.Panel_Mi_O = New System.Windows.Forms.Panel
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÄndernToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel_Mi_U = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelUEBS.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel_Mi.SuspendLayout()
        Me.Panel_Mi_O.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel_Mi_U.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGV2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGV2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Enabled = False
        Me.DGV2.EnableHeadersVisualStyles = False
        Me.DGV2.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV2.Location = New System.Drawing.Point(15, 36)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV2.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV2.RowTemplate.ReadOnly = True
        Me.DGV2.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(393, 156)
        Me.DGV2.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(205, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Gesamtbetrag pro Person, Ehepaar"
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.Location = New System.Drawing.Point(173, 8)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(60, 24)
        Me.but_Loeschen.TabIndex = 4
        Me.but_Loeschen.Text = "löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(834, 40)
        Me.PanelUEBS.TabIndex = 30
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
        Me.LabelUEBS.Text = " Freistellungsaufträge"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel4.Controls.Add(Me.but_Hilfe)
        Me.Panel4.Controls.Add(Me.but_Info)
        Me.Panel4.Controls.Add(Me.but_Aendern)
        Me.Panel4.Controls.Add(Me.but_neu)
        Me.Panel4.Controls.Add(Me.but_Loeschen)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 620)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(834, 40)
        Me.Panel4.TabIndex = 31
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.but_Hilfe, "verb.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.but_Hilfe, System.Windows.Forms.HelpNavigator.Topic)
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(8, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.HelpProvider1.SetShowHelp(Me.but_Hilfe, True)
        Me.but_Hilfe.Size = New System.Drawing.Size(27, 25)
        Me.but_Hilfe.TabIndex = 217
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_Info
        '
        Me.but_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Info.BackgroundImage = CType(resources.GetObject("but_Info.BackgroundImage"), System.Drawing.Image)
        Me.but_Info.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.but_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Info.Location = New System.Drawing.Point(766, 8)
        Me.but_Info.Name = "but_Info"
        Me.but_Info.Size = New System.Drawing.Size(60, 25)
        Me.but_Info.TabIndex = 30
        Me.but_Info.TabStop = False
        Me.but_Info.Text = "    Infos"
        Me.but_Info.UseVisualStyleBackColor = True
        '
        'but_Aendern
        '
        Me.but_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Aendern.Location = New System.Drawing.Point(107, 8)
        Me.but_Aendern.Name = "but_Aendern"
        Me.but_Aendern.Size = New System.Drawing.Size(60, 24)
        Me.but_Aendern.TabIndex = 24
        Me.but_Aendern.Text = "ändern"
        Me.but_Aendern.UseVisualStyleBackColor = True
        '
        'but_neu
        '
        Me.but_neu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_neu.Location = New System.Drawing.Point(41, 8)
        Me.but_neu.Name = "but_neu"
        Me.but_neu.Size = New System.Drawing.Size(60, 24)
        Me.but_neu.TabIndex = 23
        Me.but_neu.Text = "neu"
        Me.but_neu.UseVisualStyleBackColor = True
        '
        'Panel_Mi
        '
        Me.Panel_Mi.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Mi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel_Mi.Controls.Add(Me.Panel_Mi_O)
        Me.Panel_Mi.Controls.Add(Me.Panel_Mi_U)
        Me.Panel_Mi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Mi.Location = New System.Drawing.Point(0, 40)
        Me.Panel_Mi.Name = "Panel_Mi"
        Me.Panel_Mi.Size = New System.Drawing.Size(834, 580)
        Me.Panel_Mi.TabIndex = 32
        '
        'Panel_Mi_O
        '
        Me.Panel_Mi_O.Controls.Add(Me.DGV1)
        Me.Panel_Mi_O.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Mi_O.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Mi_O.Name = "Panel_Mi_O"
        Me.Panel_Mi_O.Size = New System.Drawing.Size(830, 370)
        Me.Panel_Mi_O.TabIndex = 4
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV1.Location = New System.Drawing.Point(15, 15)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV1.Size = New System.Drawing.Size(805, 349)
        Me.DGV1.TabIndex = 4
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÄndernToolStripMenuItem1, Me.NeuAnlegenToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(142, 70)
        '
        'ÄndernToolStripMenuItem1
        '
        Me.ÄndernToolStripMenuItem1.Image = CType(resources.GetObject("ÄndernToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ÄndernToolStripMenuItem1.Name = "ÄndernToolStripMenuItem1"
        Me.ÄndernToolStripMenuItem1.Size = New System.Drawing.Size(141, 22)
        Me.ÄndernToolStripMenuItem1.Text = "Ändern"
        '
        'NeuAnlegenToolStripMenuItem
        '
        Me.NeuAnlegenToolStripMenuItem.Image = CType(resources.GetObject("NeuAnlegenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NeuAnlegenToolStripMenuItem.Name = "NeuAnlegenToolStripMenuItem"
        Me.NeuAnlegenToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.NeuAnlegenToolStripMenuItem.Text = "Neu anlegen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = CType(resources.GetObject("LöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'Panel_Mi_U
        '
        Me.Panel_Mi_U.Controls.Add(Me.Label3)
        Me.Panel_Mi_U.Controls.Add(Me.Label2)
        Me.Panel_Mi_U.Controls.Add(Me.DGV2)
        Me.Panel_Mi_U.Controls.Add(Me.Label1)
        Me.Panel_Mi_U.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Mi_U.Location = New System.Drawing.Point(0, 370)
        Me.Panel_Mi_U.Name = "Panel_Mi_U"
        Me.Panel_Mi_U.Size = New System.Drawing.Size(830, 206)
        Me.Panel_Mi_U.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(442, 179)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(361, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Das Programm überprüft keine Höchstbeträge von Freistellungsaufträgen."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(225, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(183, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "(unabhängig von Gültigkeitsdaten)"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'Form_Freistellungsauftraege
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(834, 660)
        Me.Controls.Add(Me.Panel_Mi)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.PanelUEBS)
        Me.HelpProvider1.SetHelpKeyword(Me, "fsta.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Form_Freistellungsauftraege"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Freistellungsaufträge"
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelUEBS.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel_Mi.ResumeLayout(False)
        Me.Panel_Mi_O.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel_Mi_U.ResumeLayout(False)
        Me.Panel_Mi_U.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents but_Aendern As System.Windows.Forms.Button
    Friend WithEvents but_neu As System.Windows.Forms.Button
    Friend WithEvents Panel_Mi As System.Windows.Forms.Panel
    Friend WithEvents but_Info As System.Windows.Forms.Button
    Friend WithEvents Panel_Mi_U As System.Windows.Forms.Panel
    Friend WithEvents Panel_Mi_O As System.Windows.Forms.Panel
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ÄndernToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuAnlegenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
End Class
