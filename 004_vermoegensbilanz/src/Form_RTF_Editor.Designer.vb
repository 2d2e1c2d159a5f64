<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_RTF_Editor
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
        Me.RichEditControl1 = New DevExpress.XtraRichEdit.RichEditControl
        Me.Panel_unten = New System.Windows.Forms.Panel
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.Panel_unten.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Hinweis
        '
        Me.lbl_Hinweis.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Hinweis.Name = "lbl_Hinweis"
        Me.lbl_Hinweis.Size = New System.Drawing.Size(700, 20)
        Me.lbl_Hinweis.TabIndex = 0
        '
        'RichEditControl1
        '
        Me.RichEditControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichEditControl1.Name = "RichEditControl1"
        Me.RichEditControl1.TabIndex = 1
        '
        'Panel_unten
        '
        Me.Panel_unten.Controls.Add(Me.but_OK)
        Me.Panel_unten.Controls.Add(Me.but_Abbrechen)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(700, 36)
        Me.Panel_unten.TabIndex = 2
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Location = New System.Drawing.Point(488, 6)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(100, 23)
        Me.but_OK.TabIndex = 0
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Location = New System.Drawing.Point(594, 6)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(100, 23)
        Me.but_Abbrechen.TabIndex = 1
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'Form_RTF_Editor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 500)
        Me.Controls.Add(Me.RichEditControl1)
        Me.Controls.Add(Me.Panel_unten)
        Me.Controls.Add(Me.lbl_Hinweis)
        Me.Name = "Form_RTF_Editor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Text bearbeiten"
        Me.Panel_unten.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Hinweis As System.Windows.Forms.Label
    Friend WithEvents RichEditControl1 As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents Panel_unten As System.Windows.Forms.Panel
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
End Class
