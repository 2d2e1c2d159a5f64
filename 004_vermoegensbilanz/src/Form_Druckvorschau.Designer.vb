<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Druckvorschau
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
        Me.PrintControl1 = New DevExpress.XtraPrinting.Control.PrintControl
        Me.PreviewBar3 = New System.Windows.Forms.ToolStrip
        Me.PrintPreviewBarItemPDF = New System.Windows.Forms.ToolStripButton
        Me.PrintPreviewBarItem24 = New Form_Druckvorschau.PreviewBarItem
        Me.PreviewBar3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintControl1
        '
        Me.PrintControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrintControl1.Location = New System.Drawing.Point(0, 25)
        Me.PrintControl1.Name = "PrintControl1"
        Me.PrintControl1.Size = New System.Drawing.Size(800, 575)
        Me.PrintControl1.TabIndex = 0
        '
        'PreviewBar3
        '
        Me.PreviewBar3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintPreviewBarItemPDF, Me.PrintPreviewBarItem24})
        Me.PreviewBar3.Location = New System.Drawing.Point(0, 0)
        Me.PreviewBar3.Name = "PreviewBar3"
        Me.PreviewBar3.Size = New System.Drawing.Size(800, 25)
        Me.PreviewBar3.TabIndex = 1
        '
        'PrintPreviewBarItemPDF
        '
        Me.PrintPreviewBarItemPDF.Name = "PrintPreviewBarItemPDF"
        Me.PrintPreviewBarItemPDF.Text = "Als PDF speichern"
        '
        'PrintPreviewBarItem24
        '
        Me.PrintPreviewBarItem24.Name = "PrintPreviewBarItem24"
        Me.PrintPreviewBarItem24.Text = "Schließen"
        '
        'Form_Druckvorschau
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.PrintControl1)
        Me.Controls.Add(Me.PreviewBar3)
        Me.Name = "Form_Druckvorschau"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Druckvorschau"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PreviewBar3.ResumeLayout(False)
        Me.PreviewBar3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PrintControl1 As DevExpress.XtraPrinting.Control.PrintControl
    Friend WithEvents PreviewBar3 As System.Windows.Forms.ToolStrip
    Friend WithEvents PrintPreviewBarItemPDF As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintPreviewBarItem24 As Form_Druckvorschau.PreviewBarItem
End Class
