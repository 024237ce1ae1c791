''' <summary>
''' Main docking window that hosts the tool forms in dpMain and drives the craft from either a
''' virtual or a physical joystick, sending pitch/roll, yaw and throttle changes over smPrimary as
''' short text messages. Joystick form events reach the change handlers only after BindPushEvents
''' has been called. Each handler stores the newest values and restarts a timer, and the timer's
''' ticks send the message and, when monitoring is on, add the value to the PRYT form lists. Ping
''' timers send pings and flash the status labels, and the delegate-based methods move calls from
''' other threads onto the UI thread through Invoke.
''' </summary>
Public Class frmMDI

    ''' <summary>
    ''' The joystick form is replaced by a new instance whenever it has been closed, and handlers
    ''' added by BindPushEvents belong to the old instance, so the new form raises nothing here
    ''' until BindPushEvents runs again.
    ''' </summary>
    Friend WithEvents VJoyForm As New dcJoystick
    Friend VQuadForm As New dcVirtualQuad
    Friend LogForm As New dcLog
    Friend PRYTForm As New dcPRYT
    Friend MotorForm As New dcMotors
    Friend OrientationForm As New dcOrientation
    Friend ProximityForm As New dcProximity
    Friend CSVForm As New dlgExport
    Private OptionsForm As New dlgOptions
    Friend TestsForm As New dcTests

    Private LastPRYTPane As WeifenLuo.WinFormsUI.Docking.DockPane
    Private LastVJoyPane As WeifenLuo.WinFormsUI.Docking.DockPane
    Private LastPRYTProportion As Double = 0.5
    ''' <summary>
    ''' Latest commanded values, which the push timer ticks read; throttle starts at 50 until the
    ''' first throttle event.
    ''' </summary>
    Friend Pitch As Int32 = 0
    Friend Roll As Int32 = 0
    Friend Yaw As Int32 = 0
    Friend Throttle As Int32 = 50
    ''' <summary>
    ''' PUSH_INTERVAL is the delay from a change to its first send, and REPEAT_INTERVAL is the
    ''' period of the resends that follow while the timer stays enabled.
    ''' </summary>
    Const PUSH_INTERVAL As Int32 = 100 '(ms)
    Const REPEAT_INTERVAL As Int32 = 200 '(ms)

    Private Sub frmMDI_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        'Set docking preferences
        dpMain.DockLeftPortion = 0.154
        dpMain.DockRightPortion = 0.15
        dpMain.DockBottomPortion = 0.2

        'Show forms
        TestsForm.Show(dpMain, WeifenLuo.WinFormsUI.Docking.DockState.DockRight)
        MotorForm.Show(dpMain, WeifenLuo.WinFormsUI.Docking.DockState.DockBottom)
        LogForm.Show(dpMain, LogForm.LastDockState)
        ' LogForm must already be shown so that its Pane exists; PRYTForm is split off the bottom
        ' of that pane, taking half of it.
        PRYTForm.Show(LogForm.Pane, WeifenLuo.WinFormsUI.Docking.DockAlignment.Bottom, 0.5)

        'Show virtual joystick form
        VJoyForm.Show(dpMain, WeifenLuo.WinFormsUI.Docking.DockState.Document)
        ' LastPRYTPane records the pane that holds the joystick document.
        LastPRYTPane = VJoyForm.Pane

        'Misc
        sslPINGOut.Enabled = False

    End Sub

    Private Sub frmMDI_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        'Show connection centre
        If My.Settings.ConnCentreAtStartup Then dlgConnect.Show()

    End Sub

    Private Sub mnuMenuRemote_DropDownOpening(sender As Object, e As System.EventArgs) Handles mnuMenuRemote.DropDownOpening

        'Remove invalid joysticks from menu
        Dim intI As Int32 = 0
        ' Joystick entries added on an earlier opening are recognised by their numeric Tag, the
        ' device ID, and removed. The index only advances when nothing is removed, because
        ' RemoveAt shifts the next item into the current slot.
        Do While intI <= mnuMenuRemote.DropDownItems.Count - 1
            If IsNumeric(mnuMenuRemote.DropDownItems.Item(intI).Tag) Then
                mnuMenuRemote.DropDownItems.RemoveAt(intI)
            Else
                intI += 1
            End If
        Loop

        'Detect joysticks
        Dim JoystickList As List(Of AForge.Controls.Joystick.DeviceInfo) = AForge.Controls.Joystick.GetAvailableDevices()
        For intI = 0 To JoystickList.Count - 1

            'Joystick object
            Dim CurJoystick As AForge.Controls.Joystick.DeviceInfo = JoystickList(intI)

            'Create menu item
            Dim NewItem As New ToolStripMenuItem

            'Add item
            With NewItem
                .Text = "Joystick:  {Άξονες: " & CurJoystick.Axes & ", Κουμπιά: " & CurJoystick.Buttons & "}"
                ' The device ID stored here is what _JoystickMenuItem_Click passes to JoyMgr.Init,
                ' and it is also the marker the removal loop looks for.
                .Tag = CurJoystick.ID
                .Image = My.Resources.JOYSTICK_16
                AddHandler NewItem.Click, AddressOf _JoystickMenuItem_Click
            End With
            ' Every entry is inserted at index 1, so each one lands just below the first item and
            ' the devices appear in reverse order: for devices A then B the menu reads first item,
            ' B, A.
            mnuMenuRemote.DropDownItems.Insert(1, NewItem)

        Next

    End Sub

    Private Sub mnuRemoteVJoystick_Click(sender As Object, e As System.EventArgs) Handles mnuRemoteVJoystick.Click

        'Open virtual joystick form
        If VJoyForm.IsDisposed = True Then
            VJoyForm = New dcJoystick
            VJoyForm.Show(dpMain, New Rectangle(0, 0, 700, 550))
        Else
            VJoyForm.Focus()
        End If

        'Setup joystick device and form
        JoyMgr.Active = False
        VJoyForm.Text = "Εικονικό Joystick"
        VJoyForm.Icon = My.Resources.VIRTUALJOYSTICK_16_ICO
        VJoyForm.ApplyEnvironment(ucJoystick.JoystickModes.VirtualJoystick)
        VJoyForm.Pane.Refresh()

    End Sub

    Private Sub mnuRemoteReset_Click(sender As Object, e As System.EventArgs) Handles mnuRemoteReset.Click

        'Reset virtual joystick
        VJoyForm.btnReset_Click(Nothing, Nothing)

    End Sub

    Public Sub _JoystickMenuItem_Click(sender As Object, e As EventArgs)

        'Open virtual joystick form
        If VJoyForm.IsDisposed = True Then
            VJoyForm = New dcJoystick
            VJoyForm.Show(dpMain, New Rectangle(0, 0, 700, 550))
        Else
            VJoyForm.Focus()
        End If

        'Set polling interval
        JoyMgr.PollingInterval = 20

        'Activate device, setup and form
        JoyMgr.Active = True
        JoyMgr.Init(CType(sender, ToolStripMenuItem).Tag)
        ' The default profile is loaded only on the first joystick selection; after
        ' ProfileLoadedOnce is set, the profile already loaded is kept.
        If ProfileLoadedOnce = False Then LoadProfile(My.Settings.DefaultJoystickProfile)
        VJoyForm.Text = CType(sender, ToolStripMenuItem).Text
        VJoyForm.Icon = My.Resources.JOYSTICK_16_ICO
        VJoyForm.ApplyEnvironment(ucJoystick.JoystickModes.JoystickDriven)
        VJoyForm.Pane.Refresh()

    End Sub

    ''' <summary>
    ''' The form is shown only when it is neither visible nor hidden or auto-hidden; a form in one
    ''' of those dock states is left alone.
    ''' </summary>
    Public Sub mnuWindowVQuad_Click(sender As System.Object, e As System.EventArgs) Handles mnuWindowVQuad.Click

        'Open quadcopter form
        If VQuadForm.Visible = False And _
           Not (VQuadForm.DockState = WeifenLuo.WinFormsUI.Docking.DockState.Hidden Or _
           VQuadForm.DockState = WeifenLuo.WinFormsUI.Docking.DockState.DockBottomAutoHide Or _
           VQuadForm.DockState = WeifenLuo.WinFormsUI.Docking.DockState.DockLeftAutoHide Or _
           VQuadForm.DockState = WeifenLuo.WinFormsUI.Docking.DockState.DockRightAutoHide Or _
           VQuadForm.DockState = WeifenLuo.WinFormsUI.Docking.DockState.DockTopAutoHide) Then
            ' Only a closed (disposed) form is replaced; one never shown keeps its port and setup.
            If VQuadForm.IsDisposed Then VQuadForm = New dcVirtualQuad
            VQuadForm.Show(dpMain, WeifenLuo.WinFormsUI.Docking.DockState.Float)
        Else
            Return
        End If

    End Sub

    Private Sub mnuWindowLog_Click(sender As Object, e As System.EventArgs) Handles mnuWindowLog.Click

        'Open log form
        LogForm.Show(dpMain, LogForm.LastDockState)

    End Sub

    Private Sub mnuWindowPRYT_Click(sender As Object, e As System.EventArgs) Handles mnuWindowPRYT.Click

        'Open PRYT form
        If PRYTForm.IsDisposed = True Then
            PRYTForm = New dcPRYT
            PRYTForm.Show(dpMain, WeifenLuo.WinFormsUI.Docking.DockState.Float)
        Else
            Return
        End If

    End Sub

    ''' <summary>
    ''' This handler and mnuConnQuad_Click open the same connection dialog.
    ''' </summary>
    Private Sub mnuConnTransmitter_Click(sender As System.Object, e As System.EventArgs) Handles mnuConnTransmitter.Click

        'Show connection dialog
        dlgConnect.Show()
        dlgConnect.Focus()

    End Sub

    Private Sub mnuConnQuad_Click(sender As Object, e As System.EventArgs) Handles mnuConnQuad.Click

        'Show connection dialog
        dlgConnect.Show()
        dlgConnect.Focus()

    End Sub

    ''' <summary>
    ''' Must be called after VJoyForm is created or replaced. Calling it twice attaches each handler
    ''' twice, so UnbindPushEvents must be called the same number of times on the same instance.
    ''' </summary>
    Public Sub BindPushEvents()

        'Connect joystick triggered push events
        AddHandler VJoyForm.PitchRollChanged, AddressOf PitchRollChanged
        AddHandler VJoyForm.YawChanged, AddressOf YawChanged
        AddHandler VJoyForm.ThrottleChanged, AddressOf ThrottleChanged

    End Sub

    Public Sub UnbindPushEvents()

        'Disconnect joystick triggered push events
        RemoveHandler VJoyForm.PitchRollChanged, AddressOf PitchRollChanged
        RemoveHandler VJoyForm.YawChanged, AddressOf YawChanged
        RemoveHandler VJoyForm.ThrottleChanged, AddressOf ThrottleChanged

    End Sub

    ''' <summary>
    ''' Several changes within 100 ms produce a single send carrying the last values: setting
    ''' Interval on an enabled Windows Forms timer restarts its countdown. Changes at 0, 50 and 80
    ''' ms send once at 180 ms, then every 200 ms.
    ''' </summary>
    Private Sub PitchRollChanged(NewPitch As Int32, NewRoll As Int32)

        'Update stored values
        Pitch = NewPitch
        Roll = NewRoll

        'Push new values
        'Using a timer to enforce a delay between value updates
        timPRPush.Interval = PUSH_INTERVAL
        timPRPush.Enabled = True

    End Sub

    Private Sub timPRPush_Tick(sender As Object, e As System.EventArgs) Handles timPRPush.Tick

        'Send push message
        smPrimary.SerialSend("PR;" & Pitch & ";" & Roll)

        'Update PRYT form values
        If PRYTForm.IsDisposed = False Then

            ' Values are logged only while the monitor button is checked, and the lists are
            ' trimmed before each add.
            If PRYTForm.tsbMonitor.Checked = True Then

                'Trim lists
                PRYTForm.TrimPitchRollLists()

                'Pitch
                Dim NewItem As New ListViewItem(Pitch.ToString, "COMMAND")
                PRYTForm.lvPitch.Items.Add(NewItem)
                NewItem.EnsureVisible()

                'Roll
                Dim NewRItem As New ListViewItem(Roll.ToString, "COMMAND")
                PRYTForm.lvRoll.Items.Add(NewRItem)
                NewRItem.EnsureVisible()

            End If

        End If

        'Set new push interval
        timPRPush.Interval = REPEAT_INTERVAL

    End Sub

    Private Sub YawChanged(NewYaw As Int32)

        'Update stored values
        Yaw = NewYaw

        'Push new values
        'Using a timer to enforce a delay between value updates
        timYPush.Interval = PUSH_INTERVAL
        timYPush.Enabled = True

    End Sub

    Private Sub timYPush_Tick(sender As Object, e As System.EventArgs) Handles timYPush.Tick

        'Send push message
        smPrimary.SerialSend("Y;" & Yaw)

        'Update PRYT form values
        If PRYTForm.IsDisposed = False Then

            If PRYTForm.tsbMonitor.Checked = True Then

                'Trim lists
                PRYTForm.TrimYawList()

                'Yaw
                Dim NewItem As New ListViewItem(Yaw.ToString, "COMMAND")
                PRYTForm.lvYaw.Items.Add(NewItem)
                NewItem.EnsureVisible()

            End If

        End If

        'Set new push interval
        timYPush.Interval = REPEAT_INTERVAL

    End Sub

    Private Sub ThrottleChanged(NewThrottle As Int32)

        'Update stored values
        Throttle = NewThrottle

        'Push new values
        'Using a timer to enforce a delay between value updates
        timTPush.Interval = PUSH_INTERVAL
        timTPush.Enabled = True

    End Sub

    Private Sub timTPush_Tick(sender As Object, e As System.EventArgs) Handles timTPush.Tick

        'Send push message
        smPrimary.SerialSend("T;" & Throttle)

        'Update PRYT form values
        If PRYTForm.IsDisposed = False Then

            If PRYTForm.tsbMonitor.Checked = True Then

                'Trim lists
                PRYTForm.TrimThrottleList()

                'Throttle
                Dim NewItem As New ListViewItem(Throttle.ToString, "COMMAND")
                PRYTForm.lvThrottle.Items.Add(NewItem)
                NewItem.EnsureVisible()

            End If

        End If

        'Set new push interval
        timTPush.Interval = REPEAT_INTERVAL

    End Sub

    Private Sub timPing_Tick(sender As Object, e As System.EventArgs) Handles timPing.Tick

        'Ping
        sslPINGOut.BackColor = Drawing.Color.LimeGreen
        If LogForm.tsmLogPings.Checked = True Then LogForm.InsertToLog(New LogItem(LogItem.DataTypes.Outgoing, PROTOCOL_PING, Date.Now.ToString(TIMESTAMP_FORMAT_STRING)))
        smPrimary.SerialSend(PROTOCOL_PING)

        'Start timer
        timPingOutOff.Enabled = True

    End Sub

    Private Sub sslPINGOut_Click(sender As Object, e As System.EventArgs) Handles sslPINGOut.Click

        'Ping
        timPing_Tick(Nothing, Nothing)

    End Sub

    Private Sub timPingOutOff_Tick(sender As Object, e As System.EventArgs) Handles timPingOutOff.Tick

        'Set colors
        sslPINGOut.BackColor = Drawing.SystemColors.Control

        'Stop timer
        timPingOutOff.Enabled = False

    End Sub

    ''' <summary>
    ''' Clears the incoming ping highlight once, then stops so the label stays plain until the timer
    ''' is enabled again.
    ''' </summary>
    Private Sub timPingInOff_Tick(sender As Object, e As System.EventArgs) Handles timPingInOff.Tick

        'Set colors
        sslPINGIn.BackColor = Drawing.SystemColors.Control

        'Stop timer
        timPingInOff.Enabled = False

    End Sub

    Private Sub sslPINGOut_MouseLeave(sender As System.Object, e As System.EventArgs) Handles sslPINGOut.MouseLeave

        'Cursor
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub sslPINGOut_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sslPINGOut.MouseMove

        'Cursor
        Me.Cursor = System.Windows.Forms.Cursors.Hand

    End Sub

    Private Sub mnuHelpAbout_Click(sender As Object, e As EventArgs) Handles mnuHelpAbout.Click

        'Show about dialog
        dlgAbout.Show()

    End Sub

