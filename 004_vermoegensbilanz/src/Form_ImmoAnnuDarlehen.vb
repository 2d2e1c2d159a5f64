' Declares the designer-side state of a Windows Forms window: its controls (labels, a DevExpress
' chart, a data grid, buttons, a check box, a text box and DevExpress group panels) and the
' private fields it keeps between events. Dispose releases the designer's component container
' before disposing the base form; the other members are plain fields.
Imports System.Convert
Imports DevExpress.Utils
Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_ImmoAnnuDarlehen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose (disposing True) and only if the
        ' designer created one; on the finalizer path, managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case after the container, so the base form still frees its own resources
        ' even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to each control's events, and Friend exposes the
    ''' control to other code in the same assembly.
    ''' </summary>
    Friend WithEvents lbl_DarlTyp As System.Windows.Forms.Label
    Friend WithEvents ChartControl_Annuitaet As DevExpress.XtraCharts.ChartControl
    Friend WithEvents LabelFehlerImDarlehen As System.Windows.Forms.Label
    Friend WithEvents DGV_TP As System.Windows.Forms.DataGridView
    Friend WithEvents But_heute As System.Windows.Forms.Button
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents but_KontoAufloesen As System.Windows.Forms.Button
    Friend WithEvents chk_KontoAufgeloest As System.Windows.Forms.CheckBox
    Friend WithEvents but_ExcelExport_TP As System.Windows.Forms.Button
    Friend WithEvents but_ReportTPEntwicklung As System.Windows.Forms.Button
    Friend WithEvents but_Report As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txt_Bezeichnung As System.Windows.Forms.TextBox


    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl_Aktuell As DevExpress.XtraEditors.GroupControl

    Private AenderArt As M_Prog.eAenderArt
    Private Const FormNr As Integer = 101 'zur Bestimmung der ID_FormArt

    ''' <summary>
    ''' As a Public field, it can be read or replaced directly by any code that holds the form.
    ''' </summary>
    Public ID_Vertrag As System.Guid    'wird zum schnellen Auslesen von Überschriften u. Informationen erforderlich

    Private Absender As M_Prog.eAbsender
    Private Ausbezahlt As Double 'vorher berechnete Auszahlung aus der Funktion mit dem Tilgungsplan

    Private DV_TilgPlan As DataView   'hellblau ; enthält den aktuell gewählten Tilgungsplan

    '#####################   Dokumentenverwaltung   ################
    Private FDoc As Form_Dokumente
    Private FInfo As Form_Internet_Tab
    Private SDoc As System.Windows.Forms.Form

End Class
