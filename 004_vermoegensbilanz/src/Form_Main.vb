' Holds the designer-generated part of the main window, with fields for an XtraForm_Splash1
' instance, a Form_warten instance, a Boolean flag and two Form references.
Imports System.ComponentModel
Imports DevExpress
Imports DevExpress.XtraNavBar
Imports ChartFX.WinForms
Imports ChartFX.WinForms.Compatibility
Imports DevExpress.LookAndFeel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Main
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Dim f_Splash As XtraForm_Splash1
    Dim fwarten As Form_warten
    ''' <summary>
    ''' Starts as False, the default for a Boolean field.
    ''' </summary>
    Dim NoSplashScreen As Boolean
    Dim ActiveWindow1 As Form
    Dim ActiveWindowAlt As Form

End Class
