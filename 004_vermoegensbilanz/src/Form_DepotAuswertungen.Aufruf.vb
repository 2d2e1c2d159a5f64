' Hosts the depot evaluation form, whose charts and list are filled for a selection of depots or
' portfolios. Aufruf stores the caller's selection, clears the loaded flags and rebuilds the list
' view. It then hands the selection to the shared oDE object, draws the initial securities chart
' and shows the form. Afterwards, toolbar buttons pick a chart routine by button name, and two
' checkboxes decide which split panels are visible.
Option Explicit On
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports System.Math
Imports System.Security
Imports System.text

Partial Public Class Form_DepotAuswertungen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by Aufruf and passed to oDE.WPSaetze along with Depots and Portfolios.
    ''' </summary>
    Private Tdepots_Fportfolios As Boolean = True
    ''' <summary>
    ''' Stays True until Aufruf runs, so toolbar clicks before then draw nothing.
    ''' </summary>
    Private Start As Boolean = True

    Private oDE As New Class_Depotauswertungen
    ''' <summary>
    ''' Both flags are reset to False by every Aufruf call, so data already loaded for an earlier
    ''' selection is loaded again.
    ''' </summary>
    Private LBS_Daten_geladen As Boolean = False
    Private Daten_DE_geladen As Boolean = False

    Public Sub New()
        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()
        TabControl.Alignment = TabAlignment.Top
        ' The button is shown only while Entwicklung is True.
        Button_Tabelle_DE.Visible = Entwicklung
        ctype(chartControl_DE.Diagram, XYDiagram).AxisY.Range.AlwaysShowZeroLevel = True 'immer 0 anzeigen und keine Lücke dazwischen
    End Sub

    Public Sub Aufruf(ByVal Seite As Byte, ByVal Tdepots_Fportfolios1 As Boolean, ByVal Depots1() As Guid, ByVal Portfolios1 As String, ByVal Ueberschrift As String)
        'Form aufrufen

        Me.Tdepots_Fportfolios = Tdepots_Fportfolios1
        Me.Depots = Depots1
        Me.Portfolios = Portfolios1
        Me.Ueberschrift = Ueberschrift
        _Seite = Seite
        Start = False
        LBS_Daten_geladen = False
        Daten_DE_geladen = False

        ListView_Einrichten()

        ' WPSaetze gets the current selection before Chart_WPs draws the first chart.
        oDE.WPSaetze(Tdepots_Fportfolios, Depots, Portfolios)
        Chart_WPs()
        Me.Show()
    End Sub

    Private Sub TSB_Chart_Wahl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Branchen.Click, TSB_Laender.Click, TSB_DE.Click, TSB_Risikogliederung.Click, TSB_BLR.Click, TSB_Wertpapiere.Click, TSB_WPs.Click, TSB_WPArt.Click
        If Start Then Exit Sub

        ' Dispatches on the control's Name, so the sender must be a ToolStripButton. Any name not
        ' matched falls back to Chart_WPs.
        Dim Anfrage As String = DirectCast(sender, ToolStripButton).Name
        If Anfrage = "TSB_WPs" Then
            Chart_WPs()
            ChartControlWPs.Refresh()
            ChartControl3.Refresh()
        ElseIf Anfrage = "TSB_DE" Then
            Chart_Depotentwicklung()
            ChartControl_DE.Refresh()
        ElseIf Anfrage = "TSB_Branchen" Then
            Chart_Branchen()
        ElseIf Anfrage = "TSB_Laender" Then
            Chart_Laender()
        ElseIf Anfrage = "TSB_Risikogliederung" Then
            Chart_Sicherheit()
        ElseIf Anfrage = "TSB_BLR" Then
            Chart_BLR()
        ElseIf Anfrage = "TSB_Wertpapiere" Then
            Chart_Wertpapiere()
        ElseIf Anfrage = "TSB_WPArt" Then
            Chart_WPArt()
        Else
            Chart_WPs()
        End If

    End Sub


    ''' <summary>
    ''' Handles both checkboxes, with one branch for each combination. For example, chart on and
    ''' numbers off sets the splitter to 250 and collapses Panel1 of SplitContainer4. Both on forces
    ''' a splitter distance of at least 500.
    ''' </summary>
    Private Sub Chk_GChart_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_GChart.CheckedChanged, chk_GZahlen.CheckedChanged
        If chk_GChart.Checked And chk_GZahlen.Checked Then
            SplitContainer4.Panel1Collapsed = False
            SplitContainer4.Panel2Collapsed = False
            SplitContainer5.Panel1Collapsed = False
            If SplitContainer5.SplitterDistance < 500 Then SplitContainer5.SplitterDistance = 500
        End If
        If chk_GChart.Checked = False And chk_GZahlen.Checked = False Then SplitContainer5.Panel1Collapsed = True
        If chk_GChart.Checked And chk_GZahlen.Checked = False Then
            SplitContainer5.Panel1Collapsed = False
            SplitContainer5.SplitterDistance = 250
            SplitContainer4.Panel1Collapsed = True
            SplitContainer4.Panel2Collapsed = False
        End If
        If chk_GChart.Checked = False And chk_GZahlen.Checked Then
            SplitContainer5.Panel1Collapsed = False
            SplitContainer5.SplitterDistance = 250
            SplitContainer4.Panel1Collapsed = False
            SplitContainer4.Panel2Collapsed = True
        End If
    End Sub

    Public Sub ListView_Einrichten()
        With LiV_Liste
            ' Clear removes the columns as well as the items, so repeated calls do not add
            ' duplicate columns.
            LiV_Liste.Clear()
            .View = View.Details
            .FullRowSelect = True
            .HideSelection = True
            .HeaderStyle = ColumnHeaderStyle.None
            .Columns.Add("Wertpapier", 200, HorizontalAlignment.Left)
            .Columns.Add("Wert", 100, HorizontalAlignment.Right)
        End With
    End Sub


    Private Sub LBS_Daten_laden()
        Daten_Fuer_LiVs_laden()
        Daten_Diagramm_LBS()
        ' The flag is set only after both loads have returned.
        LBS_Daten_geladen = True
    End Sub

End Class
