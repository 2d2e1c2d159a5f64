' Stand-in for DevExpress.XtraGauges (DevExpress WinForms gauges): keeps the circular gauges, their scales and
' values, and draws each scale plainly as an arc with its needle and value.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraGauges.Core.Model

Namespace DevExpress.XtraGauges.Base

    Public Interface IGauge
        Property Bounds As Rectangle
        Sub Draw(g As Graphics)
    End Interface

End Namespace

Namespace DevExpress.XtraGauges.Core.Base

    Public Structure PointF2D
        Public Sub New(x As Single, y As Single)
            Me.X = x
            Me.Y = y
        End Sub

        Public Property X As Single
        Public Property Y As Single
    End Structure

    Public Structure FactorF2D
        Public Sub New(xFactor As Single, yFactor As Single)
            Me.XFactor = xFactor
            Me.YFactor = yFactor
        End Sub

        Public Property XFactor As Single
        Public Property YFactor As Single
    End Structure

End Namespace

Namespace DevExpress.XtraGauges.Core.Drawing

    Public Class OpacityShader
        Public Sub New(data As String)
            Me.Data = data
        End Sub

        Public ReadOnly Property Data As String
    End Class

    Public Class SolidBrushObject
        Public Sub New(data As String)
            Me.Data = data
        End Sub

        Public ReadOnly Property Data As String
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Core.Model

    Public Enum TickmarkShapeType
        Style8
        Style9
        Style20
        Style21
    End Enum

    Public Enum BackgroundLayerShapeType
        CircularQuarter3
        CircularQuarter4
        Style32
    End Enum

    Public Enum LabelOrientation
        Parallel
        FromCenter
        LeftToRight
    End Enum

    Public Enum NeedleShapeType
        Style4
        Style8
    End Enum

    Public Enum EffectLayerShapeType
        Style3
    End Enum

End Namespace

