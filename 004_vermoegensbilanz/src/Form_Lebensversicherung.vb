' Declares the form's controls and the fields it keeps across calls. The panels, labels, buttons,
' grid columns, context menu and combo box are declared WithEvents, so event handlers can bind to
' them with Handles clauses. Class-level fields hold an edit mode, a sender kind, three Guid keys
' and references to two other forms. Dispose releases the designer's component container, then
' hands off to the base form.
Imports vb = Microsoft.VisualBasic
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Lebensversicherung
    Inherits System.Windows.Forms.Form

#Region " Windows Form-Designer generated code "

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lbl_KreditSicherheit As System.Windows.Forms.Label
    Friend WithEvents lblpRendite As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents but_berechnen As System.Windows.Forms.Button
    ''' <summary>
    ''' All seven grid columns are DataGridViewTextBoxColumn, so each of their cells shows and edits
    ''' its value as text.
    ''' </summary>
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
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents but_Assets As System.Windows.Forms.Button
    Friend WithEvents but_Neu_DGV As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents But_Aendern_DGV As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_Loeschen_DGV As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComiSicherheit As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents but_VwzDetails As System.Windows.Forms.Button
    Friend WithEvents lbl_VerwendungText As System.Windows.Forms.Label
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' A plain Dim at class level is Private, so these fields are reachable from every part of this
    ''' partial class but not from outside it.
    ''' </summary>
    Dim AenderArt As M_Prog.eAenderArt
    Dim Absender As M_Prog.eAbsender
    Dim ID_Vertrag As Guid
    Dim GuidKonto As Guid
    Dim ID_VerwahrtInDepot As Guid
    ''' <summary>
    ''' These two fields hold form references and stay Nothing until something assigns them.
    ''' </summary>
    Dim FDoc As Form_Dokumente
    Dim FInfo As Form_Internet_Tab

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when no container-owned components exist. The check prevents a
        ' NullReferenceException, and the container is freed only on an explicit Dispose, never
        ' from the finalizer path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the form's own resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
