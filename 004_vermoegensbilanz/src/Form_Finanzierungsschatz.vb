' Designer-side half of a partial Windows Forms class: it declares the form's controls as
' WithEvents fields and holds form-level state, such as the contract Guid, the change mode and
' references to other forms, which the rest of the class reads and sets. It also releases the
' designer's component container when the form is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Finanzierungsschatz
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the partial class attach through Handles clauses, so
    ''' renaming a control here means renaming its Handles references too.
    ''' </summary>
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents LblwErtragAktuell As System.Windows.Forms.Label
    Friend WithEvents lblwSteuernMaxAktuell As System.Windows.Forms.Label
    Friend WithEvents lblwKursgewinnAktuell As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LblwErtrag As System.Windows.Forms.Label
    Friend WithEvents lblwEndstand As System.Windows.Forms.Label
    Friend WithEvents lblwInvestiert As System.Windows.Forms.Label
    Friend WithEvents lblwSteuernMax As System.Windows.Forms.Label
    Friend WithEvents lblwKursgewinn As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents but_VwzDetails As System.Windows.Forms.Button
    Friend WithEvents lbl_VerwendungText As System.Windows.Forms.Label

    Dim AenderArt As M_Prog.eAenderArt
    ''' <summary>
    ''' This is the only public state field, so outside callers can set the contract Guid; it stays
    ''' Guid.Empty until assigned.
    ''' </summary>
    Public ID_Vertrag As System.Guid
    Dim GuidDepot As System.Guid
    Dim GuidKonto As System.Guid
    Dim IDDepotbank As System.Guid
    Dim byt_Vertragseigner As Byte
    Dim Absender As M_Prog.eAbsender
    Dim StueckZins As Double
    Dim dat_StartStd As Date
    Dim LaufzeitJahre As Byte
    ''' <summary>
    ''' References to other forms stay Nothing until assigned, so code using them must check first.
    ''' </summary>
    Dim FDoc As vermoegensbilanz.Form_Dokumente
    Dim FInfo As Form
    Private fDiaZP As vermoegensbilanz.Form_ChartZP

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components may be Nothing when no container-owned components exist, and managed objects
        ' are released only when disposing is True.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the Form still releases its handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub
End Class
