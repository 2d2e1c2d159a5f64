<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Chart
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim ConstantLine1 As DevExpress.XtraCharts.ConstantLine = New DevExpress.XtraCharts.ConstantLine
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PointSeriesLabel1 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel
        Dim SeriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2008, 1, 1, 0, 0, 0, 0), New Object() {0})
        Dim SeriesPoint6 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2008, 4, 1, 0, 0, 0, 0), New Object() {0})
        Dim SeriesPoint7 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2008, 4, 2, 1, 0, 0, 0), New Object() {0})
        Dim SeriesPoint8 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2008, 4, 30, 0, 0, 0, 0), New Object() {0})
        Dim SeriesPoint9 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2008, 5, 1, 0, 0, 0, 0), New Object() {0})
        Dim SeriesPoint10 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2008, 10, 25, 0, 0, 0, 0), New Object() {0})
        Dim StackedAreaSeriesView1 As DevExpress.XtraCharts.StackedAreaSeriesView = New DevExpress.XtraCharts.StackedAreaSeriesView
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PointSeriesLabel2 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel
        Dim SeriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2008, 1, 1, 0, 0, 0, 0), New Object() {0})
        Dim SeriesPoint3 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2008, 1, 2, 0, 0, 0, 0), New Object() {0})
        Dim SeriesPoint4 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2008, 2, 1, 0, 0, 0, 0), New Object() {0})
        Dim SeriesPoint11 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2008, 3, 1, 0, 0, 0, 0), New Object() {0})
        Dim SeriesPoint12 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2008, 4, 1, 0, 0, 0, 0), New Object() {0})
        Dim SeriesPoint13 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2008, 5, 1, 0, 0, 0, 0), New Object() {0})
        Dim SeriesPoint14 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(New Date(2008, 5, 2, 0, 0, 0, 0), New Object() {0})
        Dim StackedAreaSeriesView2 As DevExpress.XtraCharts.StackedAreaSeriesView = New DevExpress.XtraCharts.StackedAreaSeriesView
        Dim PointSeriesLabel3 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel
        Dim StackedAreaSeriesView3 As DevExpress.XtraCharts.StackedAreaSeriesView = New DevExpress.XtraCharts.StackedAreaSeriesView
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedAreaSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedAreaSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedAreaSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChartControl1
        '
        Me.ChartControl1.BorderOptions.Visible = False
        ConstantLine1.AxisValueSerializable = "06/02/2008 00:00:00.000"
        ConstantLine1.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        ConstantLine1.Name = "heute   "
        ConstantLine1.Title.Antialiasing = True
        ConstantLine1.Title.Visible = False
        ConstantLine1.Visible = False
        XyDiagram1.AxisX.ConstantLines.AddRange(New DevExpress.XtraCharts.ConstantLine() {ConstantLine1})
        XyDiagram1.AxisX.Interlaced = True
        XyDiagram1.AxisX.Label.Angle = 30
        XyDiagram1.AxisX.Label.Antialiasing = True
        XyDiagram1.AxisX.MinorCount = 1
        XyDiagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram1.AxisY.NumericOptions.Precision = 0
        XyDiagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        XyDiagram1.EnableZooming = True
        Me.ChartControl1.Diagram = XyDiagram1
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Right
        Me.ChartControl1.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.TopOutside
        Me.ChartControl1.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.ChartControl1.Legend.MarkerSize = New System.Drawing.Size(20, 15)
        Me.ChartControl1.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Series1.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        PointSeriesLabel1.LineVisible = False
        PointSeriesLabel1.OverlappingOptionsTypeName = "PointOverlappingOptions"
        PointSeriesLabel1.Visible = False
        Series1.Label = PointSeriesLabel1
        Series1.LegendText = "einbez. Kapital"
        Series1.Name = "Series 1"
        Series1.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint1, SeriesPoint6, SeriesPoint7, SeriesPoint8, SeriesPoint9, SeriesPoint10})
        Series1.View = StackedAreaSeriesView1
        Series2.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        PointSeriesLabel2.LineVisible = False
        PointSeriesLabel2.OverlappingOptionsTypeName = "PointOverlappingOptions"
        PointSeriesLabel2.Visible = False
        Series2.Label = PointSeriesLabel2
        Series2.LegendText = "Zins, Bonus"
        Series2.Name = "Series 2"
        Series2.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint2, SeriesPoint3, SeriesPoint4, SeriesPoint11, SeriesPoint12, SeriesPoint13, SeriesPoint14})
        Series2.View = StackedAreaSeriesView2
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2}
        PointSeriesLabel3.LineVisible = True
        PointSeriesLabel3.OverlappingOptionsTypeName = "PointOverlappingOptions"
        Me.ChartControl1.SeriesTemplate.Label = PointSeriesLabel3
        Me.ChartControl1.SeriesTemplate.View = StackedAreaSeriesView3
        Me.ChartControl1.SideBySideBarDistanceFixed = 0
        Me.ChartControl1.SideBySideEqualBarWidth = True
        Me.ChartControl1.Size = New System.Drawing.Size(745, 689)
        Me.ChartControl1.TabIndex = 1
        '
        'Form_Chart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(745, 689)
        Me.Controls.Add(Me.ChartControl1)
        Me.Name = "Form_Chart"
        Me.Text = "Form_Chart1"
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedAreaSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedAreaSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedAreaSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
End Class
