Imports AForge.Controls

Public Class JoystickTests
    Inherits ProgramTest

    ''' <summary>
    ''' The device file lives in the temp folder. SelectDevice points QUADCP_JOYSTICKS at it, and
    ''' ReleaseDevice deletes it.
    ''' </summary>
    Private ReadOnly DeviceFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "quadcp-joysticks.txt")

    ''' <summary>Sets the stand-in device's state in one step, as a real device changes.</summary>
    Private Sub Device(ByVal Axes As String, ByVal Pressed As String)
        ' Each line reads name;6;12;six axis values;pressed buttons, where the buttons are joined
        ' by "+" and left empty when none are held.
        IO.File.WriteAllText(DeviceFile & ".new", "Δοκιμαστικό;6;12;" & Axes & ";" & Pressed & vbLf)
        ' The full text goes to a .new file first and then replaces or becomes the device file, so
        ' a reader never sees half of a write.
        If IO.File.Exists(DeviceFile) Then IO.File.Replace(DeviceFile & ".new", DeviceFile, Nothing) Else IO.File.Move(DeviceFile & ".new", DeviceFile)
    End Sub

    ''' <summary>Lists the device in the Τηλεχειρισμός menu and picks it.</summary>
    Private Sub SelectDevice()
        Device("0;0;0;0;0;0", "")
        Environment.SetEnvironmentVariable("QUADCP_JOYSTICKS", DeviceFile)
        UI(Sub()
               Main.mnuMenuRemote.ShowDropDown()
               ' Only the device entry carries a numeric Tag, so Single fails if the device is
               ' missing or listed more than once.
               Dim Item As ToolStripItem = Main.mnuMenuRemote.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) IsNumeric(i.Tag))
               Main.mnuMenuRemote.HideDropDown()
               Assert.StartsWith("Joystick:  {Άξονες: 6, Κουμπιά: 12}", Item.Text)
               Item.PerformClick()
               Assert.True(JoyMgr.Active)
               ' While a device drives the joystick, the virtual joystick's boxes are disabled.
               Assert.False(Main.VJoyForm.nudPitch.Enabled)
           End Sub)
    End Sub

    Private Sub ReleaseDevice()
        UI(Sub() Main.mnuRemoteVJoystick.PerformClick())
        IO.File.Delete(DeviceFile)
    End Sub

    <Fact>
    Public Sub DeviceDrivesTheVirtualJoystickAndItsButtonsTriggerActions()
        Try
            SelectDevice()
            UI(Sub() LoadProfile(""))
            Device("0.5;-0.4;0.2;0.6;0;0", "")
            ' Under the embedded profile, 0.5 gives roll 50 and -0.4 gives pitch -40. Throttle
            ' spreads -1..1 over 0..100, so 0.2 gives 60. Yaw spreads it over -50..50, so 0.6
            ' gives 30.
            WaitUntil(Function() Main.VJoyForm.nudRoll.Value = 50 And Main.VJoyForm.nudPitch.Value = -40 And Main.VJoyForm.nudThrottle.Value = 60 And Main.VJoyForm.nudYaw.Value = 30)

            Dim Monitoring As Boolean = UI(Function() Main.PRYTForm.tsbMonitor.Checked)
            Device("0.5;-0.4;0.2;0.6;0;0", "3")
            WaitUntil(Function() Main.PRYTForm.tsbMonitor.Checked <> Monitoring)
            ' Button 3 is released and then pressed again after a pause, so the second toggle
            ' comes from a new press rather than from a held one.
            Device("0.5;-0.4;0.2;0.6;0;0", "")
            Threading.Thread.Sleep(200)
            Device("0.5;-0.4;0.2;0.6;0;0", "3")
            WaitUntil(Function() Main.PRYTForm.tsbMonitor.Checked = Monitoring)

            ConnectPorts(dlgConnect.ConnectionModes.PCToQuad, "/dev/ttyS92")
            ' Buttons 1 and 2 held together trigger coupling, which the stub completes by echoing
            ' H_SH.
            Device("0.5;-0.4;0.2;0.6;0;0", "1+2")
            WaitUntil(Function() QuadStatus = CoupleStates.Coupled)
        Finally
            ' The virtual joystick is reselected and the device file deleted even when an
            ' assertion fails, so later tests start without a device.
            ReleaseDevice()
        End Try
    End Sub

    <Fact>
    Public Sub OptionsCaptureACombinationAndSaveAProfileThatLoadsBack()
        Try
            SelectDevice()
            Dim Profile As String = UI(Function() IO.Path.Combine(Global.QuadCP.My.Application.Info.DirectoryPath, "QuadCPTest.ini"))
            UI(Sub() SaveProfile("Δοκιμή", "Roll", "Pitch", "Throttle", "Yaw", "---", "---", Profile))
            ' The options dialog is modal, so it is opened through BeginInvoke, and the test waits
            ' until it is visible before touching it.
            Dim Dialog As IAsyncResult = Main.BeginInvoke(Sub() Main.mnuWindowOptions.PerformClick())
            Dim Options As dlgOptions = Nothing
            WaitUntil(Function()
                          Options = Application.OpenForms.OfType(Of dlgOptions).FirstOrDefault()
                          Return Options IsNot Nothing AndAlso Options.Visible
                      End Function)
            ' As a double click on an action does: its combination is captured next.
            Dim Capture As Action(Of Integer) = Sub(Index)
                                                    Options.lvButtonCombos.SelectedItems.Clear()
                                                    Options.lvButtonCombos.Items(Index).Selected = True
                                                    ' OnMouseDoubleClick is protected and is invoked on
                                                    ' the list with the chosen row selected, as a real
                                                    ' double click would start a capture.
                                                    GetType(Control).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Options.lvButtonCombos, {New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)})
                                                End Sub
            UI(Sub()
                   Options.cmbProfiles.SelectedItem = "Δοκιμή"
                   Assert.Equal("Yaw", Options.cmbAxR.Text)
                   Assert.Equal({"Παρακολούθηση πακέτων ελέγχου", "Σύζευξη / Απόζευξη"}, Options.lvButtonCombos.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                   Options.cmbAxU.SelectedItem = "Yaw"
                   ' Giving Yaw to the U axis clears it from the R axis, so each function sits on
                   ' one axis at most.
                   Assert.Equal("---", Options.cmbAxR.Text)
                   ' A second double click moves the capture to the other action.
                   Capture(1)
                   Capture(0)
                   ' The label shows (?) while a capture waits for buttons.
                   Assert.Equal("(?)", Options.lblJoyButtons.Text)
               End Sub)
            Device("0;0.3;0;0;0;0", "2+4")
            ' A Y axis value of 0.3 shows as 30, which confirms the device state has been read
            ' before the buttons are released.
            WaitUntil(Function() Options.lblAxY.Text = "Y Άξονας: 30:")
            Device("0;0.3;0;0;0;0", "")
            ' The combination is taken when the buttons are released, and it replaces Button 3 for
            ' the first action.
            WaitUntil(Function() Options.lvButtonCombos.Items(0).SubItems(1).Text = "2 + 4")
            ' The old combination no longer triggers the action, and the capture has ended.
            Assert.False(JoyMgr.RegisteredCombos.ContainsKey(Joystick.Buttons.Button3))
            ' Pressing and releasing button 1 after the capture has ended must neither start a new
            ' capture nor open a message box, and the second action keeps 1 + 2.
            Device("0;0.3;0;0;0;0", "1")
            Threading.Thread.Sleep(200)
            Device("0;0.3;0;0;0;0", "")
            Threading.Thread.Sleep(300)
            UI(Sub()
                   Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) f.GetType.Name = "MessageBoxForm")
                   Assert.Equal("1 + 2", Options.lvButtonCombos.Items(1).SubItems(1).Text)
                   Options.btnSave.PerformClick()
                   ' The second-to-last profile entry loads the embedded profile, which replaces
                   ' the profile name.
                   Options.cmbProfiles.SelectedIndex = Options.cmbProfiles.Items.Count - 2
                   Assert.Equal(STR_EMBEDDED_PROFILE, JoystickProfileName)
                   ' Closed while a capture runs.
                   Capture(1)
                   ' The dialog is closed in the middle of a capture, and EndInvoke then waits for
                   ' the modal call to return.
                   Options.Close()
               End Sub)
            Main.EndInvoke(Dialog)
            ' With no dialog open, pressing 1 and 3 must leave the second action on buttons 1 and
            ' 2, so the capture ended with the dialog.
            Device("0;0;0;0;0;0", "1+3")
            Threading.Thread.Sleep(200)
            Device("0;0;0;0;0;0", "")
            Threading.Thread.Sleep(300)
            Assert.Equal(Joystick.Buttons.Button1 Or Joystick.Buttons.Button2, MappingList(1).ButtonCombination)
            Assert.True(JoyMgr.Active)

            ' An action with no buttons is not triggered by releasing them all.
            IO.File.AppendAllText(Profile, "COUPLE=---" & vbNewLine)
            UI(Sub() LoadProfile(Profile))
            Assert.False(JoyMgr.RegisteredCombos.ContainsKey(0))
            Assert.Equal("Δοκιμή", JoystickProfileName)
            Assert.Equal("Yaw", JoyMgr.UAxisTag)
            Assert.Equal("---", JoyMgr.RAxisTag)
            ' The saved profile restores the captured 2 + 4 for the first action and registers it
            ' under that value.
            Assert.Equal(Joystick.Buttons.Button2 Or Joystick.Buttons.Button4, MappingList(0).ButtonCombination)
            Assert.True(JoyMgr.RegisteredCombos.ContainsKey(Joystick.Buttons.Button2 Or Joystick.Buttons.Button4))
            UI(Sub() LoadProfile(""))
            IO.File.Delete(Profile)
        Finally
            ReleaseDevice()
        End Try
    End Sub

    <Fact>
    Public Sub ButtonCombinationsReadBackFromTheirProfileText()
        Dim Combo As Joystick.Buttons = Joystick.Buttons.Button1 Or Joystick.Buttons.Button3 Or Joystick.Buttons.Button12
        Assert.Equal("1 + 3 + 12", ButtonCombination2String(Combo, False))
        ' With the second argument True, the text ends in (?) in place of 12.
        Assert.Equal("1 + 3 + (?)", ButtonCombination2String(Combo, True, 4))
        Assert.Equal("---", ButtonCombination2String(0, False))
        Assert.Equal(Combo, String2ButtonCombination("1 + 3 + 12"))
        ' Reading back ignores order and accepts either "+" or a space between numbers, so "12+3
        ' 1" gives the same combination.
        Assert.Equal(Combo, String2ButtonCombination("12+3 1"))
        Assert.Equal(CType(0, Joystick.Buttons), String2ButtonCombination("---"))
    End Sub
End Class
