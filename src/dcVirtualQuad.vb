''' <summary>
''' Simulates a quad on a secondary serial port: smVirtual raises NewInput for each incoming packet,
''' which is logged and, unless muted, answered by protocol type. Handshake, decouple and PING
''' requests get a reply either at once or after nudDelay through one-shot timers, while pitch/roll,
''' yaw and throttle packets are echoed back unchanged. The mode combos, nudDelay and the timers are
''' shared state read by the input handler, and Load must bind the text control to smVirtual before
''' manual sending works.
''' </summary>
Public Class dcVirtualQuad
    Friend WithEvents smVirtual As New SerialManager

    'Φόρτωμα της μονάδας
    Private Sub dcVirtualQuad_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        'Αρχικοποίηση επιλογών
        cmbHMode.SelectedIndex = 0
        ' Index 0 in each mode combo is the only value that makes the input handler answer
        ' automatically; any other index leaves that request unanswered.
        cmbPINGMode.SelectedIndex = 0
        cmbDMode.SelectedIndex = 0

        ' Sends typed by the text control go through the same SerialManager, so they share the
        ' port and reach the log via DataSent.
        Me.UcSerialText1.SerialMgr = Me.smVirtual

        Me.lblNotice.BringToFront()

    End Sub


#Region "Διαχείριση λειτουργίας"

    'Διαχείριση εισερχόμενων πακέτων
    Public Sub VirtualInputHandling(ByVal InputString As String) Handles smVirtual.NewInput
        ' Incoming packets are logged on the list of frmMDI.VQuadForm, while outgoing ones go to
        ' this instance's lvLog.
        frmMDI.VQuadForm.lvLog.Items.Add(InputString, "IN")

        'Έλεγχος μήπως δεν πρέπει να απαντήσει
        If chkMuteQuad.Checked = True Then Exit Sub

        'Διαχωρισμός
        Dim sPckgId() As String = InputString.Split(";".ToCharArray)

        'Διαχείριση
        Try
            ' Split always returns at least one element, so index 0 exists even for an empty
            ' packet; any exception in the replies is swallowed by the empty Catch.
            Select Case sPckgId(0)
                Case PROTOCOL_HANDSHAKE
                    ' A delay of 0 replies inline; otherwise the timer fires once after the
                    ' interval, e.g. nudDelay 250 sends the handshake about 250 ms later.
                    If cmbHMode.SelectedIndex = 0 And nudDelay.Value = 0 Then
                        btnSendHandshake_Click(Nothing, Nothing)
                    ElseIf cmbHMode.SelectedIndex = 0 Then
                        timHandshake.Enabled = True
                    End If
                Case PROTOCOL_DECOUPLE
                    If cmbDMode.SelectedIndex = 0 And nudDelay.Value = 0 Then
                        btnSendDecouple_Click(Nothing, Nothing)
                    ElseIf cmbDMode.SelectedIndex = 0 Then
                        timDecouple.Enabled = True
                    End If
                Case PROTOCOL_PING
                    If cmbPINGMode.SelectedIndex = 0 And nudDelay.Value = 0 Then
                        btnSendPING_Click(Nothing, Nothing)
                    ElseIf cmbPINGMode.SelectedIndex = 0 Then
                        timPING.Enabled = True
                    End If
                ' Control packets are returned as the whole original string, fields included.
                Case PROTOCOL_HEADER_PITCHROLL, PROTOCOL_HEADER_YAW, PROTOCOL_HEADER_THROTTLE
                    smVirtual.SerialSend(InputString)
                    lvLog.Items.Add(InputString, "OUT")
            End Select

        Catch ex As Exception

        End Try

    End Sub

    'Αναγκαστική αποσύνδεση της δευτερεύουσας θύρας
    Private Sub smVirtual_SerialDisconnectForced(ByVal ForcedDisconnect As Boolean, ByVal ExceptionMessage As String) Handles smVirtual.SerialPortDisconnected
        ' Only forced disconnects are reported; a requested disconnect needs no handling here.
        If Not ForcedDisconnect Then Exit Sub

        'Ρουτίνα αποσύνδεσης
        PortDisconnected(True, "SEC")

        If ExceptionMessage <> "" Then
            dlgConnect.InsertNewStatus("Σφάλμα Δευτερεύουσας Θύρας: " & ExceptionMessage, modUIManager.StatusTypes.Failure)
        Else : dlgConnect.InsertNewStatus("Σφάλμα Δευτερεύουσας Θύρας", StatusTypes.Failure)
        End If

    End Sub

#End Region

#Region "UI Control"

    'Περάσματα χρόνου
    Private Sub nudDelay_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudDelay.ValueChanged

        ' A zero delay is skipped because a timer interval must be positive; the input handler
        ' sends immediately in that case anyway.
        If nudDelay.Value < 1 Then Exit Sub

        timHandshake.Interval = nudDelay.Value
        timPING.Interval = nudDelay.Value
        timDecouple.Interval = nudDelay.Value

    End Sub

    'Handshake
    Private Sub timHandshake_Tick(sender As System.Object, e As System.EventArgs) Handles timHandshake.Tick

        smVirtual.SerialSend(PROTOCOL_HANDSHAKE)
        lvLog.Items.Add(PROTOCOL_HANDSHAKE, "OUT")
        ' Disabling inside Tick makes the timer one-shot, so each request yields exactly one
        ' delayed reply.
        timHandshake.Enabled = False

    End Sub

    Private Sub btnSendHandshake_Click(sender As System.Object, e As System.EventArgs) Handles btnSendHandshake.Click

        smVirtual.SerialSend(PROTOCOL_HANDSHAKE)
        lvLog.Items.Add(PROTOCOL_HANDSHAKE, "OUT")

    End Sub

    'Αποσύνδεση
    Private Sub timDecouple_Tick(sender As System.Object, e As System.EventArgs) Handles timDecouple.Tick

        smVirtual.SerialSend(PROTOCOL_DECOUPLE)
        lvLog.Items.Add(PROTOCOL_DECOUPLE, "OUT")
        timDecouple.Enabled = False

    End Sub

    Private Sub btnSendDecouple_Click(sender As System.Object, e As System.EventArgs) Handles btnSendDecouple.Click

        smVirtual.SerialSend(PROTOCOL_DECOUPLE)
        lvLog.Items.Add(PROTOCOL_DECOUPLE, "OUT")

    End Sub

    Private Sub timPING_Tick(sender As System.Object, e As System.EventArgs) Handles timPING.Tick

        smVirtual.SerialSend(PROTOCOL_PING)
        lvLog.Items.Add(PROTOCOL_PING, "OUT")
        timPING.Enabled = False

    End Sub

    Private Sub btnSendPING_Click(sender As System.Object, e As System.EventArgs) Handles btnSendPING.Click

        smVirtual.SerialSend(PROTOCOL_PING)
        lvLog.Items.Add(PROTOCOL_PING, "OUT")

    End Sub

    'Περιβάλλον
    Public Sub ApplyEnvironment(ByVal EnvironmentEnabled As Boolean)

        ' The notice and the tabs are shown inversely, so the notice covers the disabled controls.
        lblNotice.Visible = Not EnvironmentEnabled
        tcMain.Enabled = EnvironmentEnabled

    End Sub

  
    Private Sub UcSerialText1_DataSent(ByVal Data As String) Handles UcSerialText1.DataSent

        lvLog.Items.Add(Data, "OUT")

    End Sub

#End Region


End Class
