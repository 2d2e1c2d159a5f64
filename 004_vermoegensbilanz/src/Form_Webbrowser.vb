''' <summary>
''' Form around a WebBrowser control whose buttons open the browser's print preview or page setup
''' dialog, or close the form.
''' </summary>
Public Class Form_Webbrowser

    Private Sub but_Druckvorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Druckvorschau.Click
        Me.WebBrowser1.ShowPrintPreviewDialog()
    End Sub

    ''' <summary>
    ''' Wired to But_Schliessen through its Handles clause.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Schliessen.Click
        Me.Close()
    End Sub

    Private Sub but_Einstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Einstellungen.Click
        Me.WebBrowser1.ShowPageSetupDialog()
    End Sub
End Class
