' Declares the designer-side half of a Windows Forms form: the controls it holds, a few private
' fields for form state, and the disposal override. The controls are WithEvents fields, so event
' handlers elsewhere in the partial class can bind to them with Handles clauses. Dispose frees the
' designer's component container first and then always passes control to the base Form disposal.
Imports DevExpress.XtraEditors.DXErrorProvider

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Bausparvertrag
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtwDarlrateproTsd As System.Windows.Forms.TextBox
    Friend WithEvents LabelMindestguthaben As System.Windows.Forms.Label
    Friend WithEvents LabelDarlehensrate As System.Windows.Forms.Label
    Friend WithEvents txtwRegelsparrate As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents LabelRegelsparrate As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TabPageHistErtraege As System.Windows.Forms.TabPage
    Friend WithEvents PanelErtraege As System.Windows.Forms.Panel
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblpRendite As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' These DataGridView columns are declared as fields, so code can refer to each column directly
    ''' by its field name instead of by index or header text.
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
    Friend WithEvents but_Neu As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_aendern As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_LoeschenDGVR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComiSicherheit As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents but_VwzDetails As System.Windows.Forms.Button
    Friend WithEvents lbl_VerwendungText As System.Windows.Forms.Label
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl

    ''' <summary>
    ''' Result and AenderArt have the same enumeration type but are separate fields, so setting one
    ''' leaves the other unchanged.
    ''' </summary>
    Private Result As M_Prog.eAenderArt
    Private AenderArt As M_Prog.eAenderArt
    Private Absender As M_Prog.eAbsender

    Private FormNr As Long

    Private ID_Vertrag As Guid

    '---- Werte für Vorbelegung durch andere Formulare -----------
    Private GuidKonto As Guid

    ''' <summary>
    ''' These references to other forms are plain fields and are not added to components, so the
    ''' Dispose override below does not release them.
    ''' </summary>
    Private FDoc As Form_Dokumente
    Private FInfo As Form_Internet_Tab

    'Die Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form disposal still runs if disposing the
        ' component container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, not during finalization.
            ' It stays Nothing when the designer created no components that need a container, and
            ' the check covers that case.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
