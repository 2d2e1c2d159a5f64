<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_AssetBestimmen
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
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.LabelP4 = New System.Windows.Forms.Label
        Me.LabelREST = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.But_OK = New System.Windows.Forms.Button
        Me.Comi4 = New System.Windows.Forms.ComboBox
        Me.Comi3 = New System.Windows.Forms.ComboBox
        Me.Comi2 = New System.Windows.Forms.ComboBox
        Me.Comi1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Numi1 = New System.Windows.Forms.NumericUpDown
        Me.Numi2 = New System.Windows.Forms.NumericUpDown
        Me.Numi3 = New System.Windows.Forms.NumericUpDown
        Me.Numi4 = New System.Windows.Forms.NumericUpDown
        CType(Me.Numi1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numi2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numi3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numi4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Location = New System.Drawing.Point(236, 162)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 9
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'LabelP4
        '
        Me.LabelP4.AutoSize = True
        Me.LabelP4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelP4.Location = New System.Drawing.Point(293, 100)
        Me.LabelP4.Name = "LabelP4"
        Me.LabelP4.Size = New System.Drawing.Size(20, 16)
        Me.LabelP4.TabIndex = 9
        Me.LabelP4.Text = "%"
        '
        'LabelREST
        '
        Me.LabelREST.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelREST.ForeColor = System.Drawing.Color.Gray
        Me.LabelREST.Location = New System.Drawing.Point(13, 129)
        Me.LabelREST.Name = "LabelREST"
        Me.LabelREST.Size = New System.Drawing.Size(260, 15)
        Me.LabelREST.TabIndex = 10
        Me.LabelREST.Text = "000"
        Me.LabelREST.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(293, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 16)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "%"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(293, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 16)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "%"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(293, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 16)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "%"
        '
        'But_OK
        '
        Me.But_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_OK.Location = New System.Drawing.Point(155, 162)
        Me.But_OK.Name = "But_OK"
        Me.But_OK.Size = New System.Drawing.Size(75, 23)
        Me.But_OK.TabIndex = 8
        Me.But_OK.Text = "OK"
        Me.But_OK.UseVisualStyleBackColor = True
        '
        'Comi4
        '
        Me.Comi4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comi4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comi4.FormattingEnabled = True
        Me.Comi4.Location = New System.Drawing.Point(12, 97)
        Me.Comi4.Name = "Comi4"
        Me.Comi4.Size = New System.Drawing.Size(226, 23)
        Me.Comi4.TabIndex = 6
        '
        'Comi3
        '
        Me.Comi3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comi3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comi3.FormattingEnabled = True
        Me.Comi3.Location = New System.Drawing.Point(12, 69)
        Me.Comi3.Name = "Comi3"
        Me.Comi3.Size = New System.Drawing.Size(226, 23)
        Me.Comi3.TabIndex = 4
        '
        'Comi2
        '
        Me.Comi2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comi2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comi2.FormattingEnabled = True
        Me.Comi2.Location = New System.Drawing.Point(12, 41)
        Me.Comi2.Name = "Comi2"
        Me.Comi2.Size = New System.Drawing.Size(226, 23)
        Me.Comi2.TabIndex = 2
        '
        'Comi1
        '
        Me.Comi1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comi1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comi1.FormattingEnabled = True
        Me.Comi1.Location = New System.Drawing.Point(12, 13)
        Me.Comi1.Name = "Comi1"
        Me.Comi1.Size = New System.Drawing.Size(226, 23)
        Me.Comi1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 158)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 30)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "leere %-Felder nicht erlaubt, bitte 0 eintragen"
        '
        'Numi1
        '
        Me.Numi1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Numi1.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Numi1.Location = New System.Drawing.Point(244, 13)
        Me.Numi1.Name = "Numi1"
        Me.Numi1.Size = New System.Drawing.Size(43, 22)
        Me.Numi1.TabIndex = 19
        Me.Numi1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Numi2
        '
        Me.Numi2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Numi2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Numi2.Location = New System.Drawing.Point(244, 41)
        Me.Numi2.Name = "Numi2"
        Me.Numi2.Size = New System.Drawing.Size(43, 22)
        Me.Numi2.TabIndex = 20
        Me.Numi2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Numi3
        '
        Me.Numi3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Numi3.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Numi3.Location = New System.Drawing.Point(244, 69)
        Me.Numi3.Name = "Numi3"
        Me.Numi3.Size = New System.Drawing.Size(43, 22)
        Me.Numi3.TabIndex = 21
        Me.Numi3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Numi4
        '
        Me.Numi4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Numi4.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Numi4.Location = New System.Drawing.Point(244, 98)
        Me.Numi4.Name = "Numi4"
        Me.Numi4.Size = New System.Drawing.Size(43, 22)
        Me.Numi4.TabIndex = 22
        Me.Numi4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form_AssetBestimmen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(323, 197)
        Me.Controls.Add(Me.Numi4)
        Me.Controls.Add(Me.Numi3)
        Me.Controls.Add(Me.Numi2)
        Me.Controls.Add(Me.Numi1)
        Me.Controls.Add(Me.But_OK)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Comi1)
        Me.Controls.Add(Me.Comi2)
        Me.Controls.Add(Me.Comi3)
        Me.Controls.Add(Me.Comi4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LabelREST)
        Me.Controls.Add(Me.LabelP4)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_AssetBestimmen"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Assets"
        CType(Me.Numi1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numi2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numi3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numi4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents LabelP4 As System.Windows.Forms.Label
    Friend WithEvents LabelREST As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents But_OK As System.Windows.Forms.Button
    Friend WithEvents Comi4 As System.Windows.Forms.ComboBox
    Friend WithEvents Comi3 As System.Windows.Forms.ComboBox
    Friend WithEvents Comi2 As System.Windows.Forms.ComboBox
    Friend WithEvents Comi1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Numi1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numi2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numi3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numi4 As System.Windows.Forms.NumericUpDown
End Class
