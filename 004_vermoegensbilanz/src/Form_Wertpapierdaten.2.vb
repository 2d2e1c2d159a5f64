Partial Public Class Form_Wertpapierdaten
    Inherits System.Windows.Forms.Form

End Class
