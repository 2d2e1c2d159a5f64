<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Ziele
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
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.PanelUEBS.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lbl_Uebs.Text = "Ziele"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.TabIndex = 1
        '
        'Form_Ziele
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 400)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Name = "Form_Ziele"
        Me.Text = "Ziele"
        Me.PanelUEBS.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
End Class
