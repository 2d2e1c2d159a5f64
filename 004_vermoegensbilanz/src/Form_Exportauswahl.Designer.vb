<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Exportauswahl
    Inherits System.Windows.Forms.Form

    'Das Formular overrides "dispose" to clean up the Component List.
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

    'Erforderlich durch den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Exportauswahl))
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_PDF1 = New System.Windows.Forms.Button
        Me.but_PDF2 = New System.Windows.Forms.Button
        Me.but_XLS = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(165, 155)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 6
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_PDF1
        '
        Me.but_PDF1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PDF1.Image = CType(resources.GetObject("but_PDF1.Image"), System.Drawing.Image)
        Me.but_PDF1.Location = New System.Drawing.Point(12, 12)
        Me.but_PDF1.Name = "but_PDF1"
        Me.but_PDF1.Size = New System.Drawing.Size(111, 81)
        Me.but_PDF1.TabIndex = 11
        Me.but_PDF1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.but_PDF1.UseVisualStyleBackColor = True
        '
        'but_PDF2
        '
        Me.but_PDF2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PDF2.Image = CType(resources.GetObject("but_PDF2.Image"), System.Drawing.Image)
        Me.but_PDF2.Location = New System.Drawing.Point(12, 99)
        Me.but_PDF2.Name = "but_PDF2"
        Me.but_PDF2.Size = New System.Drawing.Size(111, 81)
        Me.but_PDF2.TabIndex = 12
        Me.but_PDF2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.but_PDF2.UseVisualStyleBackColor = True
        '
        'but_XLS
        '
        Me.but_XLS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_XLS.Image = CType(resources.GetObject("but_XLS.Image"), System.Drawing.Image)
        Me.but_XLS.Location = New System.Drawing.Point(129, 12)
        Me.but_XLS.Name = "but_XLS"
        Me.but_XLS.Size = New System.Drawing.Size(111, 81)
        Me.but_XLS.TabIndex = 13
        Me.but_XLS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.but_XLS.UseVisualStyleBackColor = True
        '
        'Form_Exportauswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(252, 189)
        Me.ControlBox = False
        Me.Controls.Add(Me.but_XLS)
        Me.Controls.Add(Me.but_PDF2)
        Me.Controls.Add(Me.but_PDF1)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Exportauswahl"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Export-Auswahl"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_PDF1 As System.Windows.Forms.Button
    Friend WithEvents but_PDF2 As System.Windows.Forms.Button
    Friend WithEvents but_XLS As System.Windows.Forms.Button
End Class
