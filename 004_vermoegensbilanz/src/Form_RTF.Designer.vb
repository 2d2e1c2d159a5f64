<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_RTF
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
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.But_Abbrechen = New System.Windows.Forms.Button
        Me.But_OK = New System.Windows.Forms.Button
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.PanelUEBS.SuspendLayout()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 40)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(928, 450)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'But_Abbrechen
        '
        Me.But_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Abbrechen.Location = New System.Drawing.Point(841, 494)
        Me.But_Abbrechen.Name = "But_Abbrechen"
        Me.But_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.But_Abbrechen.TabIndex = 1
        Me.But_Abbrechen.Text = "Abbrechen"
        Me.But_Abbrechen.UseVisualStyleBackColor = True
        Me.But_Abbrechen.Visible = False
        '
        'But_OK
        '
        Me.But_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_OK.Location = New System.Drawing.Point(760, 494)
        Me.But_OK.Name = "But_OK"
        Me.But_OK.Size = New System.Drawing.Size(75, 23)
        Me.But_OK.TabIndex = 1
        Me.But_OK.Text = "OK"
        Me.But_OK.UseVisualStyleBackColor = True
        Me.But_OK.Visible = False
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(928, 40)
        Me.PanelUEBS.TabIndex = 32
        '
        'LabelUEBS
        '
        Me.LabelUEBS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(583, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = "RTF-Text"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form_RTF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(928, 522)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.But_OK)
        Me.Controls.Add(Me.But_Abbrechen)
        Me.Controls.Add(Me.RichTextBox1)
        Me.MinimizeBox = False
        Me.Name = "Form_RTF"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.PanelUEBS.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents But_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents But_OK As System.Windows.Forms.Button
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
End Class
