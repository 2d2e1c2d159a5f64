<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Internet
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
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.lbl_Uebs = New System.Windows.Forms.Label
        Me.lbl_Text = New System.Windows.Forms.Label
        Me.LinkLabel_Adresse = New System.Windows.Forms.LinkLabel
        Me.PanelUEBS.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelUEBS
        '
        Me.PanelUEBS.Controls.Add(Me.lbl_Uebs)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(700, 40)
        Me.PanelUEBS.TabIndex = 0
        '
        'lbl_Uebs
        '
        Me.lbl_Uebs.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Uebs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Uebs.ForeColor = System.Drawing.Color.White
        Me.lbl_Uebs.Location = New System.Drawing.Point(12, 9)
        Me.lbl_Uebs.Name = "lbl_Uebs"
        Me.lbl_Uebs.Size = New System.Drawing.Size(600, 24)
        Me.lbl_Uebs.TabIndex = 0
        '
        'lbl_Text
        '
        Me.lbl_Text.Location = New System.Drawing.Point(12, 56)
        Me.lbl_Text.Name = "lbl_Text"
        Me.lbl_Text.Size = New System.Drawing.Size(600, 36)
        Me.lbl_Text.TabIndex = 1
        Me.lbl_Text.Text = "Die Seite wird in Ihrem Browser geöffnet:"
        '
        'LinkLabel_Adresse
        '
        Me.LinkLabel_Adresse.AutoSize = True
        Me.LinkLabel_Adresse.Location = New System.Drawing.Point(12, 96)
        Me.LinkLabel_Adresse.Name = "LinkLabel_Adresse"
        Me.LinkLabel_Adresse.TabIndex = 2
        '
        'Form_Internet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 400)
        Me.Controls.Add(Me.LinkLabel_Adresse)
        Me.Controls.Add(Me.lbl_Text)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Name = "Form_Internet"
        Me.PanelUEBS.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents lbl_Text As System.Windows.Forms.Label
    Friend WithEvents LinkLabel_Adresse As System.Windows.Forms.LinkLabel
End Class
