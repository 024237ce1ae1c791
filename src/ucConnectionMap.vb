Option Explicit On

Public Class ucConnectionMap

    ''' <summary>
    ''' The designer file also uses PC_WIDTH, PC_HEIGHT, PC_TOP, PC_LEFT_ON_QUAD_MODE, XBEE_WIDTH,
    ''' WAVES_EDGE_LENGTH and QUAD_EDGE_LENGTH, so changing them also moves the initial layout.
    ''' </summary>
    Private Const PC_WIDTH As Integer = 121
    Private Const PC_HEIGHT As Integer = 82
    Private Const PC_TOP As Integer = 129
    Private Const PC_LEFT_ON_QUAD_MODE As Integer = 79
    Private Const PC_CONNECTION_POINT_OFFSET As Integer = 16
    Private Const LINE_1_HEIGHT As Integer = 14
    Private Const LINE_2_WIDTH_QUADMODE As Integer = 46
    Private Const LINE_2_WIDTH As Integer = 60
    Private Const LINE_3_HEIGHT As Integer = 135
    Private Const XBEE_WIDTH As Integer = 31
    Private Const XBEE_HEIGHT As Integer = 33
    Private Const PORT_WIDTH_HALF As Integer = 25
    Private Const PORT_HEIGHT_HALF As Integer = 11
    Private Const WAVES_EDGE_LENGTH As Integer = 33
    Private Const QUAD_EDGE_LENGTH As Integer = 94

    Enum WiredConnectionStatuses
        Inactive
        Active
        Failure
    End Enum

    ''' <summary>
    ''' Working is the only state that shows the loader.
    ''' </summary>
    Enum WirelessConnectionStatuses
        Inactive
        Active
        Failure
        Working
    End Enum

    Private m_ConnectionMode As dlgConnect.ConnectionModes

    ''' <summary>
    ''' RotateFlip changes the image in place, so running this a second time would undo the mirror.
    ''' </summary>
    Private Sub ucConnectionMap_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '********  Initial configuration (largest available screen)  ********

        'Mirror this image
        picWaves2.Image.RotateFlip(RotateFlipType.RotateNoneFlipX)

        'Line from PC to Port 2
        ln21.X1 = CInt((Me.Width - PC_WIDTH) / 2) + PC_WIDTH - PC_CONNECTION_POINT_OFFSET
        ' Uses the control width at Load time, and nothing repositions it after a resize. With the
        ' width at 327: (327 - 121) / 2 = 103, and 103 + 121 - 16 = 208.
        ln21.X2 = ln21.X1
        ln21.Y1 = PC_TOP + PC_HEIGHT
        ln21.Y2 = PC_TOP + PC_HEIGHT + LINE_1_HEIGHT

        'Set the 2nd component of the first line
        ln22.X1 = ln21.X2 - 1
        ' Each segment reaches one pixel past the corner so the 4 px lines overlap at the joints.
        ln22.X2 = ln21.X2 + LINE_2_WIDTH
        ln22.Y1 = ln21.Y2 - 1
        ln22.Y2 = ln21.Y2 - 1

        'Set the 3rd component of the first line
        ln23.X1 = ln22.X2 - 1
        ln23.X2 = ln22.X2 - 1
        ln23.Y1 = ln22.Y2 + 1
        ln23.Y2 = ln22.Y2 - LINE_3_HEIGHT

        'Set position of XBee2
        picXBee2.Top = ln23.Y2 - XBEE_HEIGHT
        ' This puts the left edge 15 px left of the line, about half of XBEE_WIDTH (31).
        picXBee2.Left = ln23.X2 - 16 + 1

        'Set the initial position for the waves
        picWaves2.Top = picXBee2.Top + 0

        'Set the initial position for the loader
        picLoader.Top = picWaves2.Top + CInt((WAVES_EDGE_LENGTH - picLoader.Height) / 2)

        'Line from PC to Quad
        picQuad.Top = picXBee2.Top - 47 + 16.5
        ' picQuad.Top above is an Integer taking a Double, so it is rounded to even: an XBee2 top
        ' of 56 gives 25.5, which becomes 26, and 57 gives 26.5, which also becomes 26. Left keeps
        ' a 10 px margin from the client width, not Me.Width.
        picQuad.Left = Me.ClientSize.Width - QUAD_EDGE_LENGTH - 10

        'Position the information icons
        picInfo2.Left = ln23.X1 + 9

    End Sub

    ''' <summary>
    ''' Reads ln23, picXBee2 and picQuad, which Load repositions. If it is called before Load it
    ''' works from the designer coordinates, and Load does not re-apply it afterwards.
    ''' </summary>
    Sub ApplySchema()

        '********  Available Configurations  ********

        Select Case m_ConnectionMode

            'Point to Point
            Case dlgConnect.ConnectionModes.PCToQuad

                'Set the initial position for the PC picture
                picPC.Location = New Point(PC_LEFT_ON_QUAD_MODE, PC_TOP)

                'Line from PC to Quad
                ln11.X1 = 95
                ' The PC sits at the fixed left of 79 here, so 79 + PC_CONNECTION_POINT_OFFSET
                ' (16) = 95.
                ln11.X2 = 95
                ln11.Y1 = PC_TOP + PC_HEIGHT
                ln11.Y2 = PC_TOP + PC_HEIGHT + LINE_1_HEIGHT

                'Set the 2nd component of the first line
                ln12.X1 = ln11.X2 + 1
                ln12.X2 = ln11.X2 - LINE_2_WIDTH_QUADMODE
                ln12.Y1 = ln11.Y2 - 1
                ln12.Y2 = ln11.Y2 - 1

                'Set the 3rd component of the first line
                ln13.X1 = ln12.X2 + 1
                ln13.X2 = ln12.X2 + 1
                ln13.Y1 = ln12.Y2 + 1
                ln13.Y2 = ln12.Y2 - LINE_3_HEIGHT

                'Set position of XBee1
                picXBee1.Top = ln13.Y2 - XBEE_HEIGHT
                picXBee1.Left = ln13.X2 - 16 + 1

                'Set the initial position for the waves
                picWaves1.Top = picXBee1.Top + 0
                picWaves1.Left = picXBee1.Left + XBEE_WIDTH
                ' In this mode the second waves image hugs the drone picture. The loader is then
                ' centred in the gap between the waves images, starting at picWaves1.Left +
                ' WAVES_EDGE_LENGTH, and its Double result is rounded to an Integer.
                picWaves2.Left = picQuad.Left - WAVES_EDGE_LENGTH

                'Set the initial position for the loader
                picLoader.Left = picWaves1.Left + WAVES_EDGE_LENGTH + ((picWaves2.Left - picWaves1.Left - WAVES_EDGE_LENGTH) / 2 - (picLoader.Width / 2))

                'Set which item to show, and which to hide
                ln21.Visible = False
                ln22.Visible = False
                ln23.Visible = False
                ln3.Visible = False

                picQuad.Visible = True
                picXBee1.Visible = True
                picXBee2.Visible = False
                picPort1.Visible = False
                picPort2.Visible = False

                'Point to Multipoint
            Case dlgConnect.ConnectionModes.VirtualPorts

                'Set the initial position for the PC picture
                picPC.Location = New Point((Me.Width - PC_WIDTH) / 2, PC_TOP)

                'Line from PC to Port 1
                ln11.X1 = picPC.Location.X + PC_CONNECTION_POINT_OFFSET
                ' With a 327 px width the PC's left is 103, so ln11 is at 119. ln21 mirrors it at
                ' 208 from the right edge.
                ln11.X2 = picPC.Location.X + PC_CONNECTION_POINT_OFFSET
                ln11.Y1 = PC_TOP + PC_HEIGHT
                ln11.Y2 = PC_TOP + PC_HEIGHT + LINE_1_HEIGHT

                'Set the 2nd component of the first line
                ln12.X1 = ln11.X2 + 1
                ln12.X2 = ln11.X2 - LINE_2_WIDTH
                ln12.Y1 = ln11.Y2 - 1
                ln12.Y2 = ln11.Y2 - 1

                'Set the 3rd component of the first line
                ln13.X1 = ln12.X2 + 1
                ln13.X2 = ln12.X2 + 1
                ln13.Y1 = ln12.Y2 + 1
                ln13.Y2 = ln12.Y2 - LINE_3_HEIGHT

                ' ln3 is level because ln13.Y2 and ln23.Y2 both equal PC_TOP + PC_HEIGHT +
                ' LINE_1_HEIGHT - 1 - LINE_3_HEIGHT = 89. Changing any of those on one branch only
                ' would tilt it.
                ln3.X1 = ln13.X2
                ln3.X2 = ln23.X2
                ln3.Y1 = ln13.Y2
                ln3.Y2 = ln23.Y2

                'Set position of port 1
                picPort1.Left = ln13.X2 - PORT_WIDTH_HALF
                ' PORT_WIDTH_HALF and PORT_HEIGHT_HALF are half the 50 x 22 port pictures, so each
                ' port is centred on the top of its line.
                picPort1.Top = ln13.Y2 - PORT_HEIGHT_HALF

                'Set position of port 2
                picPort2.Left = ln23.X2 - PORT_WIDTH_HALF
                picPort2.Top = ln23.Y2 - PORT_HEIGHT_HALF

                'Set which item to show, and which to hide
                ln21.Visible = True
                ln22.Visible = True
                ln23.Visible = True
                ln3.Visible = True

                ' The waves and loader are left alone here, so they keep whatever
                ' SetWirelessStatus last set.
                picQuad.Visible = False
                picXBee1.Visible = False
                picXBee2.Visible = False
                picPort1.Visible = True
                picPort2.Visible = True

                'User defined
            Case dlgConnect.ConnectionModes.TwoXBees

                'Set the initial position for the PC picture
                picPC.Location = New Point((Me.Width - PC_WIDTH) / 2, PC_TOP)

                'Line from PC to XBee 1
                ln11.X1 = picPC.Location.X + PC_CONNECTION_POINT_OFFSET
                ln11.X2 = picPC.Location.X + PC_CONNECTION_POINT_OFFSET
                ln11.Y1 = PC_TOP + PC_HEIGHT
                ln11.Y2 = PC_TOP + PC_HEIGHT + LINE_1_HEIGHT

                'Set the 2nd component of the first line
                ln12.X1 = ln11.X2 + 1
                ln12.X2 = ln11.X2 - LINE_2_WIDTH
                ln12.Y1 = ln11.Y2 - 1
                ln12.Y2 = ln11.Y2 - 1

                'Set the 3rd component of the first line
                ln13.X1 = ln12.X2 + 1
                ln13.X2 = ln12.X2 + 1
                ln13.Y1 = ln12.Y2 + 1
                ln13.Y2 = ln12.Y2 - LINE_3_HEIGHT

                'Set position of XBee1
                picXBee1.Top = ln13.Y2 - XBEE_HEIGHT
                picXBee1.Left = ln13.X2 - 16 + 1

                'Set the initial position for the waves
                picWaves1.Top = picXBee1.Top + 0
                picWaves1.Left = picXBee1.Left + XBEE_WIDTH
                ' picXBee2.Left comes from Load, because ApplySchema does not move XBee2.
                picWaves2.Left = picXBee2.Left - WAVES_EDGE_LENGTH

                'Set the initial position for the loader
                picLoader.Left = picWaves1.Left + WAVES_EDGE_LENGTH + ((picWaves2.Left - picWaves1.Left - WAVES_EDGE_LENGTH) / 2 - (picLoader.Width / 2))

                'Set which item to show, and which to hide
                ln21.Visible = True
                ln22.Visible = True
                ln23.Visible = True
                ln3.Visible = False

                picQuad.Visible = False
                picXBee1.Visible = True
                picXBee2.Visible = True
                picPort1.Visible = False
                picPort2.Visible = False

        End Select


        'Position the information icons
        picInfo1.Left = ln13.X1 - 24
        ' This runs for every mode, including ones where branch 2 is hidden.
        picInfo2.Left = ln23.X1 + 9

    End Sub

    Public Property ConnectionMode As dlgConnect.ConnectionModes
        Get
            Return m_ConnectionMode
        End Get
        Set(value As dlgConnect.ConnectionModes)
            ' Every set re-runs ApplySchema, even with an unchanged value. Line colours and info
            ' icons are not reset.
            m_ConnectionMode = value
            Call ApplySchema()
        End Set
    End Property

    ''' <summary>
    ''' Only branch 1 (ln11 to ln13) is recoloured, and its info icon shows only on Failure. A value
    ''' outside the enum changes nothing.
    ''' </summary>
    Sub SetBranch1Status(Status As WiredConnectionStatuses)

        Select Case Status
            Case WiredConnectionStatuses.Inactive
                ln11.BorderColor = Color.Black
                ln12.BorderColor = Color.Black
                ln13.BorderColor = Color.Black
                picInfo1.Visible = False

            Case WiredConnectionStatuses.Active
                ln11.BorderColor = Color.Green
                ln12.BorderColor = Color.Green
                ln13.BorderColor = Color.Green
                picInfo1.Visible = False

            Case WiredConnectionStatuses.Failure
                ln11.BorderColor = Color.Red
                ln12.BorderColor = Color.Red
                ln13.BorderColor = Color.Red
                picInfo1.Visible = True

        End Select

    End Sub

    Sub SetBranch2Status(Status As WiredConnectionStatuses)

        Select Case Status
            Case WiredConnectionStatuses.Inactive
                ln21.BorderColor = Color.Black
                ln22.BorderColor = Color.Black
                ln23.BorderColor = Color.Black
                picInfo2.Visible = False

            Case WiredConnectionStatuses.Active
                ln21.BorderColor = Color.Green
                ln22.BorderColor = Color.Green
                ln23.BorderColor = Color.Green
                picInfo2.Visible = False

            Case WiredConnectionStatuses.Failure
                ln21.BorderColor = Color.Red
                ln22.BorderColor = Color.Red
                ln23.BorderColor = Color.Red
                picInfo2.Visible = True

        End Select

    End Sub

    ''' <summary>
    ''' The whole loop, including the ln3 link between the ports, takes one colour.
    ''' </summary>
    Sub SetPortLoopStatus(Status As WiredConnectionStatuses)

        Select Case Status
            Case WiredConnectionStatuses.Inactive
                ln11.BorderColor = Color.Black
                ln12.BorderColor = Color.Black
                ln13.BorderColor = Color.Black
                ln21.BorderColor = Color.Black
                ln22.BorderColor = Color.Black
                ln23.BorderColor = Color.Black
                ln3.BorderColor = Color.Black
                picInfo1.Visible = False
                picInfo2.Visible = False

            Case WiredConnectionStatuses.Active
                ln11.BorderColor = Color.Green
                ln12.BorderColor = Color.Green
                ln13.BorderColor = Color.Green
                ln21.BorderColor = Color.Green
                ln22.BorderColor = Color.Green
                ln23.BorderColor = Color.Green
                ln3.BorderColor = Color.Green
                picInfo1.Visible = False
                picInfo2.Visible = False

            Case WiredConnectionStatuses.Failure
                ln11.BorderColor = Color.Red
                ln12.BorderColor = Color.Red
                ln13.BorderColor = Color.Red
                ln21.BorderColor = Color.Red
                ln22.BorderColor = Color.Red
                ln23.BorderColor = Color.Red
                ln3.BorderColor = Color.Red
                picInfo1.Visible = True
                picInfo2.Visible = False

        End Select

    End Sub

    Sub SetWirelessStatus(Status As WirelessConnectionStatuses)

        Select Case Status
            Case WirelessConnectionStatuses.Active
                picLoader.Visible = False
                picWaves1.Visible = True
                picWaves2.Visible = True

            Case WirelessConnectionStatuses.Inactive
                picLoader.Visible = False
                picWaves1.Visible = False
                picWaves2.Visible = False

            Case WirelessConnectionStatuses.Failure
                picLoader.Visible = False
                picWaves1.Visible = False
                picWaves2.Visible = False

            Case WirelessConnectionStatuses.Working
                picLoader.Visible = True
                picWaves1.Visible = False
                picWaves2.Visible = False

        End Select

    End Sub

End Class
