<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class Form_HHEinAus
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
        Me.but_NeuAusgabe = New System.Windows.Forms.Button
        Me.but_neueEinnahmen = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.DGV_Einnahmen = New System.Windows.Forms.DataGridView
        Me.ContextMenuStripEIN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnzeigenBearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.NeuAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Lbl_SummeEinnahmen = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.DGV_Ausgaben = New System.Windows.Forms.DataGridView
        Me.ContextMenuStripAUS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnzeigenBearbeitenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.NeuAnlegenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbl_SummeAusgaben = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.but_AusO = New System.Windows.Forms.Button
        Me.but_EinO = New System.Windows.Forms.Button
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_LLPrint = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel3.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DGV_Einnahmen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripEIN.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGV_Ausgaben, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripAUS.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'but_NeuAusgabe
        '
        Me.but_NeuAusgabe.Image = My.Resources.Resources.delete
        Me.but_NeuAusgabe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_NeuAusgabe.Location = New System.Drawing.Point(185, 8)
        Me.but_NeuAusgabe.Name = "but_NeuAusgabe"
        Me.but_NeuAusgabe.Size = New System.Drawing.Size(138, 24)
        Me.but_NeuAusgabe.TabIndex = 24
        Me.but_NeuAusgabe.Text = "neue  Ausgaben"
        Me.but_NeuAusgabe.UseVisualStyleBackColor = True
        '
        'but_neueEinnahmen
        '
        Me.but_neueEinnahmen.Image = My.Resources.Resources.add
        Me.but_neueEinnahmen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_neueEinnahmen.Location = New System.Drawing.Point(41, 8)
        Me.but_neueEinnahmen.Name = "but_neueEinnahmen"
        Me.but_neueEinnahmen.Size = New System.Drawing.Size(138, 24)
        Me.but_neueEinnahmen.TabIndex = 23
        Me.but_neueEinnahmen.Text = "neue Einnahmen"
        Me.but_neueEinnahmen.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.SplitContainer1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 40)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(834, 581)
        Me.Panel3.TabIndex = 25
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Location = New System.Drawing.Point(10, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SplitContainer1.Panel1.Controls.Add(Me.DGV_Einnahmen)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SplitContainer1.Panel2.Controls.Add(Me.DGV_Ausgaben)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Size = New System.Drawing.Size(808, 565)
        Me.SplitContainer1.SplitterDistance = 161
        Me.SplitContainer1.SplitterIncrement = 10
        Me.SplitContainer1.SplitterWidth = 10
        Me.SplitContainer1.TabIndex = 3
        Me.SplitContainer1.TabStop = False
        '
        'DGV_Einnahmen
        '
        Me.DGV_Einnahmen.AllowUserToAddRows = False
        Me.DGV_Einnahmen.AllowUserToDeleteRows = False
        Me.DGV_Einnahmen.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_Einnahmen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Einnahmen.ContextMenuStrip = Me.ContextMenuStripEIN
        Me.DGV_Einnahmen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Einnahmen.Location = New System.Drawing.Point(0, 24)
        Me.DGV_Einnahmen.Name = "DGV_Einnahmen"
        Me.DGV_Einnahmen.ReadOnly = True
        Me.DGV_Einnahmen.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_Einnahmen.Size = New System.Drawing.Size(808, 107)
        Me.DGV_Einnahmen.TabIndex = 5
        '
        'ContextMenuStripEIN
        '
        Me.ContextMenuStripEIN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnzeigenBearbeitenToolStripMenuItem, Me.ToolStripSeparator1, Me.NeuAnlegenToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStripEIN.Name = "ContextMenuStripEIN"
        Me.ContextMenuStripEIN.ShowImageMargin = False
        Me.ContextMenuStripEIN.Size = New System.Drawing.Size(166, 76)
        '
        'AnzeigenBearbeitenToolStripMenuItem
        '
        Me.AnzeigenBearbeitenToolStripMenuItem.Name = "AnzeigenBearbeitenToolStripMenuItem"
        Me.AnzeigenBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.AnzeigenBearbeitenToolStripMenuItem.Text = "Anzeigen / Bearbeiten"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(162, 6)
        '
        'NeuAnlegenToolStripMenuItem
        '
        Me.NeuAnlegenToolStripMenuItem.Name = "NeuAnlegenToolStripMenuItem"
        Me.NeuAnlegenToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.NeuAnlegenToolStripMenuItem.Text = "Neu anlegen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.Lbl_SummeEinnahmen)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 131)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(808, 30)
        Me.Panel1.TabIndex = 1
        Me.Panel1.Visible = False
        '
        'Lbl_SummeEinnahmen
        '
        Me.Lbl_SummeEinnahmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_SummeEinnahmen.BackColor = System.Drawing.Color.White
        Me.Lbl_SummeEinnahmen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_SummeEinnahmen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SummeEinnahmen.Location = New System.Drawing.Point(680, 5)
        Me.Lbl_SummeEinnahmen.Name = "Lbl_SummeEinnahmen"
        Me.Lbl_SummeEinnahmen.Size = New System.Drawing.Size(123, 20)
        Me.Lbl_SummeEinnahmen.TabIndex = 9
        Me.Lbl_SummeEinnahmen.Text = "1.234.567,89    "
        Me.Lbl_SummeEinnahmen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 8)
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
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(808, 24)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = " Einnahmen"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGV_Ausgaben
        '
        Me.DGV_Ausgaben.AllowUserToAddRows = False
        Me.DGV_Ausgaben.AllowUserToDeleteRows = False
        Me.DGV_Ausgaben.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV_Ausgaben.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Ausgaben.ContextMenuStrip = Me.ContextMenuStripAUS
        Me.DGV_Ausgaben.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Ausgaben.Location = New System.Drawing.Point(0, 24)
        Me.DGV_Ausgaben.Name = "DGV_Ausgaben"
        Me.DGV_Ausgaben.ReadOnly = True
        Me.DGV_Ausgaben.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV_Ausgaben.Size = New System.Drawing.Size(808, 340)
        Me.DGV_Ausgaben.TabIndex = 6
        '
        'ContextMenuStripAUS
        '
        Me.ContextMenuStripAUS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStripAUS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnzeigenBearbeitenToolStripMenuItem1, Me.ToolStripSeparator2, Me.NeuAnlegenToolStripMenuItem1, Me.LöschenToolStripMenuItem1})
        Me.ContextMenuStripAUS.Name = "ContextMenuStripAUS"
        Me.ContextMenuStripAUS.ShowImageMargin = False
        Me.ContextMenuStripAUS.Size = New System.Drawing.Size(156, 76)
        '
        'AnzeigenBearbeitenToolStripMenuItem1
        '
        Me.AnzeigenBearbeitenToolStripMenuItem1.Name = "AnzeigenBearbeitenToolStripMenuItem1"
        Me.AnzeigenBearbeitenToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.AnzeigenBearbeitenToolStripMenuItem1.Text = "Anzeigen / Bearbeiten"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(152, 6)
        '
        'NeuAnlegenToolStripMenuItem1
        '
        Me.NeuAnlegenToolStripMenuItem1.Name = "NeuAnlegenToolStripMenuItem1"
        Me.NeuAnlegenToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.NeuAnlegenToolStripMenuItem1.Text = "Neu anlegen"
        '
        'LöschenToolStripMenuItem1
        '
        Me.LöschenToolStripMenuItem1.Name = "LöschenToolStripMenuItem1"
        Me.LöschenToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.LöschenToolStripMenuItem1.Text = "Löschen"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.lbl_SummeAusgaben)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 364)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel2.Size = New System.Drawing.Size(808, 30)
        Me.Panel2.TabIndex = 2
        Me.Panel2.Visible = False
        '
        'lbl_SummeAusgaben
        '
        Me.lbl_SummeAusgaben.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_SummeAusgaben.BackColor = System.Drawing.Color.White
        Me.lbl_SummeAusgaben.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_SummeAusgaben.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SummeAusgaben.Location = New System.Drawing.Point(680, 6)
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
        Me.Label1.Location = New System.Drawing.Point(10, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Summe Ausgaben"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(808, 24)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = " Ausgaben"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.but_AusO)
        Me.PanelUEBS.Controls.Add(Me.but_EinO)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(834, 40)
        Me.PanelUEBS.TabIndex = 29
        '
        'but_AusO
        '
        Me.but_AusO.Image = My.Resources.Resources.delete
        Me.but_AusO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_AusO.Location = New System.Drawing.Point(681, 9)
        Me.but_AusO.Name = "but_AusO"
        Me.but_AusO.Size = New System.Drawing.Size(138, 24)
        Me.but_AusO.TabIndex = 26
        Me.but_AusO.Text = "neue  Ausgaben"
        Me.but_AusO.UseVisualStyleBackColor = True
        '
        'but_EinO
        '
        Me.but_EinO.Image = My.Resources.Resources.add
        Me.but_EinO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_EinO.Location = New System.Drawing.Point(537, 9)
        Me.but_EinO.Name = "but_EinO"
        Me.but_EinO.Size = New System.Drawing.Size(138, 24)
        Me.but_EinO.TabIndex = 25
        Me.but_EinO.Text = "neue Einnahmen"
        Me.but_EinO.UseVisualStyleBackColor = True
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
        Me.LabelUEBS.Size = New System.Drawing.Size(460, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Haushaltsbuch  -  variable Einnahmen und Ausgaben"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel4.Controls.Add(Me.but_Hilfe)
        Me.Panel4.Controls.Add(Me.but_NeuAusgabe)
        Me.Panel4.Controls.Add(Me.but_neueEinnahmen)
        Me.Panel4.Controls.Add(Me.but_LLPrint)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HelpProvider1.SetHelpKeyword(Me.Panel4, "hheinaus.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.Panel4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Panel4.Location = New System.Drawing.Point(0, 621)
        Me.Panel4.Name = "Panel4"
        Me.HelpProvider1.SetShowHelp(Me.Panel4, True)
        Me.Panel4.Size = New System.Drawing.Size(834, 40)
        Me.Panel4.TabIndex = 30
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(8, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(27, 24)
        Me.but_Hilfe.TabIndex = 217
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_LLPrint
        '
        Me.but_LLPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_LLPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_LLPrint.Location = New System.Drawing.Point(720, 8)
        Me.but_LLPrint.Name = "but_LLPrint"
        Me.but_LLPrint.Size = New System.Drawing.Size(106, 24)
        Me.but_LLPrint.TabIndex = 28
        Me.but_LLPrint.Text = "Übersicht drucken"
        Me.but_LLPrint.UseVisualStyleBackColor = True
        Me.but_LLPrint.Visible = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'Form_HHEinAus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(834, 661)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.Panel4)
        Me.HelpProvider1.SetHelpKeyword(Me, "hheinaus.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Form_HHEinAus"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Form_HHEinAus"
        Me.Panel3.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.DGV_Einnahmen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripEIN.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGV_Ausgaben, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripAUS.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelUEBS.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_SummeEinnahmen As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_SummeAusgaben As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents but_NeuAusgabe As System.Windows.Forms.Button
    Friend WithEvents but_neueEinnahmen As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStripEIN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenuStripAUS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AnzeigenBearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuAnlegenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnzeigenBearbeitenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuAnlegenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents but_LLPrint As System.Windows.Forms.Button
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_AusO As System.Windows.Forms.Button
    Friend WithEvents but_EinO As System.Windows.Forms.Button
    Friend WithEvents DGV_Einnahmen As System.Windows.Forms.DataGridView
    Friend WithEvents DGV_Ausgaben As System.Windows.Forms.DataGridView
End Class
