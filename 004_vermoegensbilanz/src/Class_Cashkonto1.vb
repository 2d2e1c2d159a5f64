''' <summary>
''' Declares an empty class with no fields, properties or methods.
''' </summary>
Public Class Class_Cashkonto1




End Class
