''' <summary>
''' Wartehinweis während langer Arbeiten auf dem UI-Thread. Der Aufrufer zeigt die Form mit Show,
''' schaltet den Fortschritt über ProgressBar1 weiter und schließt sie mit Ende.
''' </summary>
Public Class Form_warten

    ''' <summary>
    ''' ohneFortschritt = True: die Dauer ist unbekannt, der Balken läuft als Laufband.
    ''' False: der Aufrufer setzt Maximum und Step und ruft PerformStep je Schritt.
    ''' </summary>
    Public Sub New(ByVal sText As String, ByVal ohneFortschritt As Boolean)
        InitializeComponent()
        Label1.Text = sText
        If ohneFortschritt Then
            ProgressBar1.Style = ProgressBarStyle.Marquee
            ProgressBar1.MarqueeAnimationSpeed = 50
        Else
            ProgressBar1.Style = ProgressBarStyle.Blocks
            ProgressBar1.Minimum = 0
            ProgressBar1.Value = 0
        End If
    End Sub

    Public Sub neuerText(ByVal sText As String)
        Label1.Text = sText
        Label1.Refresh()
    End Sub

    Public Sub Ende()
        Me.Close()
    End Sub

End Class
