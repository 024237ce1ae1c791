Imports System.Diagnostics

''' <summary>
''' Each test drives the program's own forms and checks their state against a serial peer. In
''' PCToQuad mode that peer is the quad stub, which echoes H_SH, D_CP and PING as they came.
''' Settings written here, such as the connection mode, outlive the test that writes them.
''' </summary>
Public Class ConnectionTests
    Inherits ProgramTest

    <Fact>
    Public Sub StatusMenusOpenTheCentreThatListsPortsAndRemembersItsSettings()
        ' The same centre instance is used throughout, so hiding it and clicking a menu shows
        ' whether that click alone made it visible again.
        Dim dlg As dlgConnect = UI(Function() Forms.dlgConnect)
        UI(Sub()
               ' The centre is hidden before each click, so the Visible check proves that this
               ' particular menu item opened it.
               For Each Item As ToolStripItem In {Main.mnuConnTransmitter, Main.mnuConnQuad}
                   dlg.Hide()
                   Item.PerformClick()
                   Assert.True(dlg.Visible)
               Next
               Assert.Contains("/dev/ttyS92", dlg.cmbPrimaryCOM.Items.Cast(Of String))
               ' The TwoXBees mode stands at index 2, and the saved ConnModeIndex below is
               ' compared against that number.
               dlg.cmbMode.SelectedIndex = dlgConnect.ConnectionModes.TwoXBees
               dlg.nudPing.Value = 2000
               ' A new ping value reaches the main window's timer at once, before the centre is
               ' closed.
               Assert.Equal(2000, Main.timPing.Interval)
               dlg.chkTopMost.Checked = True
               Assert.True(dlg.TopMost)
               dlg.chkTopMost.Checked = False
               ' Closing the centre is what writes the mode and ping settings checked on the next
               ' two lines.
               dlg.btnClose.PerformClick()
               Assert.False(dlg.Visible)
               Assert.Equal(2, Global.QuadCP.My.Settings.ConnModeIndex)
               Assert.Equal(2000, Global.QuadCP.My.Settings.PingInterval)
               ' The mode is set back to PCToQuad and saved again, so the stored setting no longer
               ' holds TwoXBees once this test ends.
               dlg.cmbMode.SelectedIndex = dlgConnect.ConnectionModes.PCToQuad
               dlg.btnClose.PerformClick()

               ' Closing the user's way only hides the centre; a shutdown is not held up.
               Dim Shutdown As New FormClosingEventArgs(CloseReason.WindowsShutDown, False)
               ' OnFormClosing is protected on Form, so it is reached through reflection with
               ' shutdown arguments. A Cancel left False means the hide-on-close handling does not
               ' block the system shutdown.
               GetType(Form).GetMethod("OnFormClosing", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg, {Shutdown})
               Assert.False(Shutdown.Cancel)
           End Sub)
    End Sub

    <Fact>
    Public Sub CentreShowsAtStartUpOnlyWhenItsBoxIsChecked()
        Dim dlg As dlgConnect = UI(Function() Forms.dlgConnect)
        ' Both values of the startup box are tried, so the centre must stay hidden when the box is
        ' clear and appear when it is set.
        For Each AtStartUp As Boolean In {False, True}
            UI(Sub()
                   dlg.chkConnectionCentreAtStartup.Checked = AtStartUp
                   dlg.btnClose.PerformClick()
                   ' As the main window does when it is first shown.
                   GetType(Form).GetMethod("OnShown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main, {EventArgs.Empty})
                   Assert.Equal(AtStartUp, dlg.Visible)
               End Sub)
        Next
    End Sub

    <Fact>
    Public Sub TransmitterConnectsAndDisconnects()
        ConnectPorts(dlgConnect.ConnectionModes.PCToQuad, "/dev/ttyS92")
        Dim dlg As dlgConnect = Centre()
        UI(Sub()
               Assert.True(smPrimary.SerialConnected)
               ' The ln11 shape on the connection map turns green for a connected transmitter and
               ' black once it is disconnected.
               Assert.Equal(Color.Green, dlg.ucCM1.ln11.BorderColor)
               Assert.Equal("Συνδέθηκε", Main.mnuConnTransmitter.Text)
               Assert.True(dlg.btnCouple.Enabled)
               ' With the port open, the same button disconnects it, and the status log's last
               ' line reports the disconnection.
               dlg.btnConnect.PerformClick()
               Assert.False(smPrimary.SerialConnected)
               Assert.Equal(Color.Black, dlg.ucCM1.ln11.BorderColor)
               Assert.Equal("Απουσιάζει", Main.mnuConnTransmitter.Text)
               Assert.EndsWith("Ο πομπός αποσυνδέθηκε.", dlg.rtbStatus.Text.TrimEnd())
           End Sub)
    End Sub

    <Fact>
    Public Sub ConnectRefusesNoPortBadBaudAndAPortThatWillNotOpen()
        Dim dlg As dlgConnect = Centre()
        UI(Sub()
               dlg.cmbMode.SelectedIndex = dlgConnect.ConnectionModes.PCToQuad
               ' An index of -1 leaves no port selected, which is the first thing Connect refuses.
               dlg.cmbPrimaryCOM.SelectedIndex = -1
           End Sub)
        Assert.Equal("Παρακαλώ επιλέξτε μια Σειριακή Θύρα.", MessageOf(Sub() dlg.btnConnect.PerformClick()))

        UI(Sub()
               dlg.cmbPrimaryCOM.SelectedItem = "/dev/ttyS92"
               ' A port is now chosen, so the refusal this time comes from a baud rate of 0 rather
               ' than from a missing port.
               dlg.cmbBaud.Text = "0"
           End Sub)
        Assert.Equal("Παρακαλώ εισάγετε ένα Baud Rate μεγαλύτερο του μηδενός.", MessageOf(Sub() dlg.btnConnect.PerformClick()))

        UI(Sub()
               dlg.cmbBaud.Text = "9600"
               ' /dev/ttyS89 is added only for this check, as a port that fails to open. The red
               ' map line and the status text record the failure, and the item is removed again so
               ' later tests see the usual list.
               dlg.cmbPrimaryCOM.Items.Add("/dev/ttyS89")
               dlg.cmbPrimaryCOM.SelectedItem = "/dev/ttyS89"
               dlg.btnConnect.PerformClick()
               Assert.False(smPrimary.SerialConnected)
               Assert.Equal(Color.Red, dlg.ucCM1.ln11.BorderColor)
               Assert.Contains("Αδυναμία σύνδεσης", dlg.rtbStatus.Text)
               dlg.cmbPrimaryCOM.Items.Remove("/dev/ttyS89")
           End Sub)
    End Sub

    <Fact>
    Public Sub CouplesAndDecouplesWithTheQuadcopter()
        ConnectPorts(dlgConnect.ConnectionModes.PCToQuad, "/dev/ttyS92")
        Couple()
        UI(Sub()
               Assert.Equal("Συνδέθηκε", Main.mnuConnQuad.Text)
               ' While coupled, the Connect button stays disabled, so the serial port cannot be
               ' closed under an open link.
               Assert.False(Forms.dlgConnect.btnConnect.Enabled)
               Assert.True(Main.timPing.Enabled)
               ' H_SH counts as an incoming log entry because the quad stub answers it with the
               ' same payload.
               Assert.Contains(Main.LogForm.LogStack, Function(i) i.DataType = LogItem.DataTypes.Incoming And i.Data = "H_SH")
               Forms.dlgConnect.btnCouple.PerformClick()
           End Sub)
        ' Decoupling finishes only when the quad's reply comes back, so the test waits for that
        ' state instead of checking right after the click.
        WaitUntil(Function() QuadStatus = CoupleStates.Uncoupled)
        UI(Sub()
               Assert.Equal("Απουσιάζει", Main.mnuConnQuad.Text)
               Assert.EndsWith("Απόζευξη επιτυχής.", Forms.dlgConnect.rtbStatus.Text.TrimEnd())
               ' Only a link at work shows the loader.
               With Forms.dlgConnect.ucCM1
                   ' The loader picture shows only while the wireless link is in the Working
                   ' state; Failure hides it.
                   .SetWirelessStatus(ucConnectionMap.WirelessConnectionStatuses.Working)
                   Assert.True(.picLoader.Visible)
                   .SetWirelessStatus(ucConnectionMap.WirelessConnectionStatuses.Failure)
                   Assert.False(.picLoader.Visible)
               End With
           End Sub)
    End Sub

    <Fact>
    Public Sub PingGoesOutOnClickAndComesBack()
        ConnectPorts(dlgConnect.ConnectionModes.PCToQuad, "/dev/ttyS92")
        Couple()
        UI(Sub()
               ' Pings are logged only while this menu item is checked. The log is cleared so that
               ' only this click's PING entries are counted, and the item is unchecked again at
               ' the end.
               Main.LogForm.tsmLogPings.Checked = True
               Main.LogForm.LogStack.Clear()
               Main.sslPINGOut.PerformClick()
               Assert.Equal(Color.LimeGreen, Main.sslPINGOut.BackColor)
           End Sub)
        ' An incoming PING shows that the stub received the outgoing one and echoed it back.
        WaitUntil(Function() Main.LogForm.LogStack.Any(Function(i) i.DataType = LogItem.DataTypes.Incoming And i.Data = "PING"))
        UI(Sub()
               Assert.True(Main.LogForm.LogStack.Any(Function(i) i.DataType = LogItem.DataTypes.Outgoing And i.Data = "PING"))
               Main.LogForm.tsmLogPings.Checked = False
           End Sub)
    End Sub

    <Fact>
    Public Sub AVanishedPortResetsTheLinkAndSaysWhy()
        ' socat joins two pseudo-terminals under the names /dev/ttyS94 and /dev/ttyS95, so the
        ' test can remove both ports partway through.
        Using Pair As Process = Process.Start("socat", "pty,raw,echo=0,link=/dev/ttyS94 pty,raw,echo=0,link=/dev/ttyS95")
            Dim Deadline As Date = Date.Now.AddSeconds(5)
            ' The links appear asynchronously, so the test waits up to five seconds for the second
            ' one before using either.
            Do Until IO.File.Exists("/dev/ttyS95") Or Date.Now > Deadline
                Threading.Thread.Sleep(20)
            Loop
            UI(Sub()
                   ' The virtual quad window is opened before connecting, as VirtualPorts mode
                   ' pairs the primary port with a virtual one.
                   Main.mnuWindowVQuad.PerformClick()
                   Forms.dlgConnect.cmbPrimaryCOM.Items.AddRange({"/dev/ttyS94", "/dev/ttyS95"})
                   Forms.dlgConnect.cmbVirtualCOM.Items.AddRange({"/dev/ttyS94", "/dev/ttyS95"})
               End Sub)
            ConnectPorts(dlgConnect.ConnectionModes.VirtualPorts, "/dev/ttyS94", "/dev/ttyS95")
            Couple()
            ' Killing socat and deleting both links makes the ports vanish while the link is
            ' coupled.
            Pair.Kill()
            Pair.WaitForExit()
            IO.File.Delete("/dev/ttyS94")
            IO.File.Delete("/dev/ttyS95")
            ' The next ping is written to the missing port. The following block expects the write
            ' to fail and to leave the link uncoupled and disconnected, with ln3 red and a
            ' primary-port error in the status log.
            UI(Sub() Main.sslPINGOut.PerformClick())
            UI(Sub()
                   Assert.Equal(CoupleStates.Uncoupled, QuadStatus)
                   Assert.False(smPrimary.SerialConnected)
                   Assert.Equal("Απουσιάζει", Main.mnuConnTransmitter.Text)
                   Assert.Equal(Color.Red, Forms.dlgConnect.ucCM1.ln3.BorderColor)
                   Assert.Contains("Σφάλμα Πρωτεύουσας Θύρας", Forms.dlgConnect.rtbStatus.Text)
                   ' The two temporary ports are removed from both lists so later tests see only
                   ' their own entries.
                   Forms.dlgConnect.cmbPrimaryCOM.Items.Remove("/dev/ttyS94")
                   Forms.dlgConnect.cmbPrimaryCOM.Items.Remove("/dev/ttyS95")
                   Forms.dlgConnect.cmbVirtualCOM.Items.Remove("/dev/ttyS94")
                   Forms.dlgConnect.cmbVirtualCOM.Items.Remove("/dev/ttyS95")
               End Sub)
        End Using
    End Sub
End Class
