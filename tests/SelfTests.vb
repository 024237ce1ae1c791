Imports System.Threading

Public Class SelfTests
    Inherits ProgramTest

    ''' <summary>
    ''' Opens the virtual quad window first, so its port is ready, then connects the primary side to
    ''' /dev/ttyS90 and the virtual side to /dev/ttyS91.
    ''' </summary>
    Private Sub ConnectVirtualQuad(ByVal Mode As dlgConnect.ConnectionModes)
        UI(Sub() Main.mnuWindowVQuad.PerformClick())
        ConnectPorts(Mode, "/dev/ttyS90", "/dev/ttyS91")
    End Sub

    <Fact>
    Public Sub VirtualQuadAnswersOverAPortPair()
        ConnectVirtualQuad(dlgConnect.ConnectionModes.VirtualPorts)
        UI(Sub()
               ' A green ln3 is taken as the sign that this mode is connected, and while it is,
               ' the virtual quad's tabs are enabled and its close button is hidden.
               Assert.Equal(Color.Green, Forms.dlgConnect.ucCM1.ln3.BorderColor)
               Assert.True(Main.VQuadForm.tcMain.Enabled)
               Assert.False(Main.VQuadForm.CloseButtonVisible)
           End Sub)
        Couple()
        UI(Sub()
               ' The virtual quad's own log shows the H_SH handshake that it received, marked IN.
               Assert.Contains(Main.VQuadForm.lvLog.Items.Cast(Of ListViewItem), Function(i) i.Text = "H_SH" And i.ImageKey = "IN")
               ' A second click while coupled starts the uncoupling, which the next wait sees
               ' through.
               Forms.dlgConnect.btnCouple.PerformClick()
           End Sub)
        WaitUntil(Function() QuadStatus = CoupleStates.Uncoupled)
    End Sub

    <Fact>
    Public Sub TwoXBeesTakeADelayedHandshakeWithoutAJunkRow()
        ConnectVirtualQuad(dlgConnect.ConnectionModes.TwoXBees)
        UI(Sub()
               Assert.Equal(Color.Green, Forms.dlgConnect.ucCM1.ln11.BorderColor)
               Assert.Equal(Color.Green, Forms.dlgConnect.ucCM1.ln21.BorderColor)
               ' With a 400 ms reply delay, the check 200 ms after the click must still find
               ' Coupling.
               Main.VQuadForm.nudDelay.Value = 400
               ' Pings are logged so that PING reaches LogStack, and the check then proves the
               ' delayed handshake left no Message entry; logging is switched off again because
               ' the reset does not touch the log form.
               Main.LogForm.tsmLogPings.Checked = True
               Main.LogForm.LogStack.Clear()
               Forms.dlgConnect.btnCouple.PerformClick()
           End Sub)
        Thread.Sleep(200)
        Assert.Equal(CoupleStates.Coupling, UI(Function() QuadStatus))
        WaitUntil(Function() QuadStatus = CoupleStates.Coupled)
        UI(Sub() Main.VQuadForm.btnSendPING.PerformClick())
        WaitUntil(Function() Main.LogForm.LogStack.Any(Function(i) i.Data = "PING"))
        UI(Sub()
               Assert.DoesNotContain(Main.LogForm.LogStack, Function(i) i.DataType = LogItem.DataTypes.Message)
               Main.LogForm.tsmLogPings.Checked = False
           End Sub)
    End Sub

    <Fact>
    Public Sub ManualRepliesMuteCancelAndForcedDecouple()
        ConnectVirtualQuad(dlgConnect.ConnectionModes.VirtualPorts)
        Dim dlg As dlgConnect = Centre()
        UI(Sub()
               ' A muted quad never answers, so the couple request stays pending with the button
               ' showing "Άκυρο", and the second click cancels straight back to Uncoupled.
               Main.VQuadForm.chkMuteQuad.Checked = True
               dlg.btnCouple.PerformClick()
               Assert.Equal("Άκυρο", dlg.btnCouple.Text)
               dlg.btnCouple.PerformClick()
               Assert.Equal(CoupleStates.Uncoupled, QuadStatus)

               Main.VQuadForm.chkMuteQuad.Checked = False
               ' With cmbHMode at 1 the quad has not answered after 300 ms, and coupling completes
               ' only once btnSendHandshake sends the handshake by hand.
               Main.VQuadForm.cmbHMode.SelectedIndex = 1
               dlg.btnCouple.PerformClick()
           End Sub)
        Thread.Sleep(300)
        UI(Sub()
               Assert.Equal(CoupleStates.Coupling, QuadStatus)
               Main.VQuadForm.btnSendHandshake.PerformClick()
           End Sub)
        WaitUntil(Function() QuadStatus = CoupleStates.Coupled)
        UI(Sub()
               Main.VQuadForm.cmbHMode.SelectedIndex = 0
               ' Muted again, the quad leaves the uncouple request unanswered, so the state stays
               ' Uncoupling and llForcedDecouple appears; following the link sets Uncoupled at
               ' once.
               Main.VQuadForm.chkMuteQuad.Checked = True
               dlg.btnCouple.PerformClick()
               Assert.Equal(CoupleStates.Uncoupling, QuadStatus)
               Assert.True(dlg.llForcedDecouple.Visible)
               ClickLink(dlg.llForcedDecouple)
               Assert.Equal(CoupleStates.Uncoupled, QuadStatus)
               Assert.EndsWith("Εξαναγκασμένη απόζευξη", dlg.rtbStatus.Text.TrimEnd())
           End Sub)
    End Sub

    <Fact>
    Public Sub ParserJoinsSplitFramesAndReportsStrayText()
        ConnectVirtualQuad(dlgConnect.ConnectionModes.VirtualPorts)
        Couple()
        UI(Sub()
               Main.LogForm.LogStack.Clear()
               Main.PRYTForm.lvPitch.Items.Clear()
               ' The frame is sent in two unframed pieces 100 ms apart, so the parser must join
               ' "xy@PR;5" and ";3|" and report the stray leading text.
               Main.VQuadForm.smVirtual.SerialSend_NoWrap("xy@PR;5")
           End Sub)
        Thread.Sleep(100)
        UI(Sub() Main.VQuadForm.smVirtual.SerialSend_NoWrap(";3|"))
        WaitUntil(Function() Main.PRYTForm.lvPitch.Items.Count > 0)
        UI(Sub()
               ' The joined frame gives pitch 5 and roll 3, and everything else becomes the single
               ' Message entry in the log.
               Assert.Equal("5", Main.PRYTForm.lvPitch.Items(0).Text)
               Assert.Equal("3", Main.PRYTForm.lvRoll.Items(Main.PRYTForm.lvRoll.Items.Count - 1).Text)
               Dim Junk As LogItem = Assert.Single(Main.LogForm.LogStack)
               Assert.Equal(LogItem.DataTypes.Message, Junk.DataType)
               Assert.Equal("ParserJunk;xy|RemTail;", Junk.Data)
           End Sub)
    End Sub
End Class
