' Lets the user choose a joystick profile, assign physical axes to the six axis slots and capture
' new button combinations for actions, while showing live axis values and pressed buttons. When
' the form is first set up it adds its display methods to the front of the delegate chains on
' JoyMgr, and it removes them again on close. Double-clicking an action adds MonitorButtonCombos
' to the end of the button chain; when a held button is released, RegisterNewCombo updates
' MappingList and JoyMgr.RegisteredCombos and unhooks the monitor. The profile list holds file
' profiles in the same order as ProfileFilepaths, followed by the embedded profile and a "new
' profile" entry. UpdateEnvironment(False) must run first to fill that list and hook the display,
' and later calls with True only refresh the controls.
Imports AForge.Controls.Joystick
Public Class dlgOptions

    ''' <summary>
    ''' Runs parallel to the file entries of cmbProfiles, so combo index i is the file at index i
    ''' here; the two fixed entries after them have no path.
    ''' </summary>
    Dim ProfileFilepaths As New Collections.ObjectModel.Collection(Of String)

    Private Sub dlgOptions_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The live display handlers and a capture in progress are unhooked so joystick callbacks
        ' stop reaching this form.
        DeactivateJoyDataDisplay()
        ' Delegate.Remove returns the chain unchanged when the monitor is not in it, so this works
        ' whether or not a capture was started.
        JoyMgr.ButtonCombinationChangedHandler = CType([Delegate].Remove(JoyMgr.ButtonCombinationChangedHandler, MonitorButtonCombinationMethod), JoystickManager.ButtonCombinationChangedDelegate)
        BtnComboCurrentlyEditing = False
        ' Restores the same idle colour that RegisterNewCombo sets when a capture ends.
        lblJoyButtons.BackColor = Color.FromArgb(255, 224, 192)
    End Sub

    'Φορτώνει την έκδοση της φόρμας που σχετίζεται με το αν έχει επιλεχθεί Joy ή όχι. Καλείται ξανά αν αλλάξουν τα 
    Public Sub UpdateEnvironment(FormAlreadyOpen As Boolean)
        ' With no active joystick, the profile and axis controls are disabled and the action list
        ' is emptied.
        If Not JoyMgr.Active Then
            cmbProfiles.Enabled = False
            cmbProfiles.SelectedIndex = -1
            btnSave.Enabled = False
            btnMakeDefault.Enabled = False
            lblJoyButtons.Text = "Πρέπει να επιλέξετε ένα φυσικό Joystick από το μενού ""Τηλεχειρισμός"" του κυρίως παραθύρου για να αλλάξετε τις παρακάτω επιλογές."
            lblJoyButtons.Font = New System.Drawing.Font("ms sans serif", 8)
            lblJoyButtonsCaption.Visible = False
            lvButtonCombos.Items.Clear()
            pnlAxes.Enabled = False
        Else
            If Not FormAlreadyOpen Then
                ShowAvailableProfiles()
                ' Setting SelectedIndex fires cmbProfiles_SelectedIndexChanged, which loads that
                ' profile and calls UpdateEnvironment(True). If the name is not in the list,
                ' IndexOf gives -1 and the handler ignores the change.
                cmbProfiles.SelectedIndex = cmbProfiles.Items.IndexOf(JoystickProfileName)
                ActivateJoyDataDisplay()
            End If
            cmbProfiles.Enabled = True
            btnSave.Enabled = True
            btnMakeDefault.Enabled = True
            lblJoyButtons.Text = "---"
            lblJoyButtons.Font = New System.Drawing.Font("ms sans serif", 11)
            lblJoyButtonsCaption.Visible = True
            pnlAxes.Enabled = True
            ' The list and axis boxes are rebuilt only when the flag is set, and the flag is
            ' cleared afterwards. Each axis selection below fires
            ' _AxesComboBoxes_SelectedIndexChanged, which reconfigures that axis.
            If ProfileOptionsChanged Then
                lvButtonCombos.Items.Clear()
                For i As Integer = 0 To MappingList.Count - 1
                    Dim li As New ListViewItem(MappingList(i).ActionName)
                    li.SubItems.Add(ButtonCombination2String(MappingList(i).ButtonCombination, False, JoyMgr.Info.Buttons))
                    lvButtonCombos.Items.Add(li)
                Next i
                AxisCombobox_SetSelectedItem(cmbAxX, JoyMgr.XAxisTag)
                AxisCombobox_SetSelectedItem(cmbAxY, JoyMgr.YAxisTag)
                AxisCombobox_SetSelectedItem(cmbAxZ, JoyMgr.ZAxisTag)
                AxisCombobox_SetSelectedItem(cmbAxR, JoyMgr.RAxisTag)
                AxisCombobox_SetSelectedItem(cmbAxU, JoyMgr.UAxisTag)
                AxisCombobox_SetSelectedItem(cmbAxV, JoyMgr.VAxisTag)
                ProfileOptionsChanged = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Falls back to the first item when the tag is not in the list. For example, a tag missing
    ''' from cmbAxZ leaves cmbAxZ at index 0.
    ''' </summary>
    Public Sub AxisCombobox_SetSelectedItem(cmb As ComboBox, ItemName As String)
        Dim index As Integer = cmb.Items.IndexOf(ItemName)
        If index <> -1 Then
            cmb.SelectedIndex = index
        Else
            cmb.SelectedIndex = 0
        End If
    End Sub

    'Χειρίζεται όλες τις αλλαγές σε combobox που ορίζουν άξονα
    Private Sub _AxesComboBoxes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAxV.SelectedIndexChanged, cmbAxU.SelectedIndexChanged, cmbAxZ.SelectedIndexChanged, cmbAxY.SelectedIndexChanged, cmbAxX.SelectedIndexChanged, cmbAxR.SelectedIndexChanged
        Try
            Dim cmb As ComboBox = CType(sender, ComboBox)
            ' Keeps an axis name on only one combo box: any other box in the panel that shows the
            ' same text is reset to index 0. That reset fires this handler again for that box.
            For Each ctl As Control In pnlAxes.Controls
                If TypeOf ctl Is ComboBox And ctl IsNot cmb Then
                    If ctl.Text = cmb.Text Then CType(ctl, ComboBox).SelectedIndex = 0
                End If
            Next
            ' Sends ConfigureJoystickAxis the handler, multiplier, offset and tag fields on JoyMgr
            ' for the axis whose box changed.
            Select Case cmb.Name
                Case cmbAxX.Name
                    ConfigureJoystickAxis(JoyMgr.XAxisChangeHandler, cmbAxX.SelectedItem.ToString, JoyMgr.XAxisMultiplier, JoyMgr.XAxisOffset, JoyMgr.XAxisTag)
                Case cmbAxY.Name
                    ConfigureJoystickAxis(JoyMgr.YAxisChangeHandler, cmbAxY.SelectedItem.ToString, JoyMgr.YAxisMultiplier, JoyMgr.YAxisOffset, JoyMgr.YAxisTag)
                Case cmbAxZ.Name
                    ConfigureJoystickAxis(JoyMgr.ZAxisChangeHandler, cmbAxZ.SelectedItem.ToString, JoyMgr.ZAxisMultiplier, JoyMgr.ZAxisOffset, JoyMgr.ZAxisTag)
                Case cmbAxR.Name
                    ConfigureJoystickAxis(JoyMgr.RAxisChangeHandler, cmbAxR.SelectedItem.ToString, JoyMgr.RAxisMultiplier, JoyMgr.RAxisOffset, JoyMgr.RAxisTag)
                Case cmbAxU.Name
                    ConfigureJoystickAxis(JoyMgr.UAxisChangeHandler, cmbAxU.SelectedItem.ToString, JoyMgr.UAxisMultiplier, JoyMgr.UAxisOffset, JoyMgr.UAxisTag)
                Case cmbAxV.Name
                    ConfigureJoystickAxis(JoyMgr.VAxisChangeHandler, cmbAxV.SelectedItem.ToString, JoyMgr.VAxisMultiplier, JoyMgr.VAxisOffset, JoyMgr.VAxisTag)
            End Select
        Catch ex As Exception
            ' The error is shown but not rethrown, so the form stays usable after one axis fails.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Axes ComboBoxes")
        End Try
    End Sub

    'Επιτρέπει την αλλαγή του συνδυασμού για το επιλεγμένο στοιχείο (double-click μόνο)
    Private BtnComboCurrentlyEditing As Boolean = False
    ''' <summary>
    ''' The combination seen most recently during a capture. Nothing is the empty (zero)
    ''' combination.
    ''' </summary>
    Private LastBtnComboDuringEditing As Buttons
    ''' <summary>
    ''' The list row whose action is being reassigned. It is set on double-click and cleared in
    ''' RegisterNewCombo.
    ''' </summary>
    Private ListViewItemBeingEdited As ListViewItem
    Private Sub lvButtonCombos_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lvButtonCombos.MouseDoubleClick
        If lvButtonCombos.SelectedItems.Count <> 0 Then
            lblJoyButtons.BackColor = Color.LightBlue
            lblJoyButtons.Text = "(?)"
            ' This flag also changes the text ShowButtonCombination produces while a capture runs.
            BtnComboCurrentlyEditing = True
            ' Starts from no buttons, so only buttons pressed after the double-click can count as
            ' released.
            LastBtnComboDuringEditing = Nothing
            ListViewItemBeingEdited = lvButtonCombos.SelectedItems(0)
            'Προσθέτει το Monitor στο τέλος της αλυσίδας του Handler, έτσι ώστε να καταγράφονται σωστά όλες οι αλλαγές
            ' A capture already running is moved to this item, so the Monitor is in the chain once.
            JoyMgr.ButtonCombinationChangedHandler = CType([Delegate].Combine([Delegate].Remove(JoyMgr.ButtonCombinationChangedHandler, MonitorButtonCombinationMethod), MonitorButtonCombinationMethod), JoystickManager.ButtonCombinationChangedDelegate)
        End If
    End Sub

    ''' <summary>
    ''' Detects the first release of any button that was held. For example, after Button1 and
    ''' Button3 are held, Last is Button1|Button3. Releasing Button3 gives Combination Button1, and
    ''' Button3 passes the test, so RegisterNewCombo runs and stores Button1|Button3.
    ''' </summary>
    Public Sub MonitorButtonCombos(Combination As Buttons)
        Dim tempBt As Buttons
        Dim SinglePressed As String
        For i As Integer = 1 To JoyMgr.Info.Buttons
            SinglePressed = "Button" & CStr(i)
            ' Checks only buttons 1 through the device's button count, by looking up the enum
            ' member named "Button" plus the number.
            [Enum].TryParse(SinglePressed, tempBt)
            'Αν πριν ήταν πατημένο αλλά τώρα δεν είναι, καταχώρησε το νέο συνδυασμό
            If LastBtnComboDuringEditing.HasFlag(tempBt) And Not Combination.HasFlag(tempBt) Then
                RegisterNewCombo(Combination)
            End If
        Next
        LastBtnComboDuringEditing = Combination
    End Sub

    ''' <summary>
    ''' Invoke waits for the UI thread, so the capture state below is read and cleared before
    ''' MonitorButtonCombos continues.
    ''' </summary>
    Public Sub RegisterNewCombo(Combo As Buttons)
        If InvokeRequired Then
            Invoke(New Action(Of Buttons)(AddressOf RegisterNewCombo), New Object() {Combo})
        Else
            'Αφαιρεί το Monitor από την αλυσίδα
            JoyMgr.ButtonCombinationChangedHandler = CType([Delegate].Remove(JoyMgr.ButtonCombinationChangedHandler, MonitorButtonCombinationMethod), JoystickManager.ButtonCombinationChangedDelegate)
            BtnComboCurrentlyEditing = False
            lblJoyButtons.BackColor = Color.FromArgb(255, 224, 192)
            ' The label shows what is still held after the release. The stored combination is
            ' LastBtnComboDuringEditing, the full set held just before it.
            lblJoyButtons.Text = ButtonCombination2String(Combo, False, JoyMgr.Info.Buttons)
            Try
                For i As Integer = 0 To MappingList.Count - 1
                    ' The action is found by matching the list row's text to ActionName, and only
                    ' the first match is changed.
                    If MappingList(i).ActionName = ListViewItemBeingEdited.Text Then
                        ' The old combination no longer triggers this action.
                        If JoyMgr.RegisteredCombos.ContainsKey(MappingList(i).ButtonCombination) AndAlso JoyMgr.RegisteredCombos(MappingList(i).ButtonCombination).Equals(MappingList(i).LinkedMethod) Then JoyMgr.RegisteredCombos.Remove(MappingList(i).ButtonCombination)
                        MappingList(i).ButtonCombination = LastBtnComboDuringEditing
                        ListViewItemBeingEdited.SubItems(1).Text = ButtonCombination2String(LastBtnComboDuringEditing, False, JoyMgr.Info.Buttons)
                        'Καταχωρεί το νέο συνδυασμό ή αντικαθιστά την υπάρχουσα καταχώρησή του
                        If JoyMgr.RegisteredCombos.ContainsKey(LastBtnComboDuringEditing) Then
                            JoyMgr.RegisteredCombos(LastBtnComboDuringEditing) = MappingList(i).LinkedMethod
                        Else
                            JoyMgr.RegisteredCombos.Add(LastBtnComboDuringEditing, MappingList(i).LinkedMethod)
                        End If
                        Exit For
                    End If
                Next i
            Catch ex As Exception
                ' After an error the message is shown and the capture state below is still
                ' cleared.
                MsgBox("Παρουσιάστηκε σφάλμα κατα την καταχώρηση του νέου συνδυασμού", MsgBoxStyle.Critical, "QCC")
            End Try
            LastBtnComboDuringEditing = Nothing
            ListViewItemBeingEdited = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Lists the top-level .ini files in the application folder, using each file's first line as
    ''' the display name. Empty files are left out of both collections, which keeps their indexes
    ''' aligned. The two fixed entries are added last, and the other handlers expect them at Count-2
    ''' and Count-1.
    ''' </summary>
    Public Sub ShowAvailableProfiles()
        Dim Profiles As ObjectModel.ReadOnlyCollection(Of String) = _
            FileIO.FileSystem.GetFiles(My.Application.Info.DirectoryPath, FileIO.SearchOption.SearchTopLevelOnly, "*.ini")
        Console.WriteLine("o")
        Dim tempSR As IO.StreamReader
        ProfileFilepaths.Clear()
        cmbProfiles.Items.Clear()
        For i As Integer = 0 To Profiles.Count - 1
            tempSR = New IO.StreamReader(Profiles.Item(i))
            If Not tempSR.EndOfStream Then
                ProfileFilepaths.Add(Profiles.Item(i))
                cmbProfiles.Items.Add(tempSR.ReadLine)
            End If
            tempSR.Close()
            tempSR.Dispose()
        Next
        cmbProfiles.Items.Add(STR_EMBEDDED_PROFILE)
        cmbProfiles.Items.Add("<Νέο Προφίλ>")
        Profiles = Nothing
    End Sub

    Private Sub cmbProfiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbProfiles.SelectedIndexChanged
        ' The last entry asks for a name and saves the current axis selection with an empty path.
        If cmbProfiles.SelectedIndex = cmbProfiles.Items.Count - 1 Then
            Dim input As String = InputBox("Πληκτρολογήστε το όνομα του νέου προφίλ.", "Δημιουργία προφίλ")
            ' An empty answer, which is also what InputBox returns on Cancel, creates nothing.
            If input <> "" Then
                SaveProfile(input, cmbAxX.Text, cmbAxY.Text, cmbAxZ.Text, cmbAxR.Text, cmbAxU.Text, cmbAxV.Text, "")
            End If
        ElseIf cmbProfiles.SelectedIndex = cmbProfiles.Items.Count - 2 Then
            ' Count-2 is the embedded profile, which is loaded with an empty path.
            LoadProfile("")
            UpdateEnvironment(True)
        Else
            ' -1 happens when the list is cleared or a profile name was not found.
            If cmbProfiles.SelectedIndex <> -1 Then
                LoadProfile(ProfileFilepaths(cmbProfiles.SelectedIndex))
                ' True refreshes the controls without filling the list again or hooking the
                ' display a second time.
                UpdateEnvironment(True)
            Else
                'Απλά αγνόησε την αλλαγή..
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each display method goes at the front of its chain, so it runs before handlers already
    ''' present. Each call adds one copy and DeactivateJoyDataDisplay removes one, so the two calls
    ''' must pair up.
    ''' </summary>
    Sub ActivateJoyDataDisplay()
        JoyMgr.ButtonCombinationChangedHandler = CType([Delegate].Combine(ShowButtonCombinationMethod, JoyMgr.ButtonCombinationChangedHandler), JoystickManager.ButtonCombinationChangedDelegate)
        JoyMgr.XAxisChangeHandler = CType([Delegate].Combine(ShowXAxisDataMethod, JoyMgr.XAxisChangeHandler), JoystickManager.AxisChangeDelegate)
        JoyMgr.YAxisChangeHandler = CType([Delegate].Combine(ShowYAxisDataMethod, JoyMgr.YAxisChangeHandler), JoystickManager.AxisChangeDelegate)
        JoyMgr.ZAxisChangeHandler = CType([Delegate].Combine(ShowZAxisDataMethod, JoyMgr.ZAxisChangeHandler), JoystickManager.AxisChangeDelegate)
        JoyMgr.RAxisChangeHandler = CType([Delegate].Combine(ShowRAxisDataMethod, JoyMgr.RAxisChangeHandler), JoystickManager.AxisChangeDelegate)
        JoyMgr.UAxisChangeHandler = CType([Delegate].Combine(ShowUAxisDataMethod, JoyMgr.UAxisChangeHandler), JoystickManager.AxisChangeDelegate)
        JoyMgr.VAxisChangeHandler = CType([Delegate].Combine(ShowVAxisDataMethod, JoyMgr.VAxisChangeHandler), JoystickManager.AxisChangeDelegate)
    End Sub

    Sub DeactivateJoyDataDisplay()
        JoyMgr.ButtonCombinationChangedHandler = CType([Delegate].Remove(JoyMgr.ButtonCombinationChangedHandler, ShowButtonCombinationMethod), JoystickManager.ButtonCombinationChangedDelegate)
        JoyMgr.XAxisChangeHandler = CType([Delegate].Remove(JoyMgr.XAxisChangeHandler, ShowXAxisDataMethod), JoystickManager.AxisChangeDelegate)
        JoyMgr.YAxisChangeHandler = CType([Delegate].Remove(JoyMgr.YAxisChangeHandler, ShowYAxisDataMethod), JoystickManager.AxisChangeDelegate)
        JoyMgr.ZAxisChangeHandler = CType([Delegate].Remove(JoyMgr.ZAxisChangeHandler, ShowZAxisDataMethod), JoystickManager.AxisChangeDelegate)
        JoyMgr.RAxisChangeHandler = CType([Delegate].Remove(JoyMgr.RAxisChangeHandler, ShowRAxisDataMethod), JoystickManager.AxisChangeDelegate)
        JoyMgr.UAxisChangeHandler = CType([Delegate].Remove(JoyMgr.UAxisChangeHandler, ShowUAxisDataMethod), JoystickManager.AxisChangeDelegate)
        JoyMgr.VAxisChangeHandler = CType([Delegate].Remove(JoyMgr.VAxisChangeHandler, ShowVAxisDataMethod), JoystickManager.AxisChangeDelegate)
    End Sub

    ''' <summary>
    ''' The same delegate instances are used for Combine, Remove and the Invoke calls that switch to
    ''' the UI thread.
    ''' </summary>
    Private ShowXAxisDataMethod As JoystickManager.AxisChangeDelegate = AddressOf ShowXAxisData
    Private ShowYAxisDataMethod As JoystickManager.AxisChangeDelegate = AddressOf ShowYAxisData
    Private ShowZAxisDataMethod As JoystickManager.AxisChangeDelegate = AddressOf ShowZAxisData
    Private ShowRAxisDataMethod As JoystickManager.AxisChangeDelegate = AddressOf ShowRAxisData
    Private ShowUAxisDataMethod As JoystickManager.AxisChangeDelegate = AddressOf ShowUAxisData
    Private ShowVAxisDataMethod As JoystickManager.AxisChangeDelegate = AddressOf ShowVAxisData
    Private ShowButtonCombinationMethod As JoystickManager.ButtonCombinationChangedDelegate = AddressOf ShowButtonCombination
    Private MonitorButtonCombinationMethod As JoystickManager.ButtonCombinationChangedDelegate = AddressOf MonitorButtonCombos

    ''' <summary>
    ''' When called from another thread, the method invokes its own stored delegate so it runs again
    ''' on the UI thread.
    ''' </summary>
    Public Sub ShowButtonCombination(Combination As Buttons)
        If InvokeRequired Then
            Invoke(ShowButtonCombinationMethod, New Object() {Combination})
        Else
            lblJoyButtons.Text = ButtonCombination2String(Combination, BtnComboCurrentlyEditing, JoyMgr.Info.Buttons)
        End If
    End Sub

    Public Sub ShowXAxisData(Value As Integer)
        If InvokeRequired Then
            Invoke(ShowXAxisDataMethod, New Object() {Value})
        Else
            ' Shows the live X value as "X Άξονας: value:". The other five axis methods follow the
            ' same pattern.
            lblAxX.Text = "Χ Άξονας: " & Value & ":"
        End If
    End Sub

    Public Sub ShowYAxisData(Value As Integer)
        If InvokeRequired Then
            Invoke(ShowYAxisDataMethod, New Object() {Value})
        Else
            lblAxY.Text = "Y Άξονας: " & Value & ":"
        End If
    End Sub

    Public Sub ShowZAxisData(Value As Integer)
        If InvokeRequired Then
            Invoke(ShowZAxisDataMethod, New Object() {Value})
        Else
            lblAxZ.Text = "Z Άξονας: " & Value & ":"
        End If
    End Sub

    Public Sub ShowRAxisData(Value As Integer)
        If InvokeRequired Then
            Invoke(ShowRAxisDataMethod, New Object() {Value})
        Else
            lblAxR.Text = "R Άξονας: " & Value & ":"
        End If
    End Sub

    Public Sub ShowUAxisData(Value As Integer)
        If InvokeRequired Then
            Invoke(ShowUAxisDataMethod, New Object() {Value})
        Else
            lblAxU.Text = "U Άξονας: " & Value & ":"
        End If
    End Sub

    Public Sub ShowVAxisData(Value As Integer)
        If InvokeRequired Then
            Invoke(ShowVAxisDataMethod, New Object() {Value})
        Else
            lblAxV.Text = "V Άξονας: " & Value & ":"
        End If
    End Sub

    ''' <summary>
    ''' A file profile stores its path as the default, and the embedded profile stores an empty
    ''' string. The "new profile" entry and no selection change nothing.
    ''' </summary>
    Private Sub btnMakeDefault_Click(sender As Object, e As EventArgs) Handles btnMakeDefault.Click
        If cmbProfiles.SelectedIndex = -1 Then
            Exit Sub
        ElseIf cmbProfiles.SelectedIndex < cmbProfiles.Items.Count - 2 Then
            My.Settings.DefaultJoystickProfile = ProfileFilepaths(cmbProfiles.SelectedIndex)
            My.Settings.Save()
        ElseIf cmbProfiles.SelectedIndex = cmbProfiles.Items.Count - 2 Then
            My.Settings.DefaultJoystickProfile = ""
            My.Settings.Save()
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Only file profiles are written back; the built-in profile has no file.
        If cmbProfiles.SelectedIndex <> -1 And cmbProfiles.SelectedIndex < cmbProfiles.Items.Count - 2 Then
            ' Writes the current axis selection under the displayed name to the selected profile's
            ' file.
            SaveProfile(cmbProfiles.Text, cmbAxX.Text, cmbAxY.Text, cmbAxZ.Text, cmbAxR.Text, cmbAxU.Text, cmbAxV.Text, ProfileFilepaths(cmbProfiles.SelectedIndex))
        End If
    End Sub
End Class
