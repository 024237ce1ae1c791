Imports System
Imports System.Threading

Module modCommunications

#Region "Protocol String Constants"
    Friend Const PROTOCOL_HANDSHAKE As String = "H_SH"
    Friend Const PROTOCOL_DECOUPLE As String = "D_CP"
    Friend Const PROTOCOL_PING As String = "PING"

    Friend Const PROTOCOL_HEADER_PITCHROLL As String = "PR"
    Friend Const PROTOCOL_HEADER_YAW As String = "Y"
    Friend Const PROTOCOL_HEADER_THROTTLE As String = "T"
    Friend Const PROTOCOL_HEADER_MOTORFEEDBACK = "MF"
    Friend Const PROTOCOL_HEADER_BAD = "BAD"

    Friend Const PROTOCOL_TEST_RPM = "TEST;RPM"
    Friend Const PROTOCOL_HEADER_TESTDATA = "TEST"
    Friend Const PROTOCOL_TEST_OFF = "TESTOFF"

    Friend Const IMG_TRANSMITTER_ENABLED = "TENABLED"
    Friend Const IMG_TRANSMITTER_DISABLED = "TDISABLED"
    Friend Const IMG_QUAD_ENABLED = "QENABLED"
    Friend Const IMG_QUAD_DISABLED = "QDISABLED"

