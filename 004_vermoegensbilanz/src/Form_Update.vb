''' <summary>
''' Opens a Form_UpdateEinstellungen window modally from its button, then disposes it once closed.
''' </summary>
Public Class Form_Update
    

    Private Sub but_Einstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Einstellungen.Click
        Dim Form As New Form_UpdateEinstellungen
        Form.ShowDialog()
        ' A form closed after ShowDialog is not disposed automatically, so this releases it.
        Form.Dispose()
    End Sub
End Class
