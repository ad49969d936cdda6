' Stand-in for DevExpress.XtraCharts (DevExpress WinForms): a chart control that draws its series'
' points plainly (bars, or a filled area/line for those view types) with the title on top.
Imports System.Collections.ObjectModel

Namespace DevExpress.XtraCharts

    Public Enum ViewType
        Bar
        StackedBar
        FullStackedBar
        Pie
        Doughnut
        Point
        Line
        StepLine
        Spline
        Area
        StackedArea
        FullStackedArea
    End Enum

    Public Enum PointView
        Argument
        Values
        ArgumentAndValues
        SeriesName
        Undefined
    End Enum

    Public Enum NumericFormat
        General
        Scientific
        Currency
        FixedPoint
        Number
        Percent
    End Enum

    Public Class NumericOptions
        Public Property Format As NumericFormat = NumericFormat.General
        Public Property Precision As Integer = 2

        Friend Function FormatValue(v As Double) As String
            Select Case Format
                Case NumericFormat.Currency : Return v.ToString("C" & Precision)
                Case NumericFormat.FixedPoint : Return v.ToString("F" & Precision)
                Case NumericFormat.Number : Return v.ToString("N" & Precision)
                Case NumericFormat.Percent : Return v.ToString("P" & Precision)
                Case NumericFormat.Scientific : Return v.ToString("E" & Precision)
                Case Else : Return v.ToString()
            End Select
        End Function
    End Class

    Public Class PointOptions
        Public Property PointView As PointView = PointView.Values
        Public ReadOnly Property ValueNumericOptions As New NumericOptions
    End Class

    Public Class SeriesViewBase
        Implements ISupportInitialize

        Public Property Color As Color = Color.Empty

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LineSeriesView
        Inherits SeriesViewBase
    End Class

    Public Class SeriesLabelBase
        Implements ISupportInitialize

        Public Property Visible As Boolean = True

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PointSeriesLabel
        Inherits SeriesLabelBase

        Public Property LineVisible As Boolean
    End Class

    Public Class SeriesPoint
        Public Sub New(argument As Object, ParamArray values As Object())
            Me.Argument = If(argument, "").ToString()
            Me.Values = values.Select(Function(v) If(v Is Nothing OrElse IsDBNull(v), 0.0, Convert.ToDouble(v))).ToArray()
        End Sub

        Public ReadOnly Property Argument As String
        Public ReadOnly Property Values As Double()
    End Class

    Public Class SeriesPointCollection
        Inherits Collection(Of SeriesPoint)
    End Class

    Public Class Series
        Public Sub New()
        End Sub

        Public Sub New(name As String, viewType As ViewType)
            Me.Name = name
            Me.ViewType = viewType
        End Sub

        Public Property Name As String = ""
        Public Property ViewType As ViewType
        Public Property View As New SeriesViewBase
        Public Property Label As SeriesLabelBase
        Public ReadOnly Property Points As New SeriesPointCollection
        Public ReadOnly Property PointOptions As New PointOptions
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)

        Friend Event Changed As EventHandler

        Public Sub AddRange(series As Series())
            For Each s In series
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ChartTitle
        Public Property Text As String = ""
        Public Property Font As Font
        Public Property Visible As Boolean = True
    End Class

    Public Class ChartTitleCollection
        Inherits Collection(Of ChartTitle)

        Public Sub AddRange(titles As ChartTitle())
            For Each t In titles
                Add(t)
            Next
        End Sub
    End Class

    Public Class Legend
        Public Property Visible As Boolean = True
    End Class

    Public Class SeriesTemplate
        Public Property Label As SeriesLabelBase
        Public Property View As SeriesViewBase
    End Class

    Public Class ChartControl
        Inherits Control
        Implements ISupportInitialize

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            ' Only adding or clearing series repaints the chart here, so points added to a series
            ' already shown wait for the next repaint, while DevExpress redraws whenever a series'
            ' points change.
            AddHandler Series.Changed, Sub() Invalidate()
        End Sub

        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property Titles As New ChartTitleCollection
        ''' <summary>
        ''' Legend.Visible is kept, but this stub never draws a legend, unlike DevExpress, which
        ''' shows one for the series.
        ''' </summary>
        Public ReadOnly Property Legend As New Legend
        Public ReadOnly Property SeriesTemplate As New SeriesTemplate
        Public Property AppearanceNameSerializable As String = ""
        ''' <summary>
        ''' The palette settings change nothing here: each series is painted in its View.Color or
        ''' else steel blue, while DevExpress colours series from the named palette.
        ''' </summary>
        Public Property PaletteName As String = ""
        Public Property PaletteBaseColorNumber As Integer

        Public Property SeriesSerializable As Series()
            Get
                Return Series.ToArray()
            End Get
            Set(value As Series())
                Series.Clear()
                If value IsNot Nothing Then Series.AddRange(value)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>Draws the title and each series' points: bars, or a filled polygon for area views
        ''' and a polyline for line views, with the argument under each point.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim top = 4
            For Each t In Titles.Where(Function(x) x.Visible AndAlso x.Text <> "")
                Dim f = If(t.Font, Font)
                Dim sz = TextRenderer.MeasureText(t.Text, f)
                TextRenderer.DrawText(g, t.Text, f, New Rectangle(0, top, Width, sz.Height), Color.Black, TextFormatFlags.HorizontalCenter)
                top += sz.Height + 4
            Next
            Dim area As New Rectangle(50, top + 6, Math.Max(10, Width - 70), Math.Max(10, Height - top - 40))
            Dim allPoints = Series.SelectMany(Function(s) s.Points).ToList()
            If allPoints.Count = 0 Then Return
            ' The value axis always runs from zero to the largest first value of any point (at
            ' least 1), and only each point's first value is drawn, while DevExpress fits its axes
            ' to the data.
            Dim max = Math.Max(1.0, allPoints.Max(Function(p) If(p.Values.Length > 0, p.Values(0), 0.0)))
            g.DrawLine(Pens.Gray, area.Left, area.Bottom, area.Right, area.Bottom)
            g.DrawLine(Pens.Gray, area.Left, area.Top, area.Left, area.Bottom)
            TextRenderer.DrawText(g, max.ToString("0.##"), Font, New Point(2, area.Top - 6), Color.Gray)
            For si = 0 To Series.Count - 1
                Dim s = Series(si)
                Dim n = s.Points.Count
                If n = 0 Then Continue For
                Dim color = If(s.View IsNot Nothing AndAlso Not s.View.Color.IsEmpty, s.View.Color, Drawing.Color.SteelBlue)
                Dim stepW = area.Width / CSng(n)
                Dim pts As New List(Of PointF)
                For i = 0 To n - 1
                    Dim p = s.Points(i)
                    Dim v = If(p.Values.Length > 0, p.Values(0), 0.0)
                    Dim h = CSng(v / max * area.Height)
                    Dim x = area.Left + stepW * i
                    pts.Add(New PointF(x + stepW / 2, area.Bottom - h))
                    ' Pie, doughnut, point and stacked views all come out as plain bars here, with
                    ' later series drawn over earlier ones, unlike DevExpress, which draws slices,
                    ' markers and stacks.
                    If s.ViewType <> ViewType.Area AndAlso s.ViewType <> ViewType.StackedArea AndAlso s.ViewType <> ViewType.FullStackedArea AndAlso
                       s.ViewType <> ViewType.Line AndAlso s.ViewType <> ViewType.Spline AndAlso s.ViewType <> ViewType.StepLine Then
                        Using b As New SolidBrush(color)
                            g.FillRectangle(b, x + stepW * 0.15F, area.Bottom - h, stepW * 0.7F, h)
                        End Using
                    End If
                    ' Only the formatted value is written, even for ArgumentAndValues, and
                    ' Label.Visible is not read, while DevExpress labels ArgumentAndValues with
                    ' both.
                    Dim label = If(s.PointOptions.PointView = PointView.ArgumentAndValues OrElse s.PointOptions.PointView = PointView.Values, s.PointOptions.ValueNumericOptions.FormatValue(v), "")
                    If label <> "" Then TextRenderer.DrawText(g, label, Font, New Rectangle(CInt(x), CInt(area.Bottom - h) - 16, CInt(stepW), 14), Drawing.Color.Black, TextFormatFlags.HorizontalCenter)
                    TextRenderer.DrawText(g, p.Argument, Font, New Rectangle(CInt(x), area.Bottom + 2, CInt(stepW), 28), Drawing.Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.WordBreak)
                Next
                If s.ViewType = ViewType.Area OrElse s.ViewType = ViewType.StackedArea OrElse s.ViewType = ViewType.FullStackedArea Then
                    Dim poly As New List(Of PointF)(pts)
                    poly.Add(New PointF(pts.Last().X, area.Bottom))
                    poly.Insert(0, New PointF(pts.First().X, area.Bottom))
                    Using b As New SolidBrush(Drawing.Color.FromArgb(160, color))
                        g.FillPolygon(b, poly.ToArray())
                    End Using
                ElseIf (s.ViewType = ViewType.Line OrElse s.ViewType = ViewType.Spline OrElse s.ViewType = ViewType.StepLine) AndAlso pts.Count > 1 Then
                    Using pen As New Pen(color, 2)
                        g.DrawLines(pen, pts.ToArray())
                    End Using
                End If
            Next
        End Sub
    End Class
End Namespace
