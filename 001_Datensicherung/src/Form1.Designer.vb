<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.lbl_DBPfad = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rad_Dialog = New System.Windows.Forms.RadioButton
        Me.rad_Ordner = New System.Windows.Forms.RadioButton
        Me.rad_Datei = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_Ziel = New System.Windows.Forms.TextBox
        Me.chk_Kennwort = New System.Windows.Forms.CheckBox
        Me.but_Sichern = New System.Windows.Forms.Button
        Me.but_schliessen = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(387, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Folgender Datenordner wird gesichert:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DBPfad
        '
        Me.lbl_DBPfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_DBPfad.BackColor = System.Drawing.Color.White
        Me.lbl_DBPfad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_DBPfad.Location = New System.Drawing.Point(12, 33)
        Me.lbl_DBPfad.Name = "lbl_DBPfad"
        Me.lbl_DBPfad.Size = New System.Drawing.Size(497, 23)
        Me.lbl_DBPfad.TabIndex = 1
        Me.lbl_DBPfad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rad_Dialog)
        Me.GroupBox1.Controls.Add(Me.rad_Ordner)
        Me.GroupBox1.Controls.Add(Me.rad_Datei)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(497, 94)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ziel der Datensicherung"
        '
        'rad_Dialog
        '
        Me.rad_Dialog.Checked = True
        Me.rad_Dialog.Location = New System.Drawing.Point(12, 20)
        Me.rad_Dialog.Name = "rad_Dialog"
        Me.rad_Dialog.Size = New System.Drawing.Size(470, 21)
        Me.rad_Dialog.TabIndex = 0
        Me.rad_Dialog.TabStop = True
        Me.rad_Dialog.Text = "Speicherort im Dialog wählen"
        Me.rad_Dialog.UseVisualStyleBackColor = True
        '
        'rad_Ordner
        '
        Me.rad_Ordner.Location = New System.Drawing.Point(12, 43)
        Me.rad_Ordner.Name = "rad_Ordner"
        Me.rad_Ordner.Size = New System.Drawing.Size(470, 21)
        Me.rad_Ordner.TabIndex = 1
        Me.rad_Ordner.Text = "Ohne Dialog in den Zielordner (Dateiname mit Datum und Uhrzeit)"
        Me.rad_Ordner.UseVisualStyleBackColor = True
        '
        'rad_Datei
        '
        Me.rad_Datei.Location = New System.Drawing.Point(12, 66)
        Me.rad_Datei.Name = "rad_Datei"
        Me.rad_Datei.Size = New System.Drawing.Size(470, 21)
        Me.rad_Datei.TabIndex = 2
        Me.rad_Datei.Text = "Ohne Dialog in die Zieldatei"
        Me.rad_Datei.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 168)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(387, 21)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Zielordner bzw. Zieldatei:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Ziel
        '
        Me.txt_Ziel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Ziel.Location = New System.Drawing.Point(12, 192)
        Me.txt_Ziel.Name = "txt_Ziel"
        Me.txt_Ziel.Size = New System.Drawing.Size(497, 20)
        Me.txt_Ziel.TabIndex = 4
        '
        'chk_Kennwort
        '
        Me.chk_Kennwort.Location = New System.Drawing.Point(12, 222)
        Me.chk_Kennwort.Name = "chk_Kennwort"
        Me.chk_Kennwort.Size = New System.Drawing.Size(470, 21)
        Me.chk_Kennwort.TabIndex = 5
        Me.chk_Kennwort.Text = "Export mit Kennwort (AES-256)"
        Me.chk_Kennwort.UseVisualStyleBackColor = True
        '
        'but_Sichern
        '
        Me.but_Sichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Sichern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Sichern.Location = New System.Drawing.Point(12, 256)
        Me.but_Sichern.Name = "but_Sichern"
        Me.but_Sichern.Size = New System.Drawing.Size(206, 30)
        Me.but_Sichern.TabIndex = 6
        Me.but_Sichern.Text = "Datensicherung erstellen"
        Me.but_Sichern.UseVisualStyleBackColor = True
        '
        'but_schliessen
        '
        Me.but_schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.Location = New System.Drawing.Point(423, 259)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(86, 23)
        Me.but_schliessen.TabIndex = 7
        Me.but_schliessen.Text = "Schließen"
        Me.but_schliessen.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AcceptButton = Me.but_Sichern
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.but_schliessen
        Me.ClientSize = New System.Drawing.Size(521, 298)
        Me.Controls.Add(Me.but_schliessen)
        Me.Controls.Add(Me.but_Sichern)
        Me.Controls.Add(Me.chk_Kennwort)
        Me.Controls.Add(Me.txt_Ziel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbl_DBPfad)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datensicherung"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_DBPfad As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rad_Dialog As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Ordner As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Datei As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_Ziel As System.Windows.Forms.TextBox
    Friend WithEvents chk_Kennwort As System.Windows.Forms.CheckBox
    Friend WithEvents but_Sichern As System.Windows.Forms.Button
    Friend WithEvents but_schliessen As System.Windows.Forms.Button

End Class
