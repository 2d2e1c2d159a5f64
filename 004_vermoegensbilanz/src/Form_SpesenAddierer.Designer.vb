<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_SpesenAddierer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_SpesenAddierer))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtwSp1 = New System.Windows.Forms.TextBox
        Me.txtwSp6 = New System.Windows.Forms.TextBox
        Me.txtwSp5 = New System.Windows.Forms.TextBox
        Me.txtwSp4 = New System.Windows.Forms.TextBox
        Me.txtwSp3 = New System.Windows.Forms.TextBox
        Me.txtwSp2 = New System.Windows.Forms.TextBox
        Me.but_ok = New System.Windows.Forms.Button
        Me.but_abbrechen = New System.Windows.Forms.Button
        Me.lbl_Su = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.but_rechnen = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "       "
        '
        'txtwSp1
        '
        Me.txtwSp1.Location = New System.Drawing.Point(41, 17)
        Me.txtwSp1.Name = "txtwSp1"
        Me.txtwSp1.Size = New System.Drawing.Size(100, 20)
        Me.txtwSp1.TabIndex = 0
        Me.txtwSp1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtwSp6
        '
        Me.txtwSp6.Location = New System.Drawing.Point(41, 147)
        Me.txtwSp6.Name = "txtwSp6"
        Me.txtwSp6.Size = New System.Drawing.Size(100, 20)
        Me.txtwSp6.TabIndex = 5
        Me.txtwSp6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtwSp5
        '
        Me.txtwSp5.Location = New System.Drawing.Point(41, 121)
        Me.txtwSp5.Name = "txtwSp5"
        Me.txtwSp5.Size = New System.Drawing.Size(100, 20)
        Me.txtwSp5.TabIndex = 4
        Me.txtwSp5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtwSp4
        '
        Me.txtwSp4.Location = New System.Drawing.Point(41, 95)
        Me.txtwSp4.Name = "txtwSp4"
        Me.txtwSp4.Size = New System.Drawing.Size(100, 20)
        Me.txtwSp4.TabIndex = 3
        Me.txtwSp4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtwSp3
        '
        Me.txtwSp3.Location = New System.Drawing.Point(41, 69)
        Me.txtwSp3.Name = "txtwSp3"
        Me.txtwSp3.Size = New System.Drawing.Size(100, 20)
        Me.txtwSp3.TabIndex = 2
        Me.txtwSp3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtwSp2
        '
        Me.txtwSp2.Location = New System.Drawing.Point(41, 43)
        Me.txtwSp2.Name = "txtwSp2"
        Me.txtwSp2.Size = New System.Drawing.Size(100, 20)
        Me.txtwSp2.TabIndex = 1
        Me.txtwSp2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but_ok
        '
        Me.but_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.but_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_ok.Location = New System.Drawing.Point(9, 214)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(80, 23)
        Me.but_ok.TabIndex = 7
        Me.but_ok.Text = "&OK"
        '
        'but_abbrechen
        '
        Me.but_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_abbrechen.Location = New System.Drawing.Point(95, 214)
        Me.but_abbrechen.Name = "but_abbrechen"
        Me.but_abbrechen.Size = New System.Drawing.Size(80, 23)
        Me.but_abbrechen.TabIndex = 8
        Me.but_abbrechen.Text = "&Abbrechen"
        '
        'lbl_Su
        '
        Me.lbl_Su.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_Su.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Su.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Su.Location = New System.Drawing.Point(41, 173)
        Me.lbl_Su.Name = "lbl_Su"
        Me.lbl_Su.Size = New System.Drawing.Size(100, 23)
        Me.lbl_Su.TabIndex = 86
        Me.lbl_Su.Text = "0,00"
        Me.lbl_Su.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 87
        Me.Label2.Text = "+"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 88
        Me.Label4.Text = "+"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 89
        Me.Label5.Text = "+"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 90
        Me.Label6.Text = "+"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 150)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "+"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(22, 178)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 92
        Me.Label8.Text = "="
        '
        'but_rechnen
        '
        Me.but_rechnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_rechnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_rechnen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but_rechnen.Location = New System.Drawing.Point(147, 173)
        Me.but_rechnen.Name = "but_rechnen"
        Me.but_rechnen.Size = New System.Drawing.Size(28, 23)
        Me.but_rechnen.TabIndex = 6
        Me.but_rechnen.Text = "="
        '
        'Form_SpesenAddierer
        '
        Me.AcceptButton = Me.but_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.but_abbrechen
        Me.ClientSize = New System.Drawing.Size(187, 249)
        Me.Controls.Add(Me.but_rechnen)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_Su)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.but_abbrechen)
        Me.Controls.Add(Me.txtwSp2)
        Me.Controls.Add(Me.txtwSp3)
        Me.Controls.Add(Me.txtwSp4)
        Me.Controls.Add(Me.txtwSp5)
        Me.Controls.Add(Me.txtwSp6)
        Me.Controls.Add(Me.txtwSp1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_SpesenAddierer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "  Spesenrechner"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtwSp1 As System.Windows.Forms.TextBox
    Friend WithEvents txtwSp6 As System.Windows.Forms.TextBox
    Friend WithEvents txtwSp5 As System.Windows.Forms.TextBox
    Friend WithEvents txtwSp4 As System.Windows.Forms.TextBox
    Friend WithEvents txtwSp3 As System.Windows.Forms.TextBox
    Friend WithEvents txtwSp2 As System.Windows.Forms.TextBox
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents but_abbrechen As System.Windows.Forms.Button
    Friend WithEvents lbl_Su As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents but_rechnen As System.Windows.Forms.Button
End Class