#End Region

    ''' <summary>
    ''' This is a 24-hour time without a leading zero on the hour, for example 9:05:03.
    ''' </summary>
    Friend Const TIMESTAMP_FORMAT_STRING As String = "H:mm:ss"

#Region "SerialManager 1"
    ''' <summary>Κύριο αντικείμενο για επικοινωνία σειριακής.</summary>
    Friend WithEvents smPrimary As New SerialManager

    ''' <summary>Διαδικασία που καλείται όταν υπάρχει καινούργιο Input στο mSerialManagerPrimary.</summary>
    Public Sub Primary_InputHandling(ByVal InputString As String) Handles smPrimary.NewInput
        'We received something on the serial.. it HAS to be a ping or a pitch/roll..
        If QuadStatus = CoupleStates.Coupled Then
            ' Restarting the timer means the ping timeout is counted from the last message of any
            ' kind. This happens only while coupled.
            frmMDI.timPing.Stop()
            frmMDI.timPing.Start()
        End If

        ' A message such as "PR;10;-5" splits into {"PR", "10", "-5"}, and the first field picks
        ' the case.
        Dim ParsedInput As String() = InputString.Split(";".ToCharArray)

        Try
            Select Case ParsedInput(0)
                Case PROTOCOL_HANDSHAKE
                    'Connection successful.. couple the QuadCP with the Transmitter
                    QuadStatus = CoupleStates.Coupled
                    dlgConnect.InsertNewStatus("Σύζευξη επιτυχής.", StatusTypes.Success)
                    With frmMDI.LogForm
                        If .tsmLogConnEvents.Checked Then
                            .InsertToLog(New LogItem(LogItem.DataTypes.Incoming, PROTOCOL_HANDSHAKE, Date.Now.ToString(TIMESTAMP_FORMAT_STRING)))
                        End If
                    End With

                Case PROTOCOL_DECOUPLE
                    'Decouple QuadCP from Transmitter
                    QuadStatus = CoupleStates.Uncoupled
                    dlgConnect.InsertNewStatus("Απόζευξη επιτυχής.", StatusTypes.Success)
                    With frmMDI.LogForm
                        If .tsmLogConnEvents.Checked Then
                            .InsertToLog(New LogItem(LogItem.DataTypes.Incoming, PROTOCOL_DECOUPLE, Date.Now.ToString(TIMESTAMP_FORMAT_STRING)))
                        End If
                    End With

                Case PROTOCOL_PING
                    '   1. IF no ACK from QuadCP in 'N' number of PINGs, then disconnect..
                    '       so when contact is OFFLINE; Status Loss will keep light RED, on QuadCP.
                    '   2. When IN contact make QuadCP status light GREEN, on Transmitter.
                    frmMDI.sslPINGIn.BackColor = Color.Orange
                    frmMDI.timPingInOff.Enabled = True
                    With frmMDI.LogForm
                        If .tsmLogPings.Checked Then
                            .InsertToLog(New LogItem(LogItem.DataTypes.Incoming, PROTOCOL_PING, Date.Now.ToString(TIMESTAMP_FORMAT_STRING)))
                        End If
                    End With

                Case PROTOCOL_HEADER_PITCHROLL
                    Try
                        ' The push timer is stopped only when both echoed values equal the current
                        ' Pitch and Roll. A stale echo leaves it running. A missing or non-numeric
                        ' field throws, and the inner Catch then skips the monitor lists as well.
                        If CInt(ParsedInput(1)) = frmMDI.Pitch And CInt(ParsedInput(2)) = frmMDI.Roll Then
                            frmMDI.timPRPush.Enabled = False
                        End If

                        ' The monitor form can be closed and disposed while input keeps arriving.
                        If Not frmMDI.PRYTForm.IsDisposed Then
                            If frmMDI.PRYTForm.tsbMonitor.Checked Then
                                ' The lists are trimmed before the add, so the new item is never
                                ' the one removed.
                                frmMDI.PRYTForm.TrimPitchRollLists()

                                Dim lviNewPitch As New ListViewItem(ParsedInput(1), "ACK")
                                frmMDI.PRYTForm.lvPitch.Items.Add(lviNewPitch)
                                lviNewPitch.EnsureVisible()

                                Dim lviNewRoll As New ListViewItem(ParsedInput(2), "ACK")
                                frmMDI.PRYTForm.lvRoll.Items.Add(lviNewRoll)
                                lviNewRoll.EnsureVisible()
                            End If
                        End If
                    Catch ex As Exception
                    End Try

                Case PROTOCOL_HEADER_YAW
                    Try

                        If CInt(ParsedInput(1)) = frmMDI.Yaw Then
                            frmMDI.timYPush.Enabled = False
                        End If

                        If Not frmMDI.PRYTForm.IsDisposed Then
                            If frmMDI.PRYTForm.tsbMonitor.Checked Then
                                frmMDI.PRYTForm.TrimYawList()

                                Dim lviNew As New ListViewItem(ParsedInput(1), "ACK")
                                frmMDI.PRYTForm.lvYaw.Items.Add(lviNew)
                                lviNew.EnsureVisible()
                            End If
                        End If
                    Catch ex As Exception
                    End Try

                Case PROTOCOL_HEADER_THROTTLE
                    Try
                        If CInt(ParsedInput(1)) = frmMDI.Throttle Then
                            frmMDI.timTPush.Enabled = False
                        End If

                        If Not frmMDI.PRYTForm.IsDisposed Then
                            If frmMDI.PRYTForm.tsbMonitor.Checked Then
                                frmMDI.PRYTForm.TrimThrottleList()

                                Dim lviNew As New ListViewItem(ParsedInput(1), "ACK")
                                frmMDI.PRYTForm.lvThrottle.Items.Add(lviNew)
                                lviNew.EnsureVisible()
                            End If
                        End If
                    Catch ex As Exception

                    End Try

                Case PROTOCOL_HEADER_MOTORFEEDBACK
                    Try
                        ' This needs four integer fields after the header. If fewer arrive, the
                        ' message is dropped by the Catch.
                        frmMDI.MotorForm.InsertNewData(CInt(ParsedInput(1)), CInt(ParsedInput(2)), CInt(ParsedInput(3)), CInt(ParsedInput(4)))
                    Catch ex As Exception

                    End Try

                Case PROTOCOL_HEADER_BAD
                    ' BAD is always logged as a BadTransmission, regardless of the log filter menu items.
                    ' If there is no second field, the outer Catch drops it.
                    frmMDI.LogForm.InsertToLog(New LogItem(LogItem.DataTypes.BadTransmission, ParsedInput(1), Date.Now.ToString(TIMESTAMP_FORMAT_STRING)))

                Case PROTOCOL_HEADER_TESTDATA
                    'TestData messages are not added to the main application Log..
                    frmMDI.TestsForm.InsertTestData(ParsedInput(1))


                Case Else
                    'No such command matched..
                    '   -    Add it to the Log as a 'Message'..
                    With frmMDI.LogForm
                        If .tsmLogMessages.Checked Then
                            ' The full unsplit string is logged, including any ';' fields.
                            .InsertToLog(New LogItem(LogItem.DataTypes.Message, InputString, Date.Now.ToString(TIMESTAMP_FORMAT_STRING)))
                        End If
                    End With

            End Select
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>Διαδικασία που ενεργοποιείται εάν υπάρξει απροειδοποίητη απέζευξη της mSerialManagerPrimary.</summary>
    ''' <param name="ForcedDisconnect">Γνώση εάν η διαδικασία απόζευξης προέκυψε με εξαιτίας σφάλματος.</param>
    Private Sub smPrimary_SerialDisconnectForced(ByVal ForcedDisconnect As Boolean, ByVal ExceptionMessage As String) Handles smPrimary.SerialPortDisconnected
        If Not ForcedDisconnect Then
            'Normal Disconnection attempt.
            'Do nothing..
        Else
            'Forced Disconnect..
            'Call the UIManager to disconnect gracefully also..
            PortDisconnected(True, "PRIM")
            If ExceptionMessage <> "" Then
                dlgConnect.InsertNewStatus("Σφάλμα Πρωτεύουσας Θύρας: " & ExceptionMessage, StatusTypes.Failure)
            Else
                dlgConnect.InsertNewStatus("Σφάλμα Πρωτεύουσας Θύρας", StatusTypes.Failure)
            End If
        End If
    End Sub

