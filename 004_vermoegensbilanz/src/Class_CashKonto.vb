''' <summary>
''' Declares a public class with no members, so it holds no state or behaviour.
''' </summary>
Public Class Class_CashKonto

End Class
