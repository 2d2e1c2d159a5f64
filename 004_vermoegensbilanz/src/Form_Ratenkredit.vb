' Designer-generated partial class for the installment-loan window, declaring its WinForms and
' DevExpress controls plus per-instance state, with a Dispose override that tears down the
' designer's component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Ratenkredit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Form disposal still runs if disposing the container
        ' throws.
        Try
            ' Only an explicit Dispose call (disposing True) releases managed components, and the
            ' Nothing check covers forms whose designer never created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs last so the form releases its own resources after the components it hosts.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents lbl_Vertragspartner As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents comiEAKategorie As System.Windows.Forms.ComboBox
    Friend WithEvents txtiRatenanzahl As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents but_InfoAuszBetrag As System.Windows.Forms.Button
    Friend WithEvents lbldbis As System.Windows.Forms.Label
    Friend WithEvents lblpRendite As System.Windows.Forms.Label
    Friend WithEvents TabPageInformationen As System.Windows.Forms.TabPage
    Friend WithEvents TabPageKreditsicherheiten As System.Windows.Forms.TabPage
    Friend WithEvents but_VPDetails As System.Windows.Forms.Button
    Friend WithEvents but_VPWahlNeu As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents but_NeuBerechnen As System.Windows.Forms.Button
    Friend WithEvents But_Speichern As System.Windows.Forms.Button
    Friend WithEvents Lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents but_KontoAufloesen As System.Windows.Forms.Button
    Friend WithEvents chk_KontoAufgeloest As System.Windows.Forms.CheckBox
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl

    ''' <summary>
    ''' Per-instance state kept beside the controls; the Dispose override above does not touch these
    ''' fields, so the form references held here are not disposed by it.
    ''' </summary>
    Private AenderArt As eAenderArt
    Private Absender As eAbsender
    Private FormNr As Long
    Private ID_Vertrag As Guid
    Private oForm As Class_Fenster
    Private oRKr As Class_Ratenkredit
    Private SDoc As Form_Kreditsicherheiten
    Private FDoc As Form_Dokumente
    Private FInfo As Form_Internet_Tab
End Class
