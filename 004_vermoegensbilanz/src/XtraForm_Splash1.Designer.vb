<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraForm_Splash1
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.components = New System.ComponentModel.Container
        Me.lbl_Programm = New DevExpress.XtraEditors.LabelControl
        Me.lbl_Lizenznehmer = New DevExpress.XtraEditors.LabelControl
        Me.lbl_Text = New DevExpress.XtraEditors.LabelControl
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lbl_Programm
        '
        Me.lbl_Programm.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Programm.ForeColor = System.Drawing.Color.White
        Me.lbl_Programm.Location = New System.Drawing.Point(24, 40)
        Me.lbl_Programm.Name = "lbl_Programm"
        Me.lbl_Programm.Size = New System.Drawing.Size(400, 36)
        Me.lbl_Programm.TabIndex = 0
        Me.lbl_Programm.Text = "ELRADOR Vermögensbilanz"
        '
        'lbl_Lizenznehmer
        '
        Me.lbl_Lizenznehmer.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_Lizenznehmer.ForeColor = System.Drawing.Color.White
        Me.lbl_Lizenznehmer.Location = New System.Drawing.Point(24, 96)
        Me.lbl_Lizenznehmer.Name = "lbl_Lizenznehmer"
        Me.lbl_Lizenznehmer.Size = New System.Drawing.Size(400, 18)
        Me.lbl_Lizenznehmer.TabIndex = 1
        '
        'lbl_Text
        '
        Me.lbl_Text.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_Text.ForeColor = System.Drawing.Color.White
        Me.lbl_Text.Location = New System.Drawing.Point(24, 180)
        Me.lbl_Text.Name = "lbl_Text"
        Me.lbl_Text.Size = New System.Drawing.Size(400, 18)
        Me.lbl_Text.TabIndex = 2
        '
        'Timer1
        '
        '
        'XtraForm_Splash1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(450, 220)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_Text)
        Me.Controls.Add(Me.lbl_Lizenznehmer)
        Me.Controls.Add(Me.lbl_Programm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "XtraForm_Splash1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Programm As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_Lizenznehmer As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_Text As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
