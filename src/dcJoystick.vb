''' <summary>
''' Keeps a joystick control, four numeric boxes and two sliders in step, and reports pitch, roll,
''' yaw and throttle through three events. Pitch and roll come from ucJ or from their numeric boxes.
''' Yaw and throttle come from their numeric boxes or sliders, and every slider change is routed
''' through its numeric box, whose ValueChanged handler is where YawChanged and ThrottleChanged are
''' raised. The mouse wheel over ucJ nudges yaw or throttle, whichever is chosen by the two snap
''' check boxes, which exclude each other. The Set methods let other threads push values in, and
''' ApplyEnvironment switches between manual entry and a mode where the manual controls are locked.
''' </summary>
Public Class dcJoystick

    ''' <summary>
    ''' Αλλαγή Pitch και Roll από το Joystick
    ''' </summary>
    ''' <param name="NewPitch"></param>
    ''' <param name="NewRoll"></param>
    ''' <remarks></remarks>
    Public Event PitchRollChanged(ByVal NewPitch As Integer, ByVal NewRoll As Integer)
    ''' <summary>
    ''' Αλλαγή Yaw από το Joystick
    ''' </summary>
    ''' <param name="NewYaw"></param>
    ''' <remarks></remarks>
    Public Event YawChanged(ByVal NewYaw As Integer)
    ''' <summary>
    ''' Αλλαγή Throttle από το Joystick
    ''' </summary>
    ''' <param name="NewThrottle"></param>
    ''' <remarks></remarks>
    Public Event ThrottleChanged(ByVal NewThrottle As Integer)

    ''' <summary>
    ''' Αλλαγή Pitch από αριθμητικό πλαίσιο
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub nudPitch_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudPitch.ValueChanged
        ' Pushes the box value into ucJ first, so the event reports the new pitch together with
        ' ucJ's current roll.
        ucJ.Pitch = nudPitch.Value
        RaiseEvent PitchRollChanged(ucJ.Pitch, ucJ.Roll)
    End Sub

    ''' <summary>
    ''' Αλλαγή Roll από αριθμητικό πλαίσιο
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub nudRoll_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudRoll.ValueChanged
        ucJ.Roll = nudRoll.Value
        RaiseEvent PitchRollChanged(ucJ.Pitch, ucJ.Roll)
    End Sub

    ''' <summary>
    ''' Αλλαγή Yaw από αριθμητικό πλαίσιο
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub nudYaw_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudYaw.ValueChanged
        ' Copies the value to the slider before raising, so the event value and the slider agree;
        ' numeric-box edits, slider scrolls, wheel steps, resets and SetYaw all end up here.
        tbYaw.Value = nudYaw.Value
        RaiseEvent YawChanged(tbYaw.Value)
    End Sub

    ''' <summary>
    ''' Αλλαγή Throttle από αριθμητικό πλαίσιο
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub nudThrottle_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudThrottle.ValueChanged
        tbThrottle.Value = nudThrottle.Value
        RaiseEvent ThrottleChanged(tbThrottle.Value)
    End Sub

    ''' <summary>
    ''' Αλλαγή Yaw μπάρας
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tbYaw_Scroll(sender As System.Object, e As System.EventArgs) Handles tbYaw.Scroll
        ' Goes through the numeric box instead of raising YawChanged directly, so
        ' nudYaw_ValueChanged stays the one place that raises it.
        nudYaw.Value = tbYaw.Value
    End Sub

    ''' <summary>
    ''' Αλλαγή Throttle μπάρας
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tbThrottle_Scroll(sender As System.Object, e As System.EventArgs) Handles tbThrottle.Scroll
        ' Same route as yaw: the numeric box handler raises ThrottleChanged.
        nudThrottle.Value = tbThrottle.Value
    End Sub

    Private Sub chkSnapYaw_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSnapYaw.CheckedChanged
        ' Only one snap box may be checked at a time; unchecking the other runs its handler, which
        ' just refocuses ucJ.
        If chkSnapYaw.Checked Then
            chkSnapThrot.Checked = False
        End If
        ' Focus returns to ucJ so that it keeps receiving mouse wheel events, which WinForms sends
        ' to the focused control.
        ucJ.Focus()
    End Sub

    Private Sub chkSnapThrot_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSnapThrot.CheckedChanged
        If chkSnapThrot.Checked Then
            chkSnapYaw.Checked = False
        End If
        ucJ.Focus()
    End Sub

    ''' <summary>
    ''' Mirrors ucJ's position into the numeric boxes; setting them also runs their ValueChanged
    ''' handlers, which write the same values back to ucJ.
    ''' </summary>
    Private Sub ucJ_JoystickChanged(Pitch As Integer, Roll As Integer) Handles ucJ.JoystickChanged
        nudPitch.Value = ucJ.Pitch
        nudRoll.Value = ucJ.Roll
        RaiseEvent PitchRollChanged(ucJ.Pitch, ucJ.Roll)
    End Sub

    Private Sub ucJ_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ucJ.MouseWheel
        ' Delta is usually 120 per wheel notch, so one notch up gives 120 / 30 = 4 and one notch
        ' down gives -4; the division yields a Double that is rounded to Integer.
        Dim MouseChangeValue As Integer = e.Delta / 30

        ' Throttle is tested first; with neither snap box checked the wheel changes nothing.
        If chkSnapThrot.Checked Then

            ' Clamps to the slider range, since assigning an out-of-range Value to a slider
            ' throws; for example, 98 plus a step of 4 against a Maximum of 100 becomes 100.
            If (tbThrottle.Value + MouseChangeValue) > tbThrottle.Maximum Then
                tbThrottle.Value = tbThrottle.Maximum
            ElseIf (tbThrottle.Value + MouseChangeValue) < tbThrottle.Minimum Then
                tbThrottle.Value = tbThrottle.Minimum
            Else
                tbThrottle.Value += MouseChangeValue
            End If
            ' Syncing the numeric box is what raises ThrottleChanged.
            nudThrottle.Value = tbThrottle.Value

        ElseIf chkSnapYaw.Checked Then

            If (tbYaw.Value + MouseChangeValue) > tbYaw.Maximum Then
                tbYaw.Value = tbYaw.Maximum
            ElseIf (tbYaw.Value + MouseChangeValue) < tbYaw.Minimum Then
                tbYaw.Value = tbYaw.Minimum
            Else
                tbYaw.Value += MouseChangeValue
            End If
            nudYaw.Value = tbYaw.Value

        End If
    End Sub

    Private Sub ucJ_ResetRequested() Handles ucJ.ResetRequested
        ' Resets only the axis currently bound to the wheel, yaw to 0 or throttle to 50; with
        ' neither snap box checked nothing changes.
        If chkSnapYaw.Checked Then
            tbYaw.Value = 0
            nudYaw.Value = 0
        ElseIf chkSnapThrot.Checked Then
            tbThrottle.Value = 50
            nudThrottle.Value = 50
        End If

    End Sub

    ''' <summary>
    ''' Αλλαγή Pitch
    ''' </summary>
    ''' <param name="value">τιμή Pitch</param>
    ''' <remarks></remarks>
    Sub SetPitch(ByVal value As Integer)
        ' When called from another thread, the call is marshalled onto the UI thread with Invoke,
        ' which blocks until it finishes and re-enters this method where InvokeRequired is false.
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Integer)(AddressOf SetPitch), value)
        Else
            ' Setting the box runs nudPitch_ValueChanged, so ucJ is updated and PitchRollChanged
            ' is raised on the UI thread.
            nudPitch.Value = value
        End If
    End Sub

    ''' <summary>
    ''' Αλλαγή Roll
    ''' </summary>
    ''' <param name="value">τιμή Roll</param>
    ''' <remarks></remarks>
    Sub SetRoll(ByVal value As Integer)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Integer)(AddressOf SetRoll), value)
        Else
            nudRoll.Value = value
        End If
    End Sub

    ''' <summary>
    ''' Αλλαγή Yaw
    ''' </summary>
    ''' <param name="value">τιμή Yaw</param>
    ''' <remarks></remarks>
    Sub SetYaw(ByVal value As Integer)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Integer)(AddressOf SetYaw), value)
        Else
            nudYaw.Value = value
        End If
    End Sub

    ''' <summary>
    ''' Αλλαγή Throttle
    ''' </summary>
    ''' <param name="value">τιμή Throttle</param>
    ''' <remarks></remarks>
    Sub SetThrottle(ByVal value As Integer)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Integer)(AddressOf SetThrottle), value)
        Else
            nudThrottle.Value = value
        End If
    End Sub

    Public Sub btnReset_Click(sender As System.Object, e As System.EventArgs) Handles btnReset.Click
        ' Zeroes every axis; throttle goes to 0 here, while ResetRequested puts it at 50.
        nudPitch.Value = 0
        nudRoll.Value = 0

        ucJ.Pitch = 0
        ucJ.Roll = 0

        tbYaw.Value = 0
        nudYaw.Value = 0

        tbThrottle.Value = 0
        nudThrottle.Value = 0

    End Sub

    Sub ApplyEnvironment(ByVal Mode As ucJoystick.JoystickModes)
        ' Sets ucJ's mode before the manual inputs are locked or unlocked.
        ucJ.JoystickMode = Mode
        Select Case Mode
            Case ucJoystick.JoystickModes.VirtualJoystick
                Me.nudPitch.Enabled = True
                Me.nudRoll.Enabled = True
                Me.nudYaw.Enabled = True
                Me.nudThrottle.Enabled = True
                Me.chkSnapYaw.Enabled = True
                Me.chkSnapThrot.Enabled = True
                Me.btnReset.Enabled = True
                Me.tbYaw.Enabled = True
                Me.tbThrottle.Enabled = True
                ' Handles already binds the wheel; unbinding first keeps it bound once.
                RemoveHandler ucJ.MouseWheel, AddressOf ucJ_MouseWheel
                AddHandler ucJ.MouseWheel, AddressOf ucJ_MouseWheel
            Case ucJoystick.JoystickModes.JoystickDriven
                ' In this mode the boxes, sliders, snap boxes and reset button cannot be used,
                ' while the Set methods still accept values.
                Me.nudPitch.Enabled = False
                Me.nudRoll.Enabled = False
                Me.nudYaw.Enabled = False
                Me.nudThrottle.Enabled = False
                Me.chkSnapYaw.Enabled = False
                Me.chkSnapThrot.Enabled = False
                Me.btnReset.Enabled = False
                Me.tbYaw.Enabled = False
                Me.tbThrottle.Enabled = False
                ' Stops the wheel from nudging yaw or throttle while in this mode.
                RemoveHandler ucJ.MouseWheel, AddressOf ucJ_MouseWheel
        End Select
    End Sub
End Class
