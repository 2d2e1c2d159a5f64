<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_AnnAendWahl
    Inherits System.Windows.Forms.Form

    'Die Form überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.rad_Auszahlung = New System.Windows.Forms.RadioButton
        Me.rad_Zinssatz = New System.Windows.Forms.RadioButton
        Me.rad_Annuitaet = New System.Windows.Forms.RadioButton
        Me.rad_Sondertilgung = New System.Windows.Forms.RadioButton
        Me.rad_Kontostand = New System.Windows.Forms.RadioButton
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.but_OK = New System.Windows.Forms.Button
        Me.rad_DisagioGebuehr = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'rad_Auszahlung
        '
        Me.rad_Auszahlung.AutoSize = True
        Me.rad_Auszahlung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Auszahlung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Auszahlung.Location = New System.Drawing.Point(53, 31)
        Me.rad_Auszahlung.Name = "rad_Auszahlung"
        Me.rad_Auszahlung.Size = New System.Drawing.Size(89, 19)
        Me.rad_Auszahlung.TabIndex = 0
        Me.rad_Auszahlung.TabStop = True
        Me.rad_Auszahlung.Text = "Auszahlung"
        Me.rad_Auszahlung.UseVisualStyleBackColor = True
        '
        'rad_Zinssatz
        '
        Me.rad_Zinssatz.AutoSize = True
        Me.rad_Zinssatz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Zinssatz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Zinssatz.Location = New System.Drawing.Point(53, 91)
        Me.rad_Zinssatz.Name = "rad_Zinssatz"
        Me.rad_Zinssatz.Size = New System.Drawing.Size(124, 19)
        Me.rad_Zinssatz.TabIndex = 1
        Me.rad_Zinssatz.TabStop = True
        Me.rad_Zinssatz.Text = "Zinssatzänderung"
        Me.rad_Zinssatz.UseVisualStyleBackColor = True
        '
        'rad_Annuitaet
        '
        Me.rad_Annuitaet.AutoSize = True
        Me.rad_Annuitaet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Annuitaet.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Annuitaet.Location = New System.Drawing.Point(53, 121)
        Me.rad_Annuitaet.Name = "rad_Annuitaet"
        Me.rad_Annuitaet.Size = New System.Drawing.Size(148, 19)
        Me.rad_Annuitaet.TabIndex = 2
        Me.rad_Annuitaet.TabStop = True
        Me.rad_Annuitaet.Text = "Annuität (Rate) ändern"
        Me.rad_Annuitaet.UseVisualStyleBackColor = True
        '
        'rad_Sondertilgung
        '
        Me.rad_Sondertilgung.AutoSize = True
        Me.rad_Sondertilgung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Sondertilgung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Sondertilgung.Location = New System.Drawing.Point(53, 151)
        Me.rad_Sondertilgung.Name = "rad_Sondertilgung"
        Me.rad_Sondertilgung.Size = New System.Drawing.Size(102, 19)
        Me.rad_Sondertilgung.TabIndex = 3
        Me.rad_Sondertilgung.TabStop = True
        Me.rad_Sondertilgung.Text = "Sondertilgung"
        Me.rad_Sondertilgung.UseVisualStyleBackColor = True
        '
        'rad_Kontostand
        '
        Me.rad_Kontostand.AutoSize = True
        Me.rad_Kontostand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Kontostand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Kontostand.Location = New System.Drawing.Point(53, 181)
        Me.rad_Kontostand.Name = "rad_Kontostand"
        Me.rad_Kontostand.Size = New System.Drawing.Size(138, 19)
        Me.rad_Kontostand.TabIndex = 4
        Me.rad_Kontostand.TabStop = True
        Me.rad_Kontostand.Text = "Abgleich Kontostand"
        Me.rad_Kontostand.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(169, 231)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 12
        Me.but_Abbrechen.Text = "&Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.Location = New System.Drawing.Point(88, 231)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(75, 23)
        Me.but_OK.TabIndex = 11
        Me.but_OK.Text = "&OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'rad_DisagioGebuehr
        '
        Me.rad_DisagioGebuehr.AutoSize = True
        Me.rad_DisagioGebuehr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_DisagioGebuehr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_DisagioGebuehr.Location = New System.Drawing.Point(53, 61)
        Me.rad_DisagioGebuehr.Name = "rad_DisagioGebuehr"
        Me.rad_DisagioGebuehr.Size = New System.Drawing.Size(129, 19)
        Me.rad_DisagioGebuehr.TabIndex = 13
        Me.rad_DisagioGebuehr.TabStop = True
        Me.rad_DisagioGebuehr.Text = "Disagio, Gebühren"
        Me.rad_DisagioGebuehr.UseVisualStyleBackColor = True
        '
        'Form_AnnAendWahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(256, 266)
        Me.Controls.Add(Me.rad_DisagioGebuehr)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.rad_Kontostand)
        Me.Controls.Add(Me.rad_Sondertilgung)
        Me.Controls.Add(Me.rad_Annuitaet)
        Me.Controls.Add(Me.rad_Zinssatz)
        Me.Controls.Add(Me.rad_Auszahlung)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_AnnAendWahl"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Änderungen des Darlehens"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rad_Auszahlung As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Zinssatz As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Annuitaet As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Sondertilgung As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Kontostand As System.Windows.Forms.RadioButton
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents rad_DisagioGebuehr As System.Windows.Forms.RadioButton
End Class
