''' <summary>
''' Liste der Stop-Hinweise der Wertpapiere eines Depots; der Aufrufer füllt ListView1
''' (Wertpapier, Hinweis). Mit linksoben steht das Fenster oben links, sonst in der Mitte.
''' </summary>
Public Class Form_ShowStops

    Public Sub New(ByVal sHinweistext As String, ByVal linksoben As Boolean)
        InitializeComponent()
        If sHinweistext <> "" Then lbl_Hinweis.Text = sHinweistext
        If linksoben Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(0, 0)
        Else
            Me.StartPosition = FormStartPosition.CenterScreen
        End If
    End Sub

    Private Sub but_Schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Schliessen.Click
        Me.Close()
    End Sub

End Class
