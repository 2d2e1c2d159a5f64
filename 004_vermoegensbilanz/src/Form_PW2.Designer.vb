<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_PW2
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
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents txt_PW1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_PW2 As System.Windows.Forms.TextBox
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_PW2))
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.txt_PW1 = New System.Windows.Forms.TextBox
        Me.txt_PW2 = New System.Windows.Forms.TextBox
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelLaenge = New System.Windows.Forms.Label
        Me.chk_BoxKWS = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Location = New System.Drawing.Point(12, 157)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(220, 23)
        Me.PasswordLabel.TabIndex = 2
        Me.PasswordLabel.Text = "Kennwort wiederholen"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_PW1
        '
        Me.txt_PW1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PW1.Location = New System.Drawing.Point(14, 129)
        Me.txt_PW1.MaxLength = 9
        Me.txt_PW1.Name = "txt_PW1"
        Me.txt_PW1.Size = New System.Drawing.Size(220, 21)
        Me.txt_PW1.TabIndex = 0
        Me.txt_PW1.UseSystemPasswordChar = True
        '
        'txt_PW2
        '
        Me.txt_PW2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PW2.Location = New System.Drawing.Point(14, 177)
        Me.txt_PW2.MaxLength = 9
        Me.txt_PW2.Name = "txt_PW2"
        Me.txt_PW2.Size = New System.Drawing.Size(220, 21)
        Me.txt_PW2.TabIndex = 1
        Me.txt_PW2.UseSystemPasswordChar = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Location = New System.Drawing.Point(160, 210)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(94, 23)
        Me.but_OK.TabIndex = 2
        Me.but_OK.Text = "OK"
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_Abbrechen.Location = New System.Drawing.Point(260, 210)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(94, 23)
        Me.but_Abbrechen.TabIndex = 3
        Me.but_Abbrechen.Text = "Abbrechen"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Kennwort"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelLaenge
        '
        Me.LabelLaenge.Location = New System.Drawing.Point(85, 109)
        Me.LabelLaenge.Name = "LabelLaenge"
        Me.LabelLaenge.Size = New System.Drawing.Size(147, 17)
        Me.LabelLaenge.TabIndex = 7
        Me.LabelLaenge.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_BoxKWS
        '
        Me.chk_BoxKWS.AutoSize = True
        Me.chk_BoxKWS.Location = New System.Drawing.Point(251, 132)
        Me.chk_BoxKWS.Name = "chk_BoxKWS"
        Me.chk_BoxKWS.Size = New System.Drawing.Size(111, 17)
        Me.chk_BoxKWS.TabIndex = 8
        Me.chk_BoxKWS.TabStop = False
        Me.chk_BoxKWS.Text = "Kennwort sichtbar"
        Me.chk_BoxKWS.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(5)
        Me.Label2.Size = New System.Drawing.Size(366, 98)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form_PW2
        '
        Me.AcceptButton = Me.but_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.but_Abbrechen
        Me.ClientSize = New System.Drawing.Size(366, 241)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chk_BoxKWS)
        Me.Controls.Add(Me.LabelLaenge)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.txt_PW2)
        Me.Controls.Add(Me.txt_PW1)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_PW2"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Neues Kennwort"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelLaenge As System.Windows.Forms.Label
    Friend WithEvents chk_BoxKWS As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
