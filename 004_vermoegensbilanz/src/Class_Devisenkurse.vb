''' <summary>
''' Declares a class with no members, fields or methods of its own.
''' </summary>
Public Class Class_Devisenkurse

End Class
