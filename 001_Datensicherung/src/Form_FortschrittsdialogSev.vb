''' <summary>
''' Fortschrittsanzeige während eines ZIP-Laufs. Die ZIP-Bibliothek schreibt den Fortschritt in
''' Prozent über das Handle von TextBox1 als Text; ProgressBar1 zeigt ihn an.
''' </summary>
Public Class Form_FortschrittsdialogSev

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ProgressBar1.Value = CInt(TextBox1.Text)
    End Sub

End Class
