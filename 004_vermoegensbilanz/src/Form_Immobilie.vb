' Declares the designer half of a Windows form: a Dispose override that releases the component
' container, WithEvents fields for standard WinForms labels, text boxes, buttons and combo boxes
' alongside DevExpress buttons and a group control, and private fields holding change modes, GUID
' keys, helper objects, image path strings and flags.
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Immobilie
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose, not during finalization, and only
        ' when the designer created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path so the form's own window resources are freed even when
        ' there are no components.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new control to a
    ''' field moves the handlers with it.
    ''' </summary>
    Friend WithEvents lab_Verzinsung As System.Windows.Forms.Label
    Friend WithEvents LabelVerz As System.Windows.Forms.Label
    Friend WithEvents lab_Startwert As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tex_Differenz As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tex_Ausgaben As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tex_Einnahmen As System.Windows.Forms.TextBox
    Friend WithEvents but_Entfernen As System.Windows.Forms.Button
    Friend WithEvents but_Hinzufuegen As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' These two buttons are DevExpress SimpleButtons, so their members come from XtraEditors
    ''' rather than System.Windows.Forms.Button.
    ''' </summary>
    Friend WithEvents but_NeuBild As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_LoeschenBild As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ComiSicherheit As System.Windows.Forms.ComboBox
    Friend WithEvents ComiLiquiditaet As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents but_VwzDetails As System.Windows.Forms.Button
    Friend WithEvents lbl_VerwendungText As System.Windows.Forms.Label
    Friend WithEvents GroupControl10 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtsMemo As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtwStartwert As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label

    ''' <summary>
    ''' Both fields share the M_Prog.eAenderArt enum type and hold its zero value until assigned.
    ''' </summary>
    Private Result As M_Prog.eAenderArt
    Private AenderArt As M_Prog.eAenderArt
    Private FormNr As Long
    ''' <summary>
    ''' GUID fields hold Guid.Empty until assigned.
    ''' </summary>
    Private ID_Vertrag As Guid
    Private ID_VermVerb As Guid

    Private oForm As Class_Fenster
    Private Erbbaurecht As Boolean
    Private oImmo As Class_Immobilie


    Private Absender As M_Prog.eAbsender
    Private JN_VerknAnzeige As Boolean

    Private dt As DataTable
    Private Start As Boolean

    ''' <summary>
    ''' The image path strings hold Nothing until assigned, not empty strings.
    ''' </summary>
    Private altesBild As String
    Private neuesBild As String
    Private BildPfadDateiUrsprung As String
    Private bListenLaden As Boolean
    Private oEAVerkn As Class_EinAus

    Private FDoc As Form_Dokumente
    Private FInfo As Form_Internet_Tab


    Private lvitem As ListViewItem
    Private ID_A2 As Guid
    Private ID_A3 As Guid
End Class