Namespace DevExpress.XtraGauges.Win

    Public Class GaugeCollection
        Inherits ObjectModel.Collection(Of Base.IGauge)

        Public Sub AddRange(gauges As Base.IGauge())
            For Each g As Base.IGauge In gauges
                Add(g)
            Next
        End Sub
    End Class

    Public Class GaugeControl
        Inherits System.Windows.Forms.Control
        Implements ISupportInitialize

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property AutoLayout As Boolean
        Public Property BorderStyle As BorderStyles
        Public ReadOnly Property Gauges As New GaugeCollection

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            For Each g As Base.IGauge In Gauges
                ' With AutoLayout on, this stub gives every gauge the whole client area, so
                ' several gauges are drawn on top of one another. DevExpress instead arranges the
                ' gauges side by side within the control.
                If AutoLayout OrElse g.Bounds.IsEmpty Then g.Bounds = ClientRectangle
                g.Draw(e.Graphics)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Win.Gauges.Circular

    Public Class TickmarkOptions
        Public Property FormatString As String = "{0}"
        Public Property ShapeOffset As Single
        Public Property ShapeScale As FactorF2D
        Public Property ShapeType As TickmarkShapeType
        Public Property TextOffset As Single
        Public Property TextOrientation As LabelOrientation
    End Class

    Public Class TickmarkTextAppearance
        Public Property Font As Font
        Public Property TextBrush As SolidBrushObject
    End Class

    Public Class ArcScaleComponent
        Implements ISupportInitialize
        Public Property Name As String
        Public ReadOnly Property AppearanceTickmarkText As New TickmarkTextAppearance
        Public Property Center As PointF2D
        Public Property StartAngle As Single = -240
        Public Property EndAngle As Single = 60
        Public Property MajorTickCount As Integer = 5
        Public ReadOnly Property MajorTickmark As New TickmarkOptions
        Public Property MinorTickCount As Integer
        Public ReadOnly Property MinorTickmark As New TickmarkOptions
        Public Property MinValue As Single
        Public Property MaxValue As Single = 100
        Public Property RadiusX As Single = 100
        Public Property RadiusY As Single = 100
        Public Property Value As Single

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ArcScaleLayer
        Implements ISupportInitialize
        Public Property Name As String
        Public Property ArcScale As ArcScaleComponent
        Public Property ZOrder As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ArcScaleBackgroundLayerComponent
        Inherits ArcScaleLayer
        Public Property ScaleCenterPos As PointF2D
        Public Property ShapeType As BackgroundLayerShapeType
        Public Property Size As SizeF
    End Class

    Public Class ArcScaleEffectLayerComponent
        Inherits ArcScaleLayer
        Public Property Shader As OpacityShader
        Public Property ShapeType As EffectLayerShapeType
        Public Property Size As SizeF
    End Class

    Public Class ArcScaleNeedleComponent
        Inherits ArcScaleLayer
        Public Property StartOffset As Single
        Public Property EndOffset As Single
        Public Property ShapeType As NeedleShapeType
    End Class

    Public Class GaugeItemCollection(Of T)
        Inherits ObjectModel.Collection(Of T)

        Public Sub AddRange(items As T())
            For Each i As T In items
                Add(i)
            Next
        End Sub
    End Class

    ' A round gauge: each scale drawn as an arc from StartAngle to EndAngle, a needle at its Value.
    Public Class CircularGauge
        Implements Base.IGauge, ISupportInitialize

        Public Property Name As String
        Public Property Bounds As Rectangle Implements Base.IGauge.Bounds
        Public ReadOnly Property Scales As New GaugeItemCollection(Of ArcScaleComponent)
        Public ReadOnly Property Needles As New GaugeItemCollection(Of ArcScaleNeedleComponent)
        Public ReadOnly Property BackgroundLayers As New GaugeItemCollection(Of ArcScaleBackgroundLayerComponent)
        Public ReadOnly Property EffectLayers As New GaugeItemCollection(Of ArcScaleEffectLayerComponent)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' This stub ignores Center, RadiusX and RadiusY, the minor ticks and tick shapes, and the
        ''' Needles, BackgroundLayers and EffectLayers collections. For each scale it draws a circle
        ''' fitted to Bounds and one needle. DevExpress draws each component from its own settings.
        ''' </summary>
        Public Sub Draw(g As Graphics) Implements Base.IGauge.Draw
            Dim d As Integer = Math.Min(Bounds.Width, Bounds.Height) - 10
            If d <= 0 Then Exit Sub
            Dim r As New Rectangle(Bounds.X + (Bounds.Width - d) \ 2, Bounds.Y + (Bounds.Height - d) \ 2, d, d)
            Dim c As New PointF(r.X + d / 2.0F, r.Y + d / 2.0F)
            For Each s As ArcScaleComponent In Scales
                g.DrawArc(Pens.Gray, r, s.StartAngle, s.EndAngle - s.StartAngle)
                Dim span As Single = Math.Max(1, s.MaxValue - s.MinValue)
                For k As Integer = 0 To Math.Max(1, s.MajorTickCount) - 1
                    Dim v As Single = s.MinValue + span * k / Math.Max(1, s.MajorTickCount - 1)
                    Dim a As Double = (s.StartAngle + (s.EndAngle - s.StartAngle) * (v - s.MinValue) / span) * Math.PI / 180
                    Dim t As New PointF(CSng(c.X + Math.Cos(a) * d * 0.4 - 8), CSng(c.Y + Math.Sin(a) * d * 0.4 - 6))
                    g.DrawString(String.Format(s.MajorTickmark.FormatString, v), SystemFonts.DefaultFont, Brushes.Black, t)
                Next
                Dim val As Single = Math.Max(s.MinValue, Math.Min(s.MaxValue, s.Value))
                Dim na As Double = (s.StartAngle + (s.EndAngle - s.StartAngle) * (val - s.MinValue) / span) * Math.PI / 180
                Using p As New Pen(Color.Firebrick, 3)
                    g.DrawLine(p, c, New PointF(CSng(c.X + Math.Cos(na) * d * 0.45), CSng(c.Y + Math.Sin(na) * d * 0.45)))
                End Using
                g.DrawString(s.Value.ToString("0.##"), SystemFonts.DefaultFont, Brushes.Black, c.X - 12, c.Y + d / 5.0F)
            Next
        End Sub
    End Class

End Namespace
