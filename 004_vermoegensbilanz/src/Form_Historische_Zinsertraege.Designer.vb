<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Historische_Zinsertraege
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
    Me.components = New System.ComponentModel.Container()
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.Panel4 = New System.Windows.Forms.Panel()
    Me.but_Loeschen = New System.Windows.Forms.Button()
    Me.but_Aendern = New System.Windows.Forms.Button()
    Me.But_Neu = New System.Windows.Forms.Button()
    Me.Label37 = New System.Windows.Forms.Label()
    Me.ContextMenuStripErtraege = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.AendernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.LoeschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.DGV_Ertraege = New System.Windows.Forms.DataGridView()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.Panel4.SuspendLayout()
    Me.ContextMenuStripErtraege.SuspendLayout()
    CType(Me.DGV_Ertraege, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Panel4
    '
    Me.Panel4.BackColor = System.Drawing.Color.Transparent
    Me.Panel4.Controls.Add(Me.but_Loeschen)
    Me.Panel4.Controls.Add(Me.but_Aendern)
    Me.Panel4.Controls.Add(Me.But_Neu)
    Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel4.Location = New System.Drawing.Point(0, 487)
    Me.Panel4.Name = "Panel4"
    Me.Panel4.Size = New System.Drawing.Size(847, 35)
    Me.Panel4.TabIndex = 4
    '
    'but_Loeschen
    '
    Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
    Me.but_Loeschen.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.but_Loeschen.Location = New System.Drawing.Point(175, 6)
    Me.but_Loeschen.Name = "but_Loeschen"
    Me.but_Loeschen.Size = New System.Drawing.Size(80, 23)
    Me.but_Loeschen.TabIndex = 7
    Me.but_Loeschen.Text = "Löschen"
    '
    'but_Aendern
    '
    Me.but_Aendern.Cursor = System.Windows.Forms.Cursors.Hand
    Me.but_Aendern.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.but_Aendern.Location = New System.Drawing.Point(89, 6)
    Me.but_Aendern.Name = "but_Aendern"
    Me.but_Aendern.Size = New System.Drawing.Size(80, 23)
    Me.but_Aendern.TabIndex = 7
    Me.but_Aendern.Text = "Ändern"
    '
    'But_Neu
    '
    Me.But_Neu.Cursor = System.Windows.Forms.Cursors.Hand
    Me.But_Neu.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.But_Neu.Location = New System.Drawing.Point(3, 6)
    Me.But_Neu.Name = "But_Neu"
    Me.But_Neu.Size = New System.Drawing.Size(80, 23)
    Me.But_Neu.TabIndex = 7
    Me.But_Neu.Text = "Neu"
    '
    'Label37
    '
    Me.Label37.BackColor = System.Drawing.Color.WhiteSmoke
    Me.Label37.Dock = System.Windows.Forms.DockStyle.Top
    Me.Label37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label37.Location = New System.Drawing.Point(0, 0)
    Me.Label37.Name = "Label37"
    Me.Label37.Padding = New System.Windows.Forms.Padding(10)
    Me.Label37.Size = New System.Drawing.Size(847, 37)
    Me.Label37.TabIndex = 5
    Me.Label37.Text = "Zinserträge"
    '
    'ContextMenuStripErtraege
    '
    Me.ContextMenuStripErtraege.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AendernToolStripMenuItem, Me.NeuToolStripMenuItem, Me.LoeschenToolStripMenuItem})
    Me.ContextMenuStripErtraege.Name = "ContextMenuStripErtraege"
    Me.ContextMenuStripErtraege.Size = New System.Drawing.Size(119, 70)
    '
    'AendernToolStripMenuItem
    '
    Me.AendernToolStripMenuItem.Image = My.Resources.Resources.page_white_edit
    Me.AendernToolStripMenuItem.Name = "AendernToolStripMenuItem"
    Me.AendernToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
    Me.AendernToolStripMenuItem.Text = "Ändern"
    '
    'NeuToolStripMenuItem
    '
    Me.NeuToolStripMenuItem.Image = My.Resources.Resources.add
    Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
    Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
    Me.NeuToolStripMenuItem.Text = "Neu"
    '
    'LoeschenToolStripMenuItem
    '
    Me.LoeschenToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.LoeschenToolStripMenuItem.Image = My.Resources.Resources.delete
    Me.LoeschenToolStripMenuItem.Name = "LoeschenToolStripMenuItem"
    Me.LoeschenToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
    Me.LoeschenToolStripMenuItem.Text = "Löschen"
    '
    'DGV_Ertraege
    '
    Me.DGV_Ertraege.AllowUserToAddRows = False
    Me.DGV_Ertraege.AllowUserToDeleteRows = False
    Me.DGV_Ertraege.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.DGV_Ertraege.BackgroundColor = System.Drawing.Color.White
    Me.DGV_Ertraege.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.DGV_Ertraege.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
    DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
    DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle1.NullValue = Nothing
    DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DGV_Ertraege.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
    Me.DGV_Ertraege.ColumnHeadersHeight = 22
    Me.DGV_Ertraege.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    Me.DGV_Ertraege.ContextMenuStrip = Me.ContextMenuStripErtraege
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.DGV_Ertraege.DefaultCellStyle = DataGridViewCellStyle2
    Me.DGV_Ertraege.Location = New System.Drawing.Point(3, 37)
    Me.DGV_Ertraege.Name = "DGV_Ertraege"
    Me.DGV_Ertraege.ReadOnly = True
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DGV_Ertraege.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
    Me.DGV_Ertraege.RowHeadersVisible = False
    Me.DGV_Ertraege.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DGV_Ertraege.RowTemplate.Height = 19
    Me.DGV_Ertraege.Size = New System.Drawing.Size(841, 447)
    Me.DGV_Ertraege.TabIndex = 92
    '
    'Label12
    '
    Me.Label12.BackColor = System.Drawing.Color.Transparent
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.Location = New System.Drawing.Point(165, 10)
    Me.Label12.Name = "Label12"
    Me.Label12.Padding = New System.Windows.Forms.Padding(10, 3, 10, 3)
    Me.Label12.Size = New System.Drawing.Size(300, 20)
    Me.Label12.TabIndex = 93
    Me.Label12.Text = "Erfassen Sie hier die effektiven Zinserträge."
    Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Form_Historische_Zinsertraege
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.WhiteSmoke
    Me.ClientSize = New System.Drawing.Size(847, 522)
    Me.Controls.Add(Me.Label12)
    Me.Controls.Add(Me.DGV_Ertraege)
    Me.Controls.Add(Me.Label37)
    Me.Controls.Add(Me.Panel4)
    Me.Name = "Form_Historische_Zinsertraege"
    Me.Text = "Form_Historische_Zinsertraege"
    Me.Panel4.ResumeLayout(False)
    Me.ContextMenuStripErtraege.ResumeLayout(False)
    CType(Me.DGV_Ertraege, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Panel4 As System.Windows.Forms.Panel
  Friend WithEvents but_Loeschen As System.Windows.Forms.Button
  Friend WithEvents but_Aendern As System.Windows.Forms.Button
  Friend WithEvents But_Neu As System.Windows.Forms.Button
  Friend WithEvents Label37 As System.Windows.Forms.Label
  Friend WithEvents ContextMenuStripErtraege As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents AendernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents LoeschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents DGV_Ertraege As System.Windows.Forms.DataGridView
  Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
