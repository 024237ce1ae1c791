' Stands in for the quadcopter on the far end of the radio link: answers the control centre's
' protocol ("@" & payload & "|", fields split by ";") on a serial port from its own state.
Imports System.IO.Ports

Module modQuad
    Private Port As SerialPort
    Private Pitch, Roll, Yaw, Throttle As Integer
    Private Testing As Boolean

    Sub Main(ByVal args As String())
        ' 9600 is the default of the connection centre's baud rate box.
        Port = New SerialPort(If(args.Length > 0, args(0), "/dev/ttyS93"), 9600)
        Port.Open()
        Console.WriteLine("Quad on " & Port.PortName)

        Dim Frame As String = Nothing   ' Nothing while outside a frame
        Dim NextTest As Integer = Environment.TickCount
        While True
            ' Mono never raises DataReceived, so the port is polled.
            If Port.BytesToRead > 0 Then
                For Each c As Char In Port.ReadExisting()
                    If c = "@"c Then
                        Frame = ""
                    ElseIf c = "|"c Then
                        If Frame IsNot Nothing Then HandleInput(Frame)
                        Frame = Nothing
                    ElseIf Frame IsNot Nothing Then
                        Frame &= c
                    End If
                Next
            End If
            If Testing AndAlso Environment.TickCount - NextTest >= 0 Then
                Send("TEST;" & Throttle * 100)
                NextTest = Environment.TickCount + 250
            End If
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Private Sub HandleInput(ByVal Msg As String)
        Console.WriteLine("< " & Msg)
        Dim f As String() = Msg.Split(";"c)
        Dim a, b As Integer
        If Msg = "H_SH" Or Msg = "D_CP" Or Msg = "PING" Then
            Send(Msg)
        ElseIf f(0) = "PR" AndAlso f.Length = 3 AndAlso Integer.TryParse(f(1), a) AndAlso Integer.TryParse(f(2), b) Then
            Pitch = a : Roll = b : SendState(Msg)
        ElseIf f(0) = "Y" AndAlso f.Length = 2 AndAlso Integer.TryParse(f(1), a) Then
            Yaw = a : SendState(Msg)
        ElseIf f(0) = "T" AndAlso f.Length = 2 AndAlso Integer.TryParse(f(1), a) Then
            Throttle = a : SendState(Msg)
        ElseIf Msg = "TEST;RPM" Then
            Testing = True
        ElseIf Msg = "TESTOFF" Then
            Testing = False
        Else
            Send("BAD;" & Msg)
        End If
    End Sub

    ' Echo of the command, then the motor feedback of a quad-X mix: 1 front left, 2 front right,
    ' 3 rear right, 4 rear left; 1 and 3 turn clockwise. Pitch and roll (-100..100) move a motor
    ' by a quarter of their value each, yaw (-50..50) by half of it.
    Private Sub SendState(ByVal Echo As String)
        Send(Echo)
        Send("MF;" & Motor(1, 1, -1) & ";" & Motor(1, -1, 1) & ";" & Motor(-1, -1, -1) & ";" & Motor(-1, 1, 1))
    End Sub

    Private Function Motor(ByVal p As Integer, ByVal r As Integer, ByVal y As Integer) As Integer
        Return Math.Max(0, Math.Min(100, Throttle + (p * Pitch + r * Roll) \ 4 + y * Yaw \ 2))
    End Function

    Private Sub Send(ByVal Msg As String)
        Port.Write("@" & Msg & "|")
        Console.WriteLine("> " & Msg)
    End Sub
End Module
