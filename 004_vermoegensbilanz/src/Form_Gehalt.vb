Partial Public Class Form_Gehalt
    Inherits System.Windows.Forms.Form
End Class
