Partial Public Class Form_Bundesschatzbrief
    Inherits System.Windows.Forms.Form

End Class
