<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_UserListe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_UserListe))
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Aendern_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Neu_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Loeschen_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.but_schliessen = New System.Windows.Forms.Button()
        Me.but_Neu = New System.Windows.Forms.Button()
        Me.but_Aendern = New System.Windows.Forms.Button()
        Me.but_Loeschen = New System.Windows.Forms.Button()
        Me.But_wahl = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.but_Hilfe = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV.Location = New System.Drawing.Point(12, 52)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV.Size = New System.Drawing.Size(501, 220)
        Me.DGV.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Aendern_TSMI, Me.Neu_TSMI, Me.Loeschen_TSMI})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(142, 70)
        '
        'Aendern_TSMI
        '
        Me.Aendern_TSMI.Image = CType(resources.GetObject("Aendern_TSMI.Image"), System.Drawing.Image)
        Me.Aendern_TSMI.Name = "Aendern_TSMI"
        Me.Aendern_TSMI.Size = New System.Drawing.Size(141, 22)
        Me.Aendern_TSMI.Text = "Ändern"
        '
        'Neu_TSMI
        '
        Me.Neu_TSMI.Image = CType(resources.GetObject("Neu_TSMI.Image"), System.Drawing.Image)
        Me.Neu_TSMI.Name = "Neu_TSMI"
        Me.Neu_TSMI.Size = New System.Drawing.Size(141, 22)
        Me.Neu_TSMI.Text = "Neu anlegen"
        '
        'Loeschen_TSMI
        '
        Me.Loeschen_TSMI.Image = CType(resources.GetObject("Loeschen_TSMI.Image"), System.Drawing.Image)
        Me.Loeschen_TSMI.Name = "Loeschen_TSMI"
        Me.Loeschen_TSMI.Size = New System.Drawing.Size(141, 22)
        Me.Loeschen_TSMI.Text = "Löschen"
        '
        'but_schliessen
        '
        Me.but_schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.Location = New System.Drawing.Point(438, 287)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(75, 23)
        Me.but_schliessen.TabIndex = 1
        Me.but_schliessen.Text = "Schließen"
        Me.but_schliessen.UseVisualStyleBackColor = True
        '
        'but_Neu
        '
        Me.but_Neu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Neu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Neu.Location = New System.Drawing.Point(45, 287)
        Me.but_Neu.Name = "but_Neu"
        Me.but_Neu.Size = New System.Drawing.Size(75, 23)
        Me.but_Neu.TabIndex = 2
        Me.but_Neu.Text = "Neu"
        Me.but_Neu.UseVisualStyleBackColor = True
        '
        'but_Aendern
        '
        Me.but_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Aendern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Aendern.Location = New System.Drawing.Point(126, 287)
        Me.but_Aendern.Name = "but_Aendern"
        Me.but_Aendern.Size = New System.Drawing.Size(75, 23)
        Me.but_Aendern.TabIndex = 3
        Me.but_Aendern.Text = "Ändern"
        Me.but_Aendern.UseVisualStyleBackColor = True
        '
        'but_Loeschen
        '
        Me.but_Loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Loeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Loeschen.Location = New System.Drawing.Point(207, 287)
        Me.but_Loeschen.Name = "but_Loeschen"
        Me.but_Loeschen.Size = New System.Drawing.Size(75, 23)
        Me.but_Loeschen.TabIndex = 4
        Me.but_Loeschen.Text = "Löschen"
        Me.but_Loeschen.UseVisualStyleBackColor = True
        '
        'But_wahl
        '
        Me.But_wahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_wahl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_wahl.Location = New System.Drawing.Point(357, 287)
        Me.But_wahl.Name = "But_wahl"
        Me.But_wahl.Size = New System.Drawing.Size(75, 23)
        Me.But_wahl.TabIndex = 5
        Me.But_wahl.Text = "Wählen"
        Me.But_wahl.UseVisualStyleBackColor = True
        Me.But_wahl.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(5)
        Me.Label1.Size = New System.Drawing.Size(525, 36)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Neuanlage. Änderung und Löschung von Benutzerdaten. Rechtevergabe. "
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(12, 286)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(29, 24)
        Me.but_Hilfe.TabIndex = 219
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'Form_UserListe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(525, 324)
        Me.Controls.Add(Me.but_Hilfe)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.But_wahl)
        Me.Controls.Add(Me.but_Loeschen)
        Me.Controls.Add(Me.but_Aendern)
        Me.Controls.Add(Me.but_Neu)
        Me.Controls.Add(Me.but_schliessen)
        Me.Controls.Add(Me.DGV)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_UserListe"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Benutzerverwaltung"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents but_schliessen As System.Windows.Forms.Button
    Friend WithEvents but_Neu As System.Windows.Forms.Button
    Friend WithEvents but_Aendern As System.Windows.Forms.Button
    Friend WithEvents but_Loeschen As System.Windows.Forms.Button
    Friend WithEvents But_wahl As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Aendern_TSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Neu_TSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Loeschen_TSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
End Class
