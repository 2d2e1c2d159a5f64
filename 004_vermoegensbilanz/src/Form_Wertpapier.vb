' Designer-generated part of a Windows Forms form class: it declares the form's WinForms and
' DevExpress controls (as WithEvents, so handlers declared with Handles can bind to them),
' constants and a user32 SetWindowPos import for changing the window's Z-order, and private state
' for the record being edited. The state fields are Guid keys, Byte values, the edit-mode
' enumeration, two child form references and data tables.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Wertpapier
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtwStopPKurs As System.Windows.Forms.TextBox
    Friend WithEvents txtwStopPGewinn As System.Windows.Forms.TextBox
    Friend WithEvents txtpStopPProzent As System.Windows.Forms.TextBox
    Friend WithEvents GroupControl11 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ComiRating As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSicherheit As System.Windows.Forms.Label
    Friend WithEvents but_Depotuebertrag As System.Windows.Forms.Button
    Friend WithEvents LabelDepotNr As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Com_Portfolio As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents comiVerwendung As System.Windows.Forms.ComboBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtdGesperrtBis As System.Windows.Forms.TextBox
    Friend WithEvents GroupControl10 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txt_Memo As System.Windows.Forms.TextBox
    Friend WithEvents But_Report As System.Windows.Forms.Button
    Friend WithEvents but_ReportKVE_Chrono2 As System.Windows.Forms.Button
    Friend WithEvents But_RepDesign As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_RenditeGesamt As System.Windows.Forms.Label
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents labelGesperrtBis As System.Windows.Forms.Label
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_VerwendungText As System.Windows.Forms.Label
    Friend WithEvents but_VwzDetails As System.Windows.Forms.Button
    Friend WithEvents but_ErtragThesauFonds As System.Windows.Forms.Button
    Friend WithEvents lbl_voraussVSpesen As System.Windows.Forms.Label
    Friend WithEvents LabelvslVSpesen As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

    ' Diese Konstanten werden für die Positionierung des Formulars benötigt
    Private Const HWND_TOPMOST As Integer = -1
    ''' <summary>
    ''' Passed as hWndInsertAfter to SetWindowPos, -1 places the window above all non-topmost
    ''' windows, and -2 takes away topmost status and puts it above other non-topmost windows.
    ''' </summary>
    Private Const HWND_NOTOPMOST As Integer = -2
    ''' <summary>
    ''' The SWP_ values are single bits, so adding them gives the same result as combining them with
    ''' Or.
    ''' </summary>
    Private Const SWP_NOMOVE As Integer = &H2
    Private Const SWP_NOSIZE As Integer = &H1
    Private Const SWP_NOACTIVATE As Integer = &H10
    Private Const SWP_SHOWWINDOW As Integer = &H40
    ''' <summary>
    ''' FLAGS is 2 + 1 = 3. With it, SetWindowPos ignores its x, y, cx and cy arguments and changes
    ''' only the Z-order, so the form keeps its place and size.
    ''' </summary>
    Private Const FLAGS As Integer = SWP_NOMOVE + SWP_NOSIZE

    '''<summary>
    '''Dient der Win-API zur Positionierung des Formulars
    '''</summary>
    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As IntPtr, ByVal hWndInsertAfter As IntPtr, _
                                                        ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, _
                                                        ByVal cy As Integer, ByVal wFlags As Integer) As Integer

    ''' <summary>
    ''' Result is private, while AenderArt is Friend and can be set by other code in the assembly
    ''' before the form is used. Both hold the same enumeration type.
    ''' </summary>
    Private Result As M_Prog.eAenderArt
    Friend AenderArt As M_Prog.eAenderArt
    Private Absender As M_Prog.eAbsender
    ''' <summary>
    ''' Guid fields start as Guid.Empty and Byte fields start as 0 until code assigns them.
    ''' </summary>
    Private ID_Vertrag As Guid
    Private ID_WP As Guid
    Private byt_Vertragseigner As Byte
    Private GuidKonto As Guid
    Private IDDepot As Guid
    Private IDDepotbank As Guid
    Private bVertragseigner As Byte

    ''' <summary>
    ''' These hold references to other forms and are Nothing until assigned.
    ''' </summary>
    Private FDoc As System.Windows.Forms.Form
    Private FInfo As System.Windows.Forms.Form

    ''' <summary>
    ''' The DataTable and DataView fields are Nothing until assigned, so any use must come after
    ''' they are filled.
    ''' </summary>
    Private DTDE As DataTable
    Private dvDTDE As DataView
    Private DTKurse As DataTable

    'Drucken

End Class
