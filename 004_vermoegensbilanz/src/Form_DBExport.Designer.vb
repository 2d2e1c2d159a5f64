<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_DBExport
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_DBDatei = New System.Windows.Forms.Label
        Me.labelHinweis = New System.Windows.Forms.Label
        Me.Lbl_ZipPfadDatei = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.but_DBWahl = New System.Windows.Forms.Button
        Me.but_zipDateiWahl = New System.Windows.Forms.Button
        Me.but_ExportStarten = New System.Windows.Forms.Button
        Me.but_schliessen = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.but_ExportOrdner = New System.Windows.Forms.Button
        Me.txt_Name = New System.Windows.Forms.TextBox
        Me.PanelName = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.PanelName.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Datenbank"
        '
        'lbl_DBDatei
        '
        Me.lbl_DBDatei.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_DBDatei.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DBDatei.Location = New System.Drawing.Point(15, 81)
        Me.lbl_DBDatei.Name = "lbl_DBDatei"
        Me.lbl_DBDatei.Size = New System.Drawing.Size(451, 21)
        Me.lbl_DBDatei.TabIndex = 1
        Me.lbl_DBDatei.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelHinweis
        '
        Me.labelHinweis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelHinweis.ForeColor = System.Drawing.Color.Black
        Me.labelHinweis.Location = New System.Drawing.Point(9, 315)
        Me.labelHinweis.Name = "labelHinweis"
        Me.labelHinweis.Size = New System.Drawing.Size(328, 17)
        Me.labelHinweis.TabIndex = 1
        Me.labelHinweis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_ZipPfadDatei
        '
        Me.Lbl_ZipPfadDatei.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_ZipPfadDatei.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ZipPfadDatei.Location = New System.Drawing.Point(15, 147)
        Me.Lbl_ZipPfadDatei.Name = "Lbl_ZipPfadDatei"
        Me.Lbl_ZipPfadDatei.Size = New System.Drawing.Size(451, 35)
        Me.Lbl_ZipPfadDatei.TabIndex = 3
        Me.Lbl_ZipPfadDatei.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 132)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 15)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Export-Datei"
        '
        'but_DBWahl
        '
        Me.but_DBWahl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_DBWahl.Location = New System.Drawing.Point(472, 80)
        Me.but_DBWahl.Name = "but_DBWahl"
        Me.but_DBWahl.Size = New System.Drawing.Size(75, 23)
        Me.but_DBWahl.TabIndex = 0
        Me.but_DBWahl.Text = "wählen"
        Me.but_DBWahl.UseVisualStyleBackColor = True
        '
        'but_zipDateiWahl
        '
        Me.but_zipDateiWahl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zipDateiWahl.Location = New System.Drawing.Point(472, 145)
        Me.but_zipDateiWahl.Name = "but_zipDateiWahl"
        Me.but_zipDateiWahl.Size = New System.Drawing.Size(75, 24)
        Me.but_zipDateiWahl.TabIndex = 1
        Me.but_zipDateiWahl.Text = "festlegen"
        Me.but_zipDateiWahl.UseVisualStyleBackColor = True
        '
        'but_ExportStarten
        '
        Me.but_ExportStarten.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ExportStarten.Location = New System.Drawing.Point(170, 253)
        Me.but_ExportStarten.Name = "but_ExportStarten"
        Me.but_ExportStarten.Size = New System.Drawing.Size(170, 28)
        Me.but_ExportStarten.TabIndex = 3
        Me.but_ExportStarten.Text = "Export starten"
        Me.but_ExportStarten.UseVisualStyleBackColor = True
        '
        'but_schliessen
        '
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.Location = New System.Drawing.Point(472, 312)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(75, 23)
        Me.but_schliessen.TabIndex = 4
        Me.but_schliessen.Text = "Schließen"
        Me.but_schliessen.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(6)
        Me.Label2.Size = New System.Drawing.Size(559, 50)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Exportieren einer Datenbank. Sie können die exportierte Zip-Datei in eine andere " & _
            "Vermögensbilanz-Installation importieren."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_ExportOrdner
        '
        Me.but_ExportOrdner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ExportOrdner.Location = New System.Drawing.Point(346, 312)
        Me.but_ExportOrdner.Name = "but_ExportOrdner"
        Me.but_ExportOrdner.Size = New System.Drawing.Size(120, 23)
        Me.but_ExportOrdner.TabIndex = 5
        Me.but_ExportOrdner.TabStop = False
        Me.but_ExportOrdner.Text = "Export-Ordner öffnen"
        Me.but_ExportOrdner.UseVisualStyleBackColor = True
        '
        'txt_Name
        '
        Me.txt_Name.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Name.Location = New System.Drawing.Point(0, 18)
        Me.txt_Name.MaxLength = 30
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(454, 21)
        Me.txt_Name.TabIndex = 0
        '
        'PanelName
        '
        Me.PanelName.Controls.Add(Me.Label4)
        Me.PanelName.Controls.Add(Me.Label3)
        Me.PanelName.Controls.Add(Me.txt_Name)
        Me.PanelName.Location = New System.Drawing.Point(12, 195)
        Me.PanelName.Name = "PanelName"
        Me.PanelName.Size = New System.Drawing.Size(535, 59)
        Me.PanelName.TabIndex = 2
        Me.PanelName.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Familienname Vorname"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(274, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Bitte erfassen Sie Ihren Namen (max. 30 Stellen)"
        '
        'Form_DBExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(559, 345)
        Me.Controls.Add(Me.PanelName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.but_ExportStarten)
        Me.Controls.Add(Me.but_ExportOrdner)
        Me.Controls.Add(Me.but_schliessen)
        Me.Controls.Add(Me.but_zipDateiWahl)
        Me.Controls.Add(Me.but_DBWahl)
        Me.Controls.Add(Me.Lbl_ZipPfadDatei)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.labelHinweis)
        Me.Controls.Add(Me.lbl_DBDatei)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_DBExport"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Datenbankexport"
        Me.PanelName.ResumeLayout(False)
        Me.PanelName.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_DBDatei As System.Windows.Forms.Label
    Friend WithEvents labelHinweis As System.Windows.Forms.Label
    Friend WithEvents Lbl_ZipPfadDatei As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents but_DBWahl As System.Windows.Forms.Button
    Friend WithEvents but_zipDateiWahl As System.Windows.Forms.Button
    Friend WithEvents but_ExportStarten As System.Windows.Forms.Button
    Friend WithEvents but_schliessen As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents but_ExportOrdner As System.Windows.Forms.Button
    Friend WithEvents txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents PanelName As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
