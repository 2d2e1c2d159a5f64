<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Form_WPSuche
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.txt_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.but_EinfachSuchen = New System.Windows.Forms.Button
        Me.but_ErweitertSuchen = New System.Windows.Forms.Button
        Me.but_uebernehmen = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(12, 76)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(643, 334)
        Me.DataGridView1.TabIndex = 1
        '
        'txt_Bezeichnung
        '
        Me.txt_Bezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Bezeichnung.Location = New System.Drawing.Point(12, 35)
        Me.txt_Bezeichnung.Name = "txt_Bezeichnung"
        Me.txt_Bezeichnung.Size = New System.Drawing.Size(264, 21)
        Me.txt_Bezeichnung.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Bezeichnung erfassen:"
        '
        'but_EinfachSuchen
        '
        Me.but_EinfachSuchen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_EinfachSuchen.Location = New System.Drawing.Point(280, 35)
        Me.but_EinfachSuchen.Name = "but_EinfachSuchen"
        Me.but_EinfachSuchen.Size = New System.Drawing.Size(92, 23)
        Me.but_EinfachSuchen.TabIndex = 4
        Me.but_EinfachSuchen.TabStop = False
        Me.but_EinfachSuchen.Text = "einfach suchen"
        Me.but_EinfachSuchen.UseVisualStyleBackColor = True
        '
        'but_ErweitertSuchen
        '
        Me.but_ErweitertSuchen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ErweitertSuchen.Location = New System.Drawing.Point(380, 35)
        Me.but_ErweitertSuchen.Name = "but_ErweitertSuchen"
        Me.but_ErweitertSuchen.Size = New System.Drawing.Size(95, 23)
        Me.but_ErweitertSuchen.TabIndex = 5
        Me.but_ErweitertSuchen.TabStop = False
        Me.but_ErweitertSuchen.Text = "erweitert suchen"
        Me.but_ErweitertSuchen.UseVisualStyleBackColor = True
        '
        'but_uebernehmen
        '
        Me.but_uebernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_uebernehmen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_uebernehmen.Location = New System.Drawing.Point(663, 116)
        Me.but_uebernehmen.Name = "but_uebernehmen"
        Me.but_uebernehmen.Size = New System.Drawing.Size(95, 53)
        Me.but_uebernehmen.TabIndex = 2
        Me.but_uebernehmen.Text = "übernehmen"
        Me.but_uebernehmen.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(663, 364)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(95, 46)
        Me.but_Abbrechen.TabIndex = 3
        Me.but_Abbrechen.Text = "abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'Form_WPSuche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(764, 422)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_uebernehmen)
        Me.Controls.Add(Me.but_ErweitertSuchen)
        Me.Controls.Add(Me.but_EinfachSuchen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_Bezeichnung)
        Me.Controls.Add(Me.DataGridView1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(489, 381)
        Me.Name = "Form_WPSuche"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Wertpapier-Suche"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents txt_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents but_EinfachSuchen As System.Windows.Forms.Button
    Friend WithEvents but_ErweitertSuchen As System.Windows.Forms.Button
    Friend WithEvents but_uebernehmen As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
End Class
