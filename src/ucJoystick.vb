' A round on-screen joystick whose ball position maps to a pitch and roll pair: pixel positions
' from the mouse or from the Pitch and Roll setters all go through ChangeCoordinates, which clamps
' the point to the dial and derives the stored values through Canvas2NormalizedCoordinates.
' Normalized2CanvasCoordinates is the inverse mapping, used by the setters and on resize. Dial
' geometry (DialStart, DialSize, GaugePath) must be current before either conversion, which is why
' Resize rebuilds it before placing the ball again. The mode controls the ball's look and whether
' mouse handlers are attached, and Paint draws from the shared ptGFXCoordinates.
Partial Public Class ucJoystick
    Private GaugePath As New Drawing2D.GraphicsPath
    Private ptGFXCoordinates As Point
    Private Const BALL_SIZE = 32        'dimensione della pallina (diametro)
    Private Const BALL_MIDDLE As Integer = BALL_SIZE \ 2    'metà della pallina
    ''' <summary>
    ''' Dial diameter at scale 1; ScaleFactor multiplies it into DialSize.
    ''' </summary>
    Private DIAL_SIZE_NORMAL As Integer = 200      'dimensione fissa del diametro
    Private DialStart As Point          'angolo superiore sinistro del quadrante
    Private DialSize As Double = DIAL_SIZE_NORMAL 'dimensione effettiva del diametro modificato a runtime
    ''' <summary>
    ''' Pixels-to-units multiplier, set to 1 / ScaleFactor. With scale 2, DialSize is 400 and the
    ''' factor is 0.5, so the 200-pixel radius maps to 100 units.
    ''' </summary>
    Private PropFactor As Double = 0.5             'fattore moltipl.
    Private BallBrush As Brush = New SolidBrush(Color.Orange)
    Private BackgroundColor As Color = Color.White
    Dim _Pitch As Integer
    Dim _Roll As Integer
    Dim _ScaleFactor As Double = 1

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Resize, AddressOf ucJoystick_Resize
    End Sub

    Public Property Pitch() As Integer
        Get
            Return _Pitch
        End Get
        Set(value As Integer)
            ' The value goes through pixel space and back, so after clamping and rounding to whole
            ' pixels the stored pitch can differ from the one assigned. FromCode = True keeps
            ' JoystickChanged from firing.
            Dim ptold As Point = Normalized2CanvasCoordinates(value, _Roll)
            ChangeCoordinates(ptold.X, ptold.Y, True)
        End Set
    End Property

    Public Property Roll() As Integer
        Get
            Return _Roll
        End Get
        Set(value As Integer)
            Dim ptold As Point = Normalized2CanvasCoordinates(_Pitch, value)
            ChangeCoordinates(ptold.X, ptold.Y, True)
        End Set
    End Property

    Public Property ScaleFactor() As Double
        Get
            Return _ScaleFactor
        End Get
        Set(value As Double)
            ' Zero or negative scales are ignored, which also keeps PropFactor finite.
            If value <= 0 Then Exit Property

            DialSize = DIAL_SIZE_NORMAL * value
            PropFactor = 1 / value
            ' Rebuilds the dial at its new size and puts the ball back at the current pitch and
            ' roll.
            ucJoystick_Resize(Nothing, Nothing)
            Me.Invalidate()

            _ScaleFactor = value
        End Set
    End Property

    Enum JoystickModes
        VirtualJoystick
        JoystickDriven
        Inactive
    End Enum

    Dim _JoystickMode As JoystickModes
    Public Property JoystickMode() As JoystickModes
        Get
            Return _JoystickMode
        End Get
        Set(value As JoystickModes)
            ' The field starts at VirtualJoystick, the enum's zero value, so assigning that mode
            ' first returns here without attaching anything.
            If _JoystickMode = value Then Exit Property

            ' The old brush is released before each branch replaces it.
            BallBrush.Dispose()
            Select Case value
                Case JoystickModes.VirtualJoystick
                    BallBrush = New SolidBrush(Color.Orange)
                    BackgroundColor = Color.White
                    AddHandler Me.MouseDown, AddressOf ucJoystick_MouseDown
                    AddHandler Me.MouseMove, AddressOf ucJoystick_MouseMove
                    AddHandler Me.MouseUp, AddressOf ucJoystick_MouseUp
                Case JoystickModes.JoystickDriven
                    BallBrush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.LargeConfetti, Color.Orange, Color.Transparent)
                    BackgroundColor = Color.White
                    RemoveHandler Me.MouseDown, AddressOf ucJoystick_MouseDown
                    RemoveHandler Me.MouseMove, AddressOf ucJoystick_MouseMove
                    RemoveHandler Me.MouseUp, AddressOf ucJoystick_MouseUp
                Case JoystickModes.Inactive
                    BallBrush = New SolidBrush(Color.Transparent)
                    BackgroundColor = Color.LightGray
                    RemoveHandler Me.MouseDown, AddressOf ucJoystick_MouseDown
                    RemoveHandler Me.MouseMove, AddressOf ucJoystick_MouseMove
                    RemoveHandler Me.MouseUp, AddressOf ucJoystick_MouseUp
            End Select

            Me.Invalidate()
            _JoystickMode = value
        End Set
    End Property

    Public Delegate Sub JoystickChangedEventHandler(Pitch As Integer, Roll As Integer)
    Public Event JoystickChanged As JoystickChangedEventHandler

    Public Delegate Sub ResetRequestedEventHandler()
    Public Event ResetRequested As ResetRequestedEventHandler

    Private Declare Unicode Function LoadCursorFromFile Lib "user32.dll" Alias "LoadCursorFromFileW" (ByVal filename As String) As IntPtr
    ''' <summary>
    ''' Cursor file looked for in the application's startup folder.
    ''' </summary>
    Dim curfile As String = Application.StartupPath & "\Custom.cur"

