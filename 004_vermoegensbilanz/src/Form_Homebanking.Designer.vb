<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Homebanking
    Inherits System.Windows.Forms.Form

    'Das Formular overrides "dispose" to clean up the Component List.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Erforderlich durch den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_Hinweis = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_URL_HB = New System.Windows.Forms.TextBox
        Me.txt_user = New System.Windows.Forms.TextBox
        Me.txt_kennwort = New System.Windows.Forms.TextBox
        Me.but_Homebanking = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbl_Hinweis
        '
        Me.lbl_Hinweis.BackColor = System.Drawing.SystemColors.Info
        Me.lbl_Hinweis.Location = New System.Drawing.Point(12, 12)
        Me.lbl_Hinweis.Name = "lbl_Hinweis"
        Me.lbl_Hinweis.Size = New System.Drawing.Size(460, 44)
        Me.lbl_Hinweis.TabIndex = 0
        Me.lbl_Hinweis.Text = "Die Zugangsdaten werden nur in Ihrer Datenbank gespeichert. Mit ""Homebanking öffnen"" rufen Sie die Seite Ihrer Bank im Browser auf."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Internetadresse"
        '
        'txt_URL_HB
        '
        Me.txt_URL_HB.Location = New System.Drawing.Point(120, 68)
        Me.txt_URL_HB.Name = "txt_URL_HB"
        Me.txt_URL_HB.Size = New System.Drawing.Size(352, 20)
        Me.txt_URL_HB.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Benutzer"
        '
        'txt_user
        '
        Me.txt_user.Location = New System.Drawing.Point(120, 96)
        Me.txt_user.Name = "txt_user"
        Me.txt_user.Size = New System.Drawing.Size(200, 20)
        Me.txt_user.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 127)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Kennwort"
        '
        'txt_kennwort
        '
        Me.txt_kennwort.Location = New System.Drawing.Point(120, 124)
        Me.txt_kennwort.Name = "txt_kennwort"
        Me.txt_kennwort.Size = New System.Drawing.Size(200, 20)
        Me.txt_kennwort.TabIndex = 3
        Me.txt_kennwort.UseSystemPasswordChar = True
        '
        'but_Homebanking
        '
        Me.but_Homebanking.Location = New System.Drawing.Point(120, 158)
        Me.but_Homebanking.Name = "but_Homebanking"
        Me.but_Homebanking.Size = New System.Drawing.Size(200, 25)
        Me.but_Homebanking.TabIndex = 4
        Me.but_Homebanking.Text = "Homebanking öffnen"
        Me.but_Homebanking.UseVisualStyleBackColor = True
        '
        'Form_Homebanking
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 200)
        Me.Controls.Add(Me.but_Homebanking)
        Me.Controls.Add(Me.txt_kennwort)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_user)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_URL_HB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Hinweis)
        Me.Name = "Form_Homebanking"
        Me.Text = "Homebanking"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Hinweis As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_URL_HB As System.Windows.Forms.TextBox
    Friend WithEvents txt_user As System.Windows.Forms.TextBox
    Friend WithEvents txt_kennwort As System.Windows.Forms.TextBox
    Friend WithEvents but_Homebanking As System.Windows.Forms.Button
End Class
