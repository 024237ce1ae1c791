' Provides a compact send bar for a serial link: the user picks a data kind from a menu, types
' into a masked box, and presses the send label or Enter. Picking a kind sets CurrentDataType, the
' mask and whether the box can be edited. lblSend_Click then routes the text to the serial manager
' according to that kind and raises DataSent with the string it sent. Each send goes to the top of
' a recent-items menu of at most 20 entries. Each entry's Tag records its kind, so a later click
' resends it the same way.
Imports System.ComponentModel

<DefaultEvent("DataSent")> _
Public Class ucSerialText

    Public Event DataSent(ByVal Data As String)

    ''' <summary>
    ''' Chooses the send path: FreeText goes through the no-wrap send, Message is sent as typed, and
    ''' Other has its spaces removed first.
    ''' </summary>
    Private Enum DataTypes As Integer
        Message
        FreeText
        Other 'Decouple, Handshake, Ping κλπ.
    End Enum

    ''' <summary>
    ''' Set by every menu handler; Load selects pitch/roll, so the control starts in Other.
    ''' </summary>
    Private CurrentDataType As DataTypes


    ''' <summary>
    ''' Stored in a recent item's Tag so a replay uses the same kind; Other items keep a Tag of
    ''' Nothing.
    ''' </summary>
    Private Const FREETEXT_FLAG As String = "FREETEXT"
    Private Const MESSAGE_FLAG As String = "MESSAGE"

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Declared WithEvents so connect and disconnect events can toggle the send controls.
    ''' lblSend_Click uses it without a null check and relies on lblSend being enabled only while a
    ''' connected manager is assigned.
    ''' </summary>
    Private WithEvents _SMgr As SerialManager = Nothing

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Friend Property SerialMgr() As SerialManager

        Get
            Return _SMgr
        End Get
        Set(ByVal SMgr As SerialManager)
            ' Enables sending only if the new manager is already connected; later changes arrive
            ' through the SerialPortConnected and SerialPortDisconnected handlers.
            _SMgr = SMgr

            If Not _SMgr Is Nothing Then

                If _SMgr.SerialConnected Then
                    lblSend.Enabled = True
                    lblRecent.Enabled = True
                Else
                    lblSend.Enabled = False
                    lblRecent.Enabled = False
                End If

            Else

                lblSend.Enabled = False
                lblRecent.Enabled = False

            End If

        End Set

    End Property

    Private Sub ucSerialText_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If _SMgr Is Nothing Then lblSend.Enabled = False

        ' Seeds the menu with one disabled placeholder. lblSend_Click recognises it by Enabled
        ' being False and removes it after the first send.
        cmsRecent.Items.Clear()
        Dim Dmy As New ToolStripMenuItem("(Δεν υπάρχουν πρόσφατα στοιχεία)")
        Dmy.Enabled = False
        cmsRecent.Items.Add(Dmy)

        ' Called directly to make pitch/roll the initial kind and mask.
        tsmPitchRoll_Click(Nothing, Nothing)
    End Sub

    Private Sub _SMgr_SerialPortConnected() Handles _SMgr.SerialPortConnected

        lblSend.Enabled = True
        lblRecent.Enabled = True

    End Sub

    Private Sub _SMgr_SerialPortDisconnected(ByVal ForcedDisconnect As Boolean, ByVal ExceptionMessage As String) Handles _SMgr.SerialPortDisconnected

        lblSend.Enabled = False
        lblRecent.Enabled = False

    End Sub

    Private Sub btnMsgType_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMsgType.MouseDown

        cmsMsgTypes.Show(btnMsgType, New Point(2, btnMsgType.Height))

    End Sub

    Private Sub lblRecent_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRecent.MouseDown
        cmsRecent.Show(lblRecent, New Point(lblRecent.Width, lblRecent.Height), ToolStripDropDownDirection.BelowLeft)
    End Sub

    Private Sub tsmHandshake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmHandshake.Click

        CurrentDataType = DataTypes.Other
        btnMsgType.Image = tsmHandshake.Image

        ' The mask is cleared before the fixed command text is assigned, so that text is not
        ' forced through the previous mask. The box is then disabled so the command can't be
        ' edited.
        mtMessage.Mask = ""
        mtMessage.Text = PROTOCOL_HANDSHAKE

        mtMessage.Enabled = False

        Me.BackColor = Color.WhiteSmoke

    End Sub

    Private Sub tsmDecouple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDecouple.Click

        CurrentDataType = DataTypes.Other
        btnMsgType.Image = tsmDecouple.Image

        mtMessage.Mask = ""
        mtMessage.Text = PROTOCOL_DECOUPLE

        mtMessage.Enabled = False

        Me.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub tsmPing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmPing.Click

        CurrentDataType = DataTypes.Other
        btnMsgType.Image = tsmPing.Image

        mtMessage.Mask = ""
        mtMessage.Text = PROTOCOL_PING

        mtMessage.Enabled = False

        Me.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub tsmPitchRoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmPitchRoll.Click

        CurrentDataType = DataTypes.Other
        btnMsgType.Image = tsmPitchRoll.Image

        ' Text is cleared before the new mask is set, so old content isn't fitted into it. C is an
        ' optional character, 0 a required digit and 9 an optional digit. Blank optional positions
        ' come back in Text as spaces, which the Other send path strips.
        mtMessage.Text = ""
        mtMessage.Mask = "PR;C099;C099"

        mtMessage.Enabled = True

        Me.BackColor = Color.White
    End Sub

    Private Sub tsmYaw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmYaw.Click

        CurrentDataType = DataTypes.Other
        btnMsgType.Image = tsmYaw.Image

        mtMessage.Text = ""
        ' & requires one character, such as a sign, followed by up to two digits. For example,
        ' entering - then 4 leaves the last slot blank, so Y;-4 is sent once the spaces are
        ' removed.
        mtMessage.Mask = "Y;&99"

        mtMessage.Enabled = True

        Me.BackColor = Color.White
    End Sub

    Private Sub tsmThrottle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmThrottle.Click

        CurrentDataType = DataTypes.Other
        btnMsgType.Image = tsmThrottle.Image

        mtMessage.Text = ""
        mtMessage.Mask = "T;&99"

        mtMessage.Enabled = True

        Me.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Message and FreeText both clear the mask so any text can be typed; the two kinds differ only
    ''' in the send call.
    ''' </summary>
    Private Sub tsmMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMessage.Click

        CurrentDataType = DataTypes.Message
        btnMsgType.Image = tsmMessage.Image

        mtMessage.Text = ""
        mtMessage.Mask = ""

        mtMessage.Enabled = True

        Me.BackColor = Color.White
    End Sub

    Private Sub tsmFreeText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmFreeText.Click

        CurrentDataType = DataTypes.FreeText
        btnMsgType.Image = tsmFreeText.Image

        mtMessage.Text = ""
        mtMessage.Mask = ""

        mtMessage.Enabled = True

        Me.BackColor = Color.White

    End Sub

    Private Sub lblSend_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSend.MouseDown

        ' The pressed shade appears only for the left button. MouseUp and MouseEnter restore the
        ' hover shade, and MouseLeave restores the idle shade.
        If e.Button = Windows.Forms.MouseButtons.Left Then _
                lblSend.BackColor = Color.Lime

    End Sub

    Private Sub lblSend_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSend.MouseUp

        lblSend.BackColor = Color.FromArgb(128, 255, 128)

    End Sub

    Private Sub lblSend_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSend.MouseEnter

        lblSend.BackColor = Color.FromArgb(128, 255, 128)

    End Sub

    Private Sub lblSend_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSend.MouseLeave

        lblSend.BackColor = Color.FromArgb(192, 255, 192)

    End Sub

    Private Sub lblSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSend.Click
        ' DataSent carries exactly the string passed to the manager, so listeners see the stripped
        ' form for Other.
        If CurrentDataType = DataTypes.FreeText Then
            _SMgr.SerialSend_NoWrap(mtMessage.Text)
            RaiseEvent DataSent(mtMessage.Text)
        ElseIf CurrentDataType = DataTypes.Message Then
            _SMgr.SerialSend(mtMessage.Text)
            RaiseEvent DataSent(mtMessage.Text)
        Else
            _SMgr.SerialSend(mtMessage.Text.Replace(" ", ""))
            RaiseEvent DataSent(mtMessage.Text.Replace(" ", ""))
        End If

        ' The recent item keeps the unstripped text and the current icon; the stripped form is
        ' recomputed when the item is clicked.
        Dim NewTsm As ToolStripMenuItem = New ToolStripMenuItem(mtMessage.Text)
        NewTsm.Image = btnMsgType.Image
        ' In this single-line If, Other leaves Tag as Nothing, so a replay falls through to the
        ' space-stripping branch.
        If CurrentDataType = DataTypes.FreeText Then NewTsm.Tag = FREETEXT_FLAG Else If CurrentDataType = DataTypes.Message Then NewTsm.Tag = MESSAGE_FLAG

        If cmsRecent.Items.Count = 0 Then
            cmsRecent.Items.Insert(0, NewTsm)
            AddHandler NewTsm.Click, AddressOf _RecentDataMenuItem_Click
        ElseIf cmsRecent.Items.Count > 0 Then
            cmsRecent.Items.Insert(0, NewTsm)
            AddHandler NewTsm.Click, AddressOf _RecentDataMenuItem_Click
            ' Drops the entry just below if it is the placeholder or has the same text and tag, so
            ' repeating the last send doesn't duplicate it. Older duplicates further down remain.
            ' Is compares the shared constants, or two Nothings.
            If (Not cmsRecent.Items(1).Enabled) Or (cmsRecent.Items(1).Text = NewTsm.Text And cmsRecent.Items(1).Tag Is NewTsm.Tag) Then
                cmsRecent.Items.RemoveAt(1)
            End If
        End If

        ' Each send inserts one item, so the count is at most 21 here; removing index 20 keeps the
        ' newest 20.
        If cmsRecent.Items.Count > 20 Then cmsRecent.Items.RemoveAt(20)

    End Sub

    ''' <summary>
    ''' Attached to every recent item. It resends the item according to its Tag, then moves the item
    ''' to the top.
    ''' </summary>
    Public Sub _RecentDataMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tsmClicked As ToolStripMenuItem

        Try

            tsmClicked = CType(sender, ToolStripMenuItem)
            If CStr(tsmClicked.Tag) = FREETEXT_FLAG Then
                _SMgr.SerialSend_NoWrap(tsmClicked.Text)
                RaiseEvent DataSent(tsmClicked.Text)
            ElseIf CStr(tsmClicked.Tag) = MESSAGE_FLAG Then
                _SMgr.SerialSend(tsmClicked.Text)
                RaiseEvent DataSent(tsmClicked.Text)
            Else
                _SMgr.SerialSend(tsmClicked.Text.Replace(" ", ""))
                RaiseEvent DataSent(tsmClicked.Text.Replace(" ", ""))
            End If

            ' Runs only after a send that didn't throw. Any exception from the cast or the send
            ' jumps to the empty Catch, and the menu order stays unchanged.
            cmsRecent.Items.Remove(tsmClicked)
            cmsRecent.Items.Insert(0, tsmClicked)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mtMessage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mtMessage.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter sends only when the send label is enabled, so it keeps the same connection
            ' guard as a click.
            If lblSend.Enabled Then lblSend_Click(Nothing, Nothing)
        End If

    End Sub


End Class
