''' <summary>
''' Empty public class that declares no fields, properties or methods.
''' </summary>
Public Class ComboBoxUserControl

End Class
