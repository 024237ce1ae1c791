Imports AForge.Controls

#Region "Class JoystickManager"
''' <summary>Δημιουργία νέου τύπου χειριστηρίου βασιζόμενο στην βασική κλάση.</summary>
Public Class JoystickManager
    Inherits Joystick

#Region "Events"
    ''' <summary>Συμβαίνει κάθε φορά που το Επιλεγμένο joystick αποσυνδέεται</summary>
    Public Event DisconnectionError()
#End Region

#Region "Member variables and types"
    ''' <summary>
    ''' Handlers are stored in plain fields, not events. Assigning one replaces any previous
    ''' handler.
    ''' </summary>
    Public Delegate Sub ButtonCombinationChangedDelegate(ByVal Combination As Buttons)
    Public Delegate Sub AxisChangeDelegate(ByVal Value As Integer)

    ''' <summary>Συμβαίνει για κάθε μεταβολή του κουμπιού του joystick.</summary>
    Public ButtonCombinationChangedHandler As ButtonCombinationChangedDelegate

    ''' <summary>Λεξικό για τον συνδυασμό των κουμπιών και της συνδεδεμένης ενέργειας.</summary>
    Friend RegisteredCombos As New Dictionary(Of Buttons, System.Action)

    ''' <summary>Κατάσταση του άξονα Χ του joystick.</summary>
    Public XAxisChangeHandler As AxisChangeDelegate

    ''' <summary>Κατάσταση του άξονα Y του joystick.</summary>
    Public YAxisChangeHandler As AxisChangeDelegate

    ''' <summary>Κατάσταση του άξονα Z του joystick.</summary>
    Public ZAxisChangeHandler As AxisChangeDelegate

    ''' <summary>Κατάσταση της περιστροφής γύρω απο τον άξονα Z του joystick.</summary>
    Public RAxisChangeHandler As AxisChangeDelegate

    ''' <summary>Κατάσταση ενός κατευθυντήριου κουμπιού του joystick.</summary>
    Public UAxisChangeHandler As AxisChangeDelegate

    ''' <summary>Κατάσταση ενός κατευθυντήριου κουμπιού του joystick.</summary>
    Public VAxisChangeHandler As AxisChangeDelegate

    '6 multipliers, one for each axis
    Public XAxisMultiplier As Double = 1
    Public YAxisMultiplier As Double = 1
    Public ZAxisMultiplier As Double = 1
    Public RAxisMultiplier As Double = 1
    Public UAxisMultiplier As Double = 1
    Public VAxisMultiplier As Double = 1

    ' 6 offsets, one for each axis. Will be added to the multiplied values (value * Multiplier + Offset) before being processed
    Public XAxisOffset As Integer = 0
    Public YAxisOffset As Integer = 0
    Public ZAxisOffset As Integer = 0
    Public RAxisOffset As Integer = 0
    Public UAxisOffset As Integer = 0
    Public VAxisOffset As Integer = 0

    ' these string values will be stored in the profile file
    Public XAxisTag As String
    Public YAxisTag As String
    Public ZAxisTag As String
    Public RAxisTag As String
    Public UAxisTag As String
    Public VAxisTag As String

    ''' <summary>
    ''' Starts at 0 (no buttons), so nothing fires until a button is first pressed.
    ''' </summary>
    Private LastBtnCombination As Buttons = 0

    Private LastXAxis As Integer = 0
    Private LastYAxis As Integer = 0
    Private LastZAxis As Integer = 0
    Private LastRAxis As Integer = 0
    Private LastUAxis As Integer = 0
    Private LastVAxis As Integer = 0
#End Region

#Region "Control functions"
#Region "Public Thingies"
    ''' <summary>
    ''' Polling stays off until Active is set True. Interval is in milliseconds.
    ''' </summary>
    Private WithEvents timPoller As New Timers.Timer

    Public Property Active() As Boolean
        Get
            Return timPoller.Enabled
        End Get
        Set(ByVal value As Boolean)
            timPoller.Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' System.Timers.Timer throws ArgumentException for an interval of zero or less.
    ''' </summary>
    Public Property PollingInterval() As Double
        Get
            Return timPoller.Interval
        End Get
        Set(ByVal value As Double)
            timPoller.Interval = value
        End Set
    End Property
#End Region

#Region "Private callbacks"
    ''' <summary>
    ''' Elapsed is raised on a thread-pool thread because no SynchronizingObject is set, so
    ''' every handler invoked below runs off the UI thread and must marshal before touching
    ''' controls. With the default AutoReset a slow poll can overlap the next one, so handlers
    ''' should finish well within PollingInterval.
    ''' </summary>
    Private Sub timPoller_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles timPoller.Elapsed
        ' Any exception thrown in this block, including one thrown by a registered handler or
        ' combo action, stops polling and is reported as a disconnection.
        Try
            Dim NewData As Status = GetCurrentStatus()

            ' 1. BUTTON COMBINATIONS
            If NewData.Buttons <> LastBtnCombination Then
                ' Actions fire once per change of the pressed set, not repeatedly while
                ' buttons are held.
                LastBtnCombination = NewData.Buttons

                If ButtonCombinationChangedHandler IsNot Nothing Then ButtonCombinationChangedHandler.Invoke(NewData.Buttons)

                ' Lookup is an exact match on the whole pressed set. Holding 1 + 3 does not
                ' trigger an action registered for 1 alone. Releasing every button produces
                ' combination 0, which is looked up like any other.
                If RegisteredCombos.ContainsKey(LastBtnCombination) Then RegisteredCombos.Item(LastBtnCombination).Invoke()
            End If

            ' 2. AXIS VALUES

            Dim NewXAxis As Integer = CInt(NewData.XAxis * 100)
            ' Change detection compares the value scaled by 100, before multiplier and offset.
            ' Changing a multiplier or offset has no effect until the axis itself moves.
            ' Because LastXAxis starts at 0, an axis resting at 0 never fires at startup.
            If NewXAxis <> LastXAxis Then
                LastXAxis = NewXAxis
                ' CInt rounds half to even. Example: reading 0.5 gives 50, and with multiplier
                ' 2 and offset 10 the handler receives 110.
                If XAxisChangeHandler IsNot Nothing Then XAxisChangeHandler.Invoke(CInt(NewXAxis * XAxisMultiplier + XAxisOffset))
            End If

            Dim NewYAxis As Integer = CInt(NewData.YAxis * 100)
            If NewYAxis <> LastYAxis Then
                LastYAxis = NewYAxis
                If YAxisChangeHandler IsNot Nothing Then YAxisChangeHandler.Invoke(CInt(NewYAxis * YAxisMultiplier + YAxisOffset))
            End If

            Dim NewZAxis As Integer = CInt(NewData.ZAxis * 100)
            If NewZAxis <> LastZAxis Then
                LastZAxis = NewZAxis
                If ZAxisChangeHandler IsNot Nothing Then ZAxisChangeHandler.Invoke(CInt(NewZAxis * ZAxisMultiplier + ZAxisOffset))
            End If

            Dim NewRAxis As Integer = CInt(NewData.RAxis * 100)
            If NewRAxis <> LastRAxis Then
                LastRAxis = NewRAxis
                If RAxisChangeHandler IsNot Nothing Then RAxisChangeHandler.Invoke(CInt(NewRAxis * RAxisMultiplier + RAxisOffset))
            End If

            Dim NewUAxis As Integer = CInt(NewData.UAxis * 100)
            If NewUAxis <> LastUAxis Then
                LastUAxis = NewUAxis
                If UAxisChangeHandler IsNot Nothing Then UAxisChangeHandler.Invoke(CInt(NewUAxis * UAxisMultiplier + UAxisOffset))
            End If

            Dim NewVAxis As Integer = CInt(NewData.VAxis * 100)
            If NewVAxis <> LastVAxis Then
                LastVAxis = NewVAxis
                If VAxisChangeHandler IsNot Nothing Then VAxisChangeHandler.Invoke(CInt(NewVAxis * VAxisMultiplier + VAxisOffset))
            End If
        Catch ex As Exception
            ' Polling is disabled before raising the event, so Active reads False inside the
            ' DisconnectionError handler and no further polls run until it is set True again.
            timPoller.Enabled = False
            RaiseEvent DisconnectionError()
        End Try

    End Sub
#End Region

#End Region
End Class
#End Region

#Region "Type JoyButtonMappingItem"
''' <summary>
''' ActionKey is the text matched against the key of each button line in a profile file.
''' </summary>
Friend Class JoyButtonMappingItem
    Public ActionName As String
    Public ActionKey As String

    Public ButtonCombination As AForge.Controls.Joystick.Buttons
    Public LinkedMethod As System.Action

    Public Sub New(ByVal strActionName As String, ByVal strActionKey As String, ByVal btcButtonCombination As AForge.Controls.Joystick.Buttons, ByVal lnkLinkedMethod As System.Action)
        ActionName = strActionName
        ActionKey = strActionKey
        ButtonCombination = btcButtonCombination
        LinkedMethod = lnkLinkedMethod
    End Sub
