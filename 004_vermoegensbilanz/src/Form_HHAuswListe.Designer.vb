<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_HHAuswListe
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
        Me.Panel_Filter = New System.Windows.Forms.Panel
        Me.rad_Ausgaben = New System.Windows.Forms.RadioButton
        Me.rad_Einnahmen = New System.Windows.Forms.RadioButton
        Me.PanelUEBS.SuspendLayout()
        Me.Panel_Filter.SuspendLayout()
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
        Me.lbl_Uebs.Text = "Haushaltsbuch - Monatssummen je Kategorie"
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
        'Panel_Filter
        '
        Me.Panel_Filter.Controls.Add(Me.rad_Ausgaben)
        Me.Panel_Filter.Controls.Add(Me.rad_Einnahmen)
        Me.Panel_Filter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filter.Name = "Panel_Filter"
        Me.Panel_Filter.Size = New System.Drawing.Size(700, 30)
        Me.Panel_Filter.TabIndex = 2
        '
        'rad_Ausgaben
        '
        Me.rad_Ausgaben.AutoSize = True
        Me.rad_Ausgaben.Checked = True
        Me.rad_Ausgaben.Location = New System.Drawing.Point(12, 6)
        Me.rad_Ausgaben.Name = "rad_Ausgaben"
        Me.rad_Ausgaben.TabIndex = 0
        Me.rad_Ausgaben.TabStop = True
        Me.rad_Ausgaben.Text = "Ausgaben"
        Me.rad_Ausgaben.UseVisualStyleBackColor = True
        '
        'rad_Einnahmen
        '
        Me.rad_Einnahmen.AutoSize = True
        Me.rad_Einnahmen.Location = New System.Drawing.Point(120, 6)
        Me.rad_Einnahmen.Name = "rad_Einnahmen"
        Me.rad_Einnahmen.TabIndex = 1
        Me.rad_Einnahmen.Text = "Einnahmen"
        Me.rad_Einnahmen.UseVisualStyleBackColor = True
        '
        'Form_HHAuswListe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 400)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Panel_Filter)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Name = "Form_HHAuswListe"
        Me.PanelUEBS.ResumeLayout(False)
        Me.Panel_Filter.ResumeLayout(False)
        Me.Panel_Filter.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Panel_Filter As System.Windows.Forms.Panel
    Friend WithEvents rad_Ausgaben As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Einnahmen As System.Windows.Forms.RadioButton
End Class
