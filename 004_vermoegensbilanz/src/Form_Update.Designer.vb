<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Update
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Update))
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelVersionIST = New System.Windows.Forms.Label
        Me.LabelVersionNEU = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.but_Einstellungen = New System.Windows.Forms.Button
        Me.but_Weiter1 = New System.Windows.Forms.Button
        Me.but_Abbrechen = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.LabelHinweis = New System.Windows.Forms.Label
        Me.But_Installieren = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(544, 63)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Es steht eine neue Version zur Verfügung!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hier können Sie die Software über das Internet aktualisieren"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelVersionNEU)
        Me.GroupBox1.Controls.Add(Me.LabelVersionIST)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(520, 58)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Installierte Version:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(265, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Update-Version:"
        '
        'LabelVersionIST
        '
        Me.LabelVersionIST.AutoSize = True
        Me.LabelVersionIST.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersionIST.Location = New System.Drawing.Point(160, 28)
        Me.LabelVersionIST.Name = "LabelVersionIST"
        Me.LabelVersionIST.Size = New System.Drawing.Size(84, 16)
        Me.LabelVersionIST.TabIndex = 2
        Me.LabelVersionIST.Text = "00.00.00.00"
        '
        'LabelVersionNEU
        '
        Me.LabelVersionNEU.AutoSize = True
        Me.LabelVersionNEU.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersionNEU.Location = New System.Drawing.Point(385, 28)
        Me.LabelVersionNEU.Name = "LabelVersionNEU"
        Me.LabelVersionNEU.Size = New System.Drawing.Size(84, 16)
        Me.LabelVersionNEU.TabIndex = 3
        Me.LabelVersionNEU.Text = "00.00.00.00"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(12, 155)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(520, 172)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'but_Einstellungen
        '
        Me.but_Einstellungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Einstellungen.Location = New System.Drawing.Point(12, 344)
        Me.but_Einstellungen.Name = "but_Einstellungen"
        Me.but_Einstellungen.Size = New System.Drawing.Size(92, 23)
        Me.but_Einstellungen.TabIndex = 3
        Me.but_Einstellungen.Text = "Einstellungen"
        Me.but_Einstellungen.UseVisualStyleBackColor = True
        '
        'but_Weiter1
        '
        Me.but_Weiter1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Weiter1.Location = New System.Drawing.Point(376, 344)
        Me.but_Weiter1.Name = "but_Weiter1"
        Me.but_Weiter1.Size = New System.Drawing.Size(75, 23)
        Me.but_Weiter1.TabIndex = 4
        Me.but_Weiter1.Text = "Weiter >"
        Me.but_Weiter1.UseVisualStyleBackColor = True
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Location = New System.Drawing.Point(457, 344)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.but_Abbrechen.TabIndex = 5
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Änderungen:"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(84, 226)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(367, 23)
        Me.ProgressBar1.TabIndex = 7
        Me.ProgressBar1.Visible = False
        '
        'LabelHinweis
        '
        Me.LabelHinweis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHinweis.Location = New System.Drawing.Point(110, 196)
        Me.LabelHinweis.Name = "LabelHinweis"
        Me.LabelHinweis.Size = New System.Drawing.Size(327, 84)
        Me.LabelHinweis.TabIndex = 8
        Me.LabelHinweis.Text = "Download erfolgreich durchgeführt." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Klicken Sie ""Jetzt installieren"" um das Upd" & _
            "ate zu installieren und das Programm neu zu starten."
        Me.LabelHinweis.Visible = False
        '
        'But_Installieren
        '
        Me.But_Installieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.But_Installieren.Location = New System.Drawing.Point(264, 344)
        Me.But_Installieren.Name = "But_Installieren"
        Me.But_Installieren.Size = New System.Drawing.Size(106, 23)
        Me.But_Installieren.TabIndex = 9
        Me.But_Installieren.Text = "Jetzt installieren"
        Me.But_Installieren.UseVisualStyleBackColor = True
        Me.But_Installieren.Visible = False
        '
        'Form_Update
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 379)
        Me.Controls.Add(Me.But_Installieren)
        Me.Controls.Add(Me.LabelHinweis)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.but_Weiter1)
        Me.Controls.Add(Me.but_Einstellungen)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Update"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Online Update"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelVersionNEU As System.Windows.Forms.Label
    Friend WithEvents LabelVersionIST As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents but_Einstellungen As System.Windows.Forms.Button
    Friend WithEvents but_Weiter1 As System.Windows.Forms.Button
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelHinweis As System.Windows.Forms.Label
    Friend WithEvents But_Installieren As System.Windows.Forms.Button
End Class
