<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_PW_User_Aendern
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
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.Label2 = New System.Windows.Forms.Label
    Me.chk_BoxKWS = New System.Windows.Forms.CheckBox
    Me.LabelLaenge = New System.Windows.Forms.Label
    Me.but_Abbrechen = New System.Windows.Forms.Button
    Me.but_OK = New System.Windows.Forms.Button
    Me.txt_PW2 = New System.Windows.Forms.TextBox
    Me.txt_PW1 = New System.Windows.Forms.TextBox
    Me.PasswordLabel = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.SuspendLayout()
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.Color.White
    Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
    Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(0, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Padding = New System.Windows.Forms.Padding(5)
    Me.Label2.Size = New System.Drawing.Size(356, 59)
    Me.Label2.TabIndex = 18
    Me.Label2.Text = "Zugangskennwort für"
    '
    'chk_BoxKWS
    '
    Me.chk_BoxKWS.AutoSize = True
    Me.chk_BoxKWS.Location = New System.Drawing.Point(240, 101)
    Me.chk_BoxKWS.Name = "chk_BoxKWS"
    Me.chk_BoxKWS.Size = New System.Drawing.Size(111, 17)
    Me.chk_BoxKWS.TabIndex = 1
    Me.chk_BoxKWS.TabStop = False
    Me.chk_BoxKWS.Text = "Kennwort sichtbar"
    Me.chk_BoxKWS.UseVisualStyleBackColor = True
    '
    'LabelLaenge
    '
    Me.LabelLaenge.Location = New System.Drawing.Point(97, 78)
    Me.LabelLaenge.Name = "LabelLaenge"
    Me.LabelLaenge.Size = New System.Drawing.Size(137, 17)
    Me.LabelLaenge.TabIndex = 16
    Me.LabelLaenge.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'but_Abbrechen
    '
    Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
    Me.but_Abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.but_Abbrechen.Location = New System.Drawing.Point(250, 190)
    Me.but_Abbrechen.Name = "but_Abbrechen"
    Me.but_Abbrechen.Size = New System.Drawing.Size(94, 23)
    Me.but_Abbrechen.TabIndex = 4
    Me.but_Abbrechen.Text = "Abbrechen"
    '
    'but_OK
    '
    Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
    Me.but_OK.Location = New System.Drawing.Point(150, 190)
    Me.but_OK.Name = "but_OK"
    Me.but_OK.Size = New System.Drawing.Size(94, 23)
    Me.but_OK.TabIndex = 3
    Me.but_OK.Text = "OK"
    '
    'txt_PW2
    '
    Me.txt_PW2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txt_PW2.Location = New System.Drawing.Point(14, 146)
    Me.txt_PW2.MaxLength = 20
    Me.txt_PW2.Name = "txt_PW2"
    Me.txt_PW2.Size = New System.Drawing.Size(220, 21)
    Me.txt_PW2.TabIndex = 2
    Me.txt_PW2.UseSystemPasswordChar = True
    '
    'txt_PW1
    '
    Me.txt_PW1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txt_PW1.Location = New System.Drawing.Point(14, 98)
    Me.txt_PW1.MaxLength = 20
    Me.txt_PW1.Name = "txt_PW1"
    Me.txt_PW1.Size = New System.Drawing.Size(220, 21)
    Me.txt_PW1.TabIndex = 0
    Me.txt_PW1.UseSystemPasswordChar = True
    '
    'PasswordLabel
    '
    Me.PasswordLabel.Location = New System.Drawing.Point(12, 126)
    Me.PasswordLabel.Name = "PasswordLabel"
    Me.PasswordLabel.Size = New System.Drawing.Size(220, 23)
    Me.PasswordLabel.TabIndex = 13
    Me.PasswordLabel.Text = "Kennwort wiederholen"
    Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(12, 78)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(84, 17)
    Me.Label1.TabIndex = 15
    Me.Label1.Text = "neues Kennwort"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Form_PW_User_Aendern
    '
    Me.AcceptButton = Me.but_OK
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.but_Abbrechen
    Me.ClientSize = New System.Drawing.Size(356, 225)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.chk_BoxKWS)
    Me.Controls.Add(Me.LabelLaenge)
    Me.Controls.Add(Me.but_Abbrechen)
    Me.Controls.Add(Me.but_OK)
    Me.Controls.Add(Me.txt_PW2)
    Me.Controls.Add(Me.txt_PW1)
    Me.Controls.Add(Me.PasswordLabel)
    Me.Controls.Add(Me.Label1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Form_PW_User_Aendern"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Passwort ändern"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents chk_BoxKWS As System.Windows.Forms.CheckBox
  Friend WithEvents LabelLaenge As System.Windows.Forms.Label
  Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
  Friend WithEvents but_OK As System.Windows.Forms.Button
  Friend WithEvents txt_PW2 As System.Windows.Forms.TextBox
  Friend WithEvents txt_PW1 As System.Windows.Forms.TextBox
  Friend WithEvents PasswordLabel As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
