' Designer-side half of a partial Windows Forms form: it releases the designer's component
' container on dispose and declares the form's controls, among them a DataGridView with
' context-menu items and buttons for adding, changing and deleting entries, plus DevExpress group
' panels. It also holds private fields with change-kind values, a sender value, several Guid
' identifiers, a byte flag and references to two other forms.
Imports DevExpress.Utils
Imports vermoegensbilanz.DB
Imports vermoegensbilanz.M_Prog
Imports vermoegensbilanz.M_TR
Imports vermoegensbilanz.Finanzen

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Fondssparen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only when disposing is True, because on the finalizer path
        ' managed objects must not be touched; the Nothing check skips the call if no container
        ' exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the Form still releases its own handle and
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events, and rebinding happens
    ''' automatically when a field is reassigned.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtp_dAnteile As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbldKursdatum As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Betrag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Intervall As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dyn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÄndernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents but_aendernV As System.Windows.Forms.Button
    Friend WithEvents but_LoeschenDGVRV As System.Windows.Forms.Button
    Friend WithEvents but_NeuV As System.Windows.Forms.Button
    Friend WithEvents DGV_V As System.Windows.Forms.DataGridView
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_V_Neu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_V_Aendern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_V_Loeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblwErloes As System.Windows.Forms.Label
    Friend WithEvents lblwNettoaufwand As System.Windows.Forms.Label
    Friend WithEvents lbl_VerwendungText As System.Windows.Forms.Label
    Friend WithEvents but_VwzDetails As System.Windows.Forms.Button

    ''' <summary>
    ''' Both fields share the type eAenderArt, but each holds its own value.
    ''' </summary>
    Private Result As eAenderArt, AenderArt As eAenderArt
    Private Absender As eAbsender
    ''' <summary>
    ''' Each Guid field is Guid.Empty until assigned, so an unset identifier can be recognised by
    ''' comparing with Guid.Empty.
    ''' </summary>
    Private ID_Vertrag As Guid, GuidKonto As Guid, IDDepot As Guid, IDDepotbank As Guid

    ''' <summary>
    ''' As a Byte this value is limited to 0 through 255.
    ''' </summary>
    Private bVertragseigner As Byte

    ''' <summary>
    ''' FDoc is typed as a plain Form, so only Form members are reachable without a cast, while
    ''' FInfo exposes Form_Internet_Tab members directly.
    ''' </summary>
    Private FDoc As Form
    Private FInfo As Form_Internet_Tab

End Class
