''' <summary>
''' Zeigt einen längeren Text (z.B. eine Fehlerliste) mit Überschrift in Label1 und TextBox1.
''' </summary>
Public Class Form_Anzeigen

End Class
