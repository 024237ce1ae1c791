Friend Module modUIManager 'Contains common procedures that adjust the UI according to set status
    Public Enum StatusTypes
        Neutral
        Success
        Failure
        InProgress
    End Enum

    ''' <summary>Χρησιμοποιείται για την προσπέλαση τιμής σύνδεσης στο σύστημα.</summary>
    ''' <remarks>Οι κυριότερες τιμές είναι: Coupled και Uncoupled (σύζευξη παρουσία συσκευών).</remarks>
    Public Enum CoupleStates
        Coupled
        Uncoupled
        Coupling
        Uncoupling
    End Enum


    Public Enum PortStates
        Connected
        Disconnected
    End Enum

    ''' <summary>Η τρέχουσα κατάσταση σύζευξης.</summary>
    ''' <remarks>Η Property θέτει την τιμή της μεταβλητής και καλεί την ρουτίνα ενημέρωσης του περιβάλλοντος για την κατάσταση σύζευξης.</remarks>
    Private m_QuadStatus As CoupleStates = CoupleStates.Uncoupled
    ''' <summary>
    ''' Every assignment redraws the UI, even when the value is unchanged, so assigning the
    ''' current state is a way to refresh it.
    ''' </summary>
    Public Property QuadStatus() As CoupleStates
        Get
            Return m_QuadStatus
        End Get
        Set(ByVal value As CoupleStates)
            m_QuadStatus = value
            QuadStatusChanged()
        End Set
    End Property

    ''' <summary>Ξαναφτιάχνει το περιβάλλον που αφορά θέματα αποσύνδεσης / σύνδεσης στο πρόγραμμα.</summary>
    ''' <remarks>Ενημερώνει περιοχές όπως Πίνακας συσκευών, Κουμπί σύνδεσης, Toolstrip Button Σύζευξης, Connection map Wireless, Label πλήρους αποσύνδεσης.</remarks>
    Public Sub QuadStatusChanged()
        ' Uncoupled and Uncoupling unbind push events and stop all four timers. Coupling
        ' leaves them as they were. Coupled binds push events and starts only timPing, not the
        ' push timers.
        Select Case m_QuadStatus
            Case CoupleStates.Coupled
                With dlgConnect
                    ' In VirtualPorts mode the wireless status is left as is. The Uncoupled case
                    ' sets it to Inactive regardless of mode.
                    If .cmbMode.SelectedIndex <> dlgConnect.ConnectionModes.VirtualPorts Then
                        .ucCM1.SetWirelessStatus(ucConnectionMap.WirelessConnectionStatuses.Active)
                    End If
                    .btnConnect.Enabled = False
                    .btnCouple.Image = My.Resources.DECOUPLE
                    .btnCouple.Text = "Απόζευξη"
                    .llForcedDecouple.Visible = False
                End With
                With frmMDI
                    .BindPushEvents()
                    .timPing.Enabled = True
                    .mnuConnQuad.Text = "Συνδέθηκε"
                    .mnuConnQuad.BackColor = Color.LimeGreen
                    .sslPINGOut.Enabled = True
                End With
            Case CoupleStates.Uncoupled 'Not Coupled, not Coupling or Uncoupling. Uninitialised.
                With dlgConnect
                    .ucCM1.SetWirelessStatus(ucConnectionMap.WirelessConnectionStatuses.Inactive)
                    .btnConnect.Enabled = True
                    .btnCouple.Image = My.Resources.COUPLE
                    .btnCouple.Text = "Σύζευξη..."
                    .llForcedDecouple.Visible = False
                End With
                With frmMDI
                    .UnbindPushEvents()
                    .timPing.Enabled = False
                    .timPRPush.Enabled = False
                    .timYPush.Enabled = False
                    .timTPush.Enabled = False
                    .mnuConnQuad.Text = "Απουσιάζει"
                    .mnuConnQuad.BackColor = SystemColors.Control
                    .sslPINGOut.Enabled = False
                End With
            Case CoupleStates.Coupling
                With dlgConnect
                    If .cmbMode.SelectedIndex <> dlgConnect.ConnectionModes.VirtualPorts Then
                        .ucCM1.SetWirelessStatus(ucConnectionMap.WirelessConnectionStatuses.Working)
                    End If
                    .btnConnect.Enabled = False
                    .btnCouple.Image = My.Resources.Cancel
                    .btnCouple.Text = "Άκυρο"
                    .llForcedDecouple.Visible = False
                End With
                With frmMDI
                    .mnuConnQuad.Text = "Αναμονή..."
                    .mnuConnQuad.BackColor = Color.Orange
                    .sslPINGOut.Enabled = False
                End With
            Case CoupleStates.Uncoupling
                With dlgConnect
                    If .cmbMode.SelectedIndex <> dlgConnect.ConnectionModes.VirtualPorts Then
                        .ucCM1.SetWirelessStatus(ucConnectionMap.WirelessConnectionStatuses.Working)
                    End If
                    .btnConnect.Enabled = False
                    .btnCouple.Image = My.Resources.Cancel
                    .btnCouple.Text = "Άκυρο"
                    ' Only the Uncoupling state offers the forced-decouple link. Every other
                    ' state hides it.
                    .llForcedDecouple.Visible = True
                End With
                With frmMDI
                    .UnbindPushEvents()
                    .timPing.Enabled = False
                    .timPRPush.Enabled = False
                    .timYPush.Enabled = False
                    .timTPush.Enabled = False
                    .mnuConnQuad.Text = "Αποσύνδεση..."
                    .mnuConnQuad.BackColor = Color.Orange
                    .sslPINGOut.Enabled = False
                End With
        End Select
    End Sub

    ''' <summary>Ενεργοποιεί την δυνατότητα Αποσύνδεσης και απενεργοποιεί την αντίθετη διεργασία.</summary>
    Public Sub PortConnected()
        With dlgConnect
            .cmbMode.Enabled = False
            .pnlSettings.Enabled = False
            .btnConnect.Image = My.Resources.DISCONNECT
            .btnConnect.Text = "Αποσύνδεση"
            .btnCouple.Enabled = True
        End With
        frmMDI.mnuConnTransmitter.Text = "Συνδέθηκε"
        frmMDI.mnuConnTransmitter.BackColor = Color.LimeGreen
        ' Hidden here for every mode except PCToQuad. PortDisconnected shows it again under
        ' the same condition, so the two must stay symmetric.
        If dlgConnect.ConnectionMode <> dlgConnect.ConnectionModes.PCToQuad Then frmMDI.VQuadForm.CloseButtonVisible = False
    End Sub

    ''' <summary>Επαναφέρει το περιβάλλον μετά την αποσύνδεση της θύρας.</summary>
    ''' <param name="ForcedDisconnect">Εάν η αποσύνδεση έγινε βίαια, χωρίς αποσύζευξη.</param>
    ''' <param name="senderID">Η θύρα που προκάλεσε την αποσύνδεση ("PRIM" ή "SEC").</param>
    Public Sub PortDisconnected(ByVal ForcedDisconnect As Boolean, Optional ByVal senderID As String = "")
        If ForcedDisconnect Then
            ' Coupling state is reset first, so the coupling UI is back to Uncoupled before
            ' the port UI below is restored.
            QuadStatus = CoupleStates.Uncoupled
            If dlgConnect.cmbMode.SelectedIndex <> dlgConnect.ConnectionModes.VirtualPorts Then
                ' A senderID other than "PRIM" or "SEC" updates no branch status.
                If senderID = "PRIM" Then
                    dlgConnect.ucCM1.SetBranch1Status(ucConnectionMap.WiredConnectionStatuses.Failure)
                    ' In TwoXBees mode, a failure on one port also disconnects the other and
                    ' marks its branch Inactive.
                    If dlgConnect.cmbMode.SelectedIndex = dlgConnect.ConnectionModes.TwoXBees Then
                        frmMDI.VQuadForm.smVirtual.SerialDisconnect(False, "")
                        dlgConnect.ucCM1.SetBranch2Status(ucConnectionMap.WiredConnectionStatuses.Inactive)
                    End If
                ElseIf senderID = "SEC" Then
                    dlgConnect.ucCM1.SetBranch2Status(ucConnectionMap.WiredConnectionStatuses.Failure)
                    If dlgConnect.cmbMode.SelectedIndex = dlgConnect.ConnectionModes.TwoXBees Then
                        modCommunications.smPrimary.SerialDisconnect(False, "")
                        dlgConnect.ucCM1.SetBranch1Status(ucConnectionMap.WiredConnectionStatuses.Inactive)
                    End If
                End If
            Else
                dlgConnect.ucCM1.SetPortLoopStatus(ucConnectionMap.WiredConnectionStatuses.Failure)
            End If
        End If

        With dlgConnect
            .cmbMode.Enabled = True
            .pnlSettings.Enabled = True
            .btnConnect.Image = My.Resources.CONNECT
            .btnConnect.Text = "Σύνδεση!"
            .btnCouple.Enabled = False
        End With
        frmMDI.mnuConnTransmitter.Text = "Απουσιάζει"
        frmMDI.mnuConnTransmitter.BackColor = SystemColors.Control
        If dlgConnect.ConnectionMode <> dlgConnect.ConnectionModes.PCToQuad Then frmMDI.VQuadForm.CloseButtonVisible = True
    End Sub
End Module