End Class
#End Region

''' <summary>Αντιστοιχία ενεργειών του προγράμματος με κουμπιά του joystick.</summary>
''' <remarks>Αποθήκευση σε προφίλ.</remarks>
Partial Friend Module modJoystick

#Region "String-Buttons Conversion functions"
    ''' <summary>Μετατροπή ενός συνδυασμού κουμπιών σε συμβολοσειρά για την αποθήκευση του σε προφίλ.</summary>
    ''' <param name="Buttons">Τα κουμπιά ως flag.</param>
    ''' <param name="QuestionMark">Εάν οριστεί αληθής ,τότε το τέλος της συμβολοσειράς θα μορφοποιηθεί κατάλληλα για να εμφανιστεί (?) δίπλα στο όνομα του συνδυασμού.</param>
    ''' <param name="JoystickButtonsNum">Ο αριθμός ζητά αποφυγή σφαλμάτων εάν το χειριστήριο δεν έχει όλα αυτά τα πλήκτρα.</param>
    ''' <returns>Το αποτέλεσμα της συμβολοσειράς.</returns>
    Public Function ButtonCombination2String(ByVal Buttons As AForge.Controls.Joystick.Buttons, ByVal QuestionMark As Boolean, Optional ByVal JoystickButtonsNum As Integer = 32) As String

        Dim strResult As String = ""

        Try
            ' Inclusive upper bound: Button0 through Button{JoystickButtonsNum} are checked.
            ' Numbers with no matching enum name are skipped. Example: Button1 Or Button3
            ' gives "1 + 3", or "1 + 3 + (?)" with QuestionMark set.
            For i As Integer = 0 To JoystickButtonsNum
                Dim btnTmp As Joystick.Buttons
                If [Enum].TryParse("Button" & i.ToString, btnTmp) Then
                    If Buttons.HasFlag(btnTmp) Then
                        If strResult = "" Then
                            strResult = i.ToString
                        Else
                            strResult = strResult & " + " & i
                        End If
                    End If
                End If
            Next

            ' No buttons are written as "---". On loading, "---" contains no button number and
            ' parses back to 0.
            If strResult = "" Then
                If QuestionMark Then
                    strResult = "(?)"
                Else
                    strResult = "---"
                End If

            Else
                If QuestionMark Then
                    strResult &= " + (?)"
                End If
            End If

            Return strResult

        Catch ex As Exception
            Return "<Error>"
        End Try
    End Function

    ''' <summary>Ανάγνωση της ρυθμιζόμενης αντιστοιχίας πλήκτρων από συμβολοσειρά</summary>
    ''' <returns>Επιστρέφει τον συνδυασμό πλήκτρων ως Joystick.Buttons.</returns>
    Public Function String2ButtonCombination(ByVal Combination As String) As AForge.Controls.Joystick.Buttons
        'If Combination is empty, joy.Buttons should be completely cleared
        If Combination = "" Or Combination = "0" Then
            Return 0
        End If

        'Else, check item by item and OR the values, so every passed value counts a 1 in the flag collection
        Dim btnResult As Joystick.Buttons
        btnResult = 0
        ' The separator is split as individual characters, so any run of spaces and '+'
        ' separates tokens. "1 + 3", "1+3" and "1 3" all give {"1", "3"}.
        Dim JoystickButtonItems() As String = Combination.Split(" + ".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        For i As Integer = 0 To JoystickButtonItems.GetLength(0) - 1
            Dim btnTMP As Joystick.Buttons
            ' On a failed parse TryParse leaves btnTMP at 0, so unknown tokens add nothing to
            ' the result.
            [Enum].TryParse("Button" & JoystickButtonItems(i), btnTMP)
            btnResult = btnResult Or btnTMP
        Next

        Return btnResult
    End Function
#End Region

#Region "Member variables"
    ''' <summary>Το Χειριστήριο που χρησιμοποιείται.</summary>
    Friend WithEvents JoyMgr As New QuadCP.JoystickManager

    ''' <summary>Το όνομα του τρέχοντος προφίλ.</summary>
    Friend JoystickProfileName As String

    ''' <summary>Η αντιστοιχία πλήκτρων (και η ονομασία τους).</summary>
    Friend MappingList As Collections.ObjectModel.Collection(Of JoyButtonMappingItem) = New Collections.ObjectModel.Collection(Of JoyButtonMappingItem)(ProgramActions())
