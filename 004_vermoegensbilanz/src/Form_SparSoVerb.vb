' Defines the designer-generated half of a Windows Forms form. It declares the child controls:
' text boxes, labels, radio buttons, a combo box, a tab page, DevExpress buttons in a group
' control, and a DataGridView with its columns. It also holds a few private and public state
' fields. Its only logic is the Dispose override, which releases the designer's component
' container before the base form tears down its own resources.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class Form_SparSoVerb
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally guarantees MyBase.Dispose runs even if disposing the component container
        ' throws, so the form's handle and child controls are still released.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone. The container is Nothing if the designer never created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses. Reassigning a
    ''' field moves those bindings to the new control.
    ''' </summary>
    Friend WithEvents but_KontoAufloesen As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The group control and the three SimpleButtons are DevExpress types, while the other controls
    ''' are standard WinForms.
    ''' </summary>
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents but_Loeschen_DGV As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents But_Aendern_DGV As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_Neu_DGV As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' These seven text-box columns make up the grid DGV. Each column field is the object that rows
    ''' use to address that column.
    ''' </summary>
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Betrag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Intervall As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dyn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label

#Region "Declarations SparSO"
    Private AenderArt As M_Prog.eAenderArt
    ''' <summary>
    ''' This field is Public, unlike the state fields around it, so code outside the form can read
    ''' or assign it.
    ''' </summary>
    Public ID_Vertrag As System.Guid
    ''' <summary>
    ''' A Boolean field starts as False until code sets it.
    ''' </summary>
    Private bListenLaden As Boolean
    ''' <summary>
    ''' Holds a Form_ChartZP instance. It is Nothing until something is assigned.
    ''' </summary>
    Private fDiaZP As Form_ChartZP
    Private Absender As M_Prog.eAbsender
    ''' <summary>
    ''' Typed as the base Form, so any form class can be stored here.
    ''' </summary>
    Private FDoc As System.Windows.Forms.Form
    Private FInfo As Form_Internet_Tab
#End Region

End Class
