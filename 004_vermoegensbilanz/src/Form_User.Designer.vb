<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_User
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
      Me.components = New System.ComponentModel.Container
      Me.Label1 = New System.Windows.Forms.Label
      Me.Label2 = New System.Windows.Forms.Label
      Me.txt_Name = New System.Windows.Forms.TextBox
      Me.txt_Vorname = New System.Windows.Forms.TextBox
      Me.rad_Betreuer = New System.Windows.Forms.RadioButton
      Me.rad_AdminBetreuer = New System.Windows.Forms.RadioButton
      Me.but_OK = New System.Windows.Forms.Button
      Me.Panel1 = New System.Windows.Forms.Panel
      Me.rad_Frau = New System.Windows.Forms.RadioButton
      Me.rad_Herr = New System.Windows.Forms.RadioButton
      Me.but_Passwortzuruecksetzen = New System.Windows.Forms.Button
      Me.txt_PW = New System.Windows.Forms.TextBox
      Me.Label3 = New System.Windows.Forms.Label
      Me.but_Abbrechen = New System.Windows.Forms.Button
      Me.Label4 = New System.Windows.Forms.Label
      Me.but_loeschen = New System.Windows.Forms.Button
      Me.lbl_LoeschFrage = New System.Windows.Forms.Label
      Me.Label5 = New System.Windows.Forms.Label
      Me.Panel2 = New System.Windows.Forms.Panel
      Me.rad_inaktiv = New System.Windows.Forms.RadioButton
      Me.rad_aktiv = New System.Windows.Forms.RadioButton
      Me.LabelMaster = New System.Windows.Forms.Label
      Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
      Me.chk_Chef = New System.Windows.Forms.CheckBox
      Me.rad_Admin = New System.Windows.Forms.RadioButton
      Me.but_Hilfe = New System.Windows.Forms.Button
      Me.Panel1.SuspendLayout()
      Me.Panel2.SuspendLayout()
      Me.SuspendLayout()
      '
      'Label1
      '
      Me.Label1.AutoSize = True
      Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label1.Location = New System.Drawing.Point(14, 53)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(41, 15)
      Me.Label1.TabIndex = 0
      Me.Label1.Text = "Name"
      '
      'Label2
      '
      Me.Label2.AutoSize = True
      Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label2.Location = New System.Drawing.Point(14, 80)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(56, 15)
      Me.Label2.TabIndex = 1
      Me.Label2.Text = "Vorname"
      '
      'txt_Name
      '
      Me.txt_Name.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txt_Name.Location = New System.Drawing.Point(118, 50)
      Me.txt_Name.Name = "txt_Name"
      Me.txt_Name.Size = New System.Drawing.Size(244, 21)
      Me.txt_Name.TabIndex = 1
      '
      'txt_Vorname
      '
      Me.txt_Vorname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txt_Vorname.Location = New System.Drawing.Point(118, 77)
      Me.txt_Vorname.Name = "txt_Vorname"
      Me.txt_Vorname.Size = New System.Drawing.Size(244, 21)
      Me.txt_Vorname.TabIndex = 2
      '
      'rad_Betreuer
      '
      Me.rad_Betreuer.AutoSize = True
      Me.rad_Betreuer.Checked = True
      Me.rad_Betreuer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.rad_Betreuer.Location = New System.Drawing.Point(121, 106)
      Me.rad_Betreuer.Name = "rad_Betreuer"
      Me.rad_Betreuer.Size = New System.Drawing.Size(72, 19)
      Me.rad_Betreuer.TabIndex = 3
      Me.rad_Betreuer.TabStop = True
      Me.rad_Betreuer.Text = "Betreuer"
      Me.rad_Betreuer.UseVisualStyleBackColor = True
      '
      'rad_AdminBetreuer
      '
      Me.rad_AdminBetreuer.AutoSize = True
      Me.rad_AdminBetreuer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.rad_AdminBetreuer.Location = New System.Drawing.Point(121, 131)
      Me.rad_AdminBetreuer.Name = "rad_AdminBetreuer"
      Me.rad_AdminBetreuer.Size = New System.Drawing.Size(171, 19)
      Me.rad_AdminBetreuer.TabIndex = 5
      Me.rad_AdminBetreuer.Text = "Betreuer und Administrator"
      Me.rad_AdminBetreuer.UseVisualStyleBackColor = True
      '
      'but_OK
      '
      Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
      Me.but_OK.Location = New System.Drawing.Point(225, 289)
      Me.but_OK.Name = "but_OK"
      Me.but_OK.Size = New System.Drawing.Size(75, 23)
      Me.but_OK.TabIndex = 9
      Me.but_OK.Text = "OK"
      Me.but_OK.UseVisualStyleBackColor = True
      '
      'Panel1
      '
      Me.Panel1.Controls.Add(Me.rad_Frau)
      Me.Panel1.Controls.Add(Me.rad_Herr)
      Me.Panel1.Location = New System.Drawing.Point(118, 19)
      Me.Panel1.Name = "Panel1"
      Me.Panel1.Size = New System.Drawing.Size(125, 25)
      Me.Panel1.TabIndex = 0
      '
      'rad_Frau
      '
      Me.rad_Frau.AutoSize = True
      Me.rad_Frau.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.rad_Frau.Location = New System.Drawing.Point(58, 3)
      Me.rad_Frau.Name = "rad_Frau"
      Me.rad_Frau.Size = New System.Drawing.Size(50, 19)
      Me.rad_Frau.TabIndex = 1
      Me.rad_Frau.Text = "Frau"
      Me.rad_Frau.UseVisualStyleBackColor = True
      '
      'rad_Herr
      '
      Me.rad_Herr.AutoSize = True
      Me.rad_Herr.Checked = True
      Me.rad_Herr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.rad_Herr.Location = New System.Drawing.Point(3, 3)
      Me.rad_Herr.Name = "rad_Herr"
      Me.rad_Herr.Size = New System.Drawing.Size(49, 19)
      Me.rad_Herr.TabIndex = 0
      Me.rad_Herr.TabStop = True
      Me.rad_Herr.Text = "Herr"
      Me.rad_Herr.UseVisualStyleBackColor = True
      '
      'but_Passwortzuruecksetzen
      '
      Me.but_Passwortzuruecksetzen.Cursor = System.Windows.Forms.Cursors.Hand
      Me.but_Passwortzuruecksetzen.Location = New System.Drawing.Point(236, 246)
      Me.but_Passwortzuruecksetzen.Name = "but_Passwortzuruecksetzen"
      Me.but_Passwortzuruecksetzen.Size = New System.Drawing.Size(129, 23)
      Me.but_Passwortzuruecksetzen.TabIndex = 8
      Me.but_Passwortzuruecksetzen.Text = "Passwort zurücksetzen"
      Me.but_Passwortzuruecksetzen.UseVisualStyleBackColor = True
      '
      'txt_PW
      '
      Me.txt_PW.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txt_PW.Location = New System.Drawing.Point(121, 246)
      Me.txt_PW.Name = "txt_PW"
      Me.txt_PW.ReadOnly = True
      Me.txt_PW.Size = New System.Drawing.Size(109, 21)
      Me.txt_PW.TabIndex = 13
      Me.txt_PW.TabStop = False
      '
      'Label3
      '
      Me.Label3.AutoSize = True
      Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label3.Location = New System.Drawing.Point(17, 249)
      Me.Label3.Name = "Label3"
      Me.Label3.Size = New System.Drawing.Size(88, 15)
      Me.Label3.TabIndex = 12
      Me.Label3.Text = "Start-Passwort"
      '
      'but_Abbrechen
      '
      Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
      Me.but_Abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
      Me.but_Abbrechen.Location = New System.Drawing.Point(306, 289)
      Me.but_Abbrechen.Name = "but_Abbrechen"
      Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
      Me.but_Abbrechen.TabIndex = 10
      Me.but_Abbrechen.Text = "Abbrechen"
      Me.but_Abbrechen.UseVisualStyleBackColor = True
      '
      'Label4
      '
      Me.Label4.AutoSize = True
      Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label4.Location = New System.Drawing.Point(14, 108)
      Me.Label4.Name = "Label4"
      Me.Label4.Size = New System.Drawing.Size(46, 15)
      Me.Label4.TabIndex = 15
      Me.Label4.Text = "Rechte"
      '
      'but_loeschen
      '
      Me.but_loeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.but_loeschen.Cursor = System.Windows.Forms.Cursors.Hand
      Me.but_loeschen.ForeColor = System.Drawing.Color.Maroon
      Me.but_loeschen.Location = New System.Drawing.Point(47, 289)
      Me.but_loeschen.Name = "but_loeschen"
      Me.but_loeschen.Size = New System.Drawing.Size(57, 24)
      Me.but_loeschen.TabIndex = 11
      Me.but_loeschen.TabStop = False
      Me.but_loeschen.Text = "Löschen"
      Me.but_loeschen.UseVisualStyleBackColor = True
      '
      'lbl_LoeschFrage
      '
      Me.lbl_LoeschFrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.lbl_LoeschFrage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_LoeschFrage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.lbl_LoeschFrage.Location = New System.Drawing.Point(104, 292)
      Me.lbl_LoeschFrage.Name = "lbl_LoeschFrage"
      Me.lbl_LoeschFrage.Size = New System.Drawing.Size(120, 19)
      Me.lbl_LoeschFrage.TabIndex = 213
      Me.lbl_LoeschFrage.Text = "wirklich löschen?"
      Me.lbl_LoeschFrage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.lbl_LoeschFrage.Visible = False
      '
      'Label5
      '
      Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
      Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label5.Location = New System.Drawing.Point(-2, 277)
      Me.Label5.Name = "Label5"
      Me.Label5.Size = New System.Drawing.Size(398, 2)
      Me.Label5.TabIndex = 216
      '
      'Panel2
      '
      Me.Panel2.Controls.Add(Me.rad_inaktiv)
      Me.Panel2.Controls.Add(Me.rad_aktiv)
      Me.Panel2.Location = New System.Drawing.Point(118, 210)
      Me.Panel2.Name = "Panel2"
      Me.Panel2.Size = New System.Drawing.Size(244, 30)
      Me.Panel2.TabIndex = 7
      '
      'rad_inaktiv
      '
      Me.rad_inaktiv.AutoSize = True
      Me.rad_inaktiv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.rad_inaktiv.Location = New System.Drawing.Point(75, 6)
      Me.rad_inaktiv.Name = "rad_inaktiv"
      Me.rad_inaktiv.Size = New System.Drawing.Size(59, 19)
      Me.rad_inaktiv.TabIndex = 1
      Me.rad_inaktiv.Text = "inaktiv"
      Me.ToolTip1.SetToolTip(Me.rad_inaktiv, "Benutzer kann sich (vorübergehend) nicht anmelden.")
      Me.rad_inaktiv.UseVisualStyleBackColor = True
      '
      'rad_aktiv
      '
      Me.rad_aktiv.AutoSize = True
      Me.rad_aktiv.Checked = True
      Me.rad_aktiv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.rad_aktiv.Location = New System.Drawing.Point(3, 6)
      Me.rad_aktiv.Name = "rad_aktiv"
      Me.rad_aktiv.Size = New System.Drawing.Size(66, 19)
      Me.rad_aktiv.TabIndex = 0
      Me.rad_aktiv.TabStop = True
      Me.rad_aktiv.Text = "aktiviert"
      Me.rad_aktiv.UseVisualStyleBackColor = True
      '
      'LabelMaster
      '
      Me.LabelMaster.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.LabelMaster.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.LabelMaster.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.LabelMaster.Location = New System.Drawing.Point(297, 22)
      Me.LabelMaster.Name = "LabelMaster"
      Me.LabelMaster.Size = New System.Drawing.Size(65, 19)
      Me.LabelMaster.TabIndex = 217
      Me.LabelMaster.Text = "Master"
      Me.LabelMaster.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.ToolTip1.SetToolTip(Me.LabelMaster, "Master-User darf nicht gelöscht oder deaktiviert werden.")
      Me.LabelMaster.Visible = False
      '
      'chk_Chef
      '
      Me.chk_Chef.AutoSize = True
      Me.chk_Chef.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.chk_Chef.Location = New System.Drawing.Point(121, 185)
      Me.chk_Chef.Name = "chk_Chef"
      Me.chk_Chef.Size = New System.Drawing.Size(222, 19)
      Me.chk_Chef.TabIndex = 6
      Me.chk_Chef.Text = "Chef (Berechtigung für alle Kunden)"
      Me.ToolTip1.SetToolTip(Me.chk_Chef, "Kann alle Kunden einsehen und bearbeiten." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nur für Betreuer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
      Me.chk_Chef.UseVisualStyleBackColor = True
      '
      'rad_Admin
      '
      Me.rad_Admin.AutoSize = True
      Me.rad_Admin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.rad_Admin.Location = New System.Drawing.Point(121, 156)
      Me.rad_Admin.Name = "rad_Admin"
      Me.rad_Admin.Size = New System.Drawing.Size(98, 19)
      Me.rad_Admin.TabIndex = 4
      Me.rad_Admin.Text = "Administrator"
      Me.ToolTip1.SetToolTip(Me.rad_Admin, "Hat nur Admin-Berechtigungen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kann keine Kunden einsehen " & _
              "oder bearbeiten")
      Me.rad_Admin.UseVisualStyleBackColor = True
      '
      'but_Hilfe
      '
      Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
      Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
      Me.but_Hilfe.Image = My.Resources.Resources.Help
      Me.but_Hilfe.Location = New System.Drawing.Point(12, 289)
      Me.but_Hilfe.Name = "but_Hilfe"
      Me.but_Hilfe.Size = New System.Drawing.Size(29, 24)
      Me.but_Hilfe.TabIndex = 218
      Me.but_Hilfe.UseVisualStyleBackColor = True
      '
      'Form_User
      '
      Me.AcceptButton = Me.but_OK
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.CancelButton = Me.but_Abbrechen
      Me.ClientSize = New System.Drawing.Size(393, 323)
      Me.Controls.Add(Me.but_Hilfe)
      Me.Controls.Add(Me.rad_Admin)
      Me.Controls.Add(Me.chk_Chef)
      Me.Controls.Add(Me.LabelMaster)
      Me.Controls.Add(Me.Panel2)
      Me.Controls.Add(Me.Label5)
      Me.Controls.Add(Me.but_loeschen)
      Me.Controls.Add(Me.Label4)
      Me.Controls.Add(Me.but_Passwortzuruecksetzen)
      Me.Controls.Add(Me.txt_PW)
      Me.Controls.Add(Me.Label3)
      Me.Controls.Add(Me.Panel1)
      Me.Controls.Add(Me.but_Abbrechen)
      Me.Controls.Add(Me.but_OK)
      Me.Controls.Add(Me.rad_AdminBetreuer)
      Me.Controls.Add(Me.rad_Betreuer)
      Me.Controls.Add(Me.txt_Vorname)
      Me.Controls.Add(Me.txt_Name)
      Me.Controls.Add(Me.Label2)
      Me.Controls.Add(Me.Label1)
      Me.Controls.Add(Me.lbl_LoeschFrage)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "Form_User"
      Me.ShowIcon = False
      Me.ShowInTaskbar = False
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
      Me.Text = "Benutzer"
      Me.Panel1.ResumeLayout(False)
      Me.Panel1.PerformLayout()
      Me.Panel2.ResumeLayout(False)
      Me.Panel2.PerformLayout()
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents Label2 As System.Windows.Forms.Label
   Friend WithEvents txt_Name As System.Windows.Forms.TextBox
   Friend WithEvents txt_Vorname As System.Windows.Forms.TextBox
   Friend WithEvents rad_Betreuer As System.Windows.Forms.RadioButton
   Friend WithEvents rad_AdminBetreuer As System.Windows.Forms.RadioButton
   Friend WithEvents but_OK As System.Windows.Forms.Button
   Friend WithEvents Panel1 As System.Windows.Forms.Panel
   Friend WithEvents rad_Frau As System.Windows.Forms.RadioButton
   Friend WithEvents rad_Herr As System.Windows.Forms.RadioButton
   Friend WithEvents but_Passwortzuruecksetzen As System.Windows.Forms.Button
   Friend WithEvents txt_PW As System.Windows.Forms.TextBox
   Friend WithEvents Label3 As System.Windows.Forms.Label
   Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
   Friend WithEvents Label4 As System.Windows.Forms.Label
   Friend WithEvents but_loeschen As System.Windows.Forms.Button
   Friend WithEvents lbl_LoeschFrage As System.Windows.Forms.Label
   Friend WithEvents Label5 As System.Windows.Forms.Label
   Friend WithEvents Panel2 As System.Windows.Forms.Panel
   Friend WithEvents rad_inaktiv As System.Windows.Forms.RadioButton
   Friend WithEvents rad_aktiv As System.Windows.Forms.RadioButton
   Friend WithEvents LabelMaster As System.Windows.Forms.Label
   Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
   Friend WithEvents chk_Chef As System.Windows.Forms.CheckBox
   Friend WithEvents rad_Admin As System.Windows.Forms.RadioButton
   Friend WithEvents but_Hilfe As System.Windows.Forms.Button
End Class
