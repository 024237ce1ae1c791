Public Class dcTests

    Private TestInProgress As Boolean = False
    Private FileLoggerActive As Boolean = False

    Friend TestResultsQueue As ThreadSafeQueue

    Private Sub dcTests_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ApplyEnvironment(True)
    End Sub

    Public Sub ApplyEnvironment(ByVal TestAreaShown As Boolean)
        'Δέχεται true=εμφανίσου η περιοχή δοκιμών. False=κρύψου η περιοχή δοκιμών
        If TestAreaShown Then
            pnlTest.Visible = True
            lblCount.Visible = False
            lblCount.Text = "0"
            lblStartStop.Image = My.Resources.RUN2
            If cmbTestTypes.SelectedIndex = -1 Then cmbTestTypes.SelectedIndex = 0
            llFilePath.Text = "Αρχείο προορισμού..."
            ' Tag holds the full path and Text only the file name. An empty Tag means no file has
            ' been chosen yet.
            llFilePath.Tag = ""
        Else
            pnlTest.Visible = False
        End If
    End Sub

    Private Sub picClose_Click(sender As Object, e As EventArgs) Handles picClose.Click
        ApplyEnvironment(False)
    End Sub

    Private Sub picClose_MouseEnter(sender As Object, e As EventArgs) Handles picClose.MouseEnter
        picClose.Image = My.Resources.CLOSE_HIGHL
    End Sub

    Private Sub picClose_MouseLeave(sender As Object, e As EventArgs) Handles picClose.MouseLeave
        picClose.Image = My.Resources.CLOSE_NORM
    End Sub

    Private Sub lblStartStop_Click(sender As Object, e As EventArgs) Handles lblStartStop.Click
        If Not TestInProgress Then
            If CStr(llFilePath.Tag) = "" Then
                MsgBox("Παρακαλώ επιλέξτε αρχείο προορισμού.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End If
            ' The logger opens the file first, then writes each result the quad sends.
            TestResultsQueue = New ThreadSafeQueue
            TestResultsQueue.Enqueue("+++" & CStr(llFilePath.Tag))
            FileLoggerActive = True
            AsyncStartFileLogging()
            ' Only the RPM test is known to the protocol; the other types send nothing.
            If cmbTestTypes.SelectedIndex = 0 Then smPrimary.SerialSend(PROTOCOL_TEST_RPM)
            TestInProgress = True
            lblStartStop.Image = My.Resources.STOP2
            lblCount.Text = "0"
            lblCount.Visible = True
        Else
            smPrimary.SerialSend(PROTOCOL_TEST_OFF)
            TestResultsQueue.Enqueue("<terminate>")
        End If
    End Sub

    ''' <summary>Καταχωρεί τα δεδομένα ενός μηνύματος TEST όσο εκτελείται η δοκιμή.</summary>
    Friend Sub InsertTestData(ByVal Data As String)
        If Not TestInProgress Then Exit Sub
        TestResultsQueue.Enqueue(Data)
        lblCount.Text = CStr(CInt(lblCount.Text) + 1)
    End Sub

    Public Sub FileLoggerReportResolve(ByVal Report As String)
        If Report = "" Then
            'η περιοχή ερευνητή του thread αποφάσισε να κλείσει την τεχνολογία του εγγραφέα...
            FileLoggerActive = False
            lblStartStop.Image = My.Resources.RUN2
            TestInProgress = False
        Else
            ' The logger goes on with the next item after an error, so each one is shown here.
            MsgBox(Report, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub


    Private Async Sub AsyncStartFileLogging()
        ' Progress runs the handler on the thread that created it, so created on the UI thread,
        ' FileLoggerReportResolve can update the controls.
        Dim progress As New Progress(Of String)(AddressOf Me.FileLoggerReportResolve)
        Await Task.Factory.StartNew(Sub() LogToFile(progress))
    End Sub

    Private Sub llFilePath_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llFilePath.LinkClicked
        If SFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            llFilePath.Text = FileIO.FileSystem.GetFileInfo(SFD.FileName).Name
            llFilePath.Tag = SFD.FileName
        End If
    End Sub

    Public Sub LogToFile(ByVal progress As IProgress(Of String))
        Dim strwriter As System.IO.StreamWriter = Nothing
        While True
            Try
                ' Each queued item is a command: "+++" followed by a path opens that file,
                ' "<terminate>" ends the loop, and anything else is a result to write.
                Dim DequeuedItem As String = CStr(TestResultsQueue.Dequeue)
                If DequeuedItem.StartsWith("+++") Then
                    'open file:
                    strwriter = New IO.StreamWriter(DequeuedItem.Substring(3))
                    ' AutoFlush puts each result on disk as soon as it is written.
                    strwriter.AutoFlush = True
                ElseIf DequeuedItem = "<terminate>" Then
                    'cancel by user request through its token. 
                    'report to user feedback redirection service to shutdown:
                    If progress IsNot Nothing Then
                        progress.Report("")
                        If strwriter IsNot Nothing Then
                            strwriter.Close()
                            strwriter.Dispose()
                        End If
                    End If
                    Exit While
                Else
                    'save the item
                    If strwriter IsNot Nothing Then
                        ' Results are separated only by ";" with no line breaks, so one run ends
                        ' up on a single line. Items dequeued before a "+++" are dropped.
                        strwriter.Write(DequeuedItem + ";")
                    End If
                End If
            Catch ex As Exception
                'some error that may be resolved by the UI thread; report it to progress (may be nothing):
                If progress IsNot Nothing Then
                    ' After an error the loop carries on with the next item. Only an empty report
                    ' means shutdown.
                    progress.Report(ex.Message)
                End If
            End Try
        End While

    End Sub
End Class