#Region "Event Handlers"

    Private Sub ucJoystick_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' FromCode is False here, so the initial centring raises JoystickChanged with 0, 0.
        ChangeCoordinates(CInt(Me.ClientSize.Width / 2), CInt(Me.ClientSize.Height / 2), False)
    End Sub

    Private Sub ucJoystick_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        animatedCur()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The right button snaps the ball to the centre and raises JoystickChanged before
            ' ResetRequested.
            ChangeCoordinates(CInt(Me.ClientSize.Width / 2), CInt(Me.ClientSize.Height / 2), False)
            RaiseEvent ResetRequested()
        Else
            ChangeCoordinates(e.X, e.Y, False)
        End If
    End Sub

    Private Sub ucJoystick_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        ' Moves only drag the ball while the left button is held.
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        ChangeCoordinates(e.X, e.Y, False)
    End Sub

    Private Sub ucJoystick_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        ' Drops the cursor set by animatedCur on MouseDown.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ucJoystick_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        '5/9/2014 in v. 3.33 abbiamo tolto lo zoom automatico con rotella
    End Sub

    Private Sub ucJoystick_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim G As Graphics = e.Graphics

        G.Clear(BackgroundColor)

        G.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        'disegna la pallina
        G.FillEllipse(BallBrush, ptGFXCoordinates.X - BALL_MIDDLE, ptGFXCoordinates.Y - BALL_MIDDLE, BALL_SIZE, BALL_SIZE)
        ' The ball is drawn centred on ptGFXCoordinates by offsetting half its diameter.
        G.DrawEllipse(Pens.Black, ptGFXCoordinates.X - BALL_MIDDLE, ptGFXCoordinates.Y - BALL_MIDDLE, BALL_SIZE, BALL_SIZE)

        G.DrawPath(Pens.Black, GaugePath)

        G.SmoothingMode = Drawing2D.SmoothingMode.None

        Dim cap As Drawing2D.CustomLineCap
        ' Diamond outline used as the guide lines' end cap. The pen, cap and path are created on
        ' each paint and disposed at the end.
        Dim customPath As Drawing2D.GraphicsPath = New System.Drawing.Drawing2D.GraphicsPath()
        With customPath
            .AddLine(New Point(0, -5), New Point(5, 0))
            .AddLine(New Point(5, 0), New Point(0, 5))
            .AddLine(New Point(0, 5), New Point(-5, 0))
            .AddLine(New Point(-5, 0), New Point(0, -5))
        End With

        cap = New System.Drawing.Drawing2D.CustomLineCap(Nothing, customPath)
        Dim GuidePen = New Pen(Brushes.Blue, 1.5)
        GuidePen.CustomEndCap = cap
        GuidePen.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDotDot

        ' Horizontal guide from the ball to the dial's vertical axis, showing roll. The next line
        ' draws the vertical guide to the horizontal axis, showing pitch.
        G.DrawLine(GuidePen, ptGFXCoordinates, New Point(DialStart.X + DialSize / 2, ptGFXCoordinates.Y))
        G.DrawLine(GuidePen, ptGFXCoordinates, New Point(ptGFXCoordinates.X, DialStart.Y + DialSize / 2))

        G.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        GuidePen.Dispose()
        cap.Dispose()
        customPath.Dispose()

    End Sub

    ''' <summary>
    ''' Attached in the constructor rather than through Handles. ScaleFactor also calls it directly
    ''' with Nothing arguments.
    ''' </summary>
    Private Sub ucJoystick_Resize(sender As Object, e As System.EventArgs)
        ' The dial is centred in the client area, and the ball keeps its pitch and roll.
        DialStart = New Point(CInt((Me.ClientSize.Width - DialSize) / 2), CInt((Me.ClientSize.Height - DialSize) / 2))
        GaugePath.Reset()
        GaugePath.AddEllipse(CSng(DialStart.X), CSng(DialStart.Y), CSng(DialSize), CSng(DialSize))
        ptGFXCoordinates = Normalized2CanvasCoordinates(_Pitch, _Roll)
        Me.Invalidate()
    End Sub

