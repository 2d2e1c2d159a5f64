<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ReportWahl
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
        Me.but_1 = New System.Windows.Forms.Button()
        Me.but_2 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.but_3 = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'but_1
        '
        Me.but_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.but_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.but_1.Image = My.Resources.Resources.reportwahlEA1
        Me.but_1.Location = New System.Drawing.Point(6, 34)
        Me.but_1.Name = "but_1"
        Me.but_1.Size = New System.Drawing.Size(133, 117)
        Me.but_1.TabIndex = 0
        Me.but_1.UseVisualStyleBackColor = True
        '
        'but_2
        '
        Me.but_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.but_2.Image = My.Resources.Resources.reportwahlEA1
        Me.but_2.Location = New System.Drawing.Point(145, 34)
        Me.but_2.Name = "but_2"
        Me.but_2.Size = New System.Drawing.Size(133, 117)
        Me.but_2.TabIndex = 0
        Me.but_2.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.drucker_pdf
        Me.PictureBox1.Location = New System.Drawing.Point(126, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'but_3
        '
        Me.but_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.but_3.Image = My.Resources.Resources.reportwahlEA1
        Me.but_3.Location = New System.Drawing.Point(284, 34)
        Me.but_3.Name = "but_3"
        Me.but_3.Size = New System.Drawing.Size(133, 117)
        Me.but_3.TabIndex = 2
        Me.but_3.UseVisualStyleBackColor = True
        Me.but_3.Visible = False
        '
        'Form_ReportWahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(283, 159)
        Me.Controls.Add(Me.but_3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.but_2)
        Me.Controls.Add(Me.but_1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_ReportWahl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " bitte wählen Sie.."
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents but_1 As System.Windows.Forms.Button
    Friend WithEvents but_2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents but_3 As System.Windows.Forms.Button
End Class
