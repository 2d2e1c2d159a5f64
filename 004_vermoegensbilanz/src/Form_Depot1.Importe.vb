Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form_Depot1


    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

#End Region

End Class
