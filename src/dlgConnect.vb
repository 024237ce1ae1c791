Public Class dlgConnect

    'Θέσεις: 375,37 ανοιχτό 

#Region "Local Variables"
    '=======================================================
    'SERVICE ROUTINES - MODULENAME
    '=======================================================
    Private Const CONN_CENTRE_NAME As String = "Κέντρο Συνδέσεων"
    Private m_ConnectionMode As ConnectionModes '<---VQuadForm.ApplyEnvironment(True) if VirtualPorts
    ''' <summary>
    ''' Values must stay 0, 1, 2 to match the cmbMode item order and the saved ConnModeIndex.
    ''' </summary>
    Public Enum ConnectionModes
        PCToQuad = 0 'Κανονική λοίεργεια - Σύνδεση με το Quadcopter μέσω XBee
        VirtualPorts = 1 'Εικονική λειτουργία - Σύνδεση με Εικονικό VQuad μέσω Εικονικής Θύρας
        TwoXBees = 2 'Εικονική λειτουργία - Σύνδεση με Εικονικό VQuad μέσω Δεύτερου XBee
    End Enum

#End Region

#Region "Class Properties"
    '=======================================================
    'SERVICE ROUTINES - PROPERTIES
    '=======================================================

    ''' <summary>
    ''' Διαβάζει η ορίζει την λειτουργία του συστήματος (απευθείας σύνδεση, με εικονική θύρα ή με δεύτερο XBee
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Περιλαμβάνει event slave για εφαρμογή αλλαγών στο UI.VQuad</remarks>
    Public Property ConnectionMode() As ConnectionModes
        Get
            Return m_ConnectionMode
        End Get
        Set(ByVal value As ConnectionModes)
            ' Setting the mode also switches the VQuad environment: off for PCToQuad, on for both
            ' self-test modes. Assign the property, not the field, so that switch happens.
            m_ConnectionMode = value
            If value = ConnectionModes.PCToQuad Then 'Τελικό πρόγραμμα
                frmMDI.VQuadForm.ApplyEnvironment(False)
            Else 'Self Test με το VQuad
                frmMDI.VQuadForm.ApplyEnvironment(True)
            End If
        End Set
    End Property

#End Region

#Region "Form Event Procedures"
    '=======================================================
    'SERVICE ROUTINES - DC FORM EVENTS
    '=======================================================
    Private Sub dlgConnect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Πάντα από default...
        'Ορισμός περιεχομένου του Ζευγών της Σύνδεσης σε Αποσυνδεδεμένα
        ucCM1.SetBranch1Status(ucConnectionMap.WiredConnectionStatuses.Inactive)
        ucCM1.SetBranch2Status(ucConnectionMap.WiredConnectionStatuses.Inactive)
        ucCM1.SetWirelessStatus(ucConnectionMap.WirelessConnectionStatuses.Inactive)
        btnCouple.Enabled = False

        'Φόρτωση COM Ports στα ComboBoxes
        llRefreshCOM_LinkClicked(Nothing, Nothing)

        'Ανάγνωση ρυθμίσεων...
        chkConnectionCentreAtStartup.Checked = My.Settings.ConnCentreAtStartup
        ' Values outside 1000–7000 throw. A value different from 3500 raises nudPing_ValueChanged,
        ' which also sets the ping timer.
        nudPing.Value = My.Settings.PingInterval
        If cmbPrimaryCOM.Items.Count > 0 Then cmbPrimaryCOM.SelectedIndex = 0
    End Sub

    Private Sub dlgConnect_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Setting SelectedIndex raises cmbMode_SelectedIndexChanged, which applies labels, the map
        ' and the environment. Shown is raised only on the first display, so the saved mode is
        ' restored once per instance. A saved index above 2 throws.
        cmbMode.SelectedIndex = My.Settings.ConnModeIndex
    End Sub

    Private Sub dlgConnect_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Cancelling the user's close and hiding instead keeps this instance alive, so the port
        ' choices, status log and couple state survive until the dialog is shown again. A close by
        ' the application or by Windows is let through.
        e.Cancel = (e.CloseReason = CloseReason.UserClosing) 'Να μην "πεθάνει" η φόρμα αλλά απλώς να γίνει Unload
        btnClose_Click(Nothing, Nothing)
    End Sub
#End Region

#Region "Ενέργειες"
    '=======================================================
    'SERVICE ROUTINES - DC Actions...
    '=======================================================
    ''' <summary>
    ''' Εντολή για συγβρονισμό της σύνδεσης. ʼμα δεν υπάρχει σύνδεση, τότε θα αποπειραθεί να την κάνει. ʼμα υπάρχει, θα την αποσυνδέσει.
    ''' </summary>
    ''' <param name="sender">Αγνοείται</param>
    ''' <param name="e">Αγνοείται</param>
    ''' <remarks>Υποστηρίζει όλες τις λειτουργίες εικονικού περιβάλλοντος</remarks>
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Dim strERR As String
        Dim strERR1 As String

        ' The cmbMode items are in the same order as ConnectionModes, so SelectedIndex is compared
        ' straight against the enum values. With no mode selected (-1), no case matches and the
        ' click does nothing.
        Select Case cmbMode.SelectedIndex

            Case ConnectionModes.PCToQuad 'Κανονική λοίεργεια - Σύνδεση με το Quadcopter μέσω XBee

                'Σύνδεση με την θύρα
                If Not smPrimary.SerialConnected Then
                    ' Both port combos are DropDownList, so Text is empty exactly when no port is
                    ' selected.
                    If cmbPrimaryCOM.Text = "" Then 'Δεν έχει δωθεί Θύρα
                        MsgBox("Παρακαλώ επιλέξτε μια Σειριακή Θύρα.", MsgBoxStyle.Critical, CONN_CENTRE_NAME)
                        Exit Sub
                    End If
                    If Not BaudRateCheck() Then Exit Sub
                    strERR = smPrimary.SerialConnect(cmbPrimaryCOM.Text, CInt(cmbBaud.Text))
                    If strERR = "" Then
                        'Ο Πομπός είναι συνδεδεμένος και δεν ασχολούμαστε πλέον
                        ucCM1.SetBranch1Status(ucConnectionMap.WiredConnectionStatuses.Active)
                        PortConnected()
                        InsertNewStatus("Ο πομπός συνδέθηκε με επιτυχία.", StatusTypes.Success)
                    Else 'Κάτι πήγε στραβά...
                        ucCM1.SetBranch1Status(ucConnectionMap.WiredConnectionStatuses.Failure)
                        InsertNewStatus("Αδυναμία σύνδεσης: " & strERR, StatusTypes.Failure)
                        ' On a failed connect the transmitter menu entry is marked absent.
                        frmMDI.mnuConnTransmitter.Text = "Απουσιάζει"
                    End If
                Else
                    ' Coupling and Uncoupling also block the disconnect, not just Coupled. Only a
                    ' fully uncoupled link may lose its transmitter port.
                    If QuadStatus <> CoupleStates.Uncoupled Then
                        MsgBox("Δεν γίνεται να αποσυνδεθείτε από τον πομπό όσο η ζεύξη με το Quadcopter είναι ενεργή.", MsgBoxStyle.Critical, CONN_CENTRE_NAME)
                    Else
                        smPrimary.SerialDisconnect(False, "")
                        ucCM1.SetBranch1Status(ucConnectionMap.WiredConnectionStatuses.Inactive)
                        PortDisconnected(False, "")
                        InsertNewStatus("Ο πομπός αποσυνδέθηκε.", StatusTypes.Neutral)
                    End If
                End If

            Case ConnectionModes.VirtualPorts, ConnectionModes.TwoXBees 'Εικονική λειτουργία

                'Σύνδεση με Θύρα
                If Not smPrimary.SerialConnected And Not frmMDI.VQuadForm.smVirtual.SerialConnected Then

                    ' A disposed VQuad form is reopened through the menu handler. The new instance
                    ' then needs the self-test environment applied, because the ConnectionMode
                    ' setter only ran on the old one.
                    If frmMDI.VQuadForm.IsDisposed Then
                        'ΔΙΟΡΘΩΣΗ ΛΑΘΟΥΣ: Αν είναι έτσι και να πάτησε πρώτα "απόζευξη" από το Quadcopter,
                        ' το VQuad είναι άδειο και πρέπει να ξαναφορτώσει...
                        frmMDI.mnuWindowVQuad_Click(Nothing, Nothing)
                        frmMDI.VQuadForm.ApplyEnvironment(True)
                    End If

                    'Το Quadcopter είναι αποσυνδεδεμένο
                    If cmbPrimaryCOM.Text = "" Or cmbVirtualCOM.Text = "" Then 'Δεν έχουν δωθεί Θύρες
                        MsgBox("Παρακαλώ επιλέξτε δύο θύρες.", MsgBoxStyle.Critical, CONN_CENTRE_NAME)
                        Exit Sub
                    End If
                    If Not BaudRateCheck() Then Exit Sub
                    strERR = smPrimary.SerialConnect(cmbPrimaryCOM.Text, CInt(cmbBaud.Text))
                    If strERR <> "" Then 'Αποτυχία σύνδεσης στην πρώτη θύρα
                        InsertNewStatus("Αδυναμία σύνδεσης: " & strERR, StatusTypes.Failure)
                        If cmbMode.SelectedIndex = ConnectionModes.VirtualPorts Then 'Ελαφρώς διαφοροποιημένο flag για εικονική ζεύξη
                            ucCM1.SetPortLoopStatus(ucConnectionMap.WiredConnectionStatuses.Failure)
                        Else
                            ucCM1.SetBranch1Status(ucConnectionMap.WiredConnectionStatuses.Failure)
                        End If
                        frmMDI.mnuConnTransmitter.Text = "Απουσιάζει"
                        Exit Sub
                    End If
                    strERR1 = frmMDI.VQuadForm.smVirtual.SerialConnect(cmbVirtualCOM.Text, CInt(cmbBaud.Text)) 'Σύνδεση με το VQuad
                    If strERR1 <> "" Then 'Αποτυχία σύνδεσης στη δεύτερη θύρα
                        InsertNewStatus("Αδυναμία σύνδεσης: " & strERR1, StatusTypes.Failure)
                        If cmbMode.SelectedIndex = ConnectionModes.VirtualPorts Then 'Ελαφρώς διαφοροποιημένο flag για εικονική ζεύξη
                            ucCM1.SetPortLoopStatus(ucConnectionMap.WiredConnectionStatuses.Failure)
                        Else
                            ucCM1.SetBranch2Status(ucConnectionMap.WiredConnectionStatuses.Failure)
                        End If
                        frmMDI.mnuConnTransmitter.Text = "Απουσιάζει"
                        ' Close the first port again when the second fails. Otherwise the next
                        ' click would find smPrimary open and take the disconnect branch instead
                        ' of retrying.
                        smPrimary.SerialDisconnect(False, "") 'ROLL BACK CONNECTION
                        Exit Sub
                    End If

                    'OK, ορισμένα θέματα συντονισμού:
                    PortConnected() 'Πρώτον να δειχτούν τα σύμβολα περί σύνδεσης στο PortControl και τα Status bars.

                    If cmbMode.SelectedIndex = ConnectionModes.VirtualPorts Then
                        'Εικονική λειτουργία - Με VQuad
                        ucCM1.SetPortLoopStatus(ucConnectionMap.WiredConnectionStatuses.Active)
                        InsertNewStatus("Επιτυχής σύνδεση στο ζεύγος θυρών.", StatusTypes.Success)
                    Else
                        'Εικονική λειτουργία - Με δύο XBee
                        ucCM1.SetBranch1Status(ucConnectionMap.WiredConnectionStatuses.Active)
                        ucCM1.SetBranch2Status(ucConnectionMap.WiredConnectionStatuses.Active)
                        InsertNewStatus("Επιτυχής σύνδεση με τα δύο XBee.", StatusTypes.Success)
                    End If

                Else
                    'Αποσύνδεση από το Quadcopter
                    smPrimary.SerialDisconnect(False, "")
                    ' Both ports are closed together, even if only one of them was open.
                    frmMDI.VQuadForm.smVirtual.SerialDisconnect(False, "")
                    If cmbMode.SelectedIndex = ConnectionModes.VirtualPorts Then
                        ucCM1.SetPortLoopStatus(ucConnectionMap.WiredConnectionStatuses.Inactive)
                        InsertNewStatus("Το ζεύγος θυρών αποσυνδέθηκε.", StatusTypes.Neutral)
                    Else
                        ucCM1.SetBranch1Status(ucConnectionMap.WiredConnectionStatuses.Inactive)
                        ucCM1.SetBranch2Status(ucConnectionMap.WiredConnectionStatuses.Inactive)
                        InsertNewStatus("Τα δύο XBee αποσυνδέθηκαν.", StatusTypes.Neutral)
                    End If
                    PortDisconnected(False, "")
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Σύζευξη/Απόζευξη - Σύστημα State Machine
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub btnCouple_Click(sender As Object, e As EventArgs) Handles btnCouple.Click
        ' Couple state machine. Uncoupled sends H_SH and waits in Coupling. Coupled sends D_CP and
        ' waits in Uncoupling. A click while waiting only reverts the local state and sends
        ' nothing.
        Select Case QuadStatus
            Case CoupleStates.Uncoupled 'Αποσύνδεση
                'ΖEYΞH, αλλά δες πρώτα για την PrimaryPort
                If cmbMode.SelectedIndex = ConnectionModes.PCToQuad Then 'Σύνδεση με το Quadcopter
                    If Not smPrimary.SerialConnected Then
                        MsgBox("Θα πρέπει να συνδεθείτε πρώτα απ τον πομπό και μετά με το Quadcopter.", MsgBoxStyle.Critical, CONN_CENTRE_NAME)
                        Exit Sub
                    End If
                End If
                QuadStatus = CoupleStates.Coupling
                InsertNewStatus("Αναμονή για ανταπόκριση...", StatusTypes.InProgress)
                smPrimary.SerialSend(PROTOCOL_HANDSHAKE)
                ' The log gets the command only when connection-event logging is ticked. The time
                ' uses a 24-hour clock with no leading hour zero, e.g. 9:05:07.
                If frmMDI.LogForm.tsmLogConnEvents.Checked Then
                    frmMDI.LogForm.InsertToLog(New LogItem(LogItem.DataTypes.Outgoing, PROTOCOL_HANDSHAKE, Date.Now.ToString(TIMESTAMP_FORMAT_STRING)))
                End If

            Case CoupleStates.Coupling 'Σύζευξη - Χωπ, όχι, απλώς επιτρέπεται να υπάρχει ανταπόκριση...
                QuadStatus = CoupleStates.Uncoupled 'Χωρίς εντολή αποσύνδεσης

            Case CoupleStates.Coupled 'Αποσύνδεση
                'ΑΠΟΖΕΥΞΗ
                QuadStatus = CoupleStates.Uncoupling
                InsertNewStatus("Γίνεται αίτημα απόζευξης...", StatusTypes.InProgress)
                smPrimary.SerialSend(PROTOCOL_DECOUPLE)
                If frmMDI.LogForm.tsmLogConnEvents.Checked Then
                    frmMDI.LogForm.InsertToLog(New LogItem(LogItem.DataTypes.Outgoing, PROTOCOL_DECOUPLE, Date.Now.ToString(TIMESTAMP_FORMAT_STRING)))
                End If
            Case CoupleStates.Uncoupling 'Απόζευξη - Δεν πρέπει να είναι αν είμαστε στο UC ...
                QuadStatus = CoupleStates.Coupled 'Χωρίς εντολή σύζευξης
        End Select
    End Sub
    ''' <summary>
    ''' Κλείσιμο του Παραθύρου/Τέλος εφαρμογής
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        'Αποθήκευση ρυθμίσεων
        My.Settings.PingInterval = CInt(nudPing.Value)
        ' The ping interval and mode are saved only on close. The startup checkbox is saved as
        ' soon as it changes.
        My.Settings.ConnModeIndex = cmbMode.SelectedIndex
        'Κλείσιμο φόρμας
        Me.Hide()
    End Sub

    Private Sub RefreshCOMPorts(ByVal cmb As ComboBox)
    End Sub

    Private Sub chkConnectionCentreAtStartup_CheckedChanged(sender As Object, e As EventArgs) Handles chkConnectionCentreAtStartup.CheckedChanged
        My.Settings.ConnCentreAtStartup = chkConnectionCentreAtStartup.Checked
    End Sub


#End Region

#Region "User Interface slaves"
    '=====================================================================
    'User Interface slaves
    '=====================================================================

    'ΔΙΑΔΙΚΑΣΙΑ - Slave
    Private Sub nudPing_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudPing.ValueChanged
        ' The timer interval is in milliseconds, e.g. 3500 pings every 3.5 s. The control keeps it
        ' within 1000–7000.
        frmMDI.timPing.Interval = CInt(nudPing.Value)
    End Sub

    ''' <summary>
    ''' Εφαρμόζει το link στο label βοήθειας.
    ''' </summary>
    ''' <param name="sender">Link</param>
    ''' <param name="e">LinkLabelLinkClickedEventArgs</param>
    ''' <remarks></remarks>
    Private Sub llInfo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llInfo.LinkClicked
        llInfo.Links(llInfo.Links.IndexOf(e.Link)).Visited = True
        ' LinkData is opened with the shell's default handler for it.
        Process.Start(e.Link.LinkData.ToString)
    End Sub


    ''' <summary>
    ''' Αλλαγή Τρόπου Λειτουργίας (π.χ. για σύνδεση με το Quadcopter, με εικονικές θύρες για να αποφύγουμε Damage Control και με 2 πομπούς για self test.
    ''' </summary>
    ''' <param name="sender">Αγνοείται</param>
    ''' <param name="e">Αγνοείται</param>
    ''' <remarks>Παρέχει τη δεύτερη θύρα ανάλογα με τον τύπο λειτουργίας, αλλά και την επιλογή του VQuad</remarks>
    Private Sub cmbMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMode.SelectedIndexChanged
        'Σβήσιμο όλων των Πλάγιων Ζευξεων (όσο είναι στην χειρότερη)
        ucCM1.SetPortLoopStatus(ucConnectionMap.WiredConnectionStatuses.Inactive) 'Αποσύνδεση

        Select Case cmbMode.SelectedIndex
            Case ConnectionModes.PCToQuad 'Κανονική λοίεργεια - Σύνδεση με το Quadcopter μέσω XBee
                ConnectionMode = ConnectionModes.PCToQuad
                ucCM1.ConnectionMode = ConnectionModes.PCToQuad

                llInfo.Text = "Ασύρματη σύνδεση του QCC με το Quadcopter." _
                              & vbNewLine & vbNewLine _
                              & "Χρεάζεται ένα XBee συνδεδεμένο σε USB θύρα του υπολογιστή και ένα XBee πάνω στο ελικόπτερο."
                ' The links are cleared on every mode change so a link from the virtual-ports text
                ' is not left over another text.
                llInfo.Links.Clear()
                lblPrimaryCOM.Text = "Θύρα Πομπού:"
                lblVirtualCOM.Text = "Χωρίς δεύτερη Θύρα."
                lblVirtualCOM.Enabled = False
                cmbVirtualCOM.Enabled = False


            Case ConnectionModes.VirtualPorts 'Self test - για να σε πάρει ο οδός...
                ConnectionMode = ConnectionModes.VirtualPorts
                ucCM1.ConnectionMode = ConnectionModes.VirtualPorts

                llInfo.Text = "Προσομοίωση λειτουργίας του QCC με σύνδεση σε εικονικό Quadcopter. " _
                              & "Χρειάζεται ένα ζέυγος εικονικών Σειριακών Θυρών με εικονική απευθείας σύνδεση μεταξύ τους." _
                              & vbNewLine & vbNewLine _
                              & "Προτεινόμενο πρόγραμμα δημιουργίας ζευγών εικονικών θυρών: Eterlogic Virtual Serial Ports Emulator"
                'ΠΡΟΣΘΗΚΗ ΣΥΝΔΕΣΜΟΥ
                llInfo.Links.Clear()
                ' Start 220 and length 39 are character positions in the text above. They must be
                ' updated whenever that text changes.
                llInfo.Links.Add(220, 39, "http://www.hhdsoftware.com/free-virtual-serial-ports")
                lblPrimaryCOM.Text = "Εικονική Θύρα #1"
                lblVirtualCOM.Text = "Εικονική Θύρα #2"
                lblVirtualCOM.Enabled = True
                cmbVirtualCOM.Enabled = True
            Case ConnectionModes.TwoXBees
                ConnectionMode = ConnectionModes.TwoXBees
                ucCM1.ConnectionMode = ConnectionModes.TwoXBees

                llInfo.Text = "Προσομοίωση λειτουργίας του QCC με σύνδεση σε εικονικό Quadcopter. " _
                              & "Χρειάζονται 2 XBee συνδεδεμένα με USB θύρα του υπολογιστή." _
                              & vbNewLine & vbNewLine _
                              & "Το πρώτο XBee είναι ο πομπός του QCC και το δεύτερο είναι ο πομπός ενός υποθετικού Quadcopter. To QCC ελέγχει και τα δύο XBee."
                'ΔΙΑΓΡΑΦΗ ΤΥΧΟΝ ΣΥΝΔΕΣΜΟΥ
                llInfo.Links.Clear()
                lblPrimaryCOM.Text = "XBee Πομπού"
                lblVirtualCOM.Text = "XBee Quadcopter"
                lblVirtualCOM.Enabled = True
                cmbVirtualCOM.Enabled = True

        End Select
    End Sub

    ''' <summary>
    ''' Ανανέωση λίστας COM Ports με βάση πακέτο System.IO.Ports
    ''' </summary>
    ''' <param name="sender">Ο LinkLabel Χειριστής</param>
    ''' <param name="e">Αγνοείται</param>
    ''' <remarks>Quadcopter Communication System, επιλογή #5: Αποφυγή Σφαλμάτων Χρήστη μέσω UI</remarks>
    Private Sub llRefreshCOM_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llRefreshCOM.LinkClicked
        cmbPrimaryCOM.Items.Clear()
        cmbVirtualCOM.Items.Clear()
        cmbPrimaryCOM.Text = ""
        cmbVirtualCOM.Text = ""
        For Each strPort As String In My.Computer.Ports.SerialPortNames
            cmbPrimaryCOM.Items.Add(strPort)
            cmbVirtualCOM.Items.Add(strPort)
        Next
        'Ορισμός Προεπιλογής...
        If cmbMode.SelectedIndex = ConnectionModes.PCToQuad And cmbPrimaryCOM.Items.Count > 0 Then 'Μία Θέση
            cmbPrimaryCOM.SelectedIndex = 0
        ElseIf cmbMode.SelectedIndex <> ConnectionModes.PCToQuad And cmbPrimaryCOM.Items.Count > 1 Then 'Περισσότερες απο μια...
            cmbPrimaryCOM.SelectedIndex = 0
            cmbVirtualCOM.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Αφαιρεί την Εικονική από την επιλεγμένη Κύρια Θύρα, εφ' όσον είναι ίδιες.
    ''' </summary>
    ''' <param name="sender">Αγνοείται</param>
    ''' <param name="e">Αγνοείται</param>
    ''' <remarks></remarks>
    Private Sub cmbPrimaryCOM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrimaryCOM.SelectedIndexChanged
        ' The index comparison works only because both lists are filled with the same names in the
        ' same order. Clearing the other box sets its index to -1, which differs from this one, so
        ' the two handlers do not loop.
        If cmbVirtualCOM.SelectedIndex = cmbPrimaryCOM.SelectedIndex Then cmbVirtualCOM.SelectedItem = Nothing
    End Sub
    ''' <summary>
    ''' Αφαιρεί την Κύρια από την επιλεγμένη Εικονική Θύρα, εφ' όσον είναι ίδιες.
    ''' </summary>
    ''' <param name="sender">Αγνοείται</param>
    ''' <param name="e">Αγνοείται</param>
    ''' <remarks></remarks>
    Private Sub cmbVirtualCOM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVirtualCOM.SelectedIndexChanged
        ' Same rule as the primary handler, in the other direction.
        If cmbPrimaryCOM.SelectedIndex = cmbVirtualCOM.SelectedIndex Then cmbPrimaryCOM.SelectedItem = Nothing
    End Sub
    ''' <summary>
    ''' Επιβεβαιώνει ότι το Baud Rate είναι >0, αλλιώς βγάζει μήνυμα λάθους.
    ''' </summary>
    ''' <returns>Αληθές για σωστό Baud Rate, Ψευδές για λάθος</returns>
    ''' <remarks></remarks>
    Public Function BaudRateCheck() As Boolean
        Const STR_ERR As String = "Παρακαλώ εισάγετε ένα Baud Rate μεγαλύτερο του μηδενός."

        Try
            ' Non-numeric or out-of-range text makes CInt throw, which the Catch turns into the
            ' same message. Fractions are rounded, so "0.4" becomes 0 and is rejected. Callers
            ' rely on this check before their own CInt(cmbBaud.Text).
            If CInt(cmbBaud.Text) <= 0 Then
                MsgBox(STR_ERR, MsgBoxStyle.Critical, CONN_CENTRE_NAME)
                Return False
            Else
                Return True
            End If
        Catch
            MsgBox(STR_ERR, MsgBoxStyle.Critical, CONN_CENTRE_NAME)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Εισάγει στο Status Bar ένα νέο status και κάνει το Drawing
    ''' </summary>
    ''' <param name="StatusText">Το νέο κείμενο</param>
    ''' <param name="StatusType">Το επίπεδο βαρύτητας</param>
    ''' <remarks></remarks>
    Friend Sub InsertNewStatus(ByVal StatusText As String, ByVal StatusType As modUIManager.StatusTypes)
        Dim OldLength As Integer
        ' Empty text is ignored and adds no blank line.
        If StatusText = "" Then Exit Sub

        ' The length is taken before appending so the new line's colour starts at its first
        ' character.
        OldLength = rtbStatus.Text.Length

        rtbStatus.AppendText(StatusText & vbNewLine)
        ' The RichTextBox stores the line break as one character, so Length + 1 covers the text
        ' and its break.
        rtbStatus.Select(OldLength, StatusText.Length + 1)
        Select Case StatusType
            Case StatusTypes.Neutral
                rtbStatus.SelectionColor = Color.Black
            Case StatusTypes.Success
                rtbStatus.SelectionColor = Color.DarkGreen
            Case StatusTypes.Failure
                rtbStatus.SelectionColor = Color.Red
            Case StatusTypes.InProgress
                rtbStatus.SelectionColor = Color.DarkOrange
        End Select
        ' Collapse the selection at the end so later appends do not inherit the colour, then
        ' scroll to the newest line.
        rtbStatus.Select(rtbStatus.TextLength, 0)
        rtbStatus.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Απόζευξη εξαναγκασμένα από το QuadCopter, λόγω απώλειας επικοινωνίας
    ''' </summary>
    ''' <param name="sender">Αγνοείται</param>
    ''' <param name="e">Αγνοείται</param>
    ''' <remarks></remarks>
    Private Sub llForcedDecouple_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llForcedDecouple.LinkClicked
        ' Forced decoupling changes only the local state. Nothing is sent to the craft.
        QuadStatus = CoupleStates.Uncoupled
        InsertNewStatus("Εξαναγκασμένη απόζευξη", StatusTypes.Neutral)
    End Sub

    ''' <summary>
    ''' Μας ενδιαφέρει πάρα πολύ το να υπάρχει το παράθυρο σε πρώτο πλάνο...
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkTopMost_CheckedChanged(sender As Object, e As EventArgs) Handles chkTopMost.CheckedChanged
        ' Applies at once and is not saved in the settings.
        TopMost = chkTopMost.Checked
    End Sub
#End Region

End Class
