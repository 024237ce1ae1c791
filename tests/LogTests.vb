''' <summary>
''' Exercises the log panel of the main window through the shared Program helpers, with each UI step
''' sent to the window's own thread and the link reset before and after every test by the
''' ProgramTest base. Fill seeds the panel with three entries of different types in a known order,
''' which the filter and export tests then read back. Each test checks the visible rows of olvLog,
''' where ImageKey marks an entry's type and SubItems(1) holds its text.
''' </summary>
Public Class LogTests
    Inherits ProgramTest

    ''' <summary>
    ''' Clears both LogStack and olvLog before inserting, so the rows read back later hold exactly
    ''' these three entries, in this order.
    ''' </summary>
    Private Sub Fill()
        UI(Sub()
               With Main.LogForm
                   .LogStack.Clear()
                   .olvLog.ClearObjects()
                   .InsertToLog(New LogItem(LogItem.DataTypes.Outgoing, "H_SH", "9:00:01"))
                   .InsertToLog(New LogItem(LogItem.DataTypes.Incoming, "PING", "9:00:02"))
                   .InsertToLog(New LogItem(LogItem.DataTypes.Message, "hello", "9:00:03"))
               End With
           End Sub)
    End Sub

    <Fact>
    Public Sub BadCommandFromTheTerminalComesBackAsABadRow()
        ConnectPorts(dlgConnect.ConnectionModes.PCToQuad, "/dev/ttyS92")
        UI(Sub()
               Main.LogForm.LogStack.Clear()
               Main.LogForm.tsbCustomMesage.PerformClick()
               With Main.LogForm.ucSerialText1
                   Assert.True(.Visible)
                   .tsmMessage.PerformClick()
                   .mtMessage.Text = "XYZ"
                   ' lblSend has no PerformClick, so Click raises its OnClick through reflection,
                   ' and the sent text then heads the recent list cmsRecent.
                   Click(.lblSend)
                   Assert.Equal("XYZ", .cmsRecent.Items(0).Text)
               End With
               Main.LogForm.tsbCustomMesage.PerformClick()
           End Sub)
        ' WaitUntil polls this on the UI thread every 20 ms for up to 10 seconds.
        WaitUntil(Function() Main.LogForm.LogStack.Any(Function(i) i.DataType = LogItem.DataTypes.BadTransmission))
        UI(Sub()
               Dim Row As ListViewItem = Main.LogForm.olvLog.Items.Cast(Of ListViewItem).Last()
               Assert.Equal("BAD", Row.ImageKey)
               Assert.Equal("XYZ", Row.SubItems(1).Text)
               Assert.Contains(Main.LogForm.olvLog.Items.Cast(Of ListViewItem), Function(i) i.ImageKey = "OUT" And i.SubItems(1).Text = "XYZ")
           End Sub)
    End Sub

    <Fact>
    Public Sub FiltersHideAndShowTheirRows()
        Fill()
        ' Joins the data text of the rows now listed, so a fully filtered list gives "".
        Dim Listed As Func(Of String) = Function() String.Join(",", Main.LogForm.olvLog.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
        UI(Sub()
               Assert.Equal("H_SH,PING,hello", Listed())
               ' Each click toggles one filter, and this one drops only the PING row; the next two
               ' together hide H_SH and hello.
               Main.LogForm.tsmShowPings.PerformClick()
               Assert.Equal("H_SH,hello", Listed())
               Main.LogForm.tsmShowConnEvents.PerformClick()
               Main.LogForm.tsmShowMessages.PerformClick()
               Assert.Equal("", Listed())
               ' A BadTransmission entry still shows with all three filters off, so none of them
               ' covers that type.
               Main.LogForm.InsertToLog(New LogItem(LogItem.DataTypes.BadTransmission, "Q", "9:00:04"))
               Assert.Equal("Q", Listed())
               Main.LogForm.tsmShowPings.PerformClick()
               Main.LogForm.tsmShowConnEvents.PerformClick()
               Main.LogForm.tsmShowMessages.PerformClick()
               Assert.Equal("H_SH,PING,hello,Q", Listed())
           End Sub)
    End Sub

    <Fact>
    Public Sub ExportWritesTheListedRowsWithOrWithoutTimes()
        Fill()
        ' A fresh GUID name keeps runs from reading each other's file.
        Dim Path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString & ".csv")
        Dim Dialog As IAsyncResult = Main.BeginInvoke(Sub() Main.LogForm.tsbExport.PerformClick())
        WaitUntil(Function() Forms.dlgExport.Visible)
        For Each Times As Boolean In {True, False}
            UI(Sub()
                   ' Deleting first means the wait below can only be met by the file this pass
                   ' writes.
                   IO.File.Delete(Path)
                   Forms.dlgExport.txtPath.Text = Path
                   Forms.dlgExport.chkTimestamps.Checked = Times
                   Forms.dlgExport.btnExport.PerformClick()
               End Sub)
            WaitUntil(Function() Forms.dlgExport.btnExport.Visible And IO.File.Exists(Path))
            ' With timestamps each item is written as "data (time)", for example "H_SH (9:00:01)",
            ' and the items are joined by commas with no trailing newline.
            Assert.Equal(If(Times, "H_SH (9:00:01),PING (9:00:02),hello (9:00:03)", "H_SH,PING,hello"), IO.File.ReadAllText(Path))
        Next
        ' A file that cannot be written is reported.
        UI(Sub() Forms.dlgExport.txtPath.Text = "/proc/quadcp/log.csv")
        ' A path under /proc cannot be created, so the export shows a message box, which MessageOf
        ' reads and then closes.
        Assert.StartsWith("Αδυναμία εξαγωγής", MessageOf(Sub() Forms.dlgExport.btnExport.PerformClick()))
        ' Closing the dialog ends its modal loop, which lets EndInvoke return.
        UI(Sub() Forms.dlgExport.btnClose.PerformClick())
        Main.EndInvoke(Dialog)
        IO.File.Delete(Path)
    End Sub
End Class
