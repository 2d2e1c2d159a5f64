' Declares the state of a Windows Forms data-entry window built from DevExpress group panels and
' standard controls. Its sections cover an info page address, the text before a price,
' exchange/sector/country choices, bond interest terms, fund income and the security's
' identifiers. Two table wrappers for the "Liste" and "Laender" tables are created on the shared
' M_Prog.oDB.Conn connection as soon as the form is instantiated. Plain fields hold the form's
' flags and the values entered for income and interest. The constructor builds the controls, and
' Dispose releases the component container before the base form.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Wertpapierdaten
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-visual components such as the tooltip providers; Dispose releases it
    ''' together with everything added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so a handler written with a Handles clause is attached
    ''' whenever the field is assigned and detached when it is replaced. Friend lets other code in
    ''' the same assembly read or change these controls directly.
    ''' </summary>
    Friend WithEvents GroupControlInfoSeite As GroupControl
    Friend WithEvents but_HilfeInfoSeite As System.Windows.Forms.Button
    Friend WithEvents Txt_UrlWPInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents but_wwwSeitenaufrufInfo As System.Windows.Forms.Button
    Friend WithEvents but_ZwiAbl_WPInfo As System.Windows.Forms.Button
    Friend WithEvents but_VorlageInfoWaehlen As System.Windows.Forms.Button
    Friend WithEvents but_VorlageInfoAnlegen As System.Windows.Forms.Button
    Friend WithEvents GroupControlTextVorKurs As GroupControl
    Friend WithEvents but_HilfeTextVorKurs As System.Windows.Forms.Button
    Friend WithEvents LabelKursAktWHinweis As System.Windows.Forms.Label
    Friend WithEvents but_wwwSeitenaufruf As System.Windows.Forms.Button
    Friend WithEvents but_TestAbfrage1 As System.Windows.Forms.Button
    Friend WithEvents but_wwwWokalMuster As System.Windows.Forms.Button
    Friend WithEvents Txt_UrlKursAkt As System.Windows.Forms.TextBox
    Friend WithEvents rad_DezPunkt As System.Windows.Forms.RadioButton
    Friend WithEvents rad_DezKomma As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents but_ZwiAbl_textvorkurs As System.Windows.Forms.Button
    Friend WithEvents txt_TextVorKurs As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents but_VorlageWaehlen2 As System.Windows.Forms.Button
    Friend WithEvents but_VorlageAnlegen2 As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupControlSonstiges As GroupControl
    Friend WithEvents comzBoerse As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_BoersenKZ2 As System.Windows.Forms.Label
    Friend WithEvents ComzBranche As System.Windows.Forms.ComboBox
    Friend WithEvents but_BrancheEinstellungen As System.Windows.Forms.Button
    Friend WithEvents but_BoerseEinstellungen As System.Windows.Forms.Button
    Friend WithEvents lbl_BoersenKZ1 As System.Windows.Forms.Label
    Friend WithEvents lbl_VorgabeLand As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents comzLand As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents comiSicherheit As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents GroupZinsenAnleihe As GroupControl
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtpQSteuerPZINS As System.Windows.Forms.TextBox
    Friend WithEvents LblpRendite As System.Windows.Forms.Label
    Friend WithEvents But_InfoVerlZinskupon As System.Windows.Forms.Button
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents comiIntervallAllMon As System.Windows.Forms.ComboBox
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label1Zinstermin As System.Windows.Forms.Label
    Friend WithEvents txtdErsterZinstermin As System.Windows.Forms.TextBox
    Friend WithEvents txtpZinssatz1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ZinslaufAb As System.Windows.Forms.Label
    Friend WithEvents txtdZinslaufAb As System.Windows.Forms.TextBox
    Friend WithEvents chk_verlZiSchein As System.Windows.Forms.CheckBox
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents GroupErtragFonds As GroupControl
    Friend WithEvents LabelControlDividende As LabelControl
    Friend WithEvents PanelStPflAnteil As System.Windows.Forms.Panel
    Friend WithEvents txtwSteuerpflAnteil As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents LblwSteuerpflAnteilEUR As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents LabelW5 As System.Windows.Forms.Label
    Friend WithEvents LblwSteuerpflAnteilEURGesamt As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Rad_ausschuettend As System.Windows.Forms.RadioButton
    Friend WithEvents lblwErtragEuroGesamt As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txttErtragsdatum As System.Windows.Forms.TextBox
    Friend WithEvents TxtpQSteuerP As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Rad_thesaurierend As System.Windows.Forms.RadioButton
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents lblwErtragEuro As System.Windows.Forms.Label
    Friend WithEvents LabelW3 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents GroupControlWertpapier As GroupControl
    Friend WithEvents LabelLaufzeitende2 As System.Windows.Forms.Label
    Friend WithEvents LabelLaufzeitende As System.Windows.Forms.Label
    Friend WithEvents txtdEnddatum As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ISIN As System.Windows.Forms.Label
    Friend WithEvents txtswpkz3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtswpkz2 As System.Windows.Forms.TextBox
    Friend WithEvents but_WPBezeichnung_aendern As System.Windows.Forms.Button
    Friend WithEvents but_ISIN_aendern As System.Windows.Forms.Button
    Friend WithEvents comzWaehrung As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtswpkz1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents comiWPArt As System.Windows.Forms.ComboBox
    Friend WithEvents txt_KennNr As System.Windows.Forms.TextBox
    Friend WithEvents txt_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_WPBez As System.Windows.Forms.Label
    Friend WithEvents chk_KursAktualisierung As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_Memo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Two tooltip mechanisms coexist: the standard WinForms ToolTip and DevExpress's
    ''' ToolTipController, which serves the DevExpress controls such as the GroupControls and
    ''' LabelControl.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTipController1 As ToolTipController
    Friend WithEvents LabelKursAkt As System.Windows.Forms.Label
    Friend WithEvents labelAssetklassen As System.Windows.Forms.Label
    Friend WithEvents but_Assets As System.Windows.Forms.Button
    Friend WithEvents but_Risiko_aendern As System.Windows.Forms.Button
    Friend WithEvents txtwDividende As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Field initializers run before the constructor body, so M_Prog.oDB.Conn must already be set
    ''' when the form is created. Each form instance builds its own table wrapper rather than
    ''' sharing one.
    ''' </summary>
    Private DTListe As New Class_DBTabelleZumAnzeigen("Liste", M_Prog.oDB.Conn)
    ''' <summary>
    ''' Declared without a value, so these views stay Nothing until assigned, and every access must
    ''' come after that assignment.
    ''' </summary>
    Private dvLi1 As DataView
    Private dvLi2 As DataView
    Private DTLaender As New Class_DBTabelleZumAnzeigen("Laender", M_Prog.oDB.Conn)
    Private dvLa1 As DataView
    Private dvLa2 As DataView

    ''' <summary>
    ''' Created during field initialization with Me, at a point where InitializeComponent has not
    ''' yet run and none of the controls exist.
    ''' </summary>
    Public oForm As New Class_Fenster(Me)

    ''' <summary>
    ''' Starts False on every new instance.
    ''' </summary>
    Private jnFondssparen As Boolean = False
    'wp
    Private oWP As cWP

    ''' <summary>
    ''' Each new form begins with Start set to True and AssetErfassungErforderlich set to False.
    ''' </summary>
    Private Start As Boolean = True
    Private AssetErfassungErforderlich As Boolean = False

    ''' <summary>
    ''' An enum field starts at the underlying value zero until assigned, whether or not eAenderArt
    ''' defines a member for zero.
    ''' </summary>
    Private Aenderart As M_Prog.eAenderArt
    ''' <summary>
    ''' Public and defaulting to False, so a caller has to set it after construction and before the
    ''' form uses it.
    ''' </summary>
    Public AufrufAusEinstellungen As Boolean = False

    ''' <summary>
    ''' In VB.NET the single As clause applies to both names, so both variables are Long.
    ''' </summary>
    Private l_WPArt_alt, l_Sicherheit_alt As Long
    ''' <summary>
    ''' An unassigned Date holds Date.MinValue (1 January 0001, midnight), so a check for "no date
    ''' yet" has to compare against that value.
    ''' </summary>
    Private d_enddatum As Date

    ''' <summary>
    ''' These income values start as False, 0.0 and Date.MinValue; a zero Double cannot be told
    ''' apart from an entered zero.
    ''' </summary>
    Private ausschuettend As Boolean
    Private Dividende As Double
    Private Ertragsdatum As Date
    Private SteuerpflAnteil As Double
    Private QSteuerP As Double

    ''' <summary>
    ''' The interest values follow the same defaults: 0.0 for the Doubles, 0 for the Integer, False
    ''' for the Boolean and Date.MinValue for both dates.
    ''' </summary>
    Private Zinssatz1 As Double
    Private IntervallAllMon As Integer
    Private QSteuerPZINS As Double
    Private verlZiSchein As Boolean
    ''' <summary>
    ''' Both ZinslaufAb and ErsterZinstermin are Date, because As covers the whole list.
    ''' </summary>
    Private ZinslaufAb, ErsterZinstermin As Date

    ''' <summary>
    ''' The Byte fields hold only 0 to 255; with VB's default overflow checking, assigning 256 or a
    ''' negative value raises OverflowException. The Integer fields beside them have the full 32-bit
    ''' range.
    ''' </summary>
    Private bA1 As Byte
    Private bA2 As Byte
    Private bA3 As Byte
    Private bA4 As Byte
    Private iA1 As Integer
    Private iA2 As Integer
    Private iA3 As Integer
    Private iA4 As Integer

    ''' <summary>
    ''' Builds all controls; none of the WithEvents fields can be used before InitializeComponent
    ''' returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method instead of stopping in it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form is disposed even if releasing the components
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, and other managed objects
            ' must not be touched. The Nothing check covers a form whose container was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passes the same disposing flag on, so the base form releases its handle and child
            ' controls in the matching mode.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
