' Declares one part of a partial, designer-generated Windows Forms class: the form's controls
' (WinForms buttons, labels, text boxes and a picture box, plus DevExpress group controls and
' simple buttons) and its disposal logic. It also holds per-instance state: the kind of change, a
' Guid, the sender, a DataTable and references to two other forms. Option Strict Off allows late
' binding and implicit narrowing conversions throughout the class.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Windows.Forms
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Vermoegenswerte
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is disposed only on an explicit Dispose call (disposing True)
        ' and only when it exists; during finalization, managed objects are left untouched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every call to Dispose, so the form's own resources are released on
        ' both paths.
        MyBase.Dispose(disposing)
    End Sub


    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents allows handlers to attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents but_InfoVW As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents LabelP2 As System.Windows.Forms.Label
    Friend WithEvents labelP1 As System.Windows.Forms.Label
    Friend WithEvents txtpAnteil2 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtpAnteil1 As System.Windows.Forms.TextBox
    Friend WithEvents labelAnteil1 As System.Windows.Forms.Label
    Friend WithEvents labelAnteil2 As System.Windows.Forms.Label
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents but_NeuBild As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_LoeschenBild As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl10 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtsMemo As System.Windows.Forms.TextBox
    Friend WithEvents but_VwzDetails As System.Windows.Forms.Button
    Friend WithEvents lbl_VerwendungText As System.Windows.Forms.Label


    'Variablen für Multiformnutzung
    'Wird in AE und OK an MDIParent weiter gegeben
    Dim Result As eAenderArt

    ''' <summary>
    ''' Instance fields, so each open form keeps its own values independent of other instances.
    ''' </summary>
    Dim AenderArt As eAenderArt
    Dim ID_VermVerb As Guid

    Dim Absender As eAbsender


    Dim dt As DataTable

    ''' <summary>
    ''' The fields stay Nothing until a form instance is assigned.
    ''' </summary>
    Private FInfo As Form_Internet_Tab
    Private FDoc As Form_Dokumente


End Class
