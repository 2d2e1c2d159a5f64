''' <summary>
''' Editor für formatierte Texte (RTF). Aufruf_als_Fenster zeigt den Text modal; nach OK steht
''' Result auf OK und der bearbeitete Text in RichEditControl1.RtfText.
''' </summary>
Public Class Form_RTF_Editor

    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch

    Public Sub Aufruf_als_Fenster(ByVal sRTF As String)
        RichEditControl1.RtfText = sRTF
        Me.ShowDialog()
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Result = M_Prog.eAenderArt.OK
        Me.Hide()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch
        Me.Hide()
    End Sub

End Class
