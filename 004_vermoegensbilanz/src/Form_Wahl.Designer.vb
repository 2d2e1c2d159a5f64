<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Wahl
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.LiB_Art = New System.Windows.Forms.ListBox
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.LiB_Kategorie = New System.Windows.Forms.ListBox
        Me.lbl_Bemerkung = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 16)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Bitte wählen Sie aus:"
        '
        'LiB_Art
        '
        Me.LiB_Art.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LiB_Art.ItemHeight = 15
        Me.LiB_Art.Location = New System.Drawing.Point(256, 36)
        Me.LiB_Art.Name = "LiB_Art"
        Me.LiB_Art.Size = New System.Drawing.Size(317, 214)
        Me.LiB_Art.TabIndex = 7
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.but_Abbrechen.Location = New System.Drawing.Point(579, 81)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(72, 25)
        Me.but_Abbrechen.TabIndex = 8
        Me.but_Abbrechen.Text = "Abbrechen"
        '
        'but_OK
        '
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.but_OK.Location = New System.Drawing.Point(579, 36)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(72, 39)
        Me.but_OK.TabIndex = 5
        Me.but_OK.Text = "OK"
        '
        'LiB_Kategorie
        '
        Me.LiB_Kategorie.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LiB_Kategorie.ItemHeight = 15
        Me.LiB_Kategorie.Location = New System.Drawing.Point(8, 36)
        Me.LiB_Kategorie.Name = "LiB_Kategorie"
        Me.LiB_Kategorie.Size = New System.Drawing.Size(240, 214)
        Me.LiB_Kategorie.TabIndex = 6
        '
        'lbl_Bemerkung
        '
        Me.lbl_Bemerkung.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Bemerkung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Bemerkung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bemerkung.Location = New System.Drawing.Point(8, 271)
        Me.lbl_Bemerkung.Name = "lbl_Bemerkung"
        Me.lbl_Bemerkung.Padding = New System.Windows.Forms.Padding(5)
        Me.lbl_Bemerkung.Size = New System.Drawing.Size(565, 72)
        Me.lbl_Bemerkung.TabIndex = 118
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 253)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 15)
        Me.Label2.TabIndex = 119
        Me.Label2.Text = "Bemerkungen"
        '
        'Form_Wahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(659, 354)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_Bemerkung)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LiB_Art)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.LiB_Kategorie)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Wahl"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LiB_Art As System.Windows.Forms.ListBox
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents LiB_Kategorie As System.Windows.Forms.ListBox
    Friend WithEvents lbl_Bemerkung As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
