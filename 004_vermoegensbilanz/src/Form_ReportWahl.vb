''' <summary>
''' Wahl stays 0 when the window is closed without pressing a button.
''' </summary>
Public Class Form_ReportWahl
    '/// Achtung darf nicht mehr benutzt werden, da NEu siebe Form_Report_Einbettung
    Public Wahl As Byte = 0

    Private Sub but_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_1.Click
        Wahl = 1

        Me.Hide()
    End Sub

    Private Sub but_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_2.Click
        Wahl = 2
        Me.Hide()

    End Sub
End Class
