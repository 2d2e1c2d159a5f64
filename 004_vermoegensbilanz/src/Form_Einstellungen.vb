' Declares the controls and form-level fields of a Windows Forms settings dialog, and releases its
' components when the form is disposed. The controls are Friend WithEvents fields, so event
' procedures in this class can bind to them with Handles clauses. DevExpress label and chart
' controls sit alongside standard buttons, check boxes, radio buttons, panels and numeric up-down
' fields. The overridden Dispose frees the components container and then hands off to the base
' Form.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors

Imports DevExpress.Utils
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraNavBar
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils.StructXML
Imports DevExpress.XtraEditors.Filtering.Templates
Imports ICSharpCode.SharpZipLib.Zip

Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Designer

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Einstellungen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the non-visual components the designer registers. It stays Nothing when none were
    ''' added, which is why Dispose tests it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets procedures in this class attach to each control's events through Handles
    ''' clauses. Friend makes the controls reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents but_AnlassEinstellungen As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents but_NetzwerkInternet As System.Windows.Forms.Button
    Friend WithEvents TP_AllgEinstellungen As System.Windows.Forms.TabPage
    Friend WithEvents Panel_Zugangspasswort As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents but_PW As System.Windows.Forms.Button
    Friend WithEvents but_PW_Loe As System.Windows.Forms.Button
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel_Datensicherung As System.Windows.Forms.Panel
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chk_ohneDokumenteSichern As System.Windows.Forms.CheckBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents chk_taeglDS As System.Windows.Forms.CheckBox
    Friend WithEvents num_xProgStartsDS As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents but_ProgDSPfad As System.Windows.Forms.Button
    Friend WithEvents lbl_ProgDSPfad As System.Windows.Forms.Label
    Friend WithEvents but_PfadLoeschenDS As System.Windows.Forms.Button
    Friend WithEvents Panel_Haushaltsbuch As System.Windows.Forms.Panel
    Friend WithEvents Chk_ProfHH As System.Windows.Forms.CheckBox
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel_KopfFussEinzDiagramme As System.Windows.Forms.Panel
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents but_Printdialog As System.Windows.Forms.Button
    Friend WithEvents But_HeaderFooter As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chk_Internetverbindung_nicht_pruefen As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rad_WPVerm_KWVerkGeb As System.Windows.Forms.RadioButton
    Friend WithEvents rad_WPVerm_Kurswert As System.Windows.Forms.RadioButton
    Friend WithEvents but_Benutzerlog As System.Windows.Forms.Button
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents numi_zipVers As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' Form-level state that lives as long as the form instance. The Object, form and String fields
    ''' start as Nothing, and the Long starts at 0, until something assigns them.
    ''' </summary>
    Dim obj As Object
    Dim FFirma As Form_EinstellungenProf

    Dim pfadDatei As String
    Dim AlleXStartsReorg As Long
    Dim dbdatei As String
    Dim iniPfadDatei As String

    ''' <summary>
    ''' The attribute makes the debugger step over this method as non-user code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Form release its own resources even if disposing the
        ' container throws.
        Try
            ' When disposing is False, the call comes from the finalizer and other managed objects
            ' may already be collected, so the container is freed only on an explicit Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
