''' <summary>
''' Kurzer Hinweis ohne Überschrift (siehe Form_KurzhinweisNEU); Aufruf zeigt ihn und wartet, bis
''' er sich nach Sekunden geschlossen hat.
''' </summary>
Public Class Form_Kurzhinweis
    Inherits Form_KurzhinweisNEU

    Public Sub New()
        MyBase.New(0, "", "", 1, 0)
    End Sub

    Public Sub Aufruf(ByVal sText As String, ByVal Sekunden As Integer, ByVal Symbol As Integer)
        Hinweis_setzen(0, sText, "", Sekunden, Symbol)
        Me.ShowDialog()
    End Sub

End Class
