''' <summary>
''' Form whose only shown code is an empty handler for RadioButton3's CheckedChanged event.
''' </summary>
Public Class Form_UpdateEinstellungen

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged

    End Sub
End Class
