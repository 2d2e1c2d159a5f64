' Holds the designer-side declarations of a Windows Forms dialog: the Dispose override that
' releases its component container, the control fields, and the private state fields the form's
' logic works with. Every control field is declared Friend WithEvents, so methods with Handles
' clauses can bind to its events and the field can be reached from anywhere in the assembly. Below
' the controls, a public field lets a caller pass in a Guid. Private fields hold a mode, flags,
' helper objects and references to child forms.
Imports ADODB
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Festgeld
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs if disposing the container throws, so
        ' the form's handle and child controls are always released.
        Try
            ' Managed components are released only on an explicit Dispose, when disposing is True,
            ' and not when called from the finalizer. The Nothing check covers a form whose
            ' container was never created.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposes each component registered in the container, such as non-visual helpers
                ' that are not part of the Controls collection.
                components.Dispose()
            End If
        Finally
            ' The base Form disposal releases the window handle and every control in the Controls
            ' tree, including the fields below once they are added.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields may be reassigned at run time; handlers declared with Handles follow the
    ''' new instance automatically.
    ''' </summary>
    Friend WithEvents Lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageKonto As System.Windows.Forms.TabPage
    Friend WithEvents chk_ZASTimmer As System.Windows.Forms.CheckBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtpHabenzinssatz As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblwMonBetragHZi As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtwWertAktuell As System.Windows.Forms.TextBox
    Friend WithEvents comiVertragseigner As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txt_Vertragsnummer As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtsMemo As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TabPageDokumente As System.Windows.Forms.TabPage
    Friend WithEvents TabPageInformationen As System.Windows.Forms.TabPage
    Friend WithEvents but_weiter As System.Windows.Forms.Button
    Friend WithEvents but_loeschen As System.Windows.Forms.Button
    Friend WithEvents but_zurueck As System.Windows.Forms.Button
    Friend WithEvents but_abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents lbl_LoeschFrage As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, so using it as a whole number needs an explicit
    ''' conversion, and Minimum and Maximum bound the value.
    ''' </summary>
    Friend WithEvents num_Monate As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbldEnddatum As System.Windows.Forms.Label
    Friend WithEvents lblpRendite As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents comiVerwendung As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents comiSicherheit As System.Windows.Forms.ComboBox
    Friend WithEvents but_InfoSicherheit As System.Windows.Forms.Button
    Friend WithEvents lblwHabenzins As System.Windows.Forms.Label
    Friend WithEvents LabelWhrg1 As System.Windows.Forms.Label
    Friend WithEvents LabelWhrg2 As System.Windows.Forms.Label
    Friend WithEvents lbl_KreditSicherheit As System.Windows.Forms.Label
    Friend WithEvents TabPageZPChart As System.Windows.Forms.TabPage
    Friend WithEvents PanelDiaZP As System.Windows.Forms.Panel
    Friend WithEvents but_Details As System.Windows.Forms.Button
    Friend WithEvents lbl_Vertragspartner As System.Windows.Forms.Label
    Friend WithEvents but_WahlNeu As System.Windows.Forms.Button
    Friend WithEvents TxtdStartdatum As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    ''' <summary>
    ''' A HelpProvider adds help properties to other controls, so one instance can serve the whole
    ''' form.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents TabPageHistorie As System.Windows.Forms.TabPage
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents but_LoeschenHistorie As System.Windows.Forms.Button
    Friend WithEvents but_AendernHistorie As System.Windows.Forms.Button
    Friend WithEvents But_NeuHistorie As System.Windows.Forms.Button
    ''' <summary>
    ''' The three ToolStripMenuItem fields that follow are separate fields, so their Click events
    ''' can be handled individually.
    ''' </summary>
    Friend WithEvents ContextMenuStripErtraege As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AendernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoeschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents But_InHistorieUebernehmen As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents but_KontoAufloesen As System.Windows.Forms.Button
    Friend WithEvents chk_KontoAufgeloest As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The DataGridViewTextBoxColumn fields Ab through dummy are kept as fields, so code can
    ''' address a column directly instead of by index or name string.
    ''' </summary>
    Friend WithEvents DGV_Historie As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' These GroupControls come from the DevExpress XtraEditors library and sit alongside standard
    ''' WinForms controls, so building the form needs that library referenced.
    ''' </summary>
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents comzWaehrung As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Txt4WKursAnlage As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblwBetragEUROAnlage As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblwAktuellWHRG As System.Windows.Forms.Label
    Friend WithEvents lbl4WKursAktuell As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblwBetragEURO As System.Windows.Forms.Label
    Friend WithEvents LabelWhrg3 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Ab As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Monate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Betrag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Whrg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Zinssatz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ertrag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ErtragNetto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kursgewinn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dummy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelSuKG As System.Windows.Forms.Label
    Friend WithEvents labelSuZE As System.Windows.Forms.Label
    ''' <summary>
    ''' One ToolTip instance can provide tips for any number of controls through SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LabelQuellensteuer2 As System.Windows.Forms.Label
    Friend WithEvents TxtpQSteuerP As System.Windows.Forms.TextBox
    Friend WithEvents LabelQuellensteuer1 As System.Windows.Forms.Label
    Friend WithEvents but_VwzDetails As System.Windows.Forms.Button
    Friend WithEvents lbl_VerwendungText As System.Windows.Forms.Label

    ''' <summary>
    ''' A class-level Dim declares a Private field, so this field and the following Dim fields are
    ''' visible only inside this class.
    ''' </summary>
    Dim Result As M_Prog.eAenderArt
    Dim AenderArt As M_Prog.eAenderArt

    ' 0 : Konto 1: Dokumente 2: Sonstiges
    Dim FormNr As Byte
    ''' <summary>
    ''' Public, so a caller can set it before the form is shown. As a Guid it is a value type and
    ''' never Nothing, so Nothing cannot signal that it is unset.
    ''' </summary>
    Public ID_Vertrag As Guid
    ''' <summary>
    ''' Boolean fields start as False until code sets them.
    ''' </summary>
    Dim Start As Boolean
    Dim bListenLaden As Boolean
    ''' <summary>
    ''' Reference-type fields stay Nothing until assigned, so any member access before assignment
    ''' throws a NullReferenceException.
    ''' </summary>
    Dim DTLaender As Class_DBTabelleZumAnzeigen
    Dim oForm As Class_Fenster
    Dim oFG As Class_Festgeld
    Dim Absender As M_Prog.eAbsender
    ''' <summary>
    ''' A Date field defaults to Date.MinValue until it is assigned.
    ''' </summary>
    Dim Enddatum_gemerkt As Date
    ''' <summary>
    ''' A String field starts as Nothing, not as an empty string.
    ''' </summary>
    Dim Waehrung As String


    ''' <summary>
    ''' Typed only as Form, so members specific to the child form class need a cast.
    ''' </summary>
    Private FDoc As Form     ' Dokumentenseite
    Private FInfo As Form    ' Infoseite
    ''' <summary>
    ''' Declared with the concrete type Form_ChartZP, so its own members are reachable without a
    ''' cast, unlike FDoc and FInfo.
    ''' </summary>
    Private fDiaZP As Form_ChartZP
    ''' <summary>
    ''' A Byte holds only 0 through 255; assigning a value outside that range throws an
    ''' OverflowException.
    ''' </summary>
    Dim CZWahl As Byte


End Class
