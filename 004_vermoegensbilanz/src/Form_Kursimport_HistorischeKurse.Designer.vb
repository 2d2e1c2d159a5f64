<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Kursimport_HistorischeKurse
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
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.lbl_Datei = New System.Windows.Forms.Label
    Me.but_2Dateiimport = New System.Windows.Forms.Button
    Me.lbl_Pfad = New System.Windows.Forms.Label
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.but_2Internet = New System.Windows.Forms.Button
    Me.but_schliessen = New System.Windows.Forms.Button
    Me.but_InfoZuSplits = New System.Windows.Forms.Button
    Me.com_KI = New System.Windows.Forms.ComboBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
    Me.GroupBox2.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'GroupBox2
    '
    Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
    Me.GroupBox2.Controls.Add(Me.lbl_Datei)
    Me.GroupBox2.Controls.Add(Me.but_2Dateiimport)
    Me.GroupBox2.Controls.Add(Me.lbl_Pfad)
    Me.GroupBox2.Location = New System.Drawing.Point(12, 171)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(276, 102)
    Me.GroupBox2.TabIndex = 30
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Daten importieren"
    '
    'lbl_Datei
    '
    Me.lbl_Datei.Location = New System.Drawing.Point(12, 56)
    Me.lbl_Datei.Name = "lbl_Datei"
    Me.lbl_Datei.Size = New System.Drawing.Size(251, 19)
    Me.lbl_Datei.TabIndex = 29
    Me.lbl_Datei.Text = "Datei"
    '
    'but_2Dateiimport
    '
    Me.but_2Dateiimport.Cursor = System.Windows.Forms.Cursors.Hand
    Me.but_2Dateiimport.Location = New System.Drawing.Point(15, 19)
    Me.but_2Dateiimport.Name = "but_2Dateiimport"
    Me.but_2Dateiimport.Size = New System.Drawing.Size(248, 34)
    Me.but_2Dateiimport.TabIndex = 26
    Me.but_2Dateiimport.Text = "Daten aus Datei importieren"
    Me.but_2Dateiimport.UseVisualStyleBackColor = True
    '
    'lbl_Pfad
    '
    Me.lbl_Pfad.Location = New System.Drawing.Point(12, 78)
    Me.lbl_Pfad.Name = "lbl_Pfad"
    Me.lbl_Pfad.Size = New System.Drawing.Size(251, 19)
    Me.lbl_Pfad.TabIndex = 27
    Me.lbl_Pfad.Text = "Pfad"
    '
    'GroupBox1
    '
    Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
    Me.GroupBox1.Controls.Add(Me.Label1)
    Me.GroupBox1.Controls.Add(Me.but_2Internet)
    Me.GroupBox1.Location = New System.Drawing.Point(12, 64)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(276, 100)
    Me.GroupBox1.TabIndex = 29
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Daten holen aus Internet"
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
    Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(15, 59)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(251, 38)
    Me.Label1.TabIndex = 26
    Me.Label1.Text = "..."
    '
    'but_2Internet
    '
    Me.but_2Internet.Cursor = System.Windows.Forms.Cursors.Hand
    Me.but_2Internet.Location = New System.Drawing.Point(15, 19)
    Me.but_2Internet.Name = "but_2Internet"
    Me.but_2Internet.Size = New System.Drawing.Size(248, 37)
    Me.but_2Internet.TabIndex = 25
    Me.but_2Internet.Text = "Internet aufrufen"
    Me.but_2Internet.UseVisualStyleBackColor = True
    '
    'but_schliessen
    '
    Me.but_schliessen.Location = New System.Drawing.Point(213, 318)
    Me.but_schliessen.Name = "but_schliessen"
    Me.but_schliessen.Size = New System.Drawing.Size(75, 23)
    Me.but_schliessen.TabIndex = 31
    Me.but_schliessen.Text = "Schließen"
    Me.but_schliessen.UseVisualStyleBackColor = True
    '
    'but_InfoZuSplits
    '
    Me.but_InfoZuSplits.BackColor = System.Drawing.Color.Transparent
    Me.but_InfoZuSplits.Cursor = System.Windows.Forms.Cursors.Hand
    Me.but_InfoZuSplits.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
    Me.but_InfoZuSplits.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.ControlLight
    Me.but_InfoZuSplits.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ControlLight
    Me.but_InfoZuSplits.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.but_InfoZuSplits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.but_InfoZuSplits.Location = New System.Drawing.Point(12, 302)
    Me.but_InfoZuSplits.Name = "but_InfoZuSplits"
    Me.but_InfoZuSplits.Size = New System.Drawing.Size(121, 39)
    Me.but_InfoZuSplits.TabIndex = 119
    Me.but_InfoZuSplits.Text = "wichtiger Hinweis bei durchgeführten Splits"
    Me.but_InfoZuSplits.UseVisualStyleBackColor = False
    '
    'com_KI
    '
    Me.com_KI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.com_KI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.com_KI.FormattingEnabled = True
    Me.com_KI.Location = New System.Drawing.Point(12, 26)
    Me.com_KI.Name = "com_KI"
    Me.com_KI.Size = New System.Drawing.Size(276, 23)
    Me.com_KI.TabIndex = 120
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(12, 9)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(86, 13)
    Me.Label2.TabIndex = 121
    Me.Label2.Text = "Importeinstellung"
    '
    'ProgressBar1
    '
    Me.ProgressBar1.Location = New System.Drawing.Point(12, 279)
    Me.ProgressBar1.Name = "ProgressBar1"
    Me.ProgressBar1.Size = New System.Drawing.Size(276, 17)
    Me.ProgressBar1.TabIndex = 122
    Me.ProgressBar1.Visible = False
    '
    'Form_Kursimport_HistorischeKurse
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.WhiteSmoke
    Me.ClientSize = New System.Drawing.Size(303, 353)
    Me.Controls.Add(Me.ProgressBar1)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.com_KI)
    Me.Controls.Add(Me.but_InfoZuSplits)
    Me.Controls.Add(Me.but_schliessen)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.GroupBox1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Form_Kursimport_HistorischeKurse"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = " Import historischer Kurse"
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents lbl_Datei As System.Windows.Forms.Label
  Friend WithEvents but_2Dateiimport As System.Windows.Forms.Button
  Friend WithEvents lbl_Pfad As System.Windows.Forms.Label
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents but_2Internet As System.Windows.Forms.Button
  Friend WithEvents but_schliessen As System.Windows.Forms.Button
  Friend WithEvents but_InfoZuSplits As System.Windows.Forms.Button
  Friend WithEvents com_KI As System.Windows.Forms.ComboBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
