' The designer half of a Windows Forms dialog that mixes standard WinForms controls with a
' DevExpress group control. It releases its component container on disposal, declares the controls
' as WithEvents fields (buttons, two tab pages, a document context menu, a date picker, a check
' box, labels, help and tooltip providers) and holds private state such as change mode, sender,
' window object, IDs and contract dates.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_VEA
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal (disposing True), not on the finalizer
        ' path, and only if the designer created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own handle and child controls are
        ' released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class bind to these controls; assigning a
    ''' new instance to a field moves its handlers to that instance.
    ''' </summary>
    Friend WithEvents but_Aenderungsmodus As System.Windows.Forms.Button
    Friend WithEvents TabPageDokumente As System.Windows.Forms.TabPage
    Friend WithEvents ContextMenuStrip_Dok As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite its name this field is a separator; the clickable "Ändern" entry is
    ''' ÄndernToolStripMenuItem1.
    ''' </summary>
    Friend WithEvents ÄndernToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ÄndernToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuAnlegenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents but_VP_loeschen As System.Windows.Forms.Button
    Friend WithEvents txtsEABezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lbl_VArt As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbl_Vertragskategorie As System.Windows.Forms.Label
    Friend WithEvents DTP_Faellig As System.Windows.Forms.DateTimePicker
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_KuendMoeglBis As System.Windows.Forms.Button
    Friend WithEvents TabPageInformationen As System.Windows.Forms.TabPage
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents chk_autoVerlg As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label

#Region "Deklaration"

    Private AenderArt As eAenderArt
    Private Result As eAenderArt
    Private Absender As eAbsender
    Private FormNr As Long
    Private oForm As Class_Fenster
    ''' <summary>
    ''' ID_EinAus is also public and stays Guid.Empty until something assigns it.
    ''' </summary>
    Public ID_Vertrag, ID_EinAus As Guid 'ID_Vertrag kann vergeben sein, bevor Formstart ausgeführt wird. Das heißt, nicht in Start() vergeben!
    ''' <summary>
    ''' As a Byte this page index is limited to 0 to 255.
    ''' </summary>
    Private DialogSeite As Byte
    ''' <summary>
    ''' These dates hold DateTime.MinValue until they are assigned.
    ''' </summary>
    Private datVVerl, datVEnde, datVkuefrueh, datVkueZum As DateTime
    Private VNr As Long

    ''' <summary>
    ''' Typed as the base Form, so any form subclass can be stored here; both fields stay Nothing
    ''' until assigned.
    ''' </summary>
    Private FDoc As Windows.Forms.Form
    Private FInfo As Windows.Forms.Form

    Private AufrufNr As Long
#End Region
End Class
