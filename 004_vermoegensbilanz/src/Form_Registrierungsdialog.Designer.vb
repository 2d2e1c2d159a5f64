<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Registrierungsdialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Registrierungsdialog))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.but_PasteA = New System.Windows.Forms.Button
        Me.txt_Name = New System.Windows.Forms.TextBox
        Me.txt_Vorname = New System.Windows.Forms.TextBox
        Me.txt_PLZ = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.but_Registrieren = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_FC = New System.Windows.Forms.TextBox
        Me.but_SchliessenN = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.but_homepage = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.but_Lizenzdatei = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.but_PasteN = New System.Windows.Forms.Button
        Me.txt_lizenznehmer = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.but_Lizenzkey = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_Lizenzkey = New System.Windows.Forms.TextBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.but_schliessenA = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.but_PasteA)
        Me.GroupBox2.Controls.Add(Me.txt_Name)
        Me.GroupBox2.Controls.Add(Me.txt_Vorname)
        Me.GroupBox2.Controls.Add(Me.txt_PLZ)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.but_Registrieren)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txt_FC)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(428, 193)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Lizenzkey*"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(173, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "(wie beim Kauf angegeben)"
        '
        'but_PasteA
        '
        Me.but_PasteA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PasteA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_PasteA.Image = CType(resources.GetObject("but_PasteA.Image"), System.Drawing.Image)
        Me.but_PasteA.Location = New System.Drawing.Point(378, 113)
        Me.but_PasteA.Name = "but_PasteA"
        Me.but_PasteA.Size = New System.Drawing.Size(24, 23)
        Me.but_PasteA.TabIndex = 5
        Me.but_PasteA.UseVisualStyleBackColor = True
        '
        'txt_Name
        '
        Me.txt_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Name.Location = New System.Drawing.Point(109, 19)
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(293, 20)
        Me.txt_Name.TabIndex = 0
        '
        'txt_Vorname
        '
        Me.txt_Vorname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vorname.Location = New System.Drawing.Point(109, 46)
        Me.txt_Vorname.Name = "txt_Vorname"
        Me.txt_Vorname.Size = New System.Drawing.Size(293, 20)
        Me.txt_Vorname.TabIndex = 1
        '
        'txt_PLZ
        '
        Me.txt_PLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PLZ.Location = New System.Drawing.Point(109, 73)
        Me.txt_PLZ.MaxLength = 5
        Me.txt_PLZ.Name = "txt_PLZ"
        Me.txt_PLZ.Size = New System.Drawing.Size(58, 20)
        Me.txt_PLZ.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Vorname"
        '
        'but_Registrieren
        '
        Me.but_Registrieren.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Registrieren.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Registrieren.Location = New System.Drawing.Point(168, 150)
        Me.but_Registrieren.Name = "but_Registrieren"
        Me.but_Registrieren.Size = New System.Drawing.Size(172, 23)
        Me.but_Registrieren.TabIndex = 6
        Me.but_Registrieren.Text = "Software freischalten"
        Me.but_Registrieren.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Lizenzkey"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Postleitzahl"
        '
        'txt_FC
        '
        Me.txt_FC.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_FC.Location = New System.Drawing.Point(109, 115)
        Me.txt_FC.MaxLength = 40
        Me.txt_FC.Name = "txt_FC"
        Me.txt_FC.Size = New System.Drawing.Size(267, 20)
        Me.txt_FC.TabIndex = 4
        '
        'but_SchliessenN
        '
        Me.but_SchliessenN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_SchliessenN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_SchliessenN.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_SchliessenN.Location = New System.Drawing.Point(361, 212)
        Me.but_SchliessenN.Name = "but_SchliessenN"
        Me.but_SchliessenN.Size = New System.Drawing.Size(73, 23)
        Me.but_SchliessenN.TabIndex = 5
        Me.but_SchliessenN.Text = "Schließen"
        Me.but_SchliessenN.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(451, 269)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.but_homepage)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.but_SchliessenN)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(443, 243)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Lizenzkey / Lizenzdatei"
        '
        'but_homepage
        '
        Me.but_homepage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_homepage.Location = New System.Drawing.Point(6, 212)
        Me.but_homepage.Margin = New System.Windows.Forms.Padding(2)
        Me.but_homepage.Name = "but_homepage"
        Me.but_homepage.Size = New System.Drawing.Size(75, 23)
        Me.but_homepage.TabIndex = 6
        Me.but_homepage.Text = "Homepage"
        Me.but_homepage.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.but_Lizenzdatei)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(6, 117)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(428, 86)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Lizenzdatei"
        '
        'but_Lizenzdatei
        '
        Me.but_Lizenzdatei.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Lizenzdatei.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Lizenzdatei.Location = New System.Drawing.Point(106, 28)
        Me.but_Lizenzdatei.Name = "but_Lizenzdatei"
        Me.but_Lizenzdatei.Size = New System.Drawing.Size(172, 35)
        Me.but_Lizenzdatei.TabIndex = 0
        Me.but_Lizenzdatei.Text = "Lizenzdatei einlesen"
        Me.but_Lizenzdatei.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.but_PasteN)
        Me.GroupBox3.Controls.Add(Me.txt_lizenznehmer)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.but_Lizenzkey)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txt_Lizenzkey)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(428, 105)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Lizenzkey"
        '
        'but_PasteN
        '
        Me.but_PasteN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_PasteN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_PasteN.Image = CType(resources.GetObject("but_PasteN.Image"), System.Drawing.Image)
        Me.but_PasteN.Location = New System.Drawing.Point(378, 43)
        Me.but_PasteN.Name = "but_PasteN"
        Me.but_PasteN.Size = New System.Drawing.Size(24, 23)
        Me.but_PasteN.TabIndex = 5
        Me.but_PasteN.UseVisualStyleBackColor = True
        '
        'txt_lizenznehmer
        '
        Me.txt_lizenznehmer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_lizenznehmer.Location = New System.Drawing.Point(109, 19)
        Me.txt_lizenznehmer.Name = "txt_lizenznehmer"
        Me.txt_lizenznehmer.Size = New System.Drawing.Size(293, 20)
        Me.txt_lizenznehmer.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Lizenznehmer"
        '
        'but_Lizenzkey
        '
        Me.but_Lizenzkey.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Lizenzkey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Lizenzkey.Location = New System.Drawing.Point(109, 71)
        Me.but_Lizenzkey.Name = "but_Lizenzkey"
        Me.but_Lizenzkey.Size = New System.Drawing.Size(172, 24)
        Me.but_Lizenzkey.TabIndex = 6
        Me.but_Lizenzkey.Text = "Software freischalten"
        Me.but_Lizenzkey.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Lizenzkey"
        '
        'txt_Lizenzkey
        '
        Me.txt_Lizenzkey.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Lizenzkey.Location = New System.Drawing.Point(109, 45)
        Me.txt_Lizenzkey.MaxLength = 40
        Me.txt_Lizenzkey.Name = "txt_Lizenzkey"
        Me.txt_Lizenzkey.Size = New System.Drawing.Size(267, 20)
        Me.txt_Lizenzkey.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.but_schliessenA)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(443, 243)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Alter Lizenzkey"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 212)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(250, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "*Key von Kauf vor 01.07.2017, nur Personal Edition"
        '
        'but_schliessenA
        '
        Me.but_schliessenA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_schliessenA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessenA.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.but_schliessenA.Location = New System.Drawing.Point(361, 212)
        Me.but_schliessenA.Name = "but_schliessenA"
        Me.but_schliessenA.Size = New System.Drawing.Size(73, 23)
        Me.but_schliessenA.TabIndex = 6
        Me.but_schliessenA.Text = "Schließen"
        Me.but_schliessenA.UseVisualStyleBackColor = True
        '
        'Form_Registrierungsdialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(451, 269)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Registrierungsdialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Programm registrieren"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents but_PasteA As System.Windows.Forms.Button
    Friend WithEvents txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents txt_Vorname As System.Windows.Forms.TextBox
    Friend WithEvents txt_PLZ As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents but_Registrieren As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_FC As System.Windows.Forms.TextBox
    Friend WithEvents but_SchliessenN As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents but_PasteN As System.Windows.Forms.Button
    Friend WithEvents txt_lizenznehmer As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents but_Lizenzkey As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_Lizenzkey As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents but_Lizenzdatei As System.Windows.Forms.Button
    Friend WithEvents but_schliessenA As System.Windows.Forms.Button
    Friend WithEvents but_homepage As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
