' Code for the annuity-loan form that shows the computed repayment schedule (DV_TilgPlan) in a
' grid, exports it to Excel through late-bound COM, sends print requests to reports or chart print
' previews, and draws the loan-balance chart. DV_TilgPlan is shared state: several handlers set
' its Sort to "Datum" before use, and that sort stays on the view. Entering the grid tab binds the
' view, and DGV_TP_DataBindingComplete then chooses and formats the visible columns. The chart
' tabs first check that the loan is no longer new and that oDR.oTP reports a computed plan; only
' then is a chart built.
Option Explicit On
Partial Public Class Form_ImmoAnnuDarlehen
    Inherits System.Windows.Forms.Form


#Region "Tilgungsplan"

    ''' <summary>
    ''' Writes headings in sheet row 1 and one sheet row per plan entry below them, using the same
    ''' seven columns and titles as the grid. If no plan view exists, it returns without a message.
    ''' </summary>
    Public Sub Report_Darlehen_TP_EXCEL()
        If DV_TilgPlan Is Nothing Then Exit Sub
        ' Sorting here puts the sheet rows in date order and also leaves the shared view sorted
        ' that way.
        DV_TilgPlan.Sort = "Datum"
        Dim oX As Object
        Try
            ' Late binding through CreateObject needs no Excel reference at build time. If Excel
            ' is not installed, the call throws, and the Catch below shows the message.
            oX = CreateObject("Excel.application")
            If oX Is Nothing Then Class_Fehler.Fehler("Es konnte keine Verbindung zu Excel hergestellt werden") : Exit Sub
        Catch ex As Exception
            MessageBox.Show("Die Verbindung zu Excel kann nicht hergestellt werden." & vbNewLine _
            & "Für diese Aktion muss MS-Excel installiert sein.", "Excel-Export", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        ' The progress maximum is Count + 1 while the loop sets values 0 to Count - 1, so the
        ' value never goes past the maximum. With an empty plan the maximum is 1 and the loop does
        ' not run.
        Dim obj_DL As Form_Fortschrittsdialog = New Form_Fortschrittsdialog
        obj_DL.Aufruf("Daten werden exportiert")
        obj_DL.ProgressBar1.Maximum = DV_TilgPlan.Count + 1
        Dim oWB As Object, oWS As Object
        Try
            With oX
                ' Excel is made visible before any data is written, so the user watches the sheet
                ' fill and keeps the open workbook afterwards.
                .Visible = True
                oWB = .Workbooks.Add 'neue Datei
                oWS = .ActiveSheet
                'Überschriften
                oWS.Cells(1, 1).value = "Datum"
                oWS.Cells(1, 1).font.bold = True
                oWS.Cells(1, 2).value = "Art/Text"
                oWS.Cells(1, 2).font.bold = True
                oWS.Cells(1, 3).value = "Zinssatz %"
                oWS.Cells(1, 3).font.bold = True
                oWS.Cells(1, 4).value = "Zins"
                oWS.Cells(1, 4).font.bold = True
                oWS.Cells(1, 5).value = "Tilgung"
                oWS.Cells(1, 5).font.bold = True
                oWS.Cells(1, 6).value = "Annuität"
                oWS.Cells(1, 6).font.bold = True
                oWS.Cells(1, 7).value = "Darlehensstand"
                oWS.Cells(1, 7).font.bold = True
                'Daten
                For CNT As Int32 = 0 To DV_TilgPlan.Count - 1
                    ' Plan index CNT goes to sheet row CNT + 2 because row 1 holds the headings,
                    ' so entry 0 lands in row 2. A DBNull field leaves its cell empty. Every value
                    ' is written as text, and the date uses the current culture's short date
                    ' format.
                    If DV_TilgPlan(CNT)("Datum") IsNot DBNull.Value Then oWS.cells(CNT + 2, 1).value = _
                        CDate(DV_TilgPlan(CNT)("Datum")).ToShortDateString
                    If DV_TilgPlan(CNT)("sText") IsNot DBNull.Value Then oWS.cells(CNT + 2, 2).value = _
                        DV_TilgPlan(CNT)("sTExt").ToString
                    If DV_TilgPlan(CNT)("Zinssatz") IsNot DBNull.Value Then oWS.cells(CNT + 2, 3).value = _
                        DV_TilgPlan(CNT)("Zinssatz").ToString
                    If DV_TilgPlan(CNT)("bezZins") IsNot DBNull.Value Then oWS.cells(CNT + 2, 4).value = _
                        DV_TilgPlan(CNT)("bezZins").ToString
                    If DV_TilgPlan(CNT)("Tilgung") IsNot DBNull.Value Then oWS.cells(CNT + 2, 5).value = _
                        DV_TilgPlan(CNT)("Tilgung").ToString
                    If DV_TilgPlan(CNT)("FaelligeRate") IsNot DBNull.Value Then oWS.cells(CNT + 2, 6).value = _
                        DV_TilgPlan(CNT)("FaelligeRate").ToString
                    If DV_TilgPlan(CNT)("Kapital") IsNot DBNull.Value Then oWS.cells(CNT + 2, 7).value = _
                        DV_TilgPlan(CNT)("Kapital").ToString
                    obj_DL.ProgressBar1.Value = CNT
                Next
            End With
        Catch ex As Exception
            ' On a write error the dialog is closed and the error is logged with its context. Rows
            ' written up to that point stay in the Excel sheet.
            obj_DL.Close()
            obj_DL.dispose()
            Class_Fehler.Fehler(ex, "Form_ImmoAnnuDarlehen > Report_Darlehen_TP_Excel > Fehler beim Schreiben von Daten in Exceldatei")
        End Try
        ' Only the references are dropped here; Excel itself stays open for the user.
        oWB = Nothing : oWS = Nothing : oX = Nothing
        obj_DL.Close()
        obj_DL.Dispose()
    End Sub

    ''' <summary>
    ''' Zeigt den berechneten Tilgungsplan (DV_TilgPlan) mit den Spalten des Excel-Exports.
    ''' </summary>
    Private Sub TabPage_Tilgungsplan_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Tilgungsplan.Enter
        ' The grid is bound only when its tab is entered. Binding raises DataBindingComplete,
        ' which sets up the columns.
        If DV_TilgPlan Is Nothing Then Exit Sub
        DV_TilgPlan.Sort = "Datum"
        DGV_TP.DataSource = DV_TilgPlan
    End Sub

    ''' <summary>
    ''' Richtet die Spalten nach jeder Bindung ein: beim ersten Anzeigen der Seite bindet die Tabelle
    ''' neu, und die Spalten entstehen neu.
    ''' </summary>
    Private Sub DGV_TP_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles DGV_TP.DataBindingComplete
        ' Hiding every column first means any extra field in the plan table stays out of view, and
        ' only the seven listed columns are shown.
        For Each col As DataGridViewColumn In DGV_TP.Columns
            col.Visible = False
        Next
        ' Spalten and Titel are parallel arrays, so index i pairs a field with its heading; both
        ' must keep the same length and order.
        Dim Spalten() As String = {"Datum", "sText", "Zinssatz", "bezZins", "Tilgung", "FaelligeRate", "Kapital"}
        Dim Titel() As String = {"Datum", "Art/Text", "Zinssatz %", "Zins", "Tilgung", "Annuität", "Darlehensstand"}
        For i As Integer = Spalten.Length - 1 To 0 Step -1 ' rückwärts: Mono verschiebt die DisplayIndex sonst anders
            With DGV_TP.Columns(Spalten(i))
                .Visible = True : .HeaderText = Titel(i) : .DisplayIndex = i
                ' Indexes 2 to 6 (Zinssatz through Kapital) get the "n" number format and right
                ' alignment; Datum and sText keep the default style.
                If i > 1 Then .DefaultCellStyle.Format = "n" : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
        Next
        ' Clearing the selection leaves no row highlighted after binding.
        DGV_TP.ClearSelection()
    End Sub

    ''' <summary>
    ''' Blättert im Tilgungsplan zur ersten Zeile ab heute.
    ''' </summary>
    Private Sub But_heute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_heute.Click
        ' Rows are scanned in display order, and the grid is sorted by Datum, so the first match
        ' is the earliest entry dated today or later. IsDate skips empty dates. If every date lies
        ' in the past, nothing moves.
        For Each row As DataGridViewRow In DGV_TP.Rows
            If IsDate(row.Cells("Datum").Value) AndAlso CDate(row.Cells("Datum").Value) >= Date.Today Then
                DGV_TP.CurrentCell = row.Cells("Datum")
                DGV_TP.FirstDisplayedScrollingRowIndex = row.Index
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Entwicklertest: berechnet den Tilgungsplan aus den Feldern neu, mit Fehleranzeige.
    ''' </summary>
    Private Sub but_TEST_Tilgungsplan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_TEST_Tilgungsplan.Click
        ' Switching to the grid tab afterwards lets its Enter handler bind the recalculated plan.
        Tilgungsplan_berechnen(True)
        TabControl1.SelectedTab = TabPage_Tilgungsplan
    End Sub

    Private Sub but_ReportTPEntwicklung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ReportTPEntwicklung.Click
        ' The second argument selects the report variant; the print button on the grid tab uses
        ' variant 2.
        oDR.Report_Tilgungsplan(DV_TilgPlan, 1)
    End Sub

    Private Sub But_Report_TP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        oDR.Report_Tilgungsplan(DV_TilgPlan, 2)
    End Sub

    Private Sub but_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Report.Click

        Dim pDruckvorschau As Class_Druckvorschau = Nothing
        ' The choice depends on the selected tab's Name. Only the two chart tabs create
        ' pDruckvorschau, which is why every other case leaves before the preview call. The charts
        ' are set to Zoom so they are scaled to the page.
        Select Case TabControl1.SelectedTab.Name
            Case "TabPageChartAnnuitaet"
                ChartControl_Annuitaet.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
                pDruckvorschau = New Class_Druckvorschau(ChartControl_Annuitaet, True, "", "")
            Case "TabPageChartKapital"
                ChartControlDarlehensstand.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
                pDruckvorschau = New Class_Druckvorschau(ChartControlDarlehensstand, True, "", "")
            Case "TabPage_Tilgungsplan"
                oDR.Report_Tilgungsplan(DV_TilgPlan, 2)
                Exit Sub
            Case Else
                Exit Sub
        End Select
        pDruckvorschau.but_ZeigeDruckvorschau()
        pDruckvorschau = Nothing

    End Sub
#End Region

#Region "Diagramme"
    '----------------------CHART KAPITAL---------------------------------
    Private Sub TabPage_ChartKaptal_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageChartKapital.Enter

        ' An unsaved new loan has no stored payout, so the user is sent back to the first tab.
        If AenderArt = M_Prog.eAenderArt.Neu Then
            MessageBox.Show("Bitte speichern Sie zuerst das Darlehen (Button 'Speichern' oder 'OK')" & vbNewLine _
            & "und erfassen Sie eine Darlehensauszahlung." & vbNewLine _
            & "Anschließend können Sie das Diagramm aufrufen.", "Diagramm", MessageBoxButtons.OK, _
            MessageBoxIcon.Information)
            Me.TabControl1.SelectedIndex = 0
            Exit Sub
        End If
        ' A TP_Fehler above 1 shows the stored error text, and 1 means no payout has been entered.
        ' With 0 and no computed plan, the tab switches back without a message.
        If oDR.oTP.TP_berechnet = False Then
            If oDR.oTP.TP_Fehler > 1 Then
                MessageBox.Show(oDR.oTP.TP_sFehler, "Diagramm kann nicht erstellt werden", MessageBoxButtons.OK, _
                MessageBoxIcon.Error)
            ElseIf oDR.oTP.TP_Fehler = 1 Then
                MessageBox.Show("Erfassen Sie bitte zuerst eine Auszahlung", "Diagramm kann nicht erstellt werden", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            Me.TabControl1.SelectedIndex = 0
            Exit Sub
        End If

        Call Chart_Darlehensstand_Aufruf()

    End Sub

    ''' <summary>
    ''' Draws the balance as a step line. For each plan entry it adds an extra row one minute
    ''' earlier that carries the previous balance. Example: entries on 01.01 with 100000 and on
    ''' 01.02 with 99500 add rows at 31.12 23:59 with 0 and at 31.01 23:59 with 100000. The line
    ''' therefore holds 100000 until just before 01.02 and then drops.
    ''' </summary>
    Private Sub Chart_Darlehensstand_Aufruf()
        Dim oChart As DevExpress.XtraCharts.ChartControl = ChartControlDarlehensstand
        Try
            ' Any error while clearing old points is ignored, so drawing still continues.
            oChart.Series(0).Points.Clear()
        Catch ex As Exception
        End Try
        'TP umformatieren
        Dim dt As DataTable = DV_TilgPlan.Table.Copy
        'neue Row einfügen für Kapitalstartwert
        Dim kap_alt As Double = 0
        ' The added rows go into a copy of the table, so the plan itself stays unchanged. kap_alt
        ' starts at 0, which makes the curve rise from zero at the first entry.
        For i As Int32 = 0 To DV_TilgPlan.Count - 1
            Dim neueRow As DataRow = dt.NewRow
            neueRow.Item("Datum") = CDate(DV_TilgPlan(i).Item("Datum")).AddMinutes(-1)
            neueRow.Item("Kapital") = kap_alt
            dt.Rows.Add(neueRow)
            'letzten Kapitalstand merken
            kap_alt = CDbl(AusDB(DV_TilgPlan(i).Item("Kapital"), 4))
        Next

        ' Sorting the copy by Datum places each added row directly before the entry it precedes.
        Dim dvTP As DataView = New DataView(dt, "", "Datum", DataViewRowState.CurrentRows)

        With oChart
            .DataSource = dvTP
            '1. Reihe
            .Series(0).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
            .Series(0).ArgumentDataMember = "Datum"
            .Series(0).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
            .Series(0).ValueDataMembers.AddRange(New String() {"Kapital"})

            'Konstante Linie auf heutigen Tag
            With CType(.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.ConstantLines(0)
                .Visible = True
                .ShowInLegend = False
                .AxisValue = Today.Date
                .Title.Visible = True
                .Title.Alignment = DevExpress.XtraCharts.ConstantLineTitleAlignment.Far
            End With

            'CustomAxis (X-Achse)
            CType(.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.CustomLabels.Clear()
            'von
            Dim dtStart As Date = CDate(DV_TilgPlan(0).Item("Datum"))
            'bis
            Dim dtEnde As Date = CDate(DV_TilgPlan(DV_TilgPlan.Count - 1).Item("Datum"))
            Dim ltzRun As Date = dtStart
            'Jahreslabels
            ltzRun = DateSerial(ltzRun.Year - 1, ltzRun.Month, 1)
            Dim bMonatsMarken As Boolean
            ' Plans shorter than 20 months get monthly labels, and longer ones get yearly labels.
            ' The first label falls on the 1st of the start month one year before the start.
            ' Example: a start of 15.03.2020 gives a first label of 01.03.2019.
            If dtStart.AddMonths(20) > dtEnde Then bMonatsMarken = True Else bMonatsMarken = False
            ' The loop runs at least once and stops only after a label date has passed dtEnde.
            ' Example: with yearly labels and an end of 01.03.2040, the label 01.03.2040 is still
            ' added.
            Do
                'Monatslabels, falls bis 20 Monate
                Dim tlabAX = New DevExpress.XtraCharts.CustomAxisLabel()
                tlabAX.Name = ltzRun.ToShortDateString
                tlabAX.AxisValue = ltzRun
                CType(.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.CustomLabels.Add(tlabAX)
                If bMonatsMarken = True Then
                    ltzRun = ltzRun.AddMonths(1)
                Else
                    ltzRun = ltzRun.AddYears(1)
                End If
            Loop Until ltzRun > dtEnde
            ' One further label is added past the end date, so the axis reaches one step beyond
            ' the last entry.
            Dim labAX = New DevExpress.XtraCharts.CustomAxisLabel()
            labAX.Name = ltzRun.ToShortDateString
            labAX.AxisValue = ltzRun
            CType(.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.CustomLabels.Add(labAX)

            If bMonatsMarken = False Then
                'Tickmark zwischen den Jahreslabels unterdrücken
                CType(.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Tickmarks.MinorVisible = False
            Else
                CType(.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Tickmarks.MinorVisible = False
            End If

        End With

        ' The print button is shown once a chart exists. but_Report_Click picks its target from
        ' the selected tab, not from this Tag.
        but_Report.Visible = True
        but_Report.Tag = "ChartControlDarlehensstand"
    End Sub

    '--------------------------------------------------------

    Private Sub TabPageChartAnnuitaet_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageChartAnnuitaet.Enter
        ' This applies the same checks as the balance-chart tab before the annuity chart is built.
        If AenderArt = M_Prog.eAenderArt.Neu Then
            MessageBox.Show("Bitte speichern Sie zuerst das Darlehen (Button 'Speichern' oder 'OK')" & vbNewLine _
            & "und erfassen Sie eine Darlehensauszahlung." & vbNewLine _
            & "Anschließend können Sie das Diagramm aufrufen.", "Diagramm", MessageBoxButtons.OK, _
            MessageBoxIcon.Information)
            Me.TabControl1.SelectedIndex = 0
            Exit Sub
        End If
        If oDR.oTP.TP_berechnet = False Then
            If oDR.oTP.TP_Fehler > 1 Then
                MessageBox.Show(oDR.oTP.TP_sFehler, "Diagramm kann nicht erstellt werden", MessageBoxButtons.OK, _
                MessageBoxIcon.Error)
            ElseIf oDR.oTP.TP_Fehler = 1 Then
                MessageBox.Show("Erfassen Sie bitte zuerst eine Auszahlung", "Diagramm kann nicht erstellt werden", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            Me.TabControl1.SelectedIndex = 0
            Exit Sub
        End If

        Call Chart_Annuitaet_Aufruf()

    End Sub

    '--------------------------------------------------------

#End Region

End Class
