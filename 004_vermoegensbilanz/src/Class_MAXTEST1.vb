''' <summary>
''' Exposes one public parameterless method, Starten, which returns immediately without doing
''' anything.
''' </summary>
Public Class Class_MAXTEST1

    Public Sub Starten()

    End Sub

End Class
