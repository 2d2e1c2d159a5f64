<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_UpdateWizard
    Inherits DevExpress.XtraEditors.XtraForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WizardControl1 = New DevExpress.XtraWizard.WizardControl()
        Me.WizardPage_Start = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.WizardPage_Pruefung = New DevExpress.XtraWizard.WizardPage()
        Me.but_WWWProduktseite = New System.Windows.Forms.Button()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_Pruefung2 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_Pruefung1 = New DevExpress.XtraEditors.LabelControl()
        Me.WizardPage_Informationen = New DevExpress.XtraWizard.WizardPage()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.WizardPage_Install = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.WizardPage_Download = New DevExpress.XtraWizard.WizardPage()
        Me.lbl_Download_action = New DevExpress.XtraEditors.LabelControl()
        Me.Txt_DownloadZielPfadDatei = New System.Windows.Forms.TextBox()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.Rad_DL_Wahl = New System.Windows.Forms.RadioButton()
        Me.Rad_DL_Temp = New System.Windows.Forms.RadioButton()
        Me.Rad_DL_desktop = New System.Windows.Forms.RadioButton()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.but_DownloadStarten = New System.Windows.Forms.Button()
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControl1.SuspendLayout()
        Me.WizardPage_Pruefung.SuspendLayout()
        Me.WizardPage_Informationen.SuspendLayout()
        Me.WizardPage_Download.SuspendLayout()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WizardControl1
        '
        Me.WizardControl1.CancelText = "Abbrechen"
        Me.WizardControl1.Controls.Add(Me.WizardPage_Start)
        Me.WizardControl1.Controls.Add(Me.WizardPage_Pruefung)
        Me.WizardControl1.Controls.Add(Me.WizardPage_Informationen)
        Me.WizardControl1.Controls.Add(Me.WizardPage_Install)
        Me.WizardControl1.Controls.Add(Me.WizardPage_Download)
        Me.WizardControl1.FinishText = "Installieren"
        Me.WizardControl1.HelpText = "&Hilfe"
        Me.WizardControl1.Name = "WizardControl1"
        Me.WizardControl1.NextText = "&Weiter >"
        Me.WizardControl1.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WizardPage_Start, Me.WizardPage_Pruefung, Me.WizardPage_Informationen, Me.WizardPage_Download, Me.WizardPage_Install})
        Me.WizardControl1.PreviousText = "< &Zurück"
        '
        'WizardPage_Start
        '
        Me.WizardPage_Start.IntroductionText = "Mit diesem Dialog können Sie über das Internet prüfen, ob neue Programminfo" & _
            "rmationen oder neue Programmversionen (Updates) vorliegen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Bitte stellen Sie sicher, dass eine Internetverbindung besteht."
        Me.WizardPage_Start.Name = "WizardPage_Start"
        Me.WizardPage_Start.ProceedText = "Um fortzufahren, klicken Sie bitte auf Weiter"
        Me.WizardPage_Start.Size = New System.Drawing.Size(519, 383)
        Me.WizardPage_Start.Text = "Programm-Udates vorhanden?"
        '
        'WizardPage_Pruefung
        '
        Me.WizardPage_Pruefung.Controls.Add(Me.but_WWWProduktseite)
        Me.WizardPage_Pruefung.Controls.Add(Me.LabelControl1)
        Me.WizardPage_Pruefung.Controls.Add(Me.LabelControl6)
        Me.WizardPage_Pruefung.Controls.Add(Me.LabelControl4)
        Me.WizardPage_Pruefung.Controls.Add(Me.LabelControl3)
        Me.WizardPage_Pruefung.Controls.Add(Me.lbl_Pruefung2)
        Me.WizardPage_Pruefung.Controls.Add(Me.lbl_Pruefung1)
        Me.WizardPage_Pruefung.DescriptionText = ""
        Me.WizardPage_Pruefung.Name = "WizardPage_Pruefung"
        Me.WizardPage_Pruefung.Size = New System.Drawing.Size(704, 371)
        Me.WizardPage_Pruefung.Text = "Prüfung auf neue Programmversionen"
        '
        'but_WWWProduktseite
        '
        Me.but_WWWProduktseite.Location = New System.Drawing.Point(4, 237)
        Me.but_WWWProduktseite.Name = "but_WWWProduktseite"
        Me.but_WWWProduktseite.Size = New System.Drawing.Size(206, 30)
        Me.but_WWWProduktseite.TabIndex = 6
        Me.but_WWWProduktseite.Text = "Produktseite im Internet aufrufen"
        Me.but_WWWProduktseite.UseVisualStyleBackColor = True
        Me.but_WWWProduktseite.Visible = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(3, 340)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(223, 13)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "Neue Programminformationen sind vorhanden."
        Me.LabelControl1.Visible = False
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(3, 306)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(477, 26)
        Me.LabelControl6.TabIndex = 4
        Me.LabelControl6.Text = "Es steht eine neue Version mit neuen Funktionen zur Verfügung." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bitte informieren Sie sich über uns" & _
            "ere Homepage von den Vorzügen dieser neuen Programmversion."
        Me.LabelControl6.Visible = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(3, 285)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(379, 13)
        Me.LabelControl4.TabIndex = 3
        Me.LabelControl4.Text = "Sie arbeiten mit der aktuellen Version. Es sind derzeit keine Updates verfügbar."
        Me.LabelControl4.Visible = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(3, 266)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(244, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "Ein neues (kostenloses) Programmupdate liegt vor."
        Me.LabelControl3.Visible = False
        '
        'lbl_Pruefung2
        '
        Me.lbl_Pruefung2.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Pruefung2.Appearance.Options.UseFont = True
        Me.lbl_Pruefung2.Location = New System.Drawing.Point(3, 106)
        Me.lbl_Pruefung2.Name = "lbl_Pruefung2"
        Me.lbl_Pruefung2.Size = New System.Drawing.Size(36, 15)
        Me.lbl_Pruefung2.TabIndex = 2
        Me.lbl_Pruefung2.Text = "TEXT>"
        '
        'lbl_Pruefung1
        '
        Me.lbl_Pruefung1.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Pruefung1.Appearance.Options.UseFont = True
        Me.lbl_Pruefung1.Location = New System.Drawing.Point(3, 3)
        Me.lbl_Pruefung1.Name = "lbl_Pruefung1"
        Me.lbl_Pruefung1.Size = New System.Drawing.Size(407, 45)
        Me.lbl_Pruefung1.TabIndex = 1
        Me.lbl_Pruefung1.Text = "Das Programm prüft, ob neue Informationen oder neue Updates vorliegen. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bi" & _
            "tte warten Sie einen Moment...."
        '
        'WizardPage_Informationen
        '
        Me.WizardPage_Informationen.Controls.Add(Me.WebBrowser1)
        Me.WizardPage_Informationen.DescriptionText = ""
        Me.WizardPage_Informationen.Name = "WizardPage_Informationen"
        Me.WizardPage_Informationen.Size = New System.Drawing.Size(704, 371)
        Me.WizardPage_Informationen.Text = "Neue Programminformationen"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(704, 371)
        Me.WebBrowser1.TabIndex = 0
        '
        'WizardPage_Install
        '
        Me.WizardPage_Install.FinishText = "Das Programmupdate kann jetzt installiert werden. Bitte beachten Sie, dass das l" & _
            "aufende Programm vor der Installation beendet wird."
        Me.WizardPage_Install.Name = "WizardPage_Install"
        Me.WizardPage_Install.ProceedText = "Klicken Sie jetzt auf Installieren um das Programm zu installieren. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Klicken Sie je" & _
            "tzt auf ABBRECHEN, wenn Sie das Programmupdate nicht installieren möchten." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.WizardPage_Install.Size = New System.Drawing.Size(519, 383)
        Me.WizardPage_Install.Text = "Update installieren"
        '
        'WizardPage_Download
        '
        Me.WizardPage_Download.Controls.Add(Me.lbl_Download_action)
        Me.WizardPage_Download.Controls.Add(Me.Txt_DownloadZielPfadDatei)
        Me.WizardPage_Download.Controls.Add(Me.LabelControl5)
        Me.WizardPage_Download.Controls.Add(Me.Rad_DL_Wahl)
        Me.WizardPage_Download.Controls.Add(Me.Rad_DL_Temp)
        Me.WizardPage_Download.Controls.Add(Me.Rad_DL_desktop)
        Me.WizardPage_Download.Controls.Add(Me.ProgressBarControl1)
        Me.WizardPage_Download.Controls.Add(Me.LabelControl2)
        Me.WizardPage_Download.Controls.Add(Me.but_DownloadStarten)
        Me.WizardPage_Download.DescriptionText = "Sie können hier das Installationsprogramm für das Update downloaden."
        Me.WizardPage_Download.Name = "WizardPage_Download"
        Me.WizardPage_Download.Size = New System.Drawing.Size(704, 371)
        Me.WizardPage_Download.Text = "Download"
        '
        'lbl_Download_action
        '
        Me.lbl_Download_action.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Download_action.Appearance.Options.UseFont = True
        Me.lbl_Download_action.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lbl_Download_action.Location = New System.Drawing.Point(3, 170)
        Me.lbl_Download_action.Name = "lbl_Download_action"
        Me.lbl_Download_action.Size = New System.Drawing.Size(698, 15)
        Me.lbl_Download_action.TabIndex = 8
        Me.lbl_Download_action.Text = "    "
        '
        'Txt_DownloadZielPfadDatei
        '
        Me.Txt_DownloadZielPfadDatei.Location = New System.Drawing.Point(3, 275)
        Me.Txt_DownloadZielPfadDatei.Multiline = True
        Me.Txt_DownloadZielPfadDatei.Name = "Txt_DownloadZielPfadDatei"
        Me.Txt_DownloadZielPfadDatei.Size = New System.Drawing.Size(698, 93)
        Me.Txt_DownloadZielPfadDatei.TabIndex = 7
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(3, 45)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(405, 15)
        Me.LabelControl5.TabIndex = 6
        Me.LabelControl5.Text = "Das Installationsprogramm soll in folgendem Ordner gespeichert werden:"
        '
        'Rad_DL_Wahl
        '
        Me.Rad_DL_Wahl.AutoSize = True
        Me.Rad_DL_Wahl.Location = New System.Drawing.Point(357, 66)
        Me.Rad_DL_Wahl.Name = "Rad_DL_Wahl"
        Me.Rad_DL_Wahl.Size = New System.Drawing.Size(140, 17)
        Me.Rad_DL_Wahl.TabIndex = 5
        Me.Rad_DL_Wahl.Text = "Anderen Ordner wählen"
        Me.Rad_DL_Wahl.UseVisualStyleBackColor = True
        '
        'Rad_DL_Temp
        '
        Me.Rad_DL_Temp.AutoSize = True
        Me.Rad_DL_Temp.Location = New System.Drawing.Point(94, 66)
        Me.Rad_DL_Temp.Name = "Rad_DL_Temp"
        Me.Rad_DL_Temp.Size = New System.Drawing.Size(244, 17)
        Me.Rad_DL_Temp.TabIndex = 4
        Me.Rad_DL_Temp.Text = "Ordner für temporäre Dateien (Temp-Ordner)"
        Me.Rad_DL_Temp.UseVisualStyleBackColor = True
        '
        'Rad_DL_desktop
        '
        Me.Rad_DL_desktop.AutoSize = True
        Me.Rad_DL_desktop.Checked = True
        Me.Rad_DL_desktop.Location = New System.Drawing.Point(3, 66)
        Me.Rad_DL_desktop.Name = "Rad_DL_desktop"
        Me.Rad_DL_desktop.Size = New System.Drawing.Size(64, 17)
        Me.Rad_DL_desktop.TabIndex = 3
        Me.Rad_DL_desktop.TabStop = True
        Me.Rad_DL_desktop.Text = "Desktop"
        Me.Rad_DL_desktop.UseVisualStyleBackColor = True
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Location = New System.Drawing.Point(3, 146)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Size = New System.Drawing.Size(698, 18)
        Me.ProgressBarControl1.TabIndex = 2
        Me.ProgressBarControl1.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(293, 15)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Möchten Sie jetzt das Programmupdate downloaden?"
        '
        'but_DownloadStarten
        '
        Me.but_DownloadStarten.Location = New System.Drawing.Point(3, 110)
        Me.but_DownloadStarten.Name = "but_DownloadStarten"
        Me.but_DownloadStarten.Size = New System.Drawing.Size(136, 30)
        Me.but_DownloadStarten.TabIndex = 0
        Me.but_DownloadStarten.Text = "Download starten"
        Me.but_DownloadStarten.UseVisualStyleBackColor = True
        '
        'Form_UpdateWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(736, 516)
        Me.Controls.Add(Me.WizardControl1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_UpdateWizard"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControl1.ResumeLayout(False)
        Me.WizardPage_Pruefung.ResumeLayout(False)
        Me.WizardPage_Pruefung.PerformLayout()
        Me.WizardPage_Informationen.ResumeLayout(False)
        Me.WizardPage_Download.ResumeLayout(False)
        Me.WizardPage_Download.PerformLayout()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WizardControl1 As DevExpress.XtraWizard.WizardControl
    Friend WithEvents WizardPage_Start As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents WizardPage_Pruefung As DevExpress.XtraWizard.WizardPage
    Friend WithEvents WizardPage_Install As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_Pruefung2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_Pruefung1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WizardPage_Informationen As DevExpress.XtraWizard.WizardPage
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents WizardPage_Download As DevExpress.XtraWizard.WizardPage
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents but_DownloadStarten As System.Windows.Forms.Button
    Friend WithEvents Rad_DL_Wahl As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_DL_Temp As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_DL_desktop As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Txt_DownloadZielPfadDatei As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Download_action As DevExpress.XtraEditors.LabelControl
    Friend WithEvents but_WWWProduktseite As System.Windows.Forms.Button
End Class
