' Declares the designer-managed half of a Windows Forms dialog: Friend WithEvents controls spread
' over four tab pages (data, documents, information, chart), a row of navigation and action
' buttons, and a block of private fields for identifiers, change state and child forms. Because
' the class is Partial, the event handlers and logic that fill these controls and fields live in
' the other part of the same class and share every member declared here. Dispose frees the
' designer's component container and then hands off to the base Form.
Imports System.Windows.Forms
Imports DevExpress.Charts
Imports DevExpress.XtraEditors.Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Bundesschatzbrief
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on explicit disposal, when disposing is True;
        ' during finalization disposing is False and the container is left alone. The Nothing
        ' check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not the If branch ran, so the Form's own handle and child
        ' controls are released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in the other part of the class attach to these buttons' events
    ''' through Handles clauses, and Friend exposes the controls to other code in the same assembly.
    ''' </summary>
    Friend WithEvents but_zurueck As System.Windows.Forms.Button
    Friend WithEvents but_speichern As System.Windows.Forms.Button
    Friend WithEvents but_weiter As System.Windows.Forms.Button
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents but_loeschen As System.Windows.Forms.Button
    Friend WithEvents but_abbrechen As System.Windows.Forms.Button
    Friend WithEvents lbl_LoeschFrage As System.Windows.Forms.Label
    ''' <summary>
    ''' Tab container for the pages TabPage_Daten, TabPageDokumente, TabPageInformationen and
    ''' TabPageZPChart, which are declared further down.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabPage_Daten As System.Windows.Forms.TabPage
    Friend WithEvents txtpEffZins As System.Windows.Forms.TextBox
    Friend WithEvents txtdWertdatum As System.Windows.Forms.TextBox
    Friend WithEvents txtwRueckkaufswert As System.Windows.Forms.TextBox
    Friend WithEvents but_Berechnen As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_Memo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Vertragspartner As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtwBetrag As System.Windows.Forms.TextBox
    Friend WithEvents lbl_WertEnde As System.Windows.Forms.Label
    Friend WithEvents txtwEndwert As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtwStartwert As System.Windows.Forms.TextBox
    Friend WithEvents txtwWertAktuell As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Z7Proz As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblZ7 As System.Windows.Forms.Label
    ''' <summary>
    ''' The seven rate boxes TxtpZinssatz1 to TxtpZinssatz7 each pair with a label lblZ1 to lblZ7.
    ''' Visual Basic identifiers are case-insensitive, so the mixed casing of names such as lblz2
    ''' and LblZ3 does not matter; only the digit tells the fields apart.
    ''' </summary>
    Friend WithEvents TxtpZinssatz7 As System.Windows.Forms.TextBox
    Friend WithEvents LblZ6 As System.Windows.Forms.Label
    Friend WithEvents TxtpZinssatz6 As System.Windows.Forms.TextBox
    Friend WithEvents LblZ5 As System.Windows.Forms.Label
    Friend WithEvents TxtpZinssatz5 As System.Windows.Forms.TextBox
    Friend WithEvents lblZ4 As System.Windows.Forms.Label
    Friend WithEvents TxtpZinssatz4 As System.Windows.Forms.TextBox
    Friend WithEvents LblZ3 As System.Windows.Forms.Label
    Friend WithEvents TxtpZinssatz3 As System.Windows.Forms.TextBox
    Friend WithEvents lblz2 As System.Windows.Forms.Label
    Friend WithEvents TxtpZinssatz2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblZ1 As System.Windows.Forms.Label
    Friend WithEvents TxtpZinssatz1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Txt_ISIN As System.Windows.Forms.TextBox
    Friend WithEvents txtwNominalbetrag As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtdVertragsende As System.Windows.Forms.TextBox
    Friend WithEvents txtdZinslaufAb As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtdStartdatum As System.Windows.Forms.TextBox
    Friend WithEvents comiArt1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtpRenditeAktuell As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPageDokumente As System.Windows.Forms.TabPage
    Friend WithEvents comiDepot As System.Windows.Forms.ComboBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents but_InfoDepot As System.Windows.Forms.Button
    Friend WithEvents TabPageInformationen As System.Windows.Forms.TabPage
    Friend WithEvents lbl_KreditSicherheit As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents comiVerwendung As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPageZPChart As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Panel on the chart tab page and the only container declared for that page.
    ''' </summary>
    Friend WithEvents PanelDiaZP As System.Windows.Forms.Panel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents chk_KontoAufgeloest As System.Windows.Forms.CheckBox
    Friend WithEvents but_KontoAufloesen As System.Windows.Forms.Button
    Friend WithEvents Com_Portfolio As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblwSteuernMax As System.Windows.Forms.Label
    Friend WithEvents lblwSteuernMaxAktuell As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblwZinsbisheuteBruttoTypA As System.Windows.Forms.Label
    Friend WithEvents lbl_VerwendungText As System.Windows.Forms.Label
    Friend WithEvents but_VwzDetails As System.Windows.Forms.Button

#Region "Deklarationen"
    ''' <summary>
    ''' At class level, Dim declares Private fields, so only this class's own parts can read or set
    ''' Result and AenderArt. Both share the type M_Prog.eAenderArt.
    ''' </summary>
    Dim Result As M_Prog.eAenderArt
    Dim AenderArt As M_Prog.eAenderArt

    ''' <summary>
    ''' As a public field rather than a read-only property, it can also be assigned by callers, so
    ''' code here cannot assume it keeps the value the form itself set.
    ''' </summary>
    Public ID_Vertrag As Guid  'Guid von Aussen lesbar
    ''' <summary>
    ''' These identifiers are private fields, so they persist between the form's event handlers for
    ''' as long as the form instance lives.
    ''' </summary>
    Private ID_Vertragspartner As Guid
    Private GuidDepot As Guid
    Private GuidKonto As Guid
    Private IDDepotbank As Guid

    Private byt_Vertragseigner As Byte
    Private Absender As M_Prog.eAbsender

    ''' <summary>
    ''' As a Double field, StueckZins holds 0 until some code in the class assigns it.
    ''' </summary>
    Dim StueckZins As Double

    ''' <summary>
    ''' The child-form references are plain fields without WithEvents, so their events cannot be
    ''' bound with Handles clauses. The Dispose shown above frees only components, not these forms.
    ''' </summary>
    Private FDoc As Form_Dokumente
    Private FInfo As Form_Internet_Tab
    Private fDiaZP As Form_ChartZP   '7.Nov.2010

#End Region

End Class
