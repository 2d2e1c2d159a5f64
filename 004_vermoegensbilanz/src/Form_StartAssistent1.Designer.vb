<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_StartAssistent1
    Inherits DevExpress.XtraEditors.XtraForm

    'Das Formular overrides "dispose" to clean up the Component List.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Erforderlich durch den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WizardControl1 = New DevExpress.XtraWizard.WizardControl
        Me.WizardPage_Start = New DevExpress.XtraWizard.WelcomeWizardPage
        Me.WizardPage_Kunde = New DevExpress.XtraWizard.WizardPage
        Me.WizardPage_Vermoegen = New DevExpress.XtraWizard.WizardPage
        Me.WizardPage_Ende = New DevExpress.XtraWizard.CompletionWizardPage
        Me.lbl_Kunde = New System.Windows.Forms.Label
        Me.lbl_Vermoegen = New System.Windows.Forms.Label
        Me.chk_NichtMehrAnzeigen = New System.Windows.Forms.CheckBox
        Me.WizardControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WizardControl1
        '
        Me.WizardControl1.CancelText = "Schließen"
        Me.WizardControl1.Controls.Add(Me.WizardPage_Start)
        Me.WizardControl1.Controls.Add(Me.WizardPage_Kunde)
        Me.WizardControl1.Controls.Add(Me.WizardPage_Vermoegen)
        Me.WizardControl1.Controls.Add(Me.WizardPage_Ende)
        Me.WizardControl1.FinishText = "&Fertig"
        Me.WizardControl1.Name = "WizardControl1"
        Me.WizardControl1.NextText = "&Weiter >"
        Me.WizardControl1.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WizardPage_Start, Me.WizardPage_Kunde, Me.WizardPage_Vermoegen, Me.WizardPage_Ende})
        Me.WizardControl1.PreviousText = "< &Zurück"
        '
        'WizardPage_Start
        '
        Me.WizardPage_Start.IntroductionText = "Dieser Assistent zeigt Ihnen die ersten Schritte mit der Vermögensbilanz."
        Me.WizardPage_Start.Name = "WizardPage_Start"
        Me.WizardPage_Start.ProceedText = "Um fortzufahren, klicken Sie bitte auf Weiter"
        Me.WizardPage_Start.Text = "Willkommen"
        '
        'WizardPage_Kunde
        '
        Me.WizardPage_Kunde.Controls.Add(Me.lbl_Kunde)
        Me.WizardPage_Kunde.DescriptionText = "Ihre persönlichen Daten"
        Me.WizardPage_Kunde.Name = "WizardPage_Kunde"
        Me.WizardPage_Kunde.Text = "1. Schritt"
        '
        'lbl_Kunde
        '
        Me.lbl_Kunde.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Kunde.Name = "lbl_Kunde"
        Me.lbl_Kunde.Text = "Erfassen Sie zuerst die Personen (Sie und ggf. Ihren Partner) unter ""Persönliche Daten""." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Die Musterdaten öffnen Sie über das Menü ""Datei > öffnen""."
        '
        'WizardPage_Vermoegen
        '
        Me.WizardPage_Vermoegen.Controls.Add(Me.lbl_Vermoegen)
        Me.WizardPage_Vermoegen.DescriptionText = "Vermögen und Verbindlichkeiten"
        Me.WizardPage_Vermoegen.Name = "WizardPage_Vermoegen"
        Me.WizardPage_Vermoegen.Text = "2. Schritt"
        '
        'lbl_Vermoegen
        '
        Me.lbl_Vermoegen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Vermoegen.Name = "lbl_Vermoegen"
        Me.lbl_Vermoegen.Text = "Legen Sie dann Ihre Konten, Depots, Versicherungen und Darlehen unter ""Vermögen Verbindlichk."" an." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Die Übersicht zeigt anschließend Ihre Vermögensbilanz."
        '
        'WizardPage_Ende
        '
        Me.WizardPage_Ende.Controls.Add(Me.chk_NichtMehrAnzeigen)
        Me.WizardPage_Ende.FinishText = "Viel Erfolg mit der Vermögensbilanz."
        Me.WizardPage_Ende.Name = "WizardPage_Ende"
        Me.WizardPage_Ende.Text = "Fertig"
        '
        'chk_NichtMehrAnzeigen
        '
        Me.chk_NichtMehrAnzeigen.AutoSize = True
        Me.chk_NichtMehrAnzeigen.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chk_NichtMehrAnzeigen.Name = "chk_NichtMehrAnzeigen"
        Me.chk_NichtMehrAnzeigen.Text = "Den Assistenten beim Start nicht mehr anzeigen"
        Me.chk_NichtMehrAnzeigen.UseVisualStyleBackColor = True
        '
        'Form_StartAssistent1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 400)
        Me.Controls.Add(Me.WizardControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_StartAssistent1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einsteiger-Tour"
        Me.WizardControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WizardControl1 As DevExpress.XtraWizard.WizardControl
    Friend WithEvents WizardPage_Start As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents WizardPage_Kunde As DevExpress.XtraWizard.WizardPage
    Friend WithEvents WizardPage_Vermoegen As DevExpress.XtraWizard.WizardPage
    Friend WithEvents WizardPage_Ende As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents lbl_Kunde As System.Windows.Forms.Label
    Friend WithEvents lbl_Vermoegen As System.Windows.Forms.Label
    Friend WithEvents chk_NichtMehrAnzeigen As System.Windows.Forms.CheckBox
End Class
