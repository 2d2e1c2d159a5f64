' Stand-in for SoftwareFX.ChartFX.Lite (ChartFX Lite chart control): keeps the values, legends and settings the
' code gives it between OpenData and CloseData and draws them plainly as bars or a pie.
Namespace SoftwareFX.ChartFX.Lite

    Public Enum COD
        Values = 1
    End Enum

    Public Enum Gallery
        Lines = 1
        Bar = 2
        Area = 3
        Scatter = 4
        Pie = 5
    End Enum

    Public Enum Stacked
        No = 0
        Normal = 1
        Stacked100 = 2
    End Enum

    <Flags()>
    Public Enum ClearDataFlag
        None = 0
        Values = 1
        AllData = &H4000000
    End Enum

    Public Enum BorderType
        None = 0
        Raised = 1
        Sunken = 2
    End Enum

    <Flags()>
    Public Enum ChartGrid
        None = 0
        Horz = 1
        Vert = 2
    End Enum

    Public Class DefaultBorder
        Public Sub New(type As BorderType, color As Color)
            Me.Type = type
            Me.Color = color
        End Sub

        Public ReadOnly Property Type As BorderType
        Public ReadOnly Property Color As Color
    End Class

    Public Class AxisGrid
        Public Property Color As Color
        Public Property Style As Drawing2D.DashStyle
    End Class

    Public Class ValueFormat
        Public Property Decimals As Integer = 2
    End Class

    Public Class Axis
        Public Property Gridlines As Boolean
        Public ReadOnly Property Grid As New AxisGrid
        Public ReadOnly Property LabelsFormat As New ValueFormat
    End Class

    Public Class SeriesAttributes
        Public Property Color As Color = Color.Empty
    End Class

    ' Named after ChartFX's indexed properties: Value(series, point), Legend(point), SerLeg(series).
    Public Class Chart
        Inherits System.Windows.Forms.Control

        Private _values(,) As Double = New Double(-1, -1) {}
        Private ReadOnly _legend As New Dictionary(Of Integer, String)
        Private ReadOnly _serLeg As New Dictionary(Of Integer, String)
        Private ReadOnly _series As New Dictionary(Of Integer, SeriesAttributes)
        Private Shared ReadOnly Colors As Color() = {Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.IndianRed, Color.MediumPurple, Color.Goldenrod}

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public Property Border As Boolean
        Public Property BorderObject As DefaultBorder
        Public Property BorderStyle As BorderStyle
        Public Property Chart3D As Boolean
        Public Property Gallery As Gallery = Gallery.Bar
        Public Property Grid As ChartGrid
        Public Property LegendBox As Boolean
        Public Property PointLabels As Boolean
        Public Property SerLegBox As Boolean
        Public Property Stacked As Stacked
        Public Property ToolBar As Boolean

        Public Property NSeries As Integer
            Get
                Return _values.GetLength(0)
            End Get
            Set(value As Integer)
                Resize(value, NValues)
            End Set
        End Property

        Public Property NValues As Integer
            Get
                Return _values.GetLength(1)
            End Get
            Set(value As Integer)
                Resize(NSeries, value)
            End Set
        End Property

        Public Property Value(series As Integer, point As Integer) As Double
            Get
                Return _values(series, point)
            End Get
            Set(v As Double)
                _values(series, point) = v
            End Set
        End Property

        Public Property Legend(point As Integer) As String
            Get
                Dim s As String = Nothing
                Return If(_legend.TryGetValue(point, s), s, "")
            End Get
            Set(value As String)
                _legend(point) = value
            End Set
        End Property

        Public Property SerLeg(series As Integer) As String
            Get
                Dim s As String = Nothing
                Return If(_serLeg.TryGetValue(series, s), s, "")
            End Get
            Set(value As String)
                _serLeg(series) = value
            End Set
        End Property

        Public ReadOnly Property Series(index As Integer) As SeriesAttributes
            Get
                If Not _series.ContainsKey(index) Then _series(index) = New SeriesAttributes
                Return _series(index)
            End Get
        End Property

        Private Sub Resize(nSeries As Integer, nValues As Integer)
            Dim v(Math.Max(0, nSeries) - 1, Math.Max(0, nValues) - 1) As Double
            For s As Integer = 0 To Math.Min(nSeries, _values.GetLength(0)) - 1
                For p As Integer = 0 To Math.Min(nValues, _values.GetLength(1)) - 1
                    v(s, p) = _values(s, p)
                Next
            Next
            _values = v
        End Sub

        Public Sub OpenData(kind As COD, nSeries As Integer, nValues As Integer)
            _values = New Double(Math.Max(0, nSeries) - 1, Math.Max(0, nValues) - 1) {}
        End Sub

        Public Sub CloseData(kind As COD)
            Invalidate()
        End Sub

        ''' <summary>
        ''' The flag is ignored in this stub, so values, point legends and series legends are all
        ''' cleared whatever is passed; ChartFX clears only what the flag names. Colours set through
        ''' Series stay.
        ''' </summary>
        Public Sub ClearData(flag As ClearDataFlag)
            _values = New Double(-1, -1) {}
            _legend.Clear()
            _serLeg.Clear()
            Invalidate()
        End Sub

        Public Sub RecalcScale()
            Invalidate()
        End Sub

        Private Function ColorOf(i As Integer) As Color
            Dim a As SeriesAttributes = Nothing
            If _series.TryGetValue(i, a) AndAlso Not a.Color.IsEmpty Then Return a.Color
            Return Colors(i Mod Colors.Length)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim ns As Integer = NSeries, np As Integer = NValues
            If ns = 0 OrElse np = 0 Then Exit Sub
            Dim area As New Rectangle(40, 10, ClientSize.Width - 50 - If(SerLegBox, 120, 0), ClientSize.Height - 30)
            If area.Width < 10 OrElse area.Height < 10 Then Exit Sub
            If SerLegBox Then
                For s As Integer = 0 To ns - 1
                    Using b As New SolidBrush(ColorOf(s))
                        g.FillRectangle(b, area.Right + 10, 10 + s * 14, 10, 10)
                    End Using
                    g.DrawString(SerLeg(s), Font, Brushes.Black, area.Right + 24, 8 + s * 14)
                Next
            End If
            ' Every gallery other than Pie is drawn as bars here, so Lines, Area and Scatter show
            ' none of ChartFX's lines, filled areas or points. Chart3D, Grid, PointLabels,
            ' LegendBox, ToolBar and the axis gridlines are only stored.
            If Gallery = Gallery.Pie Then
                Dim total As Double = Enumerable.Range(0, np).Sum(Function(p) Math.Abs(_values(0, p)))
                If total = 0 Then Exit Sub
                Dim d As Integer = Math.Min(area.Width, area.Height)
                Dim start As Single = -90
                For p As Integer = 0 To np - 1
                    Dim sweep As Single = CSng(360 * Math.Abs(_values(0, p)) / total)
                    Using b As New SolidBrush(Colors(p Mod Colors.Length))
                        g.FillPie(b, area.X, area.Y, d, d, start, sweep)
                    End Using
                    start += sweep
                Next
                Exit Sub
            End If
            Dim max As Double = 0, min As Double = 0
            For p As Integer = 0 To np - 1
                Dim pos As Double = 0, neg As Double = 0
                For s As Integer = 0 To ns - 1
                    If Stacked = Stacked.No Then
                        max = Math.Max(max, _values(s, p)) : min = Math.Min(min, _values(s, p))
                    ElseIf _values(s, p) >= 0 Then
                        pos += _values(s, p)
                    Else
                        neg += _values(s, p)
                    End If
                Next
                max = Math.Max(max, pos) : min = Math.Min(min, neg)
            Next
            If max = min Then max = min + 1
            Dim yOf As Func(Of Double, Single) = Function(v) CSng(area.Bottom - (v - min) / (max - min) * area.Height)
            g.DrawLine(Pens.Gray, area.Left, yOf(0), area.Right, yOf(0))
            g.DrawString(max.ToString("N" & AxisY.LabelsFormat.Decimals), Font, Brushes.Black, 0, area.Top)
            Dim slot As Single = CSng(area.Width / np)
            For p As Integer = 0 To np - 1
                Dim basePos As Double = 0, baseNeg As Double = 0
                g.DrawString(Legend(p), Font, Brushes.Black, area.Left + p * slot, area.Bottom + 2)
                For s As Integer = 0 To ns - 1
                    Dim v As Double = _values(s, p)
                    Dim w As Single = If(Stacked = Stacked.No, slot * 0.8F / ns, slot * 0.8F)
                    Dim x As Single = area.Left + p * slot + slot * 0.1F + If(Stacked = Stacked.No, s * w, 0)
                    Dim b0 As Double = If(Stacked = Stacked.No, 0, If(v >= 0, basePos, baseNeg))
                    If v >= 0 Then basePos += v Else baseNeg += v
                    Dim y0 As Single = yOf(b0), y1 As Single = yOf(b0 + v)
                    Using b As New SolidBrush(ColorOf(s))
                        g.FillRectangle(b, x, Math.Min(y0, y1), w, Math.Max(1, Math.Abs(y1 - y0)))
                    End Using
                Next
            Next
        End Sub
    End Class

End Namespace
