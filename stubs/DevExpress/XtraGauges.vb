' Stand-in for DevExpress.XtraGauges (DevExpress WinForms): a gauge control holding state
' indicator gauges, drawn plainly as a traffic light lit by StateIndex.
Imports System.Collections.ObjectModel

Namespace DevExpress.XtraGauges.Base
    ''' <summary>
    ''' Gives the DevExpress gauge types just enough shape for gauge setup code to compile, and has
    ''' GaugeControl paint each state indicator as a plain three-lamp traffic light.
    ''' </summary>
    Public Interface IGauge
        Property Name As String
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
End Namespace

Namespace DevExpress.XtraGauges.Core.Model
    Public Enum StateIndicatorShapeType
        [Default]
        TrafficLight1
        TrafficLight2
        TrafficLight3
        TrafficLight4
    End Enum

    Public Interface IIndicatorState
        Property Name As String
        Property ShapeType As StateIndicatorShapeType
    End Interface

    Public Class IndicatorState
        Implements IIndicatorState

        Public Property Name As String = "" Implements IIndicatorState.Name
        Public Property ShapeType As StateIndicatorShapeType Implements IIndicatorState.ShapeType
    End Class
End Namespace

Namespace DevExpress.XtraGauges.Win.Gauges.State
    ''' <summary>An indicator with states; StateIndex picks the one shown.</summary>
    Public Class StateIndicatorComponent
        Implements ISupportInitialize

        Private mStateIndex As Integer

        Public Property Name As String = ""
        Public Property Center As Core.Base.PointF2D
        Public Property Size As SizeF
        Public ReadOnly Property States As New IndicatorStateCollection
        Friend Event Changed As EventHandler

        Public Property StateIndex As Integer
            Get
                Return mStateIndex
            End Get
            Set(value As Integer)
                mStateIndex = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class IndicatorStateCollection
        Inherits Collection(Of Core.Model.IIndicatorState)

        Public Sub AddRange(states As Core.Model.IIndicatorState())
            For Each st In states
                Add(st)
            Next
        End Sub
    End Class

    Public Class IndicatorCollection
        Inherits Collection(Of StateIndicatorComponent)

        Public Sub AddRange(items As StateIndicatorComponent())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    Public Class StateIndicatorGauge
        Implements Base.IGauge, ISupportInitialize

        Public Property Name As String = "" Implements Base.IGauge.Name
        Public Property Bounds As Rectangle
        Public ReadOnly Property Indicators As New IndicatorCollection

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGauges.Win
    Public Class GaugeCollection
        Inherits Collection(Of Base.IGauge)

        Public Sub AddRange(gauges As Base.IGauge())
            For Each g In gauges
                Add(g)
            Next
        End Sub
    End Class

    ''' <summary>Draws each state indicator gauge as a traffic light: of its indicator's states,
    ''' TrafficLight1 is dark, 2 red, 3 amber and 4 green; the state at StateIndex is lit.</summary>
    Public Class GaugeControl
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public ReadOnly Property Gauges As New GaugeCollection
        Public Property AutoLayout As Boolean = True
        Public Property BorderStyle As DevExpress.XtraEditors.Controls.BorderStyles

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each g In Gauges.OfType(Of Gauges.State.StateIndicatorGauge)()
                Dim r = If(g.Bounds.IsEmpty OrElse AutoLayout, ClientRectangle, g.Bounds)
                For Each ind In g.Indicators
                    Dim shape = Core.Model.StateIndicatorShapeType.TrafficLight1
                    If ind.StateIndex >= 0 AndAlso ind.StateIndex < ind.States.Count Then shape = ind.States(ind.StateIndex).ShapeType
                    Dim d = Math.Min(r.Width, r.Height) \ 3
                    Dim colors = {Color.Red, Color.Orange, Color.LimeGreen}
                    ' Shape values run from Default 0 to TrafficLight4 4, so subtracting 2 maps
                    ' TrafficLight2, 3 and 4 to lamps 0, 1 and 2 (red, orange, green). Default and
                    ' TrafficLight1 give -2 and -1, which light no lamp. An out-of-range
                    ' StateIndex falls back to TrafficLight1, so every lamp stays dark.
                    Dim lit = CInt(shape) - 2
                    e.Graphics.FillRectangle(Brushes.DimGray, r.X + (r.Width - d - 6) \ 2, r.Y, d + 6, d * 3)
                    For i = 0 To 2
                        Using b As New SolidBrush(If(i = lit, colors(i), Color.FromArgb(60, 60, 60)))
                            e.Graphics.FillEllipse(b, r.X + (r.Width - d) \ 2, r.Y + i * d + 1, d - 2, d - 2)
                        End Using
                    Next
                Next
            Next
        End Sub
    End Class
End Namespace
