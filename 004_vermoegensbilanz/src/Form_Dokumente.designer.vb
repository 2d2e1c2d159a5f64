<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Dokumente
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Dokumente))
        Me.Label46 = New System.Windows.Forms.Label
        Me.but_Neu_Dok = New System.Windows.Forms.Button
        Me.but_Aendern_Dok = New System.Windows.Forms.Button
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip_Dok = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.DokAendernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DokNeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DokLoeschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label47 = New System.Windows.Forms.Label
        Me.but_Anzeigen_Dok = New System.Windows.Forms.Button
        Me.but_Entfernen_Dok = New System.Windows.Forms.Button
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Dok.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(0, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Padding = New System.Windows.Forms.Padding(10)
        Me.Label46.Size = New System.Drawing.Size(797, 37)
        Me.Label46.TabIndex = 140
        Me.Label46.Text = "Verknüpfte Dokumente"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_Neu_Dok
        '
        Me.but_Neu_Dok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Neu_Dok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Neu_Dok.FlatAppearance.BorderSize = 0
        Me.but_Neu_Dok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Neu_Dok.Location = New System.Drawing.Point(698, 166)
        Me.but_Neu_Dok.Name = "but_Neu_Dok"
        Me.but_Neu_Dok.Size = New System.Drawing.Size(84, 24)
        Me.but_Neu_Dok.TabIndex = 2
        Me.but_Neu_Dok.Text = "Hinzufügen"
        Me.but_Neu_Dok.UseVisualStyleBackColor = True
        '
        'but_Aendern_Dok
        '
        Me.but_Aendern_Dok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Aendern_Dok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Aendern_Dok.FlatAppearance.BorderSize = 0
        Me.but_Aendern_Dok.Location = New System.Drawing.Point(698, 196)
        Me.but_Aendern_Dok.Name = "but_Aendern_Dok"
        Me.but_Aendern_Dok.Size = New System.Drawing.Size(84, 24)
        Me.but_Aendern_Dok.TabIndex = 3
        Me.but_Aendern_Dok.Text = "Ändern"
        Me.but_Aendern_Dok.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV.ContextMenuStrip = Me.ContextMenuStrip_Dok
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.GridColor = System.Drawing.Color.WhiteSmoke
        Me.DGV.Location = New System.Drawing.Point(3, 37)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.RowHeadersVisible = False
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.DGV.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.ShowCellToolTips = False
        Me.DGV.Size = New System.Drawing.Size(675, 454)
        Me.DGV.TabIndex = 0
        Me.DGV.TabStop = False
        '
        'ContextMenuStrip_Dok
        '
        Me.ContextMenuStrip_Dok.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnzeigenToolStripMenuItem, Me.ToolStripSeparator1, Me.DokAendernToolStripMenuItem, Me.DokNeuToolStripMenuItem, Me.DokLoeschenToolStripMenuItem})
        Me.ContextMenuStrip_Dok.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_Dok.ShowImageMargin = False
        Me.ContextMenuStrip_Dok.Size = New System.Drawing.Size(187, 98)
        '
        'AnzeigenToolStripMenuItem
        '
        Me.AnzeigenToolStripMenuItem.Image = CType(resources.GetObject("AnzeigenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AnzeigenToolStripMenuItem.Name = "AnzeigenToolStripMenuItem"
        Me.AnzeigenToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.AnzeigenToolStripMenuItem.Text = "Dokument anzeigen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(183, 6)
        '
        'DokAendernToolStripMenuItem
        '
        Me.DokAendernToolStripMenuItem.Image = CType(resources.GetObject("DokAendernToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DokAendernToolStripMenuItem.Name = "DokAendernToolStripMenuItem"
        Me.DokAendernToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.DokAendernToolStripMenuItem.Text = "Verknüpfung ändern"
        '
        'DokNeuToolStripMenuItem
        '
        Me.DokNeuToolStripMenuItem.Image = CType(resources.GetObject("DokNeuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DokNeuToolStripMenuItem.Name = "DokNeuToolStripMenuItem"
        Me.DokNeuToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.DokNeuToolStripMenuItem.Text = "Verknüpfung neu anlegen"
        '
        'DokLoeschenToolStripMenuItem
        '
        Me.DokLoeschenToolStripMenuItem.Image = CType(resources.GetObject("DokLoeschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DokLoeschenToolStripMenuItem.Name = "DokLoeschenToolStripMenuItem"
        Me.DokLoeschenToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.DokLoeschenToolStripMenuItem.Text = "Verknüpfung löschen"
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(696, 134)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(88, 120)
        Me.Label47.TabIndex = 139
        Me.Label47.Text = "Verknüpfung mit Dokument"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'but_Anzeigen_Dok
        '
        Me.but_Anzeigen_Dok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Anzeigen_Dok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Anzeigen_Dok.FlatAppearance.BorderSize = 0
        Me.but_Anzeigen_Dok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Anzeigen_Dok.Image = Global.vermoegensbilanz.My.Resources.Resources.DocumentHS
        Me.but_Anzeigen_Dok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Anzeigen_Dok.Location = New System.Drawing.Point(698, 67)
        Me.but_Anzeigen_Dok.Name = "but_Anzeigen_Dok"
        Me.but_Anzeigen_Dok.Size = New System.Drawing.Size(84, 39)
        Me.but_Anzeigen_Dok.TabIndex = 1
        Me.but_Anzeigen_Dok.Text = "   Anzeigen"
        Me.but_Anzeigen_Dok.UseVisualStyleBackColor = True
        '
        'but_Entfernen_Dok
        '
        Me.but_Entfernen_Dok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Entfernen_Dok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Entfernen_Dok.FlatAppearance.BorderSize = 0
        Me.but_Entfernen_Dok.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_Entfernen_Dok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Entfernen_Dok.Location = New System.Drawing.Point(698, 226)
        Me.but_Entfernen_Dok.Name = "but_Entfernen_Dok"
        Me.but_Entfernen_Dok.Size = New System.Drawing.Size(84, 24)
        Me.but_Entfernen_Dok.TabIndex = 4
        Me.but_Entfernen_Dok.Text = "Entfernen"
        Me.but_Entfernen_Dok.UseVisualStyleBackColor = True
        '
        'Form_Dokumente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(797, 496)
        Me.Controls.Add(Me.but_Entfernen_Dok)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.but_Anzeigen_Dok)
        Me.Controls.Add(Me.but_Neu_Dok)
        Me.Controls.Add(Me.but_Aendern_Dok)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Label47)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Dokumente"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form_Dokumente"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Dok.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents but_Anzeigen_Dok As System.Windows.Forms.Button
    Friend WithEvents but_Entfernen_Dok As System.Windows.Forms.Button
    Friend WithEvents but_Neu_Dok As System.Windows.Forms.Button
    Friend WithEvents but_Aendern_Dok As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip_Dok As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DokAendernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DokNeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DokLoeschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
