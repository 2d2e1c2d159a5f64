<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_WahlVonBis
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
        Me.but_OK = New System.Windows.Forms.Button
        Me.dtp_von = New System.Windows.Forms.DateTimePicker
        Me.dtp_bis = New System.Windows.Forms.DateTimePicker
        Me.rad_ZeitraumLoeschen = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.rad_AlleLoeschen = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Location = New System.Drawing.Point(100, 147)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 1
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Location = New System.Drawing.Point(19, 147)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(75, 23)
        Me.but_OK.TabIndex = 1
        Me.but_OK.Text = "OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'dtp_von
        '
        Me.dtp_von.Enabled = False
        Me.dtp_von.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_von.Location = New System.Drawing.Point(61, 72)
        Me.dtp_von.Name = "dtp_von"
        Me.dtp_von.Size = New System.Drawing.Size(92, 20)
        Me.dtp_von.TabIndex = 3
        '
        'dtp_bis
        '
        Me.dtp_bis.Enabled = False
        Me.dtp_bis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_bis.Location = New System.Drawing.Point(61, 101)
        Me.dtp_bis.Name = "dtp_bis"
        Me.dtp_bis.Size = New System.Drawing.Size(92, 20)
        Me.dtp_bis.TabIndex = 4
        '
        'rad_ZeitraumLoeschen
        '
        Me.rad_ZeitraumLoeschen.AutoSize = True
        Me.rad_ZeitraumLoeschen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_ZeitraumLoeschen.Location = New System.Drawing.Point(12, 45)
        Me.rad_ZeitraumLoeschen.Name = "rad_ZeitraumLoeschen"
        Me.rad_ZeitraumLoeschen.Size = New System.Drawing.Size(174, 19)
        Me.rad_ZeitraumLoeschen.TabIndex = 5
        Me.rad_ZeitraumLoeschen.Text = "Kurse löschen im Zeitraum"
        Me.rad_ZeitraumLoeschen.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(30, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "von"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(30, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 15)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "bis"
        '
        'rad_AlleLoeschen
        '
        Me.rad_AlleLoeschen.AutoSize = True
        Me.rad_AlleLoeschen.Checked = True
        Me.rad_AlleLoeschen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_AlleLoeschen.Location = New System.Drawing.Point(12, 12)
        Me.rad_AlleLoeschen.Name = "rad_AlleLoeschen"
        Me.rad_AlleLoeschen.Size = New System.Drawing.Size(128, 19)
        Me.rad_AlleLoeschen.TabIndex = 8
        Me.rad_AlleLoeschen.TabStop = True
        Me.rad_AlleLoeschen.Text = "alle Kurse löschen"
        Me.rad_AlleLoeschen.UseVisualStyleBackColor = True
        '
        'Form_WahlVonBis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(192, 180)
        Me.Controls.Add(Me.rad_AlleLoeschen)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.rad_ZeitraumLoeschen)
        Me.Controls.Add(Me.dtp_bis)
        Me.Controls.Add(Me.dtp_von)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_WahlVonBis"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Kurse löschen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents dtp_von As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_bis As System.Windows.Forms.DateTimePicker
    Friend WithEvents rad_ZeitraumLoeschen As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rad_AlleLoeschen As System.Windows.Forms.RadioButton
End Class
