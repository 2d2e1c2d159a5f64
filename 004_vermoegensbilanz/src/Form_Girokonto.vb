' Designer-generated half of a Windows Forms form: Dispose releases the designer's component
' container before the base form, and the class declares the form's controls and its private
' working state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Girokonto
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form's Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, managed objects are not touched; components stays Nothing
            ' if no component needed the container.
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
    ''' WithEvents lets handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents lblwBetragEURO As System.Windows.Forms.Label
    Friend WithEvents chk_Habenzins As System.Windows.Forms.CheckBox
    Friend WithEvents PanelHabenzins As System.Windows.Forms.Panel
    Friend WithEvents PanelGHoben As System.Windows.Forms.Panel
    Friend WithEvents LabelQuellensteuer2 As System.Windows.Forms.Label
    Friend WithEvents TxtpQSteuerP As System.Windows.Forms.TextBox
    Friend WithEvents LabelQuellensteuer1 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents but_VwzDetails As System.Windows.Forms.Button
    Friend WithEvents lbl_VerwendungText As System.Windows.Forms.Label

    Dim Result As M_Prog.eAenderArt
    Dim AenderArt As M_Prog.eAenderArt
    Dim FormNr As Byte = 2
    ''' <summary>
    ''' Class-level Dim fields are Private, so ID_Vertrag is the only field here reachable outside
    ''' the assembly.
    ''' </summary>
    Public ID_Vertrag As Guid
    Dim Start As Boolean
    Dim oForm As Class_Fenster
    Dim oGK As Class_Girokonto
    Dim Absender As M_Prog.eAbsender
    Dim bListenLaden As Boolean
    ''' <summary>
    ''' Until assigned, this holds Guid.Empty.
    ''' </summary>
    Dim idUmsatzImportEinstellung As Guid

    Dim GebPos As Point

    Dim DTLaender As Class_DBTabelleZumAnzeigen
    Dim ot As Class_DBTabelle
    Dim Waehrung As String
    Dim FDoc As Form
    Dim fInfo As Form
    Dim AufrufNr As Long
    Dim f_HB As Form

End Class
