' Declares the designer half of a partial form: the controls it exposes WithEvents so Handles
' clauses can bind to their events, plus the fields that hold its state between calls. Dispose
' releases the designer's component container before the base form disposes itself.
Imports DevExpress.XtraEditors
Imports vermoegensbilanz.M_Prog
Imports DevExpress.XtraReports.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Versicherung
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose call (disposing True), and
            ' components stays Nothing if the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still releases its window and resources even if
            ' disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents but_VertragslaufzeitBIS As System.Windows.Forms.Button
    Friend WithEvents Com_VLfzt As System.Windows.Forms.ComboBox
    Friend WithEvents but_KuendMoeglBis As System.Windows.Forms.Button
    ''' <summary>
    ''' This column set and the _E set below match name for name: ID, AB, Bis, Bezeichnung, Betrag,
    ''' Intervall, Dyn.
    ''' </summary>
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Betrag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Intervall As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dyn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AB_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BIS_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BEZEICHNUNG_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BETRAG_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents INTERVALL_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DYN_E As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These DevExpress buttons form two trios on the stems Neu, Aendern and Loeschen: one plain
    ''' and one with the E_ prefix and 3 suffix.
    ''' </summary>
    Friend WithEvents but_Neu As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_Aendern As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_Loeschen_DGV As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_E_Loeschen3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_E_Aendern3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_E_Neu3 As DevExpress.XtraEditors.SimpleButton

    Private AenderArt As eAenderArt
    Private Absender As eAbsender
    ''' <summary>
    ''' ID_Vertrag and ID_EinAus are Public, so any code holding the form can read or set them. As
    ''' Guid value fields they hold Guid.Empty until assigned.
    ''' </summary>
    Public ID_Vertrag As System.Guid

    Public ID_EinAus As System.Guid
    ''' <summary>
    ''' A Byte holds 0 to 255 and starts at 0.
    ''' </summary>
    Private DialogSeite As Byte
    ''' <summary>
    ''' Until they are assigned, these Date fields hold Date.MinValue (1/1/0001).
    ''' </summary>
    Private datVVerl As Date
    Private datVEnde As Date
    Private datVkuefrueh As Date
    Private datVkueZum As Date
    Private VNr As Long
    Private IDHauptversicherung As System.Guid
    ''' <summary>
    ''' These are plain Form references that stay Nothing until assigned.
    ''' </summary>
    Private FDoc As System.Windows.Forms.Form
    Private FInfo As System.Windows.Forms.Form
    Private AufrufNr As Long
End Class
