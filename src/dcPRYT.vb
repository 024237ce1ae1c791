' A docked window that shows four ListViews (pitch, roll, yaw, throttle) in a TableLayoutPanel and
' lets the user switch between a 2x2 grid and a single column. It records its last visible dock
' state, flips the monitor button's text and icon, lets other threads toggle that button, and
' offers trim methods that empty lists once they pass 200 items.
Option Strict On
Option Explicit On
Option Infer Off

Public Class dcPRYT
    Private Const ABSOLUTE_MARGIN As Integer = 0

    ''' <summary>
    ''' Το τελευταίο περιοχή που βρισκόταν το παράθυρο
    ''' </summary>
    ''' <remarks>Χρειάζεται ώστε να μπορεί να τοποθετηθεί σωστά όταν ανακαλείται από το μενού προβολής</remarks>
    Friend LastDockState As WeifenLuo.WinFormsUI.Docking.DockState = WeifenLuo.WinFormsUI.Docking.DockState.DockLeft

    Private Sub frmPRYT_DockStateChanged(sender As Object, e As EventArgs) Handles MyBase.DockStateChanged
        ' Hidden and Unknown are skipped so that LastDockState always holds a real docked position
        ' to restore later.
        If Me.DockState <> WeifenLuo.WinFormsUI.Docking.DockState.Hidden And Me.DockState <> WeifenLuo.WinFormsUI.Docking.DockState.Unknown Then _
            Me.LastDockState = Me.DockState
    End Sub

    ''' <summary>
    ''' Rows 1, 3 and 5 are zero-height separators, then the 2x2 layout is applied by calling its
    ''' click handler directly; that handler never reads its arguments, so Nothing is safe to pass.
    ''' </summary>
    Private Sub dcPRYT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Αποκρύπτουμε τις οριζόντιες διαχωριστικές γραμμές
        Me.tlpPRYT.RowStyles.Item(1).Height = 0
        Me.tlpPRYT.RowStyles.Item(3).Height = 0
        Me.tlpPRYT.RowStyles.Item(5).Height = 0
        'Εφαρμογή της διάταξης 2x2
        Me.tsb2x2_Click(Nothing, Nothing)
    End Sub

    Private Sub tsb2x2_Click(sender As Object, e As EventArgs) Handles tsb2x2.Click
        'ΔΙΑΤΑΞΗ 2x2
        With Me.tlpPRYT
            'Απόκρυψη της διαχωριστικής κολόνας
            .ColumnStyles.Item(1).SizeType = System.Windows.Forms.SizeType.Absolute
            ' In 2x2 mode each list spans three rows (0-2 or 4-6), so the zero-height row 3 sits
            ' between the upper and lower lists.
            .ColumnStyles.Item(1).Width = 0
            'Επαναφορά της δεξιάς κολόνας
            .ColumnStyles.Item(2).SizeType = System.Windows.Forms.SizeType.Percent
            .ColumnStyles.Item(2).Width = 50
            ' Roll goes top right, Throttle bottom right, Pitch top left and Yaw bottom left.
            .SetColumn(Me.lvRoll, 2)
            .SetRow(Me.lvRoll, 0)
            .SetRowSpan(Me.lvRoll, 3)
            .SetColumn(Me.lvThrottle, 2)
            .SetRow(Me.lvThrottle, 4)
            .SetRowSpan(Me.lvThrottle, 3)
            .SetColumn(Me.lvPitch, 0)
            .SetRow(Me.lvPitch, 0)
            .SetRowSpan(Me.lvPitch, 3)
            .SetColumn(Me.lvYaw, 0)
            .SetRow(Me.lvYaw, 4)
            .SetRowSpan(Me.lvYaw, 3)
        End With 'Me.tlpPRYT
    End Sub

    Private Sub tsbColumn_Click(sender As Object, e As EventArgs) Handles tsbColumn.Click
        'ΟΛΕΣ ΟΙ ΛΙΣΤΕΣ ΣΕ ΜΙΑ ΚΟΛΟΝΑ, ΠΑΝΩ ΚΑΤΩ
        With Me.tlpPRYT
            ' Spans are reset to 1 before moving lists so the four stack in column 0 at rows 0, 2,
            ' 4 and 6. Pitch and Yaw are not moved and keep rows 0 and 4 from the 2x2 layout set
            ' at load.
            .SetRowSpan(Me.lvPitch, 1)
            .SetRowSpan(Me.lvRoll, 1)
            .SetRowSpan(Me.lvYaw, 1)
            .SetRowSpan(Me.lvThrottle, 1)
            .SetRow(Me.lvRoll, 2)
            .SetColumn(Me.lvRoll, 0)
            .SetRow(Me.lvThrottle, 6)
            .SetColumn(Me.lvThrottle, 0)
            'Απόκρυψη δεξιών κολόνων
            .ColumnStyles.Item(1).SizeType = System.Windows.Forms.SizeType.Absolute
            .ColumnStyles.Item(1).Width = 0
            .ColumnStyles.Item(2).SizeType = System.Windows.Forms.SizeType.Absolute
            .ColumnStyles.Item(2).Width = 0
        End With 'Me.tlpPRYT
    End Sub

    Private Sub _ListViews_Resize(sender As Object, e As EventArgs) _
        Handles lvPitch.Resize, lvRoll.Resize, lvYaw.Resize, lvThrottle.Resize
        'Πάντα πρέπει να ισούται με το μέγεθος του ListView
        With CType(sender, ListView)
            ' Only the first column is sized; for example, a client width of 300 gives a column
            ' width of 299.
            .Columns.Item(0).Width = .ClientSize.Width - 1
        End With 'CType(sender, ListView)
    End Sub

    Private Sub tsbMonitor_Click(sender As Object, e As EventArgs) Handles tsbMonitor.Click
        If Me.tsbMonitor.Checked Then
            Me.tsbMonitor.Text = "Διακοπή παρακολούθησης"
            Me.tsbMonitor.Image = My.Resources.STOP_
        Else
            Me.tsbMonitor.Text = "Παρακολούθηση"
            Me.tsbMonitor.Image = My.Resources.RUN
        End If 'Me.tsbMonitor.Checked
    End Sub

    Public Sub Listener_ToggleMonitoring()
        If Me.InvokeRequired Then
            ' Invoke runs the click on the UI thread and blocks the caller until the handler
            ' finishes.
            Me.Invoke(New Action(Sub() Me.tsbMonitor.PerformClick()))
        Else
            Me.tsbMonitor.PerformClick()
        End If 'Me.InvokeRequired
    End Sub

    Public Sub TrimPitchRollLists()
        ' Both lists must be over 200 items, so they are cleared together; for example, 201 pitch
        ' items with 150 roll items clears nothing.
        If Me.lvPitch.Items.Count > 200 And Me.lvRoll.Items.Count > 200 Then
            Me.lvPitch.Items.Clear()
            Me.lvRoll.Items.Clear()
        End If 'Me.lvPitch.Items.Count > 200
    End Sub

    Public Sub TrimYawList()
        ' The whole list is emptied rather than only the oldest rows.
        If Me.lvYaw.Items.Count > 200 Then
            Me.lvYaw.Items.Clear()
        End If 'Me.lvYaw.Items.Count > 200
    End Sub

    Public Sub TrimThrottleList()
        If Me.lvThrottle.Items.Count > 200 Then
            Me.lvThrottle.Items.Clear()
        End If 'Me.lvThrottle.Items.Count > 200
    End Sub

End Class
