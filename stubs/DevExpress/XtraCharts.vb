' Stand-in for DevExpress.XtraCharts (DevExpress WinForms charts): keeps the series and their points, diagram,
' axes, titles, legend and bound data the code gives it, and draws them plainly (bars, lines, pie).
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace DevExpress.XtraCharts

    Public Enum NumericFormat
        General
        Scientific
        FixedPoint
        Currency
        Percent
        Number
    End Enum

    Public Enum ScaleType
        Qualitative
        Numerical
        DateTime
        Auto
    End Enum

    Public Enum FillMode
        Empty
        Solid
        Gradient
        Hatch
    End Enum

    Public Enum RectangleGradientMode
        TopToBottom
        BottomToTop
        LeftToRight
        RightToLeft
        TopLeftToBottomRight
        BottomRightToTopLeft
        TopRightToBottomLeft
        BottomLeftToTopRight
        FromCenterHorizontal
        ToCenterHorizontal
        FromCenterVertical
        ToCenterVertical
    End Enum

    ' The kinds of series view. A class of fixed instances, not an enum, so that a file importing it
    ' (Imports DevExpress.XtraCharts.ViewType) does not also import System.Enum's Format and Parse.
    Public NotInheritable Class ViewType
        Public Shared ReadOnly Bar As New ViewType
        Public Shared ReadOnly StackedBar As New ViewType
        Public Shared ReadOnly Point As New ViewType
        Public Shared ReadOnly Line As New ViewType
        Public Shared ReadOnly Area As New ViewType
        Public Shared ReadOnly StackedArea As New ViewType
        Public Shared ReadOnly Pie As New ViewType

        Private Sub New()
        End Sub
    End Class

    Public Enum PaletteScaleMode
        Repeat
        Extrapolate
        Repetitive
    End Enum

    Public Enum PointView
        Argument
        Values
        ArgumentAndValues
        SeriesName
        Undefined
    End Enum

    Public Enum PieSeriesLabelPosition
        Inside
        Outside
        TwoColumns
        Radial
        Tangent
    End Enum

    Public Enum DashStyle
        Empty
        Solid
        Dash
        Dot
        DashDot
        DashDotDot
    End Enum

    Public Enum LegendDirection
        TopToBottom
        BottomToTop
        LeftToRight
        RightToLeft
    End Enum

    Public Enum LegendAlignmentHorizontal
        LeftOutside
        Left
        Center
        Right
        RightOutside
    End Enum

    Public Enum LegendAlignmentVertical
        TopOutside
        Top
        Center
        Bottom
        BottomOutside
    End Enum

    Public Enum ConstantLineTitleAlignment
        Near
        Far
    End Enum

    Public Enum SortingMode
        None
        Ascending
        Descending
    End Enum

    Public Enum ResolveOverlappingMode
        [Default]
        HideOverlapped
        JustifyAroundPoint
        JustifyAllAroundPoint
    End Enum

    Public Enum TopNMode
        Count
        ThresholdValue
        ThresholdPercent
    End Enum

    Public Enum PieExplodeMode
        None
        All
        MinValue
        MaxValue
        UsePoints
        UseFilters
        Others
    End Enum

    Public Enum DateTimeMeasurementUnit
        Millisecond
        Second
        Minute
        Hour
        Day
        Week
        Month
        Quarter
        Year
    End Enum

    Public Enum DateTimeFormat
        ShortDate
        LongDate
        ShortTime
        LongTime
        General
        MonthAndDay
        MonthAndYear
        QuarterAndYear
        Custom
    End Enum

    Public Class ChartElement
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ChartCollection(Of T)
        Inherits ObjectModel.Collection(Of T)

        Public Sub AddRange(items As T())
            For Each i As T In items
                Add(i)
            Next
        End Sub
    End Class

    Public Class LineStyle
        Public Property DashStyle As DashStyle
    End Class

    Public Class BorderOptions
        Public Property Color As Color
        Public Property Visible As Boolean = True
    End Class

    Public Class FillOptionsBase
    End Class

    Public Class RectangleGradientFillOptions
        Inherits FillOptionsBase
        Public Property Color2 As Color
        Public Property GradientMode As RectangleGradientMode
    End Class

    Public Class RectangleFillStyle
        Public Property FillMode As FillMode
        Public Property Options As FillOptionsBase = New RectangleGradientFillOptions
    End Class

    Public Class Shadow
        Public Property Visible As Boolean
    End Class

    Public Class SimpleMarker
        Public Property Size As Integer = 8
        Public Property Visible As Boolean = True
    End Class

    Public Class NumericOptions
        Public Property Format As NumericFormat
        Public Property Precision As Integer = 2

        ''' <summary>
        ''' Scientific and General both fall to plain ToString() here and ignore Precision.
        ''' Scientific is therefore not forced into exponent form, as it is in DevExpress.
        ''' </summary>
        Public Function Apply(v As Double) As String
            Select Case Format
                Case NumericFormat.Percent : Return v.ToString("P" & Precision)
                Case NumericFormat.Currency : Return v.ToString("C" & Precision)
                Case NumericFormat.Number : Return v.ToString("N" & Precision)
                Case NumericFormat.FixedPoint : Return v.ToString("F" & Precision)
                Case Else : Return v.ToString()
            End Select
        End Function
    End Class

    Public Class PercentOptions
        Public Property ValueAsPercent As Boolean = True
    End Class

    Public Class PointOptions
        Inherits ChartElement
        Public Property Pattern As String = ""
        Public Property PointView As PointView = PointView.Values
        Public ReadOnly Property ValueNumericOptions As New NumericOptions
    End Class

    Public Class PiePointOptions
        Inherits PointOptions
        Public ReadOnly Property PercentOptions As New PercentOptions
    End Class

    Public Class OverlappingOptions
        Inherits ChartElement
        Public Property Mode As ResolveOverlappingMode
        Public Property ResolveOverlapping As Boolean
    End Class

    Public Class SeriesLabelBase
        Inherits ChartElement
        Public Property Antialiasing As Boolean
        Public Property BackColor As Color
        Public ReadOnly Property Border As New BorderOptions
        Public ReadOnly Property FillStyle As New RectangleFillStyle
        Public Property Font As Font
        Public Property LineLength As Integer
        Public ReadOnly Property LineStyle As New LineStyle
        Public Property LineVisible As Boolean
        Public Property OverlappingOptions As New OverlappingOptions
        Public Property OverlappingOptionsTypeName As String
        Public Property TextColor As Color = Color.Black
        Public Property Visible As Boolean = True
    End Class

    Public Class SideBySideBarSeriesLabel
        Inherits SeriesLabelBase
    End Class

    Public Class StackedBarSeriesLabel
        Inherits SeriesLabelBase
    End Class

    Public Class PointSeriesLabel
        Inherits SeriesLabelBase
    End Class

    Public Class PieSeriesLabel
        Inherits SeriesLabelBase
        Public Property Position As PieSeriesLabelPosition
    End Class

    Public Class TitleBase
        Inherits ChartElement
        Public Property Angle As Integer
        Public Property Antialiasing As Boolean
        Public Property Font As Font
        Public Property Text As String = ""
        Public Property TextColor As Color = Color.Black
        Public Property Visible As Boolean = True
    End Class

    Public Class Title
        Inherits TitleBase
    End Class

    Public Class ChartTitle
        Inherits Title

        Friend Function Copy() As ChartTitle
            Return New ChartTitle With {.Angle = Angle, .Antialiasing = Antialiasing, .Font = Font, .Text = Text, .TextColor = TextColor, .Visible = Visible}
        End Function
    End Class

    Public Class SeriesTitle
        Inherits Title
    End Class

    Public Class AxisTitle
        Inherits Title
    End Class

    Public Class ConstantLineTitle
        Inherits Title
        Public Property Alignment As ConstantLineTitleAlignment
    End Class

    Public Class AxisLabel
        Inherits TitleBase
    End Class

    Public Class TrendLinePoint
        Public Property ArgumentSerializable As String
    End Class

    Public Class TrendLine
        Inherits ChartElement
        Public Property Name As String
        Public ReadOnly Property Point1 As New TrendLinePoint
        Public ReadOnly Property Point2 As New TrendLinePoint
    End Class

    Public Class FinancialIndicators
        Public ReadOnly Property TrendLines As New ChartCollection(Of TrendLine)
    End Class

    Public Class SeriesViewBase
        Inherits ChartElement
        Public Property Color As Color = Color.Empty
        Public Property ColorEach As Boolean
        Public ReadOnly Property Border As New BorderOptions
        Public ReadOnly Property FillStyle As New RectangleFillStyle
        Public ReadOnly Property Shadow As New Shadow
        Public ReadOnly Property FinancialIndicators As New FinancialIndicators
    End Class

    Public Class BarSeriesView
        Inherits SeriesViewBase
        Public Property BarWidth As Double = 0.6
    End Class

    Public Class SideBySideBarSeriesView
        Inherits BarSeriesView
    End Class

    Public Class StackedBarSeriesView
        Inherits BarSeriesView
    End Class

    Public Class LineSeriesView
        Inherits SeriesViewBase
        Public ReadOnly Property LineMarkerOptions As New SimpleMarker
    End Class

    Public Class AreaSeriesView
        Inherits SeriesViewBase
        Public ReadOnly Property MarkerOptions As New SimpleMarker
        Public Property Transparency As Byte
    End Class

    Public Class StackedAreaSeriesView
        Inherits AreaSeriesView
    End Class

    Public Class PieSeriesView
        Inherits SeriesViewBase

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The exploded point ids are dropped, and ExplodeMode and RuntimeExploding are only
        ''' stored. No slice is ever pulled out here, as DevExpress does for the chosen points.
        ''' </summary>
        Public Sub New(explodedPointIds As Integer())
        End Sub

        Public Property ExplodeMode As PieExplodeMode
        Public Property Rotation As Integer
        Public Property RuntimeExploding As Boolean
        Public ReadOnly Property Titles As New ChartCollection(Of SeriesTitle)
    End Class

    Public Class TopNOptions
        Public Property Count As Integer = 5
        Public Property Enabled As Boolean
        Public Property Mode As TopNMode
        Public Property OthersArgument As String = ""
        Public Property ShowOthers As Boolean = True
        Public Property ThresholdPercent As Double
        Public Property ThresholdValue As Double
    End Class

    Public Class SeriesPoint
        Friend ArgumentValue As Object

        Public Sub New()
            Values = New Double() {0}
        End Sub

        ''' <summary>
        ''' The id is dropped in this stub; DevExpress keeps it on the point as its identifier.
        ''' </summary>
        Public Sub New(argument As Object, values As Object(), id As Integer)
            Me.New(argument, values)
        End Sub

        ' The values as numbers; one array of numbers given as the only value is taken as the values.
        Public Sub New(argument As Object, ParamArray values As Object())
            ArgumentValue = argument
            Me.Argument = If(argument Is Nothing, "", argument.ToString())
            If values.Length = 1 AndAlso TypeOf values(0) Is Array Then values = DirectCast(values(0), Array).Cast(Of Object)().ToArray()
            Me.Values = values.Select(Function(v) If(v Is Nothing OrElse IsDBNull(v), 0.0, CDbl(v))).ToArray()
        End Sub

        Public Property Argument As String
        Public Property Values As Double()
    End Class

    Public Class SeriesPointCollection
        Inherits ChartCollection(Of SeriesPoint)
    End Class

    Public Class ValueDataMemberCollection
        Inherits ChartCollection(Of String)
    End Class

    Public Class SeriesBase
        Inherits ChartElement

        Public Property ArgumentDataMember As String = ""
        Public Property ArgumentScaleType As ScaleType = ScaleType.Auto
        Public Property ValueScaleType As ScaleType = ScaleType.Numerical
        Public Property Label As SeriesLabelBase = New SideBySideBarSeriesLabel
        Public Property LegendPointOptions As PointOptions = New PointOptions
        Public Property LegendText As String = ""
        Public Property PointOptions As PointOptions = New PointOptions
        Public Property SeriesPointsSorting As SortingMode
        Public Property ShowInLegend As Boolean = True
        Public Property SynchronizePointOptions As Boolean = True
        Public ReadOnly Property TopNOptions As New TopNOptions
        Public ReadOnly Property ValueDataMembers As New ValueDataMemberCollection
        Public Property View As SeriesViewBase = New SideBySideBarSeriesView
        Public Property Visible As Boolean = True

        Public Property ValueDataMembersSerializable As String
            Get
                Return String.Join(";", ValueDataMembers)
            End Get
            Set(value As String)
                ValueDataMembers.Clear()
                If Not String.IsNullOrEmpty(value) Then ValueDataMembers.AddRange(value.Split(";"c))
            End Set
        End Property

        Public Sub ChangeView(viewType As ViewType)
            If viewType Is ViewType.Pie Then
                View = New PieSeriesView : Label = New PieSeriesLabel : PointOptions = New PiePointOptions
            ElseIf viewType Is ViewType.StackedBar Then
                View = New StackedBarSeriesView : Label = New StackedBarSeriesLabel
            ElseIf viewType Is ViewType.Line OrElse viewType Is ViewType.Point Then
                ' Point views get a line view here, so their points are joined by lines rather
                ' than standing alone as DevExpress markers. Area and stacked area views are also
                ' drawn as plain lines, without their filled area.
                View = New LineSeriesView : Label = New PointSeriesLabel
            ElseIf viewType Is ViewType.Area Then
                View = New AreaSeriesView : Label = New PointSeriesLabel
            ElseIf viewType Is ViewType.StackedArea Then
                View = New StackedAreaSeriesView : Label = New PointSeriesLabel
            Else
                View = New SideBySideBarSeriesView : Label = New SideBySideBarSeriesLabel
            End If
        End Sub

        ''' <summary>
        ''' Label, PointOptions and View are handed over as the same objects, so every series made
        ''' from the template shares them. The template's ShowInLegend, LegendText and Visible are
        ''' not copied, so generated series keep their defaults; in DevExpress the template's
        ''' settings apply to each generated series.
        ''' </summary>
        Friend Sub CopyTemplateTo(s As Series)
            s.ArgumentDataMember = ArgumentDataMember
            s.ArgumentScaleType = ArgumentScaleType
            s.Label = Label
            s.PointOptions = PointOptions
            s.View = View
            s.ValueDataMembers.AddRange(ValueDataMembers.ToArray())
        End Sub
    End Class

    Public Class Series
        Inherits SeriesBase

        Public Sub New()
        End Sub

        Public Sub New(name As String, viewType As ViewType)
            Me.Name = name
            ChangeView(viewType)
        End Sub

        Public Property Name As String = ""
        Public ReadOnly Property Points As New SeriesPointCollection
    End Class

    Public Class SeriesCollection
        Inherits ChartCollection(Of Series)

        Default Public Overloads ReadOnly Property Item(name As String) As Series
            Get
                Return Me.FirstOrDefault(Function(s) s.Name = name)
            End Get
        End Property
    End Class

    Public Class ConstantLine
        Inherits ChartElement

        Public Sub New()
        End Sub

        Public Sub New(name As String, axisValue As Object)
            Me.Name = name
            Me.AxisValue = axisValue
        End Sub

        Public Property AxisValue As Object
        Public Property Color As Color = Color.Black
        Public Property LegendText As String
        Public ReadOnly Property LineStyle As New LineStyle
        Public Property Name As String
        Public Property ShowBehind As Boolean
        Public Property ShowInLegend As Boolean = True
        Public ReadOnly Property Title As New ConstantLineTitle
        Public Property Visible As Boolean = True

        Public Property AxisValueSerializable As String
            Get
                Return If(AxisValue Is Nothing, "", AxisValue.ToString())
            End Get
            Set(value As String)
                AxisValue = value
            End Set
        End Property
    End Class

    Public Class CustomAxisLabel
        Public Property AxisValue As Object
        Public Property Name As String
    End Class

    Public Class DateTimeOptions
        Public Property Format As DateTimeFormat
        Public Property FormatString As String
    End Class

    Public Class GridLines
        Public Property Color As Color
        Public ReadOnly Property LineStyle As New LineStyle
        Public Property Visible As Boolean = True
    End Class

    Public Class ScrollingRange
        Public Property SideMarginsEnabled As Boolean = True
    End Class

    Public Class AxisRange
        Public Property AlwaysShowZeroLevel As Boolean = True
        Public Property Auto As Boolean = True
        Public Property MaxValue As Object
        Public Property MinValue As Object
        Public Property MaxValueSerializable As String
        Public Property MinValueSerializable As String
        Public ReadOnly Property ScrollingRange As New ScrollingRange
        Public Property SideMarginsEnabled As Boolean = True
    End Class

    Public Class Tickmarks
        Public Property Length As Integer = 5
        Public Property MinorVisible As Boolean = True
        Public Property Visible As Boolean = True
    End Class

    ''' <summary>
    ''' Most axis settings are only stored here: constant lines, custom labels, grid lines,
    ''' interlacing, tickmarks, titles, Visible and date-time options draw nothing. DrawXY reads
    ''' just the X range's MinValue and MaxValue for date arguments, and the Y axis's NumericOptions
    ''' and AlwaysShowZeroLevel.
    ''' </summary>
    Public Class Axis
        Inherits ChartElement
        Public ReadOnly Property ConstantLines As New ChartCollection(Of ConstantLine)
        Public ReadOnly Property CustomLabels As New ChartCollection(Of CustomAxisLabel)
        Public Property DateTimeGridAlignment As DateTimeMeasurementUnit = DateTimeMeasurementUnit.Day
        Public Property DateTimeMeasureUnit As DateTimeMeasurementUnit = DateTimeMeasurementUnit.Day
        Public ReadOnly Property DateTimeOptions As New DateTimeOptions
        Public ReadOnly Property GridLines As New GridLines
        Public Property GridSpacingAuto As Boolean = True
        Public Property Interlaced As Boolean
        Public Property InterlacedColor As Color
        Public ReadOnly Property Label As New AxisLabel
        Public Property MinorCount As Integer
        Public ReadOnly Property NumericOptions As New NumericOptions
        Public ReadOnly Property Range As New AxisRange
        Public ReadOnly Property Tickmarks As New Tickmarks
        Public ReadOnly Property Title As New AxisTitle
        Public Property Visible As Boolean = True
        Public Property VisibleInPanesSerializable As String
    End Class

    Public Class XYDiagramPane
        Public Property BackColor As Color
        Public ReadOnly Property FillStyle As New RectangleFillStyle
    End Class

    Public Class RectangleIndents
        Public Property Bottom As Integer
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
    End Class

    Public Class Diagram
        Inherits ChartElement
    End Class

    Public Class XYDiagram
        Inherits Diagram
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property DefaultPane As New XYDiagramPane
        Public Property EnableZooming As Boolean
        Public ReadOnly Property Margins As New RectangleIndents
    End Class

    Public Class PaletteEntry
        Public Sub New()
        End Sub

        Public Sub New(color As Color, color2 As Color)
            Me.Color = color
            Me.Color2 = color2
        End Sub

        Public Property Color As Color
        Public Property Color2 As Color
    End Class

    Public Class Palette
        Public Sub New(name As String, scaleMode As PaletteScaleMode, entries As PaletteEntry())
            Me.Name = name
            Me.ScaleMode = scaleMode
            Me.Entries = entries
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property ScaleMode As PaletteScaleMode
        Public ReadOnly Property Entries As PaletteEntry()
    End Class

    Public Class PaletteRepository
        Inherits Dictionary(Of String, Palette)

        Public Shadows Sub Add(name As String, palette As Palette)
            Me(name) = palette
        End Sub
    End Class

    Public Class Legend
        Public Property AlignmentHorizontal As LegendAlignmentHorizontal = LegendAlignmentHorizontal.RightOutside
        Public Property AlignmentVertical As LegendAlignmentVertical = LegendAlignmentVertical.Top
        Public Property BackColor As Color
        Public ReadOnly Property Border As New BorderOptions
        Public Property Direction As LegendDirection
        Public Property EquallySpacedItems As Boolean
        Public Property Font As Font
        Public Property MarkerSize As Size
        Public Property MarkerVisible As Boolean = True
        Public Property Visible As Boolean = True
    End Class

    Public Class ChartOptionsPrint
        Public Property SizeMode As Printing.PrintSizeMode
    End Class

    Public Class DrawOptions
        Public Property Color As Color
    End Class

    Public Class BarDrawOptions
        Inherits DrawOptions
        Public ReadOnly Property Border As New BorderOptions
        Public ReadOnly Property FillStyle As New RectangleFillStyle
    End Class

    Public Class CustomDrawSeriesEventArgs
        Inherits EventArgs

        Public Sub New(series As Series, drawOptions As DrawOptions)
            Me.Series = series
            SeriesDrawOptions = drawOptions
        End Sub

        Public ReadOnly Property Series As Series
        Public ReadOnly Property SeriesDrawOptions As DrawOptions
    End Class

    Public Class CustomDrawSeriesPointEventArgs
        Inherits CustomDrawSeriesEventArgs

        Public Sub New(series As Series, point As SeriesPoint, drawOptions As DrawOptions)
            MyBase.New(series, drawOptions)
            SeriesPoint = point
        End Sub

        Public ReadOnly Property SeriesPoint As SeriesPoint
    End Class

    Public Class ChartHitInfo
        Public Sub New(series As Series)
            Me.Series = series
        End Sub

        Public ReadOnly Property Series As Series
    End Class

    Public Class HotTrackEventArgs
        Inherits EventArgs

        Public Sub New(series As Series, point As SeriesPoint)
            HitInfo = New ChartHitInfo(series)
            AdditionalObject = point
        End Sub

        Public ReadOnly Property AdditionalObject As Object
        Public ReadOnly Property HitInfo As ChartHitInfo
    End Class

    Public Delegate Sub CustomDrawSeriesEventHandler(sender As Object, e As CustomDrawSeriesEventArgs)
    Public Delegate Sub CustomDrawSeriesPointEventHandler(sender As Object, e As CustomDrawSeriesPointEventArgs)
    Public Delegate Sub HotTrackEventHandler(sender As Object, e As HotTrackEventArgs)

    Public Class ChartControl
        Inherits System.Windows.Forms.Control
        Implements ISupportInitialize, ICloneable

        Private _dataSource As Object
        Private _seriesDataMember As String = ""
        Private _boundSeries As New List(Of Series)
        Private _dataDirty As Boolean
        Private ReadOnly _hits As New List(Of Tuple(Of RectangleF, Series, SeriesPoint))
        Private _hotPoint As SeriesPoint

        Private Shared ReadOnly DefaultColors As Color() = {Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.IndianRed, Color.MediumPurple,
            Color.Goldenrod, Color.CadetBlue, Color.Olive, Color.Sienna, Color.SlateGray}

        Public Event CustomDrawSeries As CustomDrawSeriesEventHandler
        Public Event CustomDrawSeriesPoint As CustomDrawSeriesPointEventHandler
        Public Event ObjectHotTracked As HotTrackEventHandler

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.White
        End Sub

        Public Property AppearanceName As String
        Public ReadOnly Property BorderOptions As New BorderOptions
        Public Property Diagram As Diagram = New XYDiagram
        Public ReadOnly Property Legend As New Legend
        Public ReadOnly Property OptionsPrint As New ChartOptionsPrint
        Public Property PaletteBaseColorNumber As Integer
        Public Property PaletteName As String
        Public ReadOnly Property PaletteRepository As New PaletteRepository
        Public ReadOnly Property Series As New SeriesCollection
        Public Property SeriesSorting As SortingMode
        Public ReadOnly Property SeriesTemplate As New SeriesBase
        Public Property SideBySideBarDistanceFixed As Integer
        Public Property SideBySideEqualBarWidth As Boolean
        Public ReadOnly Property Titles As New ChartCollection(Of ChartTitle)

        Public Property SeriesSerializable As Series()
            Get
                Return Series.ToArray()
            End Get
            Set(value As Series())
                Series.Clear()
                Series.AddRange(value)
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                _dataDirty = True
                Invalidate()
            End Set
        End Property

        Public Property SeriesDataMember As String
            Get
                Return _seriesDataMember
            End Get
            Set(value As String)
                _seriesDataMember = value
                _dataDirty = True
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub RefreshData()
            _dataDirty = True
            BindData()
            Invalidate()
        End Sub

        ' A copy drawing the same series and diagram, with titles of its own.
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim c As New ChartControl With {.Size = Size, .Diagram = Diagram, .PaletteName = PaletteName, .AppearanceName = AppearanceName}
            c.Series.AddRange(ShownSeries.ToArray())
            For Each t As ChartTitle In Titles
                c.Titles.Add(t.Copy())
            Next
            c.Legend.Visible = Legend.Visible
            Return c
        End Function

        ' The series with bound data: series of the Series collection with data members get their points from
        ' the rows; with SeriesDataMember, one more series per value of that column, made from SeriesTemplate.
        Private Sub BindData()
            If Not _dataDirty Then Exit Sub
            _dataDirty = False
            _boundSeries.Clear()
            Dim rows As List(Of DataRowView) = RowsOf(_dataSource)
            If rows Is Nothing Then Exit Sub
            For Each s As Series In Series
                If s.ArgumentDataMember <> "" AndAlso s.ValueDataMembers.Count > 0 Then
                    s.Points.Clear()
                    AddPoints(s, rows)
                End If
            Next
            If _seriesDataMember <> "" AndAlso SeriesTemplate.ArgumentDataMember <> "" AndAlso SeriesTemplate.ValueDataMembers.Count > 0 Then
                For Each g In rows.GroupBy(Function(r) r(_seriesDataMember).ToString())
                    Dim s As New Series With {.Name = g.Key}
                    SeriesTemplate.CopyTemplateTo(s)
                    AddPoints(s, g.ToList())
                    _boundSeries.Add(s)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Only a DataView, or a DataTable through its DefaultView, is read here. Any other source,
        ''' such as a list or a BindingSource, gives Nothing and leaves every series unbound,
        ''' whereas DevExpress binds those too.
        ''' </summary>
        Private Shared Function RowsOf(source As Object) As List(Of DataRowView)
            Dim dv As DataView = TryCast(source, DataView)
            If dv Is Nothing AndAlso TypeOf source Is DataTable Then dv = DirectCast(source, DataTable).DefaultView
            If dv Is Nothing Then Return Nothing
            Return dv.Cast(Of DataRowView)().ToList()
        End Function

        Private Shared Sub AddPoints(s As Series, rows As List(Of DataRowView))
            For Each r As DataRowView In rows
                s.Points.Add(New SeriesPoint(r(s.ArgumentDataMember), s.ValueDataMembers.Select(Function(m) r(m)).ToArray()))
            Next
        End Sub

        ''' <summary>
        ''' Bound series follow the Series collection here. SeriesSorting, SeriesPointsSorting and
        ''' TopNOptions are never applied, so series and points are neither sorted nor cut to a top
        ''' N as in DevExpress; DrawXY orders only date arguments.
        ''' </summary>
        Private ReadOnly Property ShownSeries As List(Of Series)
            Get
                BindData()
                Return Series.Concat(_boundSeries).Where(Function(s) s.Visible).ToList()
            End Get
        End Property

        ''' <summary>
        ''' A PaletteName that is not in PaletteRepository falls back to DefaultColors here; this
        ''' includes a DevExpress built-in palette name. PaletteBaseColorNumber and AppearanceName
        ''' are never read.
        ''' </summary>
        Private Function ColorOf(i As Integer, view As SeriesViewBase) As Color
            If view IsNot Nothing AndAlso Not view.Color.IsEmpty Then Return view.Color
            Dim p As Palette = Nothing
            If PaletteName IsNot Nothing AndAlso PaletteRepository.TryGetValue(PaletteName, p) AndAlso p.Entries.Length > 0 Then
                Return p.Entries(i Mod p.Entries.Length).Color
            End If
            Return DefaultColors(i Mod DefaultColors.Length)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            _hits.Clear()
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim area As New Rectangle(4, 4, ClientSize.Width - 8, ClientSize.Height - 8)
            For Each t As ChartTitle In Titles
                If Not t.Visible OrElse String.IsNullOrEmpty(t.Text) Then Continue For
                Dim f As Font = If(t.Font, Font)
                Dim h As Integer = TextRenderer.MeasureText(t.Text, f).Height
                TextRenderer.DrawText(g, t.Text, f, New Rectangle(area.X, area.Y, area.Width, h), t.TextColor, TextFormatFlags.HorizontalCenter)
                area = New Rectangle(area.X, area.Y + h, area.Width, area.Height - h)
            Next
            Dim shown As List(Of Series) = ShownSeries
            If Legend.Visible AndAlso shown.Count > 0 Then area = DrawLegend(g, area, shown)
            If area.Width < 20 OrElse area.Height < 20 Then Exit Sub
            ' When the first shown series is a pie, only that series is drawn and the others are
            ' skipped, pie or not. DevExpress draws each pie series in its own place.
            If shown.Count > 0 AndAlso TypeOf shown(0).View Is PieSeriesView Then
                DrawPie(g, area, shown(0))
            Else
                DrawXY(g, area, shown)
            End If
            If BorderOptions.Visible Then g.DrawRectangle(SystemPens.ControlDark, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
        End Sub

        ''' <summary>
        ''' The legend is always a column at the right, with one entry per series that has
        ''' ShowInLegend. Its alignment, direction, back colour, border and marker settings are
        ''' ignored. For a pie it lists series, not the points that DevExpress lists.
        ''' </summary>
        Private Function DrawLegend(g As Graphics, area As Rectangle, shown As List(Of Series)) As Rectangle
            Dim f As Font = If(Legend.Font, Font)
            Dim w As Integer = Math.Min(area.Width \ 3, shown.Max(Function(s) TextRenderer.MeasureText(LegendName(s), f).Width) + 20)
            Dim y As Integer = area.Y
            For i As Integer = 0 To shown.Count - 1
                If Not shown(i).ShowInLegend Then Continue For
                Using b As New SolidBrush(ColorOf(i, shown(i).View))
                    g.FillRectangle(b, area.Right - w, y + 3, 10, 10)
                End Using
                TextRenderer.DrawText(g, LegendName(shown(i)), f, New Point(area.Right - w + 14, y), ForeColor)
                y += f.Height + 2
            Next
            Return New Rectangle(area.X, area.Y, area.Width - w - 4, area.Height)
        End Function

        Private Shared Function LegendName(s As Series) As String
            Return If(String.IsNullOrEmpty(s.LegendText), s.Name, s.LegendText)
        End Function

        Private Sub DrawPie(g As Graphics, area As Rectangle, s As Series)
            Dim total As Double = s.Points.Sum(Function(p) Math.Abs(p.Values(0)))
            If total = 0 Then Exit Sub
            Dim d As Integer = Math.Min(area.Width, area.Height) - 8
            Dim r As New Rectangle(area.X + (area.Width - d) \ 2, area.Y + (area.Height - d) \ 2, d, d)
            Dim start As Single = CType(s.View, PieSeriesView).Rotation - 90
            For i As Integer = 0 To s.Points.Count - 1
                Dim p As SeriesPoint = s.Points(i)
                Dim sweep As Single = CSng(360 * Math.Abs(p.Values(0)) / total)
                Dim o As New DrawOptions With {.Color = ColorOf(i, Nothing)}
                RaiseEvent CustomDrawSeriesPoint(Me, New CustomDrawSeriesPointEventArgs(s, p, o))
                Using b As New SolidBrush(o.Color)
                    g.FillPie(b, r, start, sweep)
                End Using
                ' The label text is only the argument. PointOptions patterns, PointView, percent
                ' options and the label Position are ignored here, while DevExpress builds pie
                ' labels from them.
                If s.Label.Visible Then
                    Dim a As Double = (start + sweep / 2) * Math.PI / 180
                    Dim c As New Point(CInt(r.X + d / 2 + Math.Cos(a) * d / 3), CInt(r.Y + d / 2 + Math.Sin(a) * d / 3))
                    TextRenderer.DrawText(g, p.Argument, Font, c, s.Label.TextColor)
                End If
                _hits.Add(Tuple.Create(New RectangleF(CSng(r.X + d / 2 + Math.Cos((start + sweep / 2) * Math.PI / 180) * d / 4 - 8), CSng(r.Y + d / 2 + Math.Sin((start + sweep / 2) * Math.PI / 180) * d / 4 - 8), 16, 16), s, p))
                start += sweep
            Next
        End Sub

        ' Bars side by side (stacked for stacked views) or lines, over the arguments in their order; date
        ' arguments in time order and only those within the X axis range.
        Private Sub DrawXY(g As Graphics, area As Rectangle, shown As List(Of Series))
            Dim rangeX As AxisRange = If(TypeOf Diagram Is XYDiagram, DirectCast(Diagram, XYDiagram).AxisX.Range, New AxisRange)
            Dim inRange As Func(Of SeriesPoint, Boolean) = Function(p) Not TypeOf p.ArgumentValue Is Date OrElse
                ((rangeX.MinValue Is Nothing OrElse CDate(p.ArgumentValue) >= CDate(rangeX.MinValue)) AndAlso (rangeX.MaxValue Is Nothing OrElse CDate(p.ArgumentValue) <= CDate(rangeX.MaxValue)))
            Dim pts As List(Of SeriesPoint) = shown.SelectMany(Function(s) s.Points).Where(inRange).ToList()
            Dim args As List(Of String) = pts.OrderBy(Function(p) If(TypeOf p.ArgumentValue Is Date, CDate(p.ArgumentValue).Ticks, 0L)).Select(Function(p) p.Argument).Distinct().ToList()
            Dim plot As New Rectangle(area.X + 50, area.Y + 4, area.Width - 54, area.Height - 24)
            g.DrawLine(Pens.Gray, plot.Left, plot.Top, plot.Left, plot.Bottom)
            g.DrawLine(Pens.Gray, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            If args.Count = 0 OrElse plot.Width < 10 OrElse plot.Height < 10 Then Exit Sub
            ' One stacked series makes every bar series stack here, side-by-side bars included.
            ' DevExpress stacks only series whose views are stacked.
            Dim stacked As Boolean = shown.Any(Function(s) TypeOf s.View Is StackedBarSeriesView OrElse TypeOf s.View Is StackedAreaSeriesView)
            Dim sums As New Dictionary(Of String, Double)
            Dim negs As New Dictionary(Of String, Double)
            For Each s As Series In shown
                For Each p As SeriesPoint In s.Points.Where(inRange)
                    Dim v As Double = If(p.Values.Length > 0, p.Values(0), 0)
                    Dim d As Dictionary(Of String, Double) = If(v >= 0, sums, negs)
                    If stacked Then
                        d(p.Argument) = If(d.ContainsKey(p.Argument), d(p.Argument), 0) + v
                    Else
                        d(p.Argument) = Math.Max(Math.Abs(v), Math.Abs(If(d.ContainsKey(p.Argument), d(p.Argument), 0))) * Math.Sign(v)
                    End If
                Next
            Next
            Dim max As Double = Math.Max(0, If(sums.Count > 0, sums.Values.Max(), 0))
            Dim min As Double = Math.Min(0, If(negs.Count > 0, negs.Values.Min(), 0))
            Dim axisY As Axis = If(TypeOf Diagram Is XYDiagram, DirectCast(Diagram, XYDiagram).AxisY, New Axis)
            ' Lines without the zero level: the Y axis spans the values only.
            If Not axisY.Range.AlwaysShowZeroLevel AndAlso Not shown.Any(Function(s) TypeOf s.View Is BarSeriesView) Then min = pts.Min(Function(p) If(p.Values.Length > 0, p.Values(0), 0))
            If max = min Then max = min + 1
            Dim yOf As Func(Of Double, Single) = Function(v) CSng(plot.Bottom - (v - min) / (max - min) * plot.Height)
            For k As Integer = 0 To 4
                Dim v As Double = min + (max - min) * k / 4
                g.DrawLine(Pens.Gainsboro, plot.Left, yOf(v), plot.Right, yOf(v))
                TextRenderer.DrawText(g, axisY.NumericOptions.Apply(v), Font, New Rectangle(area.X, CInt(yOf(v)) - 7, 48, 14), ForeColor, TextFormatFlags.Right)
            Next
            Dim slot As Single = CSng(plot.Width / args.Count)
            For i As Integer = 0 To args.Count - 1
                TextRenderer.DrawText(g, args(i), Font, New Rectangle(CInt(plot.Left + i * slot), plot.Bottom + 2, CInt(slot), 16), ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.EndEllipsis)
            Next
            Dim bars As List(Of Series) = shown.Where(Function(s) TypeOf s.View Is BarSeriesView).ToList()
            Dim base As New Dictionary(Of String, Double)
            For si As Integer = 0 To shown.Count - 1
                Dim s As Series = shown(si)
                Dim o As New BarDrawOptions With {.Color = ColorOf(si, s.View)}
                RaiseEvent CustomDrawSeries(Me, New CustomDrawSeriesEventArgs(s, o))
                Dim last As PointF = PointF.Empty
                For Each p As SeriesPoint In s.Points.Where(inRange)
                    Dim i As Integer = args.IndexOf(p.Argument)
                    Dim v As Double = If(p.Values.Length > 0, p.Values(0), 0)
                    ' XY series never get labels here, and lines get no markers, although
                    ' Label.Visible and the marker options default to True. DevExpress draws both
                    ' when they are visible.
                    If TypeOf s.View Is BarSeriesView Then
                        Dim w As Single = CSng(slot * 0.8 / If(stacked, 1, Math.Max(1, bars.Count)))
                        Dim x As Single = CSng(plot.Left + i * slot + slot * 0.1 + If(stacked, 0, bars.IndexOf(s) * w))
                        Dim b0 As Double = If(stacked AndAlso base.ContainsKey(p.Argument & Math.Sign(v)), base(p.Argument & Math.Sign(v)), 0)
                        If stacked Then base(p.Argument & Math.Sign(v)) = b0 + v
                        Dim y1 As Single = yOf(b0 + v), y0 As Single = yOf(b0)
                        Dim r As New RectangleF(x, Math.Min(y0, y1), w, Math.Max(1, Math.Abs(y0 - y1)))
                        Using b As New SolidBrush(o.Color)
                            g.FillRectangle(b, r)
                        End Using
                        _hits.Add(Tuple.Create(r, s, p))
                    Else
                        Dim pt As New PointF(plot.Left + i * slot + slot / 2, yOf(v))
                        Using pen As New Pen(o.Color, 2)
                            If Not last.IsEmpty Then g.DrawLine(pen, last, pt)
                        End Using
                        last = pt
                        _hits.Add(Tuple.Create(New RectangleF(pt.X - 4, pt.Y - 4, 8, 8), s, p))
                    End If
                Next
            Next
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim hit = _hits.FirstOrDefault(Function(h) h.Item1.Contains(e.Location))
            Dim p As SeriesPoint = If(hit Is Nothing, Nothing, hit.Item3)
            If p Is _hotPoint Then Exit Sub
            _hotPoint = p
            RaiseEvent ObjectHotTracked(Me, New HotTrackEventArgs(If(hit Is Nothing, Nothing, hit.Item2), p))
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraCharts.Printing

    Public Enum PrintSizeMode
        None
        Stretch
        Zoom
    End Enum

End Namespace
