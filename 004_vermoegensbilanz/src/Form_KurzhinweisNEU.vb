''' <summary>
''' Kurzer Hinweis, der sich nach einigen Sekunden selbst schließt (Mausklick schließt sofort).
''' Symbol: 0 keins, 1 Information, 2 Achtung, 3 Fehler. Mit Ton = 1 erklingt der Systemklang
''' des Symbols.
''' </summary>
Public Class Form_KurzhinweisNEU

    Public Sub New(ByVal Ton As Byte, ByVal Titel As String, ByVal sText As String, ByVal Sekunden As Integer, ByVal Symbol As Integer)
        InitializeComponent()
        Hinweis_setzen(Ton, Titel, sText, Sekunden, Symbol)
    End Sub

    ''' <summary>
    ''' Form_Kurzhinweis also calls this after construction, so Visible is set to True first, and a
    ''' symbol from an earlier call cannot leave the picture hidden.
    ''' </summary>
    Protected Sub Hinweis_setzen(ByVal Ton As Byte, ByVal Titel As String, ByVal sText As String, ByVal Sekunden As Integer, ByVal Symbol As Integer)
        lbl_Titel.Text = Titel
        lbl_Text.Text = sText
        PictureBox1.Visible = True
        ' Any symbol other than 1 to 3 hides the picture and, with Ton 1, plays the plain beep.
        Select Case Symbol
            Case 1
                PictureBox1.Image = SystemIcons.Information.ToBitmap
                If Ton = 1 Then Media.SystemSounds.Asterisk.Play()
            Case 2
                PictureBox1.Image = SystemIcons.Exclamation.ToBitmap
                If Ton = 1 Then Media.SystemSounds.Exclamation.Play()
            Case 3
                PictureBox1.Image = SystemIcons.Error.ToBitmap
                If Ton = 1 Then Media.SystemSounds.Hand.Play()
            Case Else
                PictureBox1.Visible = False
                If Ton = 1 Then Media.SystemSounds.Beep.Play()
        End Select
        ' Seconds below 1 are raised to 1, e.g. 0 gives 1000 ms and 4 gives 4000 ms.
        Timer1.Interval = Math.Max(Sekunden, 1) * 1000
    End Sub

    Private Sub Form_KurzhinweisNEU_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The countdown begins only once the window is visible, not when it is built.
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Me.Close()
    End Sub

    Private Sub Schliessen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, lbl_Text.Click, lbl_Titel.Click, PictureBox1.Click
        ' The timer is stopped first, so no tick fires after the click has closed the window.
        Timer1.Stop()
        Me.Close()
    End Sub

End Class
