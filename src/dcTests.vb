Public Class dcTests

    Private TestInProgress As Boolean = False
    Private FileLoggerActive As Boolean = False

    Friend TestResultsQueue As ThreadSafeQueue

    Private Sub dcTests_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

    Private Sub picClose_Click(sender As Object, e As EventArgs)
        ApplyEnvironment(False)
    End Sub

    Private Sub picClose_MouseEnter(sender As Object, e As EventArgs)
        picClose.Image = My.Resources.CLOSE_HIGHL
    End Sub

    Private Sub picClose_MouseLeave(sender As Object, e As EventArgs)
        picClose.Image = My.Resources.CLOSE_NORM
    End Sub

    Private Sub lblStartStop_Click(sender As Object, e As EventArgs)

    End Sub

    Public Sub FileLoggerReportResolve(ByVal Report As String)
        If Report = "" Then
            'η περιοχή ερευνητή του thread αποφάσισε να κλείσει την τεχνολογία του εγγραφέα...
            FileLoggerActive = False
            lblStartStop.Image = My.Resources.RUN2
            TestInProgress = False
        Else
        End If
    End Sub


    Private Async Sub AsyncStartFileLogging()
        ' Progress runs the handler on the thread that created it, so created on the UI thread,
        ' FileLoggerReportResolve can update the controls.
        Dim progress As New Progress(Of String)(AddressOf Me.FileLoggerReportResolve)
        Await Task.Factory.StartNew(Sub() LogToFile(progress))
    End Sub

    Private Sub llFilePath_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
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
