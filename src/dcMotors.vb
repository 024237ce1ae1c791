''' <summary>
''' Keeps four rolling plots of motor values, one per pane, each with a single 25-sample source on a
''' fixed 0–10000 by 0–110 view with custom axis labels. InsertNewData pushes new values into all
''' four panes. Older samples move one slot toward the end, and their x grows by the milliseconds
''' since the previous call, so x is a sample's age and the newest sample sits at index 0 with x 0.
''' LastInsertion carries the time between calls.
''' </summary>
Public Class dcMotors
    ''' <summary>
    ''' Indexes 0 to 3 give four panes, filled in order gp1 to gp4 on load.
    ''' </summary>
    Private GraphPanes(3) As GraphLib.PlotterGraphPaneEx
    ''' <summary>
    ''' Time of the previous InsertNewData call; Nothing until the first call, which only seeds
    ''' sample 0.
    ''' </summary>
    Private LastInsertion As DateTime = Nothing
    Private Sub dcMotors_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GraphPanes(0) = gp1
        GraphPanes(1) = gp2
        GraphPanes(2) = gp3
        GraphPanes(3) = gp4

        For i% = 0 To 3
            GraphPanes(i%).Sources.Clear()
            GraphPanes(i%).Sources.Add(New GraphLib.DataSource())
            ' 25 slots is the history depth that InsertNewData shifts through.
            GraphPanes(i%).Sources(0).Length = 25
            GraphPanes(i%).layout = GraphLib.PlotterGraphPaneEx.LayoutMode.NORMAL
            GraphPanes(i%).smoothing = Drawing2D.SmoothingMode.HighQuality
            GraphPanes(i%).useDoubleBuffer = True
            GraphPanes(i%).hasMovingGrid = True
            GraphPanes(i%).BgndColorTop = Color.White
            GraphPanes(i%).BgndColorBot = System.Drawing.SystemColors.Control
            GraphPanes(i%).MinorGridColor = Color.Gray
            GraphPanes(i%).MajorGridColor = Color.DarkGreen
            GraphPanes(i%).GraphBoxColor = Color.Black
            GraphPanes(i%).Sources(0).GraphColor = Color.Green
            GraphPanes(i%).Sources(0).Name = "#" & (i% + 1).ToString()
            ' X is sample age in milliseconds, so this window spans 10 seconds with a grid line
            ' every second.
            SetDisplayRangeX(GraphPanes(i%), 0, 10000)
            SetGridDistanceX(GraphPanes(i%), 1000)
            ' The fixed range with AutoScaleY off leaves headroom above a value of 100.
            GraphPanes(i%).Sources(0).SetDisplayRangeY(0, 110)
            GraphPanes(i%).Sources(0).SetGridDistanceY(50)
            GraphPanes(i%).Sources(0).AutoScaleY = False
            GraphPanes(i%).Sources(0).OnRenderXAxisLabel = AddressOf Me.RenderXLabel
            GraphPanes(i%).Sources(0).OnRenderYAxisLabel = AddressOf Me.RenderYLabel
            GraphPanes(i%).Refresh()
        Next
    End Sub
    Public Sub SetDisplayRangeX(ByVal GraphPane As GraphLib.PlotterGraphPaneEx, ByVal x_start As Single, ByVal x_end As Single)
        GraphPane.XD0 = x_start
        GraphPane.XD1 = x_end
        ' The current view is reset to the full range, so any earlier zoom or pan is dropped.
        GraphPane.CurXD0 = GraphPane.XD0
        GraphPane.CurXD1 = GraphPane.XD1
    End Sub
    Public Sub SetGridDistanceX(ByVal GraphPane As GraphLib.PlotterGraphPaneEx, ByVal grid_dist_x_samples As Single)
        GraphPane.grid_distance_x = grid_dist_x_samples
    End Sub
    Private Function RenderXLabel(s As GraphLib.DataSource, idx As Integer) As String
        If s.AutoScaleX Then
            If idx Mod 1 = 0 Then
                Return CInt(s.Samples(idx).x).ToString
            Else
                Return ""
            End If
        End If
        Return s.Samples(idx).x.ToString()
    End Function
    Private Function RenderYLabel(s As GraphLib.DataSource, value As Single) As String
        ' One decimal place, so 50 renders as "50.0".
        Return String.Format("{0:0.0}", value)
    End Function

    Public Sub InsertNewData(ByVal Motor1 As Integer, ByVal Motor2 As Integer, ByVal Motor3 As Integer, ByVal Motor4 As Integer)
        Dim MotorPwm() As Integer = {Motor1, Motor2, Motor3, Motor4}
        For i As Integer = 0 To 3 Step 1
            Dim s As GraphLib.DataSource = GraphPanes(i).Sources(0)
            If LastInsertion = Nothing Then
                LastInsertion = Date.Now
                s.Samples(0).x = 0
                s.Samples(0).y = Motor1
            Else
                Dim dateSub As TimeSpan = Date.Now - LastInsertion
                ' Walks backward so each slot takes its neighbour's sample before that neighbour
                ' is overwritten, and the last sample falls off. For calls 200 ms apart, a sample
                ' at x 400 moves one slot down to x 600.
                For j% = s.Length - 1 To 1 Step -1
                    s.Samples(j%) = s.Samples(j% - 1)
                    s.Samples(j%).x += CSng(dateSub.TotalMilliseconds)
                Next
                s.Samples(0).x = 0   'this is the first sample
                s.Samples(0).y = MotorPwm(i) 'this is the first sample
            End If 'If LastInsertion = Nothing Then
            GraphPanes(i).Refresh()
        Next
        ' Updated after the loop so all four panes measure from the same previous call.
        LastInsertion = Date.Now

    End Sub
End Class
