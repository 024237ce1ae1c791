Imports System.Reflection
Imports System.Threading

Public Class FlightTests
    Inherits ProgramTest

    ''' <summary>Puts the virtual joystick at rest before the push events are bound.</summary>
    Private Sub CentreJoystick()
        UI(Sub()
               With Main.VJoyForm
                   .nudPitch.Value = 0
                   .nudRoll.Value = 0
                   .nudYaw.Value = 0
                   .nudThrottle.Value = 50
               End With
           End Sub)
    End Sub

    ''' <summary>
    ''' An item matches only when both its text and its ImageKey match, so a COMMAND entry and an
    ''' ACK entry of the same value count as separate rows.
    ''' </summary>
    Private Function Listed(ByVal List As ListView, ByVal Text As String, ByVal Kind As String) As Boolean
        Return List.Items.Cast(Of ListViewItem).Any(Function(i) i.Text = Text And i.ImageKey = Kind)
    End Function

    <Fact>
    Public Sub JoystickValuesArePushedAndEchoed()
        CentreJoystick()
        ConnectPorts(dlgConnect.ConnectionModes.PCToQuad, "/dev/ttyS92")
        Couple()
        UI(Sub()
               Main.VJoyForm.nudPitch.Value = 30
               Main.VJoyForm.nudYaw.Value = -20
               Main.VJoyForm.nudThrottle.Value = 70
           End Sub)
        ' Roll was never changed, yet an acknowledged 0 is expected for it, because the stub
        ' echoes pitch and roll together in one PR message.
        WaitUntil(Function() Listed(Main.PRYTForm.lvPitch, "30", "ACK") And Listed(Main.PRYTForm.lvYaw, "-20", "ACK") And Listed(Main.PRYTForm.lvThrottle, "70", "ACK"))
        UI(Sub()
               Assert.True(Listed(Main.PRYTForm.lvPitch, "30", "COMMAND"))
               Assert.True(Listed(Main.PRYTForm.lvRoll, "0", "ACK"))
               ' Once every echo has arrived, none of the three push timers is still running.
               Assert.False(Main.timPRPush.Enabled Or Main.timYPush.Enabled Or Main.timTPush.Enabled)
           End Sub)
    End Sub

    <Fact>
    Public Sub PushRepeatsUntilTheQuadEchoes()
        CentreJoystick()
        UI(Sub() Main.mnuWindowVQuad.PerformClick())
        ConnectPorts(dlgConnect.ConnectionModes.VirtualPorts, "/dev/ttyS90", "/dev/ttyS91")
        Couple()
        UI(Sub()
               ' With the virtual quad muted, no echo comes back, so the roll push keeps repeating
               ' and at least three roll rows build up without an ACK.
               Main.VQuadForm.chkMuteQuad.Checked = True
               Main.PRYTForm.lvRoll.Items.Clear()
               Main.VJoyForm.nudRoll.Value = 25
           End Sub)
        WaitUntil(Function() Main.PRYTForm.lvRoll.Items.Count >= 3)
        UI(Sub()
               Assert.True(Main.timPRPush.Enabled)
               Assert.False(Listed(Main.PRYTForm.lvRoll, "25", "ACK"))
               ' Unmuting lets the echo through, and the wait that follows stops only when the
               ' push timer has been switched off by that ACK.
               Main.VQuadForm.chkMuteQuad.Checked = False
           End Sub)
        WaitUntil(Function() Not Main.timPRPush.Enabled)
        UI(Sub() Assert.True(Listed(Main.PRYTForm.lvRoll, "25", "ACK")))
    End Sub

    <Fact>
    Public Sub MotorFeedbackDrawsEachSampleAtItsAge()
        CentreJoystick()
        ConnectPorts(dlgConnect.ConnectionModes.PCToQuad, "/dev/ttyS92")
        Couple()
        ' The stub's motor formula at zero pitch, roll and yaw returns the throttle value itself,
        ' so for example throttle 60 gives MF;60;60;60;60 and every chart's newest sample equals
        ' the throttle.
        Dim Charts As Func(Of Integer, Boolean) = Function(Value) {Main.MotorForm.gp1, Main.MotorForm.gp2, Main.MotorForm.gp3, Main.MotorForm.gp4}.All(Function(g) g.Sources(0).Samples(0).y = Value)
        UI(Sub() Main.VJoyForm.nudThrottle.Value = 60)
        WaitUntil(Function() Charts(60))
        ' Each pause of at least 1.2 s gives the older sample measurable age before the next value
        ' arrives.
        Thread.Sleep(1200)
        UI(Sub() Main.VJoyForm.nudThrottle.Value = 80)
        WaitUntil(Function() Charts(80))
        Thread.Sleep(1200)
        UI(Sub() Main.VJoyForm.nudThrottle.Value = 70)
        WaitUntil(Function() Charts(70))
        UI(Sub()
               Dim Samples As GraphLib.DataSource = Main.MotorForm.gp3.Sources(0)
               Assert.Equal(0, Samples.Samples(0).x)
               ' Each insertion ages the older samples by the time since the one before it.
               Assert.InRange(Samples.Samples.First(Function(p) p.y = 80).x, 1000, 2200)
               Assert.InRange(Samples.Samples.First(Function(p) p.y = 60).x, 2200, 5000)
           End Sub)
    End Sub

    <Fact>
    Public Sub PadAndBoxesFollowEachOtherInsideTheDial()
        UI(Sub()
               With Main.VJoyForm
                   .ApplyEnvironment(ucJoystick.JoystickModes.VirtualJoystick)
                   .nudPitch.Value = 40
                   .nudRoll.Value = -30
                   Assert.Equal(40, .ucJ.Pitch)
                   Assert.Equal(-30, .ucJ.Roll)

                   ' A press far outside the dial, up and to the left, leaves the ball on its edge.
                   Dim Press As MethodInfo = GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance)
                   ' OnMouseDown is protected, so the press at (0, 0) is delivered through
                   ' reflection. The ball is held on the dial's rim, so pitch squared plus roll
                   ' squared stays near 100 squared; for example 71 and -71 give 10082.
                   Press.Invoke(.ucJ, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                   Assert.Equal(.ucJ.Pitch, CInt(.nudPitch.Value))
                   Assert.Equal(.ucJ.Roll, CInt(.nudRoll.Value))
                   Assert.InRange(.ucJ.Pitch, 60, 80)
                   Assert.InRange(.ucJ.Roll, -80, -60)
                   Assert.InRange(.ucJ.Pitch ^ 2 + .ucJ.Roll ^ 2, 99 ^ 2, 101 ^ 2)

                   ' Setting both boxes to 100 would put the ball about 141 from the centre. The
                   ' test expects the pair to be pulled back onto the rim instead.
                   .nudPitch.Value = 100
                   .nudRoll.Value = 100
                   Assert.InRange(.ucJ.Pitch ^ 2 + .ucJ.Roll ^ 2, 99 ^ 2, 101 ^ 2)

                   ' One wheel notch moves the snapped axis by one step, however often the mode is set.
                   .ApplyEnvironment(ucJoystick.JoystickModes.VirtualJoystick)
                   .chkSnapThrot.Checked = True
                   .nudThrottle.Value = 50
                   ' A wheel delta of 120 is one notch. It moves the snapped throttle from 50 to
                   ' 54 even after the mode has been applied a second time.
                   GetType(Control).GetMethod("OnMouseWheel", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(.ucJ, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120)})
                   Assert.Equal(54D, .nudThrottle.Value)
                   .chkSnapThrot.Checked = False
               End With
           End Sub)
    End Sub

    <Fact>
    Public Sub ResetMenuCentresTheVirtualJoystick()
        UI(Sub()
               Main.VJoyForm.nudPitch.Value = 20
               Main.VJoyForm.nudThrottle.Value = 70
           End Sub)
        ' The reset asks nothing of the user.
        Assert.True(Main.BeginInvoke(Sub() Main.mnuRemoteReset.PerformClick()).AsyncWaitHandle.WaitOne(5000))
        UI(Sub()
               Assert.Equal(0, Main.VJoyForm.ucJ.Pitch)
               Assert.Equal(0D, Main.VJoyForm.nudThrottle.Value)
           End Sub)
    End Sub
End Class
