''' <summary>
''' A Component subclass that adds no members of its own.
''' </summary>
Class Component1

    Inherits System.ComponentModel.Component

End Class
