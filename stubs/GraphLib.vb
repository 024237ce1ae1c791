' Stand-in for GraphLib (PlotterGraphPaneEx): a chart control that draws sample series over a gradient
' background with a grid and axis labels.
Imports System.Drawing.Drawing2D

Namespace GraphLib

    Public Structure cPoint
        Public x As Single
        Public y As Single
    End Structure

    Public Delegate Function XAxisLabelRenderer(s As DataSource, idx As Integer) As String
    Public Delegate Function YAxisLabelRenderer(s As DataSource, value As Single) As String

    ''' <summary>One series: its samples, colour and vertical display range.</summary>
    Public Class DataSource
        Private _samples As cPoint() = {}
        Friend YD0 As Single = -1, YD1 As Single = 1, GridY As Single = 0.5

        Public Property Name As String = ""
        Public Property GraphColor As Color = Color.Green
        Public Property AutoScaleX As Boolean
        Public Property AutoScaleY As Boolean
        Public Property OnRenderXAxisLabel As XAxisLabelRenderer
        Public Property OnRenderYAxisLabel As YAxisLabelRenderer

        Public ReadOnly Property Samples As cPoint()
            Get
                Return _samples
            End Get
        End Property

        ''' <summary>The number of samples; the ones kept keep their values.</summary>
        Public Property Length As Integer
            Get
                Return _samples.Length
            End Get
            Set(value As Integer)
                ReDim Preserve _samples(value - 1)
            End Set
        End Property

        Public Sub SetDisplayRangeY(y0 As Single, y1 As Single)
            YD0 = y0 : YD1 = y1
        End Sub

        Public Sub SetGridDistanceY(d As Single)
            GridY = d
        End Sub
    End Class

    Public Class PlotterGraphPaneEx
        Inherits UserControl

        Public Enum LayoutMode
            NORMAL
        End Enum

        Public ReadOnly Property Sources As New List(Of DataSource)
        Public Shadows Property layout As LayoutMode = LayoutMode.NORMAL
        Public Property smoothing As SmoothingMode = SmoothingMode.None
        Public Property hasMovingGrid As Boolean
        Public Property BgndColorTop As Color = Color.White
        Public Property BgndColorBot As Color = Color.LightGray
        Public Property MinorGridColor As Color = Color.Gray
        Public Property MajorGridColor As Color = Color.DarkGray
        Public Property GraphBoxColor As Color = Color.Black
        ' The horizontal display range (XD0..XD1 as set, CurXD0..CurXD1 as drawn) and its grid step.
        Public Property XD0 As Single = 0
        Public Property XD1 As Single = 100
        Public Property CurXD0 As Single = 0
        Public Property CurXD1 As Single = 100
        Public Property grid_distance_x As Single = 10

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public Property useDoubleBuffer As Boolean
            Get
                Return DoubleBuffered
            End Get
            Set(value As Boolean)
                DoubleBuffered = value
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            If Width < 2 OrElse Height < 2 Then Return
            Using b As New LinearGradientBrush(ClientRectangle, BgndColorTop, BgndColorBot, LinearGradientMode.Vertical)
                g.FillRectangle(b, ClientRectangle)
            End Using
            If Sources.Count = 0 Then Return
            Dim s0 = Sources(0)
            Dim x0 = CurXD0, x1 = CurXD1, y0 = s0.YD0, y1 = s0.YD1
            If s0.AutoScaleX Then Range(s0, True, x0, x1)
            If s0.AutoScaleY Then Range(s0, False, y0, y1)
            If x1 <= x0 OrElse y1 <= y0 Then Return

            ' The y labels are the first source's, one at each of its major grid lines.
            Dim yTicks = Ticks(y0, y1, s0.GridY)
            Dim yLabels = yTicks.Select(Function(v) If(s0.OnRenderYAxisLabel Is Nothing, v.ToString(), s0.OnRenderYAxisLabel.Invoke(s0, v))).ToList()
            Dim left = 4 + CInt(yLabels.Select(Function(t) g.MeasureString(t, Font).Width).DefaultIfEmpty(0).Max())
            Dim box As New Rectangle(left, Font.Height \ 2, Width - left - 8, Height - Font.Height * 2)
            If box.Width < 2 OrElse box.Height < 2 Then Return
            Dim px As Func(Of Single, Single) = Function(v) box.Left + (v - x0) / (x1 - x0) * box.Width
            Dim py As Func(Of Single, Single) = Function(v) box.Bottom - (v - y0) / (y1 - y0) * box.Height

            ' Minor grid lines halfway between the major ones.
            Using minor As New Pen(MinorGridColor) With {.DashStyle = DashStyle.Dot}, major As New Pen(MajorGridColor)
                For Each v In Ticks(x0 - grid_distance_x / 2, x1, grid_distance_x)
                    Dim p = px(v + grid_distance_x / 2)
                    If p > box.Left AndAlso p < box.Right Then g.DrawLine(minor, p, box.Top, p, box.Bottom)
                Next
                For Each v In Ticks(y0 - s0.GridY / 2, y1, s0.GridY)
                    Dim p = py(v + s0.GridY / 2)
                    If p > box.Top AndAlso p < box.Bottom Then g.DrawLine(minor, box.Left, p, box.Right, p)
                Next
                For Each v In Ticks(x0, x1, grid_distance_x)
                    g.DrawLine(major, px(v), box.Top, px(v), box.Bottom)
                Next
                For Each v In yTicks
                    g.DrawLine(major, box.Left, py(v), box.Right, py(v))
                Next
            End Using

            Using tb As New SolidBrush(ForeColor)
                For i = 0 To yTicks.Count - 1
                    Dim sz = g.MeasureString(yLabels(i), Font)
                    g.DrawString(yLabels(i), Font, tb, left - 2 - sz.Width, py(yTicks(i)) - sz.Height / 2)
                Next
                ' The x labels go under the first source's samples (or under the grid lines without a
                ' renderer), skipping any that would overlap one already drawn.
                Dim used As New List(Of RectangleF)
                Dim count = If(s0.OnRenderXAxisLabel Is Nothing, 0, s0.Length)
                Dim xTicks = Ticks(x0, x1, grid_distance_x)
                For i = 0 To If(count > 0, count, xTicks.Count) - 1
                    Dim v = If(count > 0, s0.Samples(i).x, xTicks(i))
                    If v < x0 OrElse v > x1 Then Continue For
                    Dim t = If(count > 0, s0.OnRenderXAxisLabel.Invoke(s0, i), v.ToString())
                    Dim sz = g.MeasureString(t, Font)
                    Dim r As New RectangleF(Math.Max(0, Math.Min(px(v) - sz.Width / 2, Width - sz.Width)), box.Bottom + 2, sz.Width, sz.Height)
                    If used.Any(Function(u) u.IntersectsWith(r)) Then Continue For
                    used.Add(RectangleF.Inflate(r, 4, 0))
                    g.DrawString(t, Font, tb, r.Location)
                Next
            End Using

            g.SmoothingMode = smoothing
            g.SetClip(box)
            Dim nameY = box.Top + 2
            For Each s In Sources
                Dim sy0 = s.YD0, sy1 = s.YD1
                If s.AutoScaleY Then Range(s, False, sy0, sy1)
                Dim pts = s.Samples.Select(Function(p) New PointF(px(p.x), box.Bottom - (p.y - sy0) / (sy1 - sy0) * box.Height)).ToArray()
                Using pen As New Pen(s.GraphColor, 1.5F), nb As New SolidBrush(s.GraphColor)
                    If pts.Length > 1 Then g.DrawLines(pen, pts)
                    g.DrawString(s.Name, Font, nb, box.Left + 2, nameY)
                End Using
                nameY += Font.Height
            Next
            g.ResetClip()
            g.SmoothingMode = SmoothingMode.None
            Using p As New Pen(GraphBoxColor)
                g.DrawRectangle(p, box)
            End Using
        End Sub

        ''' <summary>The multiples of step from v0 to v1.</summary>
        Private Shared Function Ticks(v0 As Single, v1 As Single, [step] As Single) As List(Of Single)
            Dim l As New List(Of Single)
            If [step] <= 0 OrElse v1 <= v0 Then Return l
            For k = Math.Ceiling(v0 / [step]) To Math.Floor(v1 / [step])
                l.Add(CSng(k * [step]))
            Next
            Return l
        End Function

        ''' <summary>The smallest and largest x (or y) of the source's samples, when it has a spread.</summary>
        Private Shared Sub Range(s As DataSource, x As Boolean, ByRef v0 As Single, ByRef v1 As Single)
            If s.Length = 0 Then Return
            Dim vs = s.Samples.Select(Function(p) If(x, p.x, p.y))
            If vs.Max() > vs.Min() Then v0 = vs.Min() : v1 = vs.Max()
        End Sub
    End Class

End Namespace