#Region "Delegation (ασφαλής ανανέωση UI σε πολυνηματικό περιβάλλον)"

    Private Delegate Sub SetTextDelegate(Value As Int32)

    ''' <summary>
    ''' From a non-UI thread, the same method is invoked again on the UI thread, where the else
    ''' branch sets the title.
    ''' </summary>
    Public Sub DelegateTest(Value As Int32)

        If InvokeRequired = True Then
            Me.Invoke(New SetTextDelegate(AddressOf DelegateTest), Value)
        Else
            Me.Text = "DelegateTest: " & Value.ToString
        End If

    End Sub

#End Region

#Region "Action (ευθεία χρήση σε συναρτήσεις ανώνυμων συναρτήσεων άλλων κλάσεων)"

    Public Sub TestProcedure1(Value As Int32)

        If InvokeRequired = True Then
            Me.Invoke(New Action(Of Int32)(AddressOf TestProcedure1), Value)
        Else
            Me.Text = "TestProc1: " & Value.ToString
        End If

    End Sub

    Public Sub TestProcedure2(ParamArray args() As Object)

        If InvokeRequired = True Then
            ' Only the first argument is forwarded on re-entry, so at least one argument is
            ' required and any extra ones are dropped on the UI-thread call.
            Me.Invoke(New Action(Of Object)(AddressOf TestProcedure2), args(0))
        Else
            Me.Text = "TestProc2: " & args(0).ToString
        End If

    End Sub

#End Region

    Private Delegate Sub ButtonCombinationChangedDelegate(Buttons As AForge.Controls.Joystick.Buttons)
    ''' <summary>
    ''' May run off the UI thread, so it re-invokes itself through the delegate; the combination is
    ''' shown only while the options dialog is visible.
    ''' </summary>
    Private Sub JoyMgr_ButtonCombinationChanged(Buttons As AForge.Controls.Joystick.Buttons)

        If InvokeRequired = True Then
            Me.Invoke(New ButtonCombinationChangedDelegate(AddressOf JoyMgr_ButtonCombinationChanged), Buttons)
        Else

            If OptionsForm.Visible = True Then OptionsForm.ShowButtonCombination(Buttons)

        End If

    End Sub

    Private Sub mnuWindowOptions_Click(sender As Object, e As EventArgs) Handles mnuWindowOptions.Click

        ' The same dialog instance is reused on every open, so its environment is refreshed before
        ' it is shown modally.
        OptionsForm.UpdateEnvironment(False)
        OptionsForm.ShowDialog()

    End Sub

End Class
