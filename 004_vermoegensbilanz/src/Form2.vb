''' <summary>
''' Asks a yes/no question modally and leaves the answer in Result. Aufruf acts only when Woher is
''' 0, resets Result to Abbruch and blocks in ShowDialog; Ja sets OK, Nein sets Abbruch, and both
''' hide the form so ShowDialog returns.
''' </summary>
Public Class Form2
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Public Sub Aufruf(ByVal Woher As Byte, ByVal sFrage As String)
        If Woher = 0 Then
            Label1.Text = sFrage
            Me.Text = "Vermögensentwicklung"
            Result = M_Prog.eAenderArt.Abbruch
            Me.ShowDialog()


        End If
    End Sub
    Private Sub but_Ja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Ja.Click
        '"ja" Button
        Result = M_Prog.eAenderArt.OK
        Me.Hide()
    End Sub

    Private Sub but_Nein_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Nein.Click
        Result = M_Prog.eAenderArt.Abbruch
        Me.Hide()

    End Sub


End Class