#End Region

End Module

Friend Class SerialManager

#Region "Public SerialPortControl 'EVENTS'"
    Public Event SerialPortConnected()
    Public Event SerialPortDisconnected(ByVal ForcedDisconnect As Boolean, ByVal ExceptionMessage As String)
    Public Event NewInput(ByVal InputString As String)
#End Region

#Region "SerialPortHandling"
    Private WithEvents spSerial As New IO.Ports.SerialPort

    Private InputQueue As New ThreadSafeQueue

    ' Mono never raises SerialPort.DataReceived, so this timer hands what arrives to its handler.
    Private WithEvents timPoll As New Timers.Timer(20)

    Sub New()
        Me.StartParserInBackground()
        timPoll.Start()
    End Sub

    Private Sub timPoll_Elapsed(ByVal sender As Object, ByVal e As Timers.ElapsedEventArgs) Handles timPoll.Elapsed
        SyncLock timPoll
            If spSerial.IsOpen AndAlso spSerial.BytesToRead > 0 Then SerialPort_DataReceived(spSerial, Nothing)
        End SyncLock
    End Sub

    ''' <summary>Parser της σειριακής είσοδου.</summary>
    Private Async Sub StartParserInBackground()
        ' Progress captures the SynchronizationContext that is current when it is created, and
        ' every Report is posted to it. NewInput therefore runs on the UI thread only if this
        ' SerialManager is constructed there. The handlers touch form controls directly.
        Dim prg As New Progress(Of String)(Sub(ParsedInput) RaiseEvent NewInput(ParsedInput))
        ' SerialDataParser loops forever, so this Await returns only if the parser throws. The
        ' loop holds one thread-pool thread for the lifetime of the object.
        Await Task.Factory.StartNew(Sub() Me.SerialDataParser(prg))
    End Sub

    Public ReadOnly Property SerialConnected As Boolean
        Get
            Return spSerial.IsOpen
        End Get
    End Property

    Public Function SerialConnect(ByVal PortName As String, ByVal BaudRate As Integer) As String
        'Simplest function to connect one serial port..
        'Returns "" (empty string) if succeeds, otherwise an Exception.Message is returned..
        Try
            ' PortName cannot be changed while the port is open, so any existing connection is
            ' closed first.
            If spSerial.IsOpen Then spSerial.Close()

            With spSerial
                .BaudRate = BaudRate
                .PortName = PortName
                .Open()
            End With

            ' This is raised only after Open succeeds. A failure returns the message instead, so
            ' "" means success.
            RaiseEvent SerialPortConnected()

            Return ""
        Catch ex As Exception
            spSerial.Close()
            Return ex.Message
        End Try
    End Function

    Public Sub SerialDisconnect(ByVal InternalDisconnectAttempt As Boolean, Optional ByVal InternalExMessage As String = "")
        Try
            ' SerialPortDisconnected is raised on both paths. The Catch passes the caller's
            ' message if one was given, otherwise the close error.
            spSerial.Close()
            RaiseEvent SerialPortDisconnected(InternalDisconnectAttempt, InternalExMessage)
        Catch ex As Exception
            If InternalExMessage <> "" Then
                RaiseEvent SerialPortDisconnected(InternalDisconnectAttempt, InternalExMessage)
            Else
                RaiseEvent SerialPortDisconnected(InternalDisconnectAttempt, ex.Message)
            End If
        End Try
    End Sub

    Public Sub SerialSend(ByVal str As String)
        Try
            ' This wraps the payload in the same '@'...'|' framing the parser expects on input.
            ' For example, "PING" is sent as "@PING|". A payload containing either delimiter would
            ' split the frame.
            spSerial.Write("@" & str & "|")
        Catch ex As InvalidOperationException
            'UNEXPECTED SERIAL PORT DISCONNECT!!
            Me.SerialDisconnect(True, ex.Message)
        Catch ex As IO.IOException
            'UNEXPECTED SERIAL PORT DISCONNECT!!
            Me.SerialDisconnect(True)
        Catch ex As TimeoutException
            'UNEXPECTED SERIAL PORT DISCONNECT!! Mono reports a failed write as a timeout.
            Me.SerialDisconnect(True, ex.Message)
        Catch ex As Exception
            MsgBox("Serial Send: " & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Public Sub SerialSend_NoWrap(ByVal str As String)
        Try
            ' The text is written as given, so the caller must supply any framing.
            spSerial.Write(str)
        Catch ex As InvalidOperationException
            'UNEXPECTED SERIAL PORT DISCONNECT!!
            Me.SerialDisconnect(True, ex.Message)
        Catch ex As IO.IOException
            'UNEXPECTED SERIAL PORT DISCONNECT!!
            Me.SerialDisconnect(True)
        Catch ex As TimeoutException
            'UNEXPECTED SERIAL PORT DISCONNECT!! Mono reports a failed write as a timeout.
            Me.SerialDisconnect(True, ex.Message)
        Catch ex As Exception
            MsgBox("Serial Send <NoWrap>: " & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>Parser της σειριακής εισόδου.</summary>
    ''' <param name="progress">Το αντικείμενο που θα καλέσω όταν έχω καινούργιο parsed input.</param>
    Private Sub SerialDataParser(ByVal progress As IProgress(Of String))
        Dim RemTail As String = ""
        Dim ParserJunk As String = ""
        Dim NowAccept As Boolean = False

        ' Framing state lives outside the loop, so a frame split across several DataReceived
        ' chunks is rebuilt. For example, "@PR;5" followed by ";3|" reports "PR;5;3".
        While True
            Dim nextItem As String = CStr(InputQueue.Dequeue())

            For i As Integer = 0 To nextItem.Length - 1
                Select Case nextItem.Substring(i, 1)
                    ' A new '@' discards any open frame. If there was stray text before it, or a
                    ' half-read frame, that text is reported first. For example, "ab@PING|"
                    ' reports "ParserJunk;ab|RemTail;" and then "PING". Primary_InputHandling logs
                    ' the first report as a Message under Case Else.
                    Case "@"
                        NowAccept = True
                        If RemTail <> "" Or ParserJunk <> "" Then
                            If progress IsNot Nothing Then progress.Report("ParserJunk;" & ParserJunk & "|" & "RemTail;" & RemTail)
                        End If
                        ParserJunk = ""
                        RemTail = ""
                    ' The '@' and '|' delimiters are never part of a report. A '|' outside a frame
                    ' is kept as junk.
                    Case "|"
                        If NowAccept Then
                            'output current RemTail..
                            If progress IsNot Nothing Then progress.Report(RemTail)
                            RemTail = ""
                            NowAccept = False
                        Else
                            ParserJunk &= "|"
                        End If
                    Case Else
                        If NowAccept Then
                            RemTail &= nextItem.Substring(i, 1)
                        Else
                            ParserJunk &= nextItem.Substring(i, 1)
                        End If
                End Select
            Next
        End While
    End Sub

    ''' <summary>Parser για το input που προέρχεται από την σειριακή του. Γράφτηκε πριν, κάνει τα ίδια πράγματα με την SerialDataParser,
    ''' απλά με λίγα περισσότερα βήματα.</summary>
    ''' <param name="progress">Το αντικείμενο που θα καλέσω όταν έχω καινούργιο parsed input.</param>
    Private Sub SerialDataParser_Old(ByVal progress As IProgress(Of String()))
        Dim RemainderFromLast_ As String = ""
        While True
            'Wait or take from Queue..
            Dim nextItem As String = CStr(InputQueue.Dequeue())
            ' The unterminated tail of the previous chunk is prepended, so a frame split across
            ' chunks is reported whole on the next pass.
            nextItem = RemainderFromLast_ & nextItem
            'Split current item to fix command..
            Dim ParsedInput As String() = nextItem.Split("|".ToCharArray, System.StringSplitOptions.RemoveEmptyEntries)

            If ParsedInput.Length > 0 Then
                If nextItem.EndsWith(New String("|".ToCharArray)) Then
                    'This means the last item is fixed...
                    RemainderFromLast_ = ""
                    If progress IsNot Nothing Then progress.Report(ParsedInput)
                Else
                    'The last item is NOT FIXED!
                    '   - Report the poor fellow back on next Loop!
                    RemainderFromLast_ = ParsedInput(ParsedInput.Length - 1)
                    If progress IsNot Nothing Then progress.Report(ParsedInput.Take(ParsedInput.Length - 1).ToArray)
                End If
            End If
        End While
    End Sub

    Private Sub SerialPort_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles spSerial.DataReceived
        'Handle serial port Data received..
        ' DataReceived fires on a port worker thread, and ReadExisting may return partial or
        ' several frames. The queue hands the raw text to the single parser thread, which does the
        ' framing.
        InputQueue.Enqueue(spSerial.ReadExisting)
    End Sub
#End Region

End Class
Friend Class ThreadSafeQueue
    Private ReadOnly listLock As New Object
    Private queue As New Queue

    Public Sub Enqueue(ByVal o As Object)
        SyncLock listLock
            queue.Enqueue(o)
            ' Pulse wakes one waiter. That is enough because only the parser thread calls Dequeue.
            Monitor.Pulse(listLock)
        End SyncLock
    End Sub

    Public Function Dequeue() As Object
        SyncLock listLock
            ' This uses While rather than If, so the count is checked again after every wake
            ' before dequeuing.
            While queue.Count = 0
                Monitor.Wait(listLock)
            End While

            Return queue.Dequeue()
        End SyncLock
    End Function
End Class
