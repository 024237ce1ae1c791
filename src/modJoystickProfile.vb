Imports AForge.Controls

''' <summary>Ρύθμιση αξόνων, ενσωματωμένο προφίλ και οι ενέργειες του προγράμματος για τα κουμπιά.</summary>
Partial Friend Module modJoystick

    ''' <summary>Οι ενέργειες του προγράμματος που μπορούν να δεθούν σε συνδυασμό κουμπιών.</summary>
    ''' <remarks>Combo actions run on the joystick's thread, where the default form instances are
    ''' not the program's, so they reach the main window through Application.OpenForms.</remarks>
    Private Function ProgramActions() As List(Of JoyButtonMappingItem)
        Dim MainWindow As Func(Of frmMDI) = Function() Application.OpenForms.OfType(Of frmMDI).First()
        Return New List(Of JoyButtonMappingItem) From {
            New JoyButtonMappingItem("Παρακολούθηση πακέτων ελέγχου", "MONITOR", 0, Sub() MainWindow().PRYTForm.Listener_ToggleMonitoring()),
            New JoyButtonMappingItem("Σύζευξη / Απόζευξη", "COUPLE", 0, Sub() MainWindow().Invoke(New Action(Sub() dlgConnect.btnCouple_Click(Nothing, Nothing))))}
    End Function

    ''' <summary>Συνδέει έναν άξονα του joystick με μια τιμή του εικονικού joystick.</summary>
    ''' <param name="AxisHandler">Ο handler του άξονα στο JoyMgr.</param>
    ''' <param name="AxisTag">STR_PITCH, STR_ROLL, STR_YAW, STR_THROTTLE ή "---" για κανένα.</param>
    ''' <remarks>The axis reads -100..100; multiplier and offset map it onto the range of the
    ''' control. Other handlers on the same field, such as the live display of the options, stay.</remarks>
    Friend Sub ConfigureJoystickAxis(ByRef AxisHandler As JoystickManager.AxisChangeDelegate, ByVal AxisTag As String, ByRef Multiplier As Double, ByRef Offset As Integer, ByRef StoredTag As String)
        If AxisHandler IsNot Nothing Then
            For Each Handler As [Delegate] In AxisHandler.GetInvocationList()
                If TypeOf Handler.Target Is dcJoystick Then AxisHandler = CType([Delegate].Remove(AxisHandler, Handler), JoystickManager.AxisChangeDelegate)
            Next
        End If

        Dim Setter As JoystickManager.AxisChangeDelegate = Nothing
        Multiplier = 1
        Offset = 0
        Select Case AxisTag
            Case STR_PITCH
                Setter = AddressOf frmMDI.VJoyForm.SetPitch
            Case STR_ROLL
                Setter = AddressOf frmMDI.VJoyForm.SetRoll
            Case STR_YAW
                Setter = AddressOf frmMDI.VJoyForm.SetYaw
                Multiplier = 0.5
            Case STR_THROTTLE
                Setter = AddressOf frmMDI.VJoyForm.SetThrottle
                Multiplier = 0.5
                Offset = 50
        End Select

        AxisHandler = CType([Delegate].Combine(AxisHandler, Setter), JoystickManager.AxisChangeDelegate)
        StoredTag = AxisTag
    End Sub

    ''' <summary>Εφαρμόζει το ενσωματωμένο προφίλ.</summary>
    Friend Sub ApplyBuiltInJoyProfile()
        JoystickProfileName = STR_EMBEDDED_PROFILE

        ConfigureJoystickAxis(JoyMgr.XAxisChangeHandler, STR_ROLL, JoyMgr.XAxisMultiplier, JoyMgr.XAxisOffset, JoyMgr.XAxisTag)
        ConfigureJoystickAxis(JoyMgr.YAxisChangeHandler, STR_PITCH, JoyMgr.YAxisMultiplier, JoyMgr.YAxisOffset, JoyMgr.YAxisTag)
        ConfigureJoystickAxis(JoyMgr.ZAxisChangeHandler, STR_THROTTLE, JoyMgr.ZAxisMultiplier, JoyMgr.ZAxisOffset, JoyMgr.ZAxisTag)
        ConfigureJoystickAxis(JoyMgr.RAxisChangeHandler, STR_YAW, JoyMgr.RAxisMultiplier, JoyMgr.RAxisOffset, JoyMgr.RAxisTag)
        ConfigureJoystickAxis(JoyMgr.UAxisChangeHandler, "---", JoyMgr.UAxisMultiplier, JoyMgr.UAxisOffset, JoyMgr.UAxisTag)
        ConfigureJoystickAxis(JoyMgr.VAxisChangeHandler, "---", JoyMgr.VAxisMultiplier, JoyMgr.VAxisOffset, JoyMgr.VAxisTag)

        ' Κουμπί 3: παρακολούθηση, κουμπιά 1 + 2: σύζευξη / απόζευξη.
        MappingList(0).ButtonCombination = Joystick.Buttons.Button3
        MappingList(1).ButtonCombination = Joystick.Buttons.Button1 Or Joystick.Buttons.Button2
        JoyMgr.RegisteredCombos.Clear()
        For Each Item As JoyButtonMappingItem In MappingList
            JoyMgr.RegisteredCombos.Add(Item.ButtonCombination, Item.LinkedMethod)
        Next

        ProfileOptionsChanged = True
    End Sub

End Module
