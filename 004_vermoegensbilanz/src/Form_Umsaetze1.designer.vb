<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Umsaetze1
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
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.but_Information = New System.Windows.Forms.Button
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.Size = New System.Drawing.Size(672, 463)
        Me.DGV.TabIndex = 2
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Image = My.Resources.Resources.DeleteHS
        Me.but_Abbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Abbrechen.Location = New System.Drawing.Point(579, 477)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(81, 23)
        Me.but_Abbrechen.TabIndex = 0
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Image = My.Resources.Resources.tick
        Me.but_OK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_OK.Location = New System.Drawing.Point(436, 477)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(133, 23)
        Me.but_OK.TabIndex = 1
        Me.but_OK.Text = "Umsätze importieren"
        Me.but_OK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'but_Information
        '
        Me.but_Information.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Information.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Information.Image = My.Resources.Resources.information
        Me.but_Information.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Information.Location = New System.Drawing.Point(12, 477)
        Me.but_Information.Name = "but_Information"
        Me.but_Information.Size = New System.Drawing.Size(128, 23)
        Me.but_Information.TabIndex = 3
        Me.but_Information.Text = "Wichtige Information"
        Me.but_Information.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Information.UseVisualStyleBackColor = True
        Me.but_Information.Visible = False
        '
        'Form_Umsaetze1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(672, 512)
        Me.Controls.Add(Me.but_Information)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.MinimizeBox = False
        Me.Name = "Form_Umsaetze1"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Import-Umsätze"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_Information As System.Windows.Forms.Button
End Class
