''' <summary>
''' Asks for confirmation and a date before closing an account (Konto1_WP2 = 1) or writing off a
''' security (= 2). The constructor swaps the captions and caps the date picker at today, and the OK
''' and cancel buttons store the choice in result and hide the form. The caller can then read result
''' and dtp_aufloesungsdatum.
''' </summary>
Friend Class Form_Vertragsaufloesung
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Starts as Abbruch, so a form left without pressing OK reads as cancelled.
    ''' </summary>
    Friend result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch

    ''' <summary>
    ''' Any value other than 1 or 2 keeps the designer texts.
    ''' </summary>
    Public Sub New(ByVal Konto1_WP2 As Byte)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If Konto1_WP2 = 1 Then ' Konto
            Me.Text = " Konto auflösen"
            Me.LabelDatum.Text = "Konto auflösen zum:"
            Me.Label1.Text = "Bei der Kontoauflösung bleiben die Daten wie z.B. Erträge und Aufwendungen für andere Auswertungen erhalten." + ControlChars.NewLine _
                            + ControlChars.NewLine + "Sollen ALLE Daten dieses Kontos, inklusive Erträge, Dokumente etc. vollständig gelöscht werden, wählen Sie [Löschen] anstatt [Konto auflösen]."

        End If

        If Konto1_WP2 = 2 Then
            Me.Text = " Wertpapier ausbuchen"
            Me.LabelDatum.Text = "Ausbuchen zum:"
            Me.Label_Frage.Text = "Wertpapier ausbuchen?"
            Me.Label1.Text = "Beim Ausbuchen bleiben die Daten wie z.B. Zinserträge für andere Auswertungen erhalten." + ControlChars.NewLine _
                            + ControlChars.NewLine + "Sollen ALLE Daten dieses Wertpapiers, inklusive Erträge, Dokumente etc. vollständig gelöscht werden, wählen Sie [Löschen] anstatt [Ausbuchen]."
        End If

        ' Caps the picker at today; the OK handler repeats this check.
        Me.dtp_aufloesungsdatum.MaxDate = Today.Date
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Me.result = M_Prog.eAenderArt.Abbruch
        Me.Hide()
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        If Me.dtp_aufloesungsdatum.Value > Today.Date Then
            MessageBox.Show("Das Auflösungsdatum darf nicht in der Zukunft liegen.", "Konto auflösen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Me.result = M_Prog.eAenderArt.OK
        ' Hide rather than Close keeps the form, and the chosen date, available to the caller.
        Me.Hide()
    End Sub

    Private Sub Form_Vertragsaufloesung_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Exclamation)
        ' Removes the title-bar buttons once the form appears, so the dialog is normally left
        ' through OK or cancel.
        Me.ControlBox = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ControlBox = Not Me.ControlBox
    End Sub

End Class
