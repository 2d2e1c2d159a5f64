<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dat_datum1
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dat_datum1))
    Me.TxtxBox1 = New System.Windows.Forms.TextBox
    Me.Button1 = New System.Windows.Forms.Button
    Me.SuspendLayout()
    '
    'TxtxBox1
    '
    Me.TxtxBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TxtxBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TxtxBox1.Location = New System.Drawing.Point(0, 0)
    Me.TxtxBox1.MaxLength = 11
    Me.TxtxBox1.Name = "TxtxBox1"
    Me.TxtxBox1.Size = New System.Drawing.Size(100, 21)
    Me.TxtxBox1.TabIndex = 0
    '
    'Button1
    '
    Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
    Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
    Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
    Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
    Me.Button1.FlatAppearance.BorderSize = 0
    Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
    Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(252, Byte), Integer))
    Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Button1.Location = New System.Drawing.Point(80, 1)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(19, 19)
    Me.Button1.TabIndex = 1
    Me.Button1.TabStop = False
    Me.Button1.UseVisualStyleBackColor = False
    '
    'dat_datum1
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.Button1)
    Me.Controls.Add(Me.TxtxBox1)
    Me.Name = "dat_datum1"
    Me.Size = New System.Drawing.Size(100, 21)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents TxtxBox1 As System.Windows.Forms.TextBox
  Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
