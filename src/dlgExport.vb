''' <summary>
''' Exports the rows of frmMDI.LogForm.olvLog to a single text file. The export click checks the
''' path and the list, and asks before overwriting an existing file. It then locks the controls and,
''' on the UI thread, copies each row's text (optionally with its timestamp) into VisibleLogRecords.
''' A BackgroundWorker passes those records to WriteToFileThread, which joins them, reports progress
''' while joining, and writes the file. On completion the controls are unlocked and any error raised
''' during the write is shown.
''' </summary>
Public Class dlgExport
    ''' <summary>
    ''' Filled on the UI thread before the worker starts and read by the worker afterwards; cleared
    ''' at each export so records never pile up across runs.
    ''' </summary>
    Private VisibleLogRecords As Collections.ObjectModel.Collection(Of String) = New Collections.ObjectModel.Collection(Of String)

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Επιλογή αρχείου.
        If SFD1.ShowDialog() = DialogResult.OK Then txtPath.Text = SFD1.FileName
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' Έλεγχος εγκυρότητας.
        If txtPath.Text = "" Then
            MsgBox("Παρακαλώ επιλέξτε αρχείο προορισμού.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
        If frmMDI.LogForm.olvLog.Items.Count = 0 Then
            MsgBox("Δεν υπάρχουν εγγραφές για εξαγωγή.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If

        ' Επαλήθευση εάν όντως θέλει να αντικαταστήσου το αρχείο.
        If FileIO.FileSystem.FileExists(txtPath.Text) Then
            If MsgBox("Το επιλεγμένο αρχείο υπάρχει ήδη. Θέλετε να το αντικαταστήσετε;", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.No Then Exit Sub
        End If

        ' Ενεργοποίηση του Progress Bar.
        btnSelect.Enabled = False
        chkTimestamps.Enabled = False
        btnExport.Visible = False
        btnClose.Enabled = False
        prgProgress.Value = 0
        ' Counts two steps per row: one per row copied below and one per ReportProgress from
        ' WriteText; e.g. 3 rows give a maximum of 6, and the copy loop alone brings the value to
        ' 3.
        prgProgress.Maximum = frmMDI.LogForm.olvLog.Items.Count * 2 ' .Count * 2 διότι και την εγγραφή στα Arraylists το υπολογίζω όπως και την εγγραφή στο αρχείο, για λόγους ευστοχίας.

        ' Φόρτωση της Λίστας Καταγραφών για Εγγραφή.
        VisibleLogRecords.Clear()
        For i As Integer = 0 To frmMDI.LogForm.olvLog.Items.Count - 1
            ' Εάν περιλαμβάνονται τα Timestamps.
            If chkTimestamps.Checked Then
                ' Sub-item 1 is the text and sub-item 2 is appended in parentheses, so text X with
                ' timestamp T becomes "X (T)".
                VisibleLogRecords.Add(frmMDI.LogForm.olvLog.Items(i).SubItems(1).Text & " (" & frmMDI.LogForm.olvLog.Items(i).SubItems(2).Text & ")")
            Else ' Εάν όχι.
                VisibleLogRecords.Add(frmMDI.LogForm.olvLog.Items(i).SubItems(1).Text)
            End If
            prgProgress.Value += 1
        Next

        ' Έλεγχοι όττι δεν θα προκύψει πρόβλημα.
        If VisibleLogRecords.Count = 0 Then Exit Sub
        ' RunWorkerAsync throws if called while the worker is still busy, so a second start is
        ' refused here.
        If bw.IsBusy Then
            MsgBox("Η Εξαγωγή σε Αρχείο εκτελείται ήδη.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If

        ' Διαδικασία Εγγραφής.
        Dim writeLogToFile As New WriteToFileThread
        bw.RunWorkerAsync(writeLogToFile) ' Ξεκινάει την ανάκληση του BW_DoWork.
    End Sub

    ''' <summary>
    ''' Only clears the chosen path, so the next export must pick a file again.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        txtPath.Text = ""
    End Sub

    Private Sub BW_DoWork(ByVal sender As Object, ByVal e As ComponentModel.DoWorkEventArgs) Handles bw.DoWork
        Dim worker As ComponentModel.BackgroundWorker = CType(sender, ComponentModel.BackgroundWorker)
        Dim writeLogToFile As WriteToFileThread = CType(e.Argument, WriteToFileThread)
        ' The path is read on the UI thread, which owns the text box.
        writeLogToFile.WriteText(CStr(Me.Invoke(New Func(Of String)(Function() txtPath.Text))), VisibleLogRecords, worker, e)
    End Sub

    Private Sub BW_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bw.ProgressChanged
        ' Runs on the UI thread once for each ReportProgress call in WriteText.
        prgProgress.Value += 1
    End Sub

    Private Sub BW_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw.RunWorkerCompleted
        ' Ενεργοποίηση του Form.
        btnSelect.Enabled = True
        chkTimestamps.Enabled = True
        btnExport.Visible = True
        btnClose.Enabled = True
        ' e.Error holds any exception thrown in DoWork, such as an I/O failure from WriteAllText.
        If e.Error IsNot Nothing Then MsgBox("Αδυναμία εξαγωγής: " & e.Error.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
    End Sub
End Class

Class WriteToFileThread
    ''' <summary>
    ''' Joins the records with commas and no line breaks, e.g. "a", "b", "c" become "a,b,c",
    ''' reporting one step per record after the first. It then writes the text, replacing any
    ''' existing file because append is False.
    ''' </summary>
    Public Sub WriteText(ByVal FilePath As String, ByVal Records As ObjectModel.Collection(Of String), ByVal Worker As ComponentModel.BackgroundWorker, ByVal e As ComponentModel.DoWorkEventArgs)
        ' Ένωση όλων των Καταγραφών.
        Dim merged As String = Records(0)
        For i As Integer = 1 To Records.Count - 1
            merged &= "," & Records(i)
            Worker.ReportProgress(0, Nothing)
        Next

        ' Εγγραφή.
        My.Computer.FileSystem.WriteAllText(FilePath, merged, False)
        merged = Nothing
    End Sub
End Class
