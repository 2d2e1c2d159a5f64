<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_DS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_DS))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageArchiv = New System.Windows.Forms.TabPage
        Me.lbl_ZIPArchiv = New System.Windows.Forms.Label
        Me.btnOpen = New System.Windows.Forms.Button
        Me.but_S1weiter = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabPageDS = New System.Windows.Forms.TabPage
        Me.but_SichPfadLoeschen = New System.Windows.Forms.Button
        Me.Lbl_SichPfad = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.txt_Progress1 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.But_DBSichern = New System.Windows.Forms.Button
        Me.Lbl_Zielpfad = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.but_s2zurueck = New System.Windows.Forms.Button
        Me.but_s2Weiter = New System.Windows.Forms.Button
        Me.But_SichPfad = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPageAction = New System.Windows.Forms.TabPage
        Me.TxtStatus = New System.Windows.Forms.TextBox
        Me.but_s3Zurueck = New System.Windows.Forms.Button
        Me.Label_Ergebnis = New System.Windows.Forms.Label
        Me.ProgressBar3 = New System.Windows.Forms.ProgressBar
        Me.btnUnzip = New System.Windows.Forms.Button
        Me.But_Schliessen = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelUe2 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabControl1.SuspendLayout()
        Me.TabPageArchiv.SuspendLayout()
        Me.TabPageDS.SuspendLayout()
        Me.TabPageAction.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageArchiv)
        Me.TabControl1.Controls.Add(Me.TabPageDS)
        Me.TabControl1.Controls.Add(Me.TabPageAction)
        Me.TabControl1.Location = New System.Drawing.Point(-3, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(617, 369)
        Me.TabControl1.TabIndex = 0
        '
        'TabPageArchiv
        '
        Me.TabPageArchiv.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageArchiv.Controls.Add(Me.lbl_ZIPArchiv)
        Me.TabPageArchiv.Controls.Add(Me.btnOpen)
        Me.TabPageArchiv.Controls.Add(Me.but_S1weiter)
        Me.TabPageArchiv.Controls.Add(Me.Label3)
        Me.TabPageArchiv.Location = New System.Drawing.Point(4, 4)
        Me.TabPageArchiv.Name = "TabPageArchiv"
        Me.TabPageArchiv.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageArchiv.Size = New System.Drawing.Size(609, 343)
        Me.TabPageArchiv.TabIndex = 0
        Me.TabPageArchiv.Text = "TabPage1"
        '
        'lbl_ZIPArchiv
        '
        Me.lbl_ZIPArchiv.BackColor = System.Drawing.Color.White
        Me.lbl_ZIPArchiv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ZIPArchiv.Location = New System.Drawing.Point(46, 140)
        Me.lbl_ZIPArchiv.Name = "lbl_ZIPArchiv"
        Me.lbl_ZIPArchiv.Padding = New System.Windows.Forms.Padding(3)
        Me.lbl_ZIPArchiv.Size = New System.Drawing.Size(499, 40)
        Me.lbl_ZIPArchiv.TabIndex = 44
        '
        'btnOpen
        '
        Me.btnOpen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.Location = New System.Drawing.Point(551, 139)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(37, 41)
        Me.btnOpen.TabIndex = 42
        Me.btnOpen.TabStop = False
        '
        'but_S1weiter
        '
        Me.but_S1weiter.Enabled = False
        Me.but_S1weiter.Location = New System.Drawing.Point(520, 314)
        Me.but_S1weiter.Name = "but_S1weiter"
        Me.but_S1weiter.Size = New System.Drawing.Size(75, 23)
        Me.but_S1weiter.TabIndex = 1
        Me.but_S1weiter.Text = "weiter >"
        Me.but_S1weiter.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(43, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(387, 21)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Aus folgendem Datenbank-Archiv sollen die Daten wiederhergestellt werden:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageDS
        '
        Me.TabPageDS.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageDS.Controls.Add(Me.but_SichPfadLoeschen)
        Me.TabPageDS.Controls.Add(Me.Lbl_SichPfad)
        Me.TabPageDS.Controls.Add(Me.Label4)
        Me.TabPageDS.Controls.Add(Me.ProgressBar2)
        Me.TabPageDS.Controls.Add(Me.txt_Progress1)
        Me.TabPageDS.Controls.Add(Me.Label7)
        Me.TabPageDS.Controls.Add(Me.But_DBSichern)
        Me.TabPageDS.Controls.Add(Me.Lbl_Zielpfad)
        Me.TabPageDS.Controls.Add(Me.Label2)
        Me.TabPageDS.Controls.Add(Me.but_s2zurueck)
        Me.TabPageDS.Controls.Add(Me.but_s2Weiter)
        Me.TabPageDS.Controls.Add(Me.But_SichPfad)
        Me.TabPageDS.Controls.Add(Me.Label1)
        Me.TabPageDS.Location = New System.Drawing.Point(4, 4)
        Me.TabPageDS.Name = "TabPageDS"
        Me.TabPageDS.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDS.Size = New System.Drawing.Size(609, 343)
        Me.TabPageDS.TabIndex = 1
        Me.TabPageDS.Text = "TabPage2"
        '
        'but_SichPfadLoeschen
        '
        Me.but_SichPfadLoeschen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_SichPfadLoeschen.Image = CType(resources.GetObject("but_SichPfadLoeschen.Image"), System.Drawing.Image)
        Me.but_SichPfadLoeschen.Location = New System.Drawing.Point(572, 132)
        Me.but_SichPfadLoeschen.Name = "but_SichPfadLoeschen"
        Me.but_SichPfadLoeschen.Size = New System.Drawing.Size(29, 34)
        Me.but_SichPfadLoeschen.TabIndex = 65
        Me.but_SichPfadLoeschen.TabStop = False
        '
        'Lbl_SichPfad
        '
        Me.Lbl_SichPfad.BackColor = System.Drawing.Color.White
        Me.Lbl_SichPfad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_SichPfad.Location = New System.Drawing.Point(38, 131)
        Me.Lbl_SichPfad.Name = "Lbl_SichPfad"
        Me.Lbl_SichPfad.Padding = New System.Windows.Forms.Padding(3)
        Me.Lbl_SichPfad.Size = New System.Drawing.Size(497, 34)
        Me.Lbl_SichPfad.TabIndex = 64
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(36, 220)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(186, 42)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "Die Datenbanken wurden gesichert."
        Me.Label4.Visible = False
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(38, 220)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(497, 19)
        Me.ProgressBar2.TabIndex = 62
        Me.ProgressBar2.Visible = False
        '
        'txt_Progress1
        '
        Me.txt_Progress1.Location = New System.Drawing.Point(0, 52)
        Me.txt_Progress1.Name = "txt_Progress1"
        Me.txt_Progress1.Size = New System.Drawing.Size(25, 20)
        Me.txt_Progress1.TabIndex = 61
        Me.txt_Progress1.Visible = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(35, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(387, 21)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Bitte sichern Sie jetzt die aktiven Datenbanken"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'But_DBSichern
        '
        Me.But_DBSichern.BackColor = System.Drawing.SystemColors.Control
        Me.But_DBSichern.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_DBSichern.Enabled = False
        Me.But_DBSichern.Location = New System.Drawing.Point(38, 168)
        Me.But_DBSichern.Name = "But_DBSichern"
        Me.But_DBSichern.Size = New System.Drawing.Size(498, 35)
        Me.But_DBSichern.TabIndex = 59
        Me.But_DBSichern.Text = "Datenbanken sichern"
        Me.But_DBSichern.UseVisualStyleBackColor = True
        '
        'Lbl_Zielpfad
        '
        Me.Lbl_Zielpfad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Zielpfad.Location = New System.Drawing.Point(89, 315)
        Me.Lbl_Zielpfad.Name = "Lbl_Zielpfad"
        Me.Lbl_Zielpfad.Size = New System.Drawing.Size(416, 21)
        Me.Lbl_Zielpfad.TabIndex = 58
        Me.Lbl_Zielpfad.Text = "Datenbank-Verzeichnis"
        Me.Lbl_Zielpfad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_Zielpfad.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(36, 278)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(523, 15)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Wenn Sie die derzeit aktiven Datenbanken nicht sichern, werden diese unwiderrufba" & _
            "r gelöscht!"
        '
        'but_s2zurueck
        '
        Me.but_s2zurueck.Location = New System.Drawing.Point(8, 314)
        Me.but_s2zurueck.Name = "but_s2zurueck"
        Me.but_s2zurueck.Size = New System.Drawing.Size(75, 23)
        Me.but_s2zurueck.TabIndex = 56
        Me.but_s2zurueck.Text = "< zurück"
        Me.but_s2zurueck.UseVisualStyleBackColor = True
        '
        'but_s2Weiter
        '
        Me.but_s2Weiter.Location = New System.Drawing.Point(520, 314)
        Me.but_s2Weiter.Name = "but_s2Weiter"
        Me.but_s2Weiter.Size = New System.Drawing.Size(75, 23)
        Me.but_s2Weiter.TabIndex = 55
        Me.but_s2Weiter.Text = "weiter >"
        Me.but_s2Weiter.UseVisualStyleBackColor = True
        '
        'But_SichPfad
        '
        Me.But_SichPfad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_SichPfad.Image = CType(resources.GetObject("But_SichPfad.Image"), System.Drawing.Image)
        Me.But_SichPfad.Location = New System.Drawing.Point(541, 131)
        Me.But_SichPfad.Name = "But_SichPfad"
        Me.But_SichPfad.Size = New System.Drawing.Size(29, 35)
        Me.But_SichPfad.TabIndex = 53
        Me.But_SichPfad.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(35, 106)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(387, 21)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "In folgende Datei sichern:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageAction
        '
        Me.TabPageAction.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageAction.Controls.Add(Me.TxtStatus)
        Me.TabPageAction.Controls.Add(Me.but_s3Zurueck)
        Me.TabPageAction.Controls.Add(Me.Label_Ergebnis)
        Me.TabPageAction.Controls.Add(Me.ProgressBar3)
        Me.TabPageAction.Controls.Add(Me.btnUnzip)
        Me.TabPageAction.Location = New System.Drawing.Point(4, 4)
        Me.TabPageAction.Name = "TabPageAction"
        Me.TabPageAction.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAction.Size = New System.Drawing.Size(609, 343)
        Me.TabPageAction.TabIndex = 2
        Me.TabPageAction.Text = "TabPage3"
        '
        'TxtStatus
        '
        Me.TxtStatus.Location = New System.Drawing.Point(4, 54)
        Me.TxtStatus.Name = "TxtStatus"
        Me.TxtStatus.Size = New System.Drawing.Size(25, 20)
        Me.TxtStatus.TabIndex = 55
        Me.TxtStatus.Visible = False
        '
        'but_s3Zurueck
        '
        Me.but_s3Zurueck.Location = New System.Drawing.Point(8, 314)
        Me.but_s3Zurueck.Name = "but_s3Zurueck"
        Me.but_s3Zurueck.Size = New System.Drawing.Size(75, 23)
        Me.but_s3Zurueck.TabIndex = 1
        Me.but_s3Zurueck.Text = "< zurück"
        Me.but_s3Zurueck.UseVisualStyleBackColor = True
        '
        'Label_Ergebnis
        '
        Me.Label_Ergebnis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Ergebnis.Location = New System.Drawing.Point(96, 183)
        Me.Label_Ergebnis.Name = "Label_Ergebnis"
        Me.Label_Ergebnis.Size = New System.Drawing.Size(443, 146)
        Me.Label_Ergebnis.TabIndex = 53
        Me.Label_Ergebnis.Text = "Datenbanken werden wiederhergestellt ..."
        Me.Label_Ergebnis.Visible = False
        '
        'ProgressBar3
        '
        Me.ProgressBar3.Location = New System.Drawing.Point(96, 145)
        Me.ProgressBar3.Name = "ProgressBar3"
        Me.ProgressBar3.Size = New System.Drawing.Size(443, 19)
        Me.ProgressBar3.TabIndex = 51
        Me.ProgressBar3.Visible = False
        '
        'btnUnzip
        '
        Me.btnUnzip.BackColor = System.Drawing.SystemColors.Control
        Me.btnUnzip.Enabled = False
        Me.btnUnzip.Location = New System.Drawing.Point(96, 88)
        Me.btnUnzip.Name = "btnUnzip"
        Me.btnUnzip.Size = New System.Drawing.Size(443, 35)
        Me.btnUnzip.TabIndex = 52
        Me.btnUnzip.Text = "Datenbanken aus dem Archiv wiederherstellen"
        Me.btnUnzip.UseVisualStyleBackColor = True
        '
        'But_Schliessen
        '
        Me.But_Schliessen.Location = New System.Drawing.Point(268, 375)
        Me.But_Schliessen.Name = "But_Schliessen"
        Me.But_Schliessen.Size = New System.Drawing.Size(75, 23)
        Me.But_Schliessen.TabIndex = 1
        Me.But_Schliessen.Text = "Schließen"
        Me.But_Schliessen.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.LabelUe2)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(611, 52)
        Me.Panel1.TabIndex = 44
        '
        'LabelUe2
        '
        Me.LabelUe2.Location = New System.Drawing.Point(129, 27)
        Me.LabelUe2.Name = "LabelUe2"
        Me.LabelUe2.Size = New System.Drawing.Size(452, 14)
        Me.LabelUe2.TabIndex = 58
        Me.LabelUe2.Text = "Archiv auswählen"
        Me.LabelUe2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(66, 9)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(22, 26)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 56
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(10, 9)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(23, 26)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 55
        Me.PictureBox2.TabStop = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(128, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(306, 16)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "Datenbanken wiederherstellen"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(41, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox1.TabIndex = 57
        Me.PictureBox1.TabStop = False
        '
        'Form_DS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(611, 407)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.But_Schliessen)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_DS"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rücksicherung"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageArchiv.ResumeLayout(False)
        Me.TabPageDS.ResumeLayout(False)
        Me.TabPageDS.PerformLayout()
        Me.TabPageAction.ResumeLayout(False)
        Me.TabPageAction.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageArchiv As System.Windows.Forms.TabPage
    Friend WithEvents TabPageDS As System.Windows.Forms.TabPage
    Friend WithEvents But_Schliessen As System.Windows.Forms.Button
    Friend WithEvents TabPageAction As System.Windows.Forms.TabPage
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents But_SichPfad As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_Ergebnis As System.Windows.Forms.Label
    Friend WithEvents ProgressBar3 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnUnzip As System.Windows.Forms.Button
    Friend WithEvents but_S1weiter As System.Windows.Forms.Button
    Friend WithEvents but_s2zurueck As System.Windows.Forms.Button
    Friend WithEvents but_s2Weiter As System.Windows.Forms.Button
    Friend WithEvents but_s3Zurueck As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelUe2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Zielpfad As System.Windows.Forms.Label
    Friend WithEvents But_DBSichern As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtStatus As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents txt_Progress1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ZIPArchiv As System.Windows.Forms.Label
    Friend WithEvents Lbl_SichPfad As System.Windows.Forms.Label
    Friend WithEvents but_SichPfadLoeschen As System.Windows.Forms.Button
End Class
