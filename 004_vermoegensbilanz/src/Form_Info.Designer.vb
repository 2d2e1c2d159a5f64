<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Info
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
        Me.lbl_Ueberschrift = New System.Windows.Forms.Label
        Me.lbl_Text = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lbl_Ueberschrift
        '
        Me.lbl_Ueberschrift.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Ueberschrift.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Ueberschrift.Name = "lbl_Ueberschrift"
        Me.lbl_Ueberschrift.Padding = New System.Windows.Forms.Padding(4)
        Me.lbl_Ueberschrift.Size = New System.Drawing.Size(300, 22)
        Me.lbl_Ueberschrift.TabIndex = 0
        '
        'lbl_Text
        '
        Me.lbl_Text.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Text.Name = "lbl_Text"
        Me.lbl_Text.Padding = New System.Windows.Forms.Padding(4)
        Me.lbl_Text.TabIndex = 1
        '
        'Form_Info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Info
        Me.ClientSize = New System.Drawing.Size(300, 150)
        Me.Controls.Add(Me.lbl_Text)
        Me.Controls.Add(Me.lbl_Ueberschrift)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.ControlBox = False
        Me.Name = "Form_Info"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Ueberschrift As System.Windows.Forms.Label
    Friend WithEvents lbl_Text As System.Windows.Forms.Label
End Class
