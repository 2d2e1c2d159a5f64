<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Kreditsicherheiten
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Kreditsicherheiten))
        Me.Label46 = New System.Windows.Forms.Label
        Me.but_Entfernen_Dok = New System.Windows.Forms.Button
        Me.but_Neu_Dok = New System.Windows.Forms.Button
        Me.but_Aendern_Dok = New System.Windows.Forms.Button
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip_Dok = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AendernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoeschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label47 = New System.Windows.Forms.Label
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Dok.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(0, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Padding = New System.Windows.Forms.Padding(10)
        Me.Label46.Size = New System.Drawing.Size(144, 36)
        Me.Label46.TabIndex = 147
        Me.Label46.Text = "Kreditsicherheiten"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'but_Entfernen_Dok
        '
        Me.but_Entfernen_Dok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Entfernen_Dok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Entfernen_Dok.FlatAppearance.BorderSize = 0
        Me.but_Entfernen_Dok.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.but_Entfernen_Dok.Location = New System.Drawing.Point(698, 230)
        Me.but_Entfernen_Dok.Name = "but_Entfernen_Dok"
        Me.but_Entfernen_Dok.Size = New System.Drawing.Size(84, 24)
        Me.but_Entfernen_Dok.TabIndex = 145
        Me.but_Entfernen_Dok.Text = "- Entfernen"
        Me.but_Entfernen_Dok.UseVisualStyleBackColor = True
        '
        'but_Neu_Dok
        '
        Me.but_Neu_Dok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Neu_Dok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Neu_Dok.FlatAppearance.BorderSize = 0
        Me.but_Neu_Dok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Neu_Dok.Location = New System.Drawing.Point(697, 140)
        Me.but_Neu_Dok.Name = "but_Neu_Dok"
        Me.but_Neu_Dok.Size = New System.Drawing.Size(84, 24)
        Me.but_Neu_Dok.TabIndex = 143
        Me.but_Neu_Dok.Text = "+ Hinzufügen"
        Me.but_Neu_Dok.UseVisualStyleBackColor = True
        '
        'but_Aendern_Dok
        '
        Me.but_Aendern_Dok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Aendern_Dok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Aendern_Dok.FlatAppearance.BorderSize = 0
        Me.but_Aendern_Dok.Location = New System.Drawing.Point(697, 170)
        Me.but_Aendern_Dok.Name = "but_Aendern_Dok"
        Me.but_Aendern_Dok.Size = New System.Drawing.Size(84, 54)
        Me.but_Aendern_Dok.TabIndex = 144
        Me.but_Aendern_Dok.Text = "Anzeigen, Ändern"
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV.ContextMenuStrip = Me.ContextMenuStrip_Dok
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.GridColor = System.Drawing.Color.WhiteSmoke
        Me.DGV.Location = New System.Drawing.Point(6, 40)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV.RowHeadersVisible = False
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.DGV.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.ShowCellToolTips = False
        Me.DGV.Size = New System.Drawing.Size(676, 475)
        Me.DGV.TabIndex = 141
        Me.DGV.TabStop = False
        '
        'ContextMenuStrip_Dok
        '
        Me.ContextMenuStrip_Dok.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AendernToolStripMenuItem, Me.ToolStripSeparator1, Me.NeuToolStripMenuItem, Me.LoeschenToolStripMenuItem})
        Me.ContextMenuStrip_Dok.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_Dok.ShowImageMargin = False
        Me.ContextMenuStrip_Dok.Size = New System.Drawing.Size(140, 76)
        '
        'AendernToolStripMenuItem
        '
        Me.AendernToolStripMenuItem.Image = CType(resources.GetObject("AendernToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AendernToolStripMenuItem.Name = "AendernToolStripMenuItem"
        Me.AendernToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.AendernToolStripMenuItem.Text = "ändern, anzeigen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(136, 6)
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Image = CType(resources.GetObject("NeuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.NeuToolStripMenuItem.Text = "neu anlegen"
        '
        'LoeschenToolStripMenuItem
        '
        Me.LoeschenToolStripMenuItem.Image = CType(resources.GetObject("LoeschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LoeschenToolStripMenuItem.Name = "LoeschenToolStripMenuItem"
        Me.LoeschenToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.LoeschenToolStripMenuItem.Text = "löschen"
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(694, 167)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(88, 120)
        Me.Label47.TabIndex = 146
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Form_Kreditsicherheiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(792, 522)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.but_Neu_Dok)
        Me.Controls.Add(Me.but_Entfernen_Dok)
        Me.Controls.Add(Me.but_Aendern_Dok)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.DGV)
        Me.Name = "Form_Kreditsicherheiten"
        Me.Text = "Form_Kreditsicherheiten"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Dok.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents but_Entfernen_Dok As System.Windows.Forms.Button
    Friend WithEvents but_Neu_Dok As System.Windows.Forms.Button
    Friend WithEvents but_Aendern_Dok As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip_Dok As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AendernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoeschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
