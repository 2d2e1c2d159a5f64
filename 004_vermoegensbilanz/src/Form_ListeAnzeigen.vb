''' <summary>
''' Window whose only coded behavior is closing itself when its close button is clicked.
''' </summary>
Public Class Form_ListeAnzeigen

    Private Sub but_Schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Schliessen.Click
        Me.Close()
    End Sub
End Class
