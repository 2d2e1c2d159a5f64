Public Class Form_Chart
    Dim MinDate, MaxDate As Date
    Dim dt2 As DataTable
    Dim dv As DataView
    Dim NoSteps As Boolean = False
    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    ''' <summary>
    ''' Takes a copy of the payment plan's table so the chart does not work on the plan's own rows.
    ''' It then builds a view sorted by Datum and draws the chart. The wait cursor is shown while
    ''' this runs.
    ''' </summary>
    Public Sub Aufruf(ByVal oZP1 As Class_Zahlungsplan, ByVal noSteps1 As Boolean)
        NoSteps = noSteps1
        ' Lets the form process pending window messages before the work starts.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        Me.dt2 = oZP1.GetDT.Copy

        ' The view has no filter and sorts ascending by Datum, so its first and last rows hold the
        ' earliest and latest dates.
        dv = New DataView(Me.dt2, "", "Datum", DataViewRowState.CurrentRows)

        Diagramm()


        Me.Cursor = Cursors.Default

    End Sub
    Private Sub Diagramm()
        With Me.ChartControl1
            ' Old points are cleared before the series are bound to the new view.
            .Series(0).Points.Clear()
            .Series(1).Points.Clear()
            .DataSource = Me.dv
            .Series(0).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
            .Series(0).ArgumentDataMember = "Datum"
            .Series(0).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
            .Series(0).ValueDataMembers.AddRange(New String() {"Kapital_gesamt"})

            .Series(1).ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
            .Series(1).ArgumentDataMember = "Datum"
            .Series(1).ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
            .Series(1).ValueDataMembers.AddRange(New String() {"Zins_gesamt"})

            With CType(.Diagram, DevExpress.XtraCharts.XYDiagram)

                ' Draws a vertical line at today's date, so past and future entries are visibly
                ' split.
                With .AxisX.ConstantLines(0)
                    .Visible = True
                    .ShowInLegend = False
                    .AxisValue = Today.Date
                    .Title.Visible = True
                    .Title.Alignment = DevExpress.XtraCharts.ConstantLineTitleAlignment.Far
                End With

                .AxisX.CustomLabels.Clear()

                ' The view needs at least two rows here, or the index access fails.
                Dim MinDate As Date = CDate(dv.Item(1).Item("Datum"))
                Dim MaxDate As Date = CDate(dv.Item(dv.Count - 1).Item("Datum"))
                Dim disDate As Date = MinDate
                ' Moves the start back to the first of its month, so 15.03.2020 gives a first
                ' label at 01.03.2020.
                disDate = DateSerial(disDate.Year, disDate.Month, 1)
                Dim tempLabel As DevExpress.XtraCharts.CustomAxisLabel
                Dim showMonth As Boolean
                ' A span under 20 months gets monthly labels; for example, Jan 2020 to Jun 2021 is
                ' 17 months.
                If MinDate.AddMonths(20) > MaxDate Then
                    showMonth = True
                Else
                    showMonth = False
                End If
                ' Do…Loop Until adds at least one label before the end test.
                Do
                    tempLabel = New DevExpress.XtraCharts.CustomAxisLabel
                    tempLabel.Name = disDate.ToShortDateString()
                    tempLabel.AxisValue = disDate
                    .AxisX.CustomLabels.Add(tempLabel)
                    If showMonth Then
                        disDate = disDate.AddMonths(1)
                    Else
                        disDate = disDate.AddYears(1)
                    End If
                Loop Until disDate > MaxDate

                ' Adds one more month label beyond the last date in monthly mode.
                If showMonth Then
                    tempLabel = New DevExpress.XtraCharts.CustomAxisLabel
                    tempLabel.Name = disDate.ToShortDateString()
                    tempLabel.AxisValue = disDate
                    .AxisX.CustomLabels.Add(tempLabel)

                End If
                ' Minor tickmarks appear only with yearly labels, to subdivide each year.
                If showMonth = False Then
                    .AxisX.Tickmarks.MinorVisible = True
                Else
                    .AxisX.Tickmarks.MinorVisible = False
                End If

            End With
        End With
    End Sub

   
End Class