#End Region

#Region "Methods"

    Private Sub ChangeCoordinates(X As Integer, Y As Integer, FromCode As Boolean)
        ' A point outside the dial is pulled back onto its edge, so pitch and roll stay within
        ' ±100. Only moves that did not come from code raise JoystickChanged.
        Dim dx As Double = X - (DialStart.X + DialSize / 2)
        ' Screen Y grows downward, so dy is positive below the centre.
        Dim dy As Double = Y - (DialStart.Y + DialSize / 2)
        Dim Distance As Double = Math.Sqrt(dx * dx + dy * dy)
        If Distance > DialSize / 2 Then
            ' Scales the offset onto the rim along the same direction. With DialSize 200 and
            ' DialStart (0,0), a click at (250,100) gives dx = 150, which is shortened to 100, so
            ' the ball lands at (200,100).
            dx = dx * DialSize / 2 / Distance
            dy = dy * DialSize / 2 / Distance
        End If
        ptGFXCoordinates = New Point(CInt(DialStart.X + DialSize / 2 + dx), CInt(DialStart.Y + DialSize / 2 + dy))
        ' Must run after ptGFXCoordinates is set, since it reads the clamped point.
        Canvas2NormalizedCoordinates()
        Me.Invalidate()
        If Not FromCode Then RaiseEvent JoystickChanged(_Pitch, _Roll)
    End Sub

    Private Sub Canvas2NormalizedCoordinates()

        ' Roll grows to the right of the centre. Pitch on the next line is negated so that above
        ' the centre is positive. With PropFactor 1, a ball 40 pixels above the centre gives pitch
        ' 40.
        _Roll = CInt((ptGFXCoordinates.X - DialStart.X - DialSize / 2) * PropFactor)
        _Pitch = CInt(-(ptGFXCoordinates.Y - DialStart.Y - DialSize / 2) * PropFactor)

    End Sub

    Private Function Normalized2CanvasCoordinates(PitchNormalized As Integer, RollNormalized As Integer) As Point

        ' Inverse of Canvas2NormalizedCoordinates. With PropFactor 0.5, DialStart (0,0) and
        ' DialSize 400, roll 50 gives X = 50 / 0.5 + 200 = 300.
        Normalized2CanvasCoordinates = New Point(CInt(RollNormalized / PropFactor + DialStart.X + DialSize / 2), _
        CInt(-PitchNormalized / PropFactor + DialStart.Y + DialSize / 2))

    End Function

    Private Sub animatedCur()
        If System.IO.File.Exists(curfile) Then
            ' If the file exists it is loaded through user32; otherwise the default cursor stays.
            Dim handle As IntPtr = LoadCursorFromFile(curfile)
            Cursor = New Cursor(handle)
        Else
            Cursor = Cursors.Default
        End If

    End Sub

#End Region


End Class
