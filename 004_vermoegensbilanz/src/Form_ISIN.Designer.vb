<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ISIN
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TxtsISIN = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_ISINALT = New System.Windows.Forms.Label
        Me.LabelISINALT = New System.Windows.Forms.Label
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'TxtsISIN
        '
        Me.TxtsISIN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtsISIN.Location = New System.Drawing.Point(12, 90)
        Me.TxtsISIN.Name = "TxtsISIN"
        Me.TxtsISIN.Size = New System.Drawing.Size(156, 21)
        Me.TxtsISIN.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "neue ISIN"
        '
        'lbl_ISINALT
        '
        Me.lbl_ISINALT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ISINALT.Location = New System.Drawing.Point(12, 35)
        Me.lbl_ISINALT.Name = "lbl_ISINALT"
        Me.lbl_ISINALT.Size = New System.Drawing.Size(156, 22)
        Me.lbl_ISINALT.TabIndex = 2
        Me.lbl_ISINALT.Text = "Label2"
        Me.lbl_ISINALT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelISINALT
        '
        Me.LabelISINALT.AutoSize = True
        Me.LabelISINALT.Location = New System.Drawing.Point(9, 15)
        Me.LabelISINALT.Name = "LabelISINALT"
        Me.LabelISINALT.Size = New System.Drawing.Size(53, 15)
        Me.LabelISINALT.TabIndex = 3
        Me.LabelISINALT.Text = "alte ISIN"
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Abbrechen.Location = New System.Drawing.Point(93, 135)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 8
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_OK.Location = New System.Drawing.Point(12, 135)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(75, 23)
        Me.but_OK.TabIndex = 7
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'Form_ISIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(184, 170)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.LabelISINALT)
        Me.Controls.Add(Me.lbl_ISINALT)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtsISIN)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_ISIN"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ISIN ändern"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtsISIN As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ISINALT As System.Windows.Forms.Label
    Friend WithEvents LabelISINALT As System.Windows.Forms.Label
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
End Class
