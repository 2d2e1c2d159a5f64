' Designer-side part of a Windows Forms window that declares its child controls and private
' working state, and releases its component container on disposal. Dispose first frees the
' components container when disposing is True and a container exists, then always hands off to the
' base Form, so both the child components and the window itself are released. The control fields
' are declared WithEvents, so any handler in the class that uses a Handles clause attaches to
' whichever control the field currently holds.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Sparkonto
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form is still disposed even if freeing the
        ' container throws.
        Try
            ' Components are freed only on an explicit Dispose call, not during finalization, and
            ' the Nothing check skips a form whose designer created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chk_Sparraten As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtwRate As System.Windows.Forms.TextBox
    Friend WithEvents txtdRateBis As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtdRateAb As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents comiRateKontoNR As System.Windows.Forms.ComboBox
    Friend WithEvents comiRateZahlungsart As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents ComiIntervallAllMonRaten As System.Windows.Forms.ComboBox
    Friend WithEvents but_RechnenKtoStand As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TabPageZPChart As System.Windows.Forms.TabPage
    Friend WithEvents PanelDiaZP As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_KontoAufloesen As System.Windows.Forms.Button
    Friend WithEvents chk_KontoAufgeloest As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These group panels come from the DevExpress XtraEditors library, while the other controls
    ''' here are standard Windows Forms types.
    ''' </summary>
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupBox_Sparraten As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lbl_VerwendungText As System.Windows.Forms.Label
    Friend WithEvents but_VwzDetails As System.Windows.Forms.Button

    ''' <summary>
    ''' Result and AenderArt share the enumeration type M_Prog.eAenderArt, and both start at that
    ''' enumeration's default zero value until assigned.
    ''' </summary>
    Private Result As M_Prog.eAenderArt
    Private AenderArt As M_Prog.eAenderArt
    Private FormNr As Byte = 16 ' Formularnummer für die Optionsdefinition
    ''' <summary>
    ''' Public, so code outside this class can read or assign it, unlike the private state fields
    ''' around it.
    ''' </summary>
    Public ID_Vertrag As System.Guid
    Private Start As Boolean
    Private bListenLaden As Boolean
    Private oForm As Class_Fenster
    Private oSp As Class_Sparkonto
    Private fDiaZP As Form_ChartZP
    Private Absender As M_Prog.eAbsender

    Private CZWahl As Byte ' Zins und Tilgung
    ''' <summary>
    ''' Typed as the base Form class, so it can refer to a window of any form type.
    ''' </summary>
    Private FDoc As Form
    Private FInfo As Form_Internet_Tab
End Class
