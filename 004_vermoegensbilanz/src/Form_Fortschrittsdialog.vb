''' <summary>
''' Fortschrittsanzeige für lange Arbeiten (Export, Import, Zip, Löschen). Aufruf zeigt die Form
''' ohne zu warten mit dem Arbeitstext; der Aufrufer schaltet ProgressBar1 weiter und schließt sie.
''' </summary>
Public Class Form_Fortschrittsdialog

    ''' <summary>
    ''' Setzt den Arbeitstext und zeigt die Form. Ein zweiter Aufruf wechselt nur den Text.
    ''' </summary>
    Public Sub Aufruf(ByVal sText As String)
        Label1.Text = sText
        Label2.Text = ""
        If Not Me.Visible Then Me.Show()
        Me.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Ergänzt den Arbeitstext um den aktuellen Schritt (z.B. Dateiname, Zähler).
    ''' </summary>
    Public Sub TextErgaenzen(ByVal sText As String)
        Label2.Text = sText
        Me.Refresh()
    End Sub

End Class
