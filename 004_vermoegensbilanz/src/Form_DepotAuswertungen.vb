' Declares the designer-managed part of a Windows form that holds DevExpress chart controls, radio
' buttons, check boxes, a list view, print/export buttons, toolbar items and a context menu. It
' also holds the form's shared state: the selected depot IDs, the selected portfolios, one heading
' shared by all charts, a byte code naming the current page, a DataView and a separate DataTable
' for each evaluation. Dispose releases the component container before the base form cleans up.
Imports System.Data.SqlClient
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraExport
Imports DevExpress.XtraRichEdit


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_DepotAuswertungen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs if disposing the
        ' component container throws.
        Try
            ' When disposing is False, the call comes from the finalizer and managed components
            ' are left alone. The container stays Nothing if no components were ever added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in other parts of this partial class attach to these
    ''' controls. Assigning a new control to one of these fields moves those handlers to the new
    ''' instance.
    ''' </summary>
    Friend WithEvents rad_2J As System.Windows.Forms.RadioButton
    Friend WithEvents rad_1J As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Alles As System.Windows.Forms.RadioButton
    Friend WithEvents ChartControl3 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ChartControlWPs As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents rad_wpsBeides As System.Windows.Forms.RadioButton
    Friend WithEvents rad_wpsGV As System.Windows.Forms.RadioButton
    Friend WithEvents rad_wpsInvSt As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents chk_LabelGrad As System.Windows.Forms.CheckBox
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer5 As System.Windows.Forms.SplitContainer
    Friend WithEvents but_wps_DruckExport As System.Windows.Forms.Button
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LiV_Liste As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents but_DruckExport_Branche As System.Windows.Forms.Button
    Friend WithEvents Platzhalter As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_BLR As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuStrip_LBS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AussenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InnenRadialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chk_LSB_schraeg As System.Windows.Forms.CheckBox
    Friend WithEvents but_DE_DruckExport As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_WPArt As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chk_GChart As System.Windows.Forms.CheckBox
    Friend WithEvents chk_GZahlen As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Chk_Betragsanzeige As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' A class-level Dim is Private. The array stays Nothing until depots are assigned, so any code
    ''' that reads it must allow for that.
    ''' </summary>
    Dim Depots() As Guid ' ausgewählte depots
    Dim Portfolios As String ' ausgewählte portfolios
    Dim Ueberschrift As String ' Überschrift für alle Diagramme
    ''' <summary>
    ''' A Byte field starts at 0, so the form begins on the first page in the list below until the
    ''' value is changed.
    ''' </summary>
    Dim _Seite As Byte '0= Wertpapiere, 1 =Branchen, 2=Länder, 3= WP-Art, 4= BLS, 5 = DE
    Dim DV As DataView
    ''' <summary>
    ''' Each DataTable stays Nothing until it is filled, so code must check for that before binding
    ''' or reading it.
    ''' </summary>
    Dim DT_LiVBranchen As DataTable
    Dim DT_LiVLaender As DataTable
    Dim DT_LiVRisiko As DataTable
    Dim DT_LiVWertpapiere As DataTable
    Dim DT_LiVWPArt As DataTable
    Dim DT_DE As DataTable

End Class
