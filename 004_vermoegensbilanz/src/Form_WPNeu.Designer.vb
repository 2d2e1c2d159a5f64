<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_WPNeu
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
        Me.txt_ISIN = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt_KennNr = New System.Windows.Forms.TextBox
        Me.but_SuchenBezeichnung = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.comiDepot = New System.Windows.Forms.ComboBox
        Me.but_ok = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txt_ISIN
        '
        Me.txt_ISIN.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ISIN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_ISIN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ISIN.Location = New System.Drawing.Point(87, 89)
        Me.txt_ISIN.MaxLength = 13
        Me.txt_ISIN.Name = "txt_ISIN"
        Me.txt_ISIN.Size = New System.Drawing.Size(100, 21)
        Me.txt_ISIN.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 15)
        Me.Label1.TabIndex = 389
        Me.Label1.Text = "ISIN"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 15)
        Me.Label6.TabIndex = 391
        Me.Label6.Text = "KennNr"
        '
        'txt_KennNr
        '
        Me.txt_KennNr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_KennNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_KennNr.Location = New System.Drawing.Point(87, 116)
        Me.txt_KennNr.MaxLength = 15
        Me.txt_KennNr.Name = "txt_KennNr"
        Me.txt_KennNr.Size = New System.Drawing.Size(100, 21)
        Me.txt_KennNr.TabIndex = 1
        '
        'but_SuchenBezeichnung
        '
        Me.but_SuchenBezeichnung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_SuchenBezeichnung.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.but_SuchenBezeichnung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_SuchenBezeichnung.Image = My.Resources.Resources.openfolderHS
        Me.but_SuchenBezeichnung.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_SuchenBezeichnung.Location = New System.Drawing.Point(87, 48)
        Me.but_SuchenBezeichnung.Name = "but_SuchenBezeichnung"
        Me.but_SuchenBezeichnung.Size = New System.Drawing.Size(172, 26)
        Me.but_SuchenBezeichnung.TabIndex = 5
        Me.but_SuchenBezeichnung.Text = "suchen über Bezeichnung ..."
        Me.but_SuchenBezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_SuchenBezeichnung.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Location = New System.Drawing.Point(265, 161)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 3
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 15)
        Me.Label2.TabIndex = 395
        Me.Label2.Text = "Depot"
        '
        'comiDepot
        '
        Me.comiDepot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comiDepot.DropDownWidth = 260
        Me.comiDepot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comiDepot.FormattingEnabled = True
        Me.comiDepot.Location = New System.Drawing.Point(87, 13)
        Me.comiDepot.Name = "comiDepot"
        Me.comiDepot.Size = New System.Drawing.Size(260, 21)
        Me.comiDepot.TabIndex = 4
        '
        'but_ok
        '
        Me.but_ok.Location = New System.Drawing.Point(184, 161)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(75, 23)
        Me.but_ok.TabIndex = 2
        Me.but_ok.Text = "OK"
        Me.but_ok.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 15)
        Me.Label3.TabIndex = 389
        Me.Label3.Text = "Wertpapier"
        '
        'Form_WPNeu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(352, 196)
        Me.Controls.Add(Me.comiDepot)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_SuchenBezeichnung)
        Me.Controls.Add(Me.txt_ISIN)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_KennNr)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_WPNeu"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Neuanlage"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents but_SuchenBezeichnung As System.Windows.Forms.Button
    Friend WithEvents txt_ISIN As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_KennNr As System.Windows.Forms.TextBox
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents comiDepot As System.Windows.Forms.ComboBox
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
