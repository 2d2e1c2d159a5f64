''' <summary>
''' Kleines Hinweisfenster an einer Bildschirmstelle (z.B. unter einem Feld); ein Klick oder das
''' Verlassen des Fensters schließt es.
''' </summary>
Public Class Form_Info

    Public Sub Aufruf(ByVal x As Integer, ByVal y As Integer, ByVal Ueberschrift As String, ByVal sText As String, Optional ByVal Breite As Integer = 300, Optional ByVal Hoehe As Integer = 150)
        lbl_Ueberschrift.Text = Ueberschrift
        lbl_Text.Text = sText
        Me.Size = New Size(Breite, Hoehe)
        ' Das Fenster bleibt ganz auf dem Bildschirm.
        Me.Left = Math.Max(0, Math.Min(x, My.Computer.Screen.WorkingArea.Width - Me.Width))
        Me.Top = Math.Max(0, Math.Min(y, My.Computer.Screen.WorkingArea.Height - Me.Height))
        Me.ShowDialog()
    End Sub

    Private Sub Schliessen(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Text.Click, lbl_Ueberschrift.Click, Me.Click, Me.Deactivate
        Me.Close()
    End Sub

End Class
