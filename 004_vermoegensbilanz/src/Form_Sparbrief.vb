' Declares the fields of a Windows Forms dialog: its child controls, several DevExpress group
' panels and a tooltip controller, and private state holding identifiers and references to other
' forms. Every field from but_abbrechen through lbl_VerwendungText is Friend WithEvents, so a
' handler with a Handles clause on one of them stays attached to whichever instance the field
' holds, and assigning a new instance moves the handler with it. The Guid, Byte and enum fields
' keep their type defaults until code assigns them, and the form references stay Nothing until
' set. Dispose releases the component container first and then lets the base Form tear down the
' window.
#Region "Imports"
Imports DevExpress.XtraEditors
Imports System.Drawing
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Sparbrief
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly, not only from this
    ''' form, so renaming one means updating every Handles clause and outside reference that uses
    ''' the old name.
    ''' </summary>
    Friend WithEvents but_abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Two tooltip components are declared, this Windows Forms ToolTip and the DevExpress
    ''' ToolTipController1 further down; a control shows the tip text of whichever one it is
    ''' configured with.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents but_loeschen As System.Windows.Forms.Button
    Friend WithEvents but_zurueck As System.Windows.Forms.Button
    Friend WithEvents but_weiter As System.Windows.Forms.Button
    Friend WithEvents lbl_LoeschFrage As System.Windows.Forms.Label
    Friend WithEvents TabPageDokumente As System.Windows.Forms.TabPage
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents comiDepot As System.Windows.Forms.ComboBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents but_speichern As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LblpRendite As System.Windows.Forms.Label
    Friend WithEvents comiSicherheit_SpBr As System.Windows.Forms.ComboBox
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    ''' <summary>
    ''' A HelpProvider attaches help text or a help topic to individual controls, shown when the
    ''' user presses F1 while that control has focus.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents chk_KontoAufgeloest As System.Windows.Forms.CheckBox
    Friend WithEvents but_KontoAufloesen As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' The GroupControl fields are written with their full namespace, so these declarations do not
    ''' depend on the DevExpress.XtraEditors import at the top of the file.
    ''' </summary>
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Com_Portfolio As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblwKursgewinn As System.Windows.Forms.Label
    Friend WithEvents lblwEndstand As System.Windows.Forms.Label
    Friend WithEvents lblwInvestiert As System.Windows.Forms.Label
    Friend WithEvents lblwSteuernMax As System.Windows.Forms.Label
    Friend WithEvents lblwZinsBisHeute As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LblwErtrag As System.Windows.Forms.Label
    Friend WithEvents lblwZinsGesamtoStZi As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lblwGesamtZins As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents LblwErtragAktuell As System.Windows.Forms.Label
    Friend WithEvents lblwSteuernMaxAktuell As System.Windows.Forms.Label
    Friend WithEvents lblwKursgewinnAktuell As System.Windows.Forms.Label
    Friend WithEvents but_VwzDetails As System.Windows.Forms.Button
    Friend WithEvents lbl_VerwendungText As System.Windows.Forms.Label

    ''' <summary>
    ''' Private, so only code inside this form can read or change the contract identifier; outside
    ''' code has to go through the class's own members.
    ''' </summary>
    Private ID_Vertrag As System.Guid                     '// 04-06-06 war Long
    Private GuidKonto As System.Guid                      '// die GuidNr des Kontos
    ''' <summary>
    ''' The bare Guid here and System.Guid above name the same type, so the three identifier fields
    ''' can be compared and assigned to one another directly.
    ''' </summary>
    Private GuidDepot As Guid                   '// die GuidNr des Depots
    ''' <summary>
    ''' A Byte holds 0 through 255; converting a larger or negative integer into it raises an
    ''' OverflowException, because Visual Basic checks integer overflow by default.
    ''' </summary>
    Private byt_Vertragseigner As Byte          '// Inhaber des Vertrages

    ''' <summary>
    ''' An enum field starts at the value zero, which is the member defined as zero if there is one,
    ''' until something assigns it.
    ''' </summary>
    Private Absender As eAbsender

    ''' <summary>
    ''' FDoc is typed as Form_Dokumente while FInfo is a plain Form, so FInfo can hold any form, but
    ''' only Form members are reachable through it without a cast. Neither is WithEvents, so their
    ''' events must be wired with AddHandler rather than Handles.
    ''' </summary>
    Private FDoc As Form_Dokumente
    Private FInfo As Form

    ''' <summary>
    ''' Like FDoc and FInfo this reference is Nothing until assigned, so any use of it has to check
    ''' for Nothing first or it throws a NullReferenceException.
    ''' </summary>
    Private fDiaZP As Form_ChartZP

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call and not during finalization, when
        ' managed objects may already be gone; the Nothing check covers a form whose designer
        ' never created the container.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container in turn disposes each component that was added to it.
            components.Dispose()
        End If
        ' The base call runs on both paths, after the container has been released, so the form's
        ' window handle and child controls are released whether or not disposing was True.
        MyBase.Dispose(disposing)
    End Sub

End Class