#End Region


#Region "Loading and Saving Functions"
    Friend ProfileLoadedOnce As Boolean = False
    Friend ProfileOptionsChanged As Boolean = True

    ''' <summary>Load the joystick profile from file</summary>
    ''' <param name="ProfilePath">Το αρχείο περιέχει όλα τα πλήκτρα αντιστοιχίας και το όνομα του προφίλ (στην 1η γραμμή). Εάν δεν δοθεί όρισμα, το προεγκατεστημένο προφίλ θα φορτώσει.</param>
    Public Sub LoadProfile(Optional ByVal ProfilePath As String = "")

        ' The built-in profile path returns here, so ProfileLoadedOnce is not set on this path.
        If ProfilePath = "" Then
            'Load default program-installed profile
            ApplyBuiltInJoyProfile()
            Exit Sub
        End If

        Dim swProfile As New System.IO.StreamReader(ProfilePath)

        Dim ProfileNameLine As Boolean = True

        ' The profile replaces every registered combo. MappingList items whose key is absent
        ' from the file keep their previous ButtonCombination.
        JoyMgr.RegisteredCombos.Clear()

        Do Until swProfile.EndOfStream
            ' The first line is always the profile name, even if it is blank or looks like
            ' KEY=VALUE.
            If ProfileNameLine = True Then
                JoystickProfileName = swProfile.ReadLine
                ProfileNameLine = False

            Else
                ' Split is limited to 2 parts, so everything after the first '=' stays in the
                ' value. Lines after the first are expected to be KEY=VALUE.
                Dim JoystickMapItem() As String = swProfile.ReadLine.Split("=".ToCharArray(), 2, StringSplitOptions.None)

                'Αν ο συνδυασμός αφορά άξονα
                If JoystickMapItem(0).StartsWith("AXIS") = True Then
                    ' Only AXISX, AXISY, AXISZ, AXISR, AXISU and AXISV are applied. Any other
                    ' AXIS key is ignored.
                    Select Case JoystickMapItem(0).Substring(4)
                        Case "X"
                            ConfigureJoystickAxis(JoyMgr.XAxisChangeHandler, JoystickMapItem(1), JoyMgr.XAxisMultiplier, JoyMgr.XAxisOffset, JoyMgr.XAxisTag)
                        Case "Y"
                            ConfigureJoystickAxis(JoyMgr.YAxisChangeHandler, JoystickMapItem(1), JoyMgr.YAxisMultiplier, JoyMgr.YAxisOffset, JoyMgr.YAxisTag)
                        Case "Z"
                            ConfigureJoystickAxis(JoyMgr.ZAxisChangeHandler, JoystickMapItem(1), JoyMgr.ZAxisMultiplier, JoyMgr.ZAxisOffset, JoyMgr.ZAxisTag)
                        Case "R"
                            ConfigureJoystickAxis(JoyMgr.RAxisChangeHandler, JoystickMapItem(1), JoyMgr.RAxisMultiplier, JoyMgr.RAxisOffset, JoyMgr.RAxisTag)
                        Case "U"
                            ConfigureJoystickAxis(JoyMgr.UAxisChangeHandler, JoystickMapItem(1), JoyMgr.UAxisMultiplier, JoyMgr.UAxisOffset, JoyMgr.UAxisTag)
                        Case "V"
                            ConfigureJoystickAxis(JoyMgr.VAxisChangeHandler, JoystickMapItem(1), JoyMgr.VAxisMultiplier, JoyMgr.VAxisOffset, JoyMgr.VAxisTag)
                    End Select

                Else
                    'Else if the mapping concerns a button
                    For i As Integer = 0 To MappingList.Count - 1

                        If MappingList(i).ActionKey = JoystickMapItem(0) Then
                            Dim btnButtonCombination As Joystick.Buttons

                            btnButtonCombination = String2ButtonCombination(JoystickMapItem(1))
                            MappingList(i).ButtonCombination = btnButtonCombination
                            ' When two actions share a combination, the one loaded first owns
                            ' the registered combo, although both MappingList items record it.
                            ' An action with no buttons ("---") is not registered.
                            If btnButtonCombination <> 0 AndAlso Not JoyMgr.RegisteredCombos.ContainsKey(btnButtonCombination) Then
                                JoyMgr.RegisteredCombos.Add(btnButtonCombination, MappingList(i).LinkedMethod)
                            End If
                        End If

                    Next
                End If
            End If
        Loop

        swProfile.Close()
        swProfile.Dispose()

        ProfileLoadedOnce = True
        ProfileOptionsChanged = True

    End Sub

    ''' <summary>Χρησιμοποιείται για την αποθήκευση του προφίλ του χειριστηρίου.</summary>
    ''' <param name="ProfileName">Το όνομα του προφίλ.</param>
    ''' <param name="XAxisTag">Αντιστοίχιση για τον άξονα Χ.</param>
    ''' <param name="YAxisTag">Αντιστοίχιση για τον άξονα Y.</param>
    ''' <param name="ZAxisTag">Αντιστοίχιση για τον άξονα Z.</param>
    ''' <param name="RAxisTag">Αντιστοίχιση για τον άξονα R.</param>
    ''' <param name="UAxisTag">Αντιστοίχιση για τον άξονα U.</param>
    ''' <param name="VAxisTag">Αντιστοίχιση για τον άξονα V.</param>
    ''' <param name="FilePath">Το αρχείο όπου το προφίλ θα αποθηκευθεί. Όταν αυτό παραληφθεί, τότε ένα μοναδικό στο Program Directory θα δημιουργηθεί για να δεχθεί το προφίλ.</param>
    Public Sub SaveProfile(ByVal ProfileName As String, ByVal XAxisTag As String, ByVal YAxisTag As String, ByVal ZAxisTag As String, ByVal RAxisTag As String, ByVal UAxisTag As String, ByVal VAxisTag As String, Optional ByVal FilePath As String = "")
        Dim strProfileSaveline As String
        Dim ProfileFileName As String = ""

        If FilePath <> "" Then
            ProfileFileName = FilePath
        Else
            ' Takes the first free name among Profile0.ini … Profile1000000.ini in the program
            ' directory.
            For i As Integer = 0 To 1000000
                Dim NewProfileFileName As String = FileIO.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Profile" & i & ".ini")
                If Not FileIO.FileSystem.FileExists(NewProfileFileName) Then
                    ProfileFileName = NewProfileFileName
                    Exit For
                End If
            Next
        End If

        ' If every candidate name exists, nothing is written and no error is reported.
        If ProfileFileName = "" Then
        Else
            ' The layout must match LoadProfile: name line, six AXIS lines, then one
            ' ActionKey=combination line per mapping.
            strProfileSaveline = ProfileName & vbNewLine _
                                    & "AXISX=" & XAxisTag & vbNewLine _
                                    & "AXISY=" & YAxisTag & vbNewLine _
                                    & "AXISZ=" & ZAxisTag & vbNewLine _
                                    & "AXISR=" & RAxisTag & vbNewLine _
                                    & "AXISU=" & UAxisTag & vbNewLine _
                                    & "AXISV=" & VAxisTag & vbNewLine

            For i As Integer = 0 To MappingList.Count - 1
                ' Combinations are written without "(?)". The button count comes from the
                ' connected joystick's Info.
                strProfileSaveline = strProfileSaveline & MappingList(i).ActionKey & "=" & ButtonCombination2String(MappingList(i).ButtonCombination, False, JoyMgr.Info.Buttons) & vbNewLine
            Next

            ' Overwrites an existing file rather than appending.
            FileIO.FileSystem.WriteAllText(ProfileFileName, strProfileSaveline, False)
        End If

    End Sub
#End Region

    Private Const STR_PITCH As String = "Pitch"
    Private Const STR_ROLL As String = "Roll"
    Private Const STR_YAW As String = "Yaw"
    Private Const STR_THROTTLE As String = "Throttle"

    Friend Const STR_EMBEDDED_PROFILE As String = "<Ενσωματωμένο Προφίλ>"
End Module
