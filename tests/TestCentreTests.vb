''' <summary>
''' Drives the RPM test in the test centre panel from start to stop. Starting with no file chosen is
''' refused with a message. With the port connected and a file set on the link, the test counts
''' readings until it is stopped, and it writes them to the file as semicolon-separated integers. A
''' file that cannot be opened is reported by name.
''' </summary>
Public Class TestCentreTests
    Inherits ProgramTest

    <Fact>
    Public Sub RpmTestWritesTheQuadsDataToTheChosenFile()
        Dim Path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString & ".txt")
        Dim Tests As dcTests = UI(Function() Main.TestsForm)
        Assert.Equal("Παρακαλώ επιλέξτε αρχείο προορισμού.", MessageOf(Sub() Click(Tests.lblStartStop)))

        ConnectPorts(dlgConnect.ConnectionModes.PCToQuad, "/dev/ttyS92")
        UI(Sub()
               ' As the file dialog of the link does.
               Tests.llFilePath.Tag = Path
               Tests.llFilePath.Text = IO.Path.GetFileName(Path)
               Click(Tests.lblStartStop)
               Assert.True(Tests.lblCount.Visible)
           End Sub)
        Dim Running As Image = UI(Function() Tests.lblStartStop.Image)
        ' lblCount holds the number of readings taken so far, and three are awaited.
        WaitUntil(Function() CInt(Tests.lblCount.Text) >= 3)
        UI(Sub() Click(Tests.lblStartStop))
        ' An exclusive open throws IOException while the writer still holds the file, so a
        ' successful open means the file has been released.
        WaitUntil(Function()
                      Try
                          Using Check As New IO.FileStream(Path, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                          End Using
                          Return True
                      Catch ex As IO.IOException
                          Return False
                      End Try
                  End Function)
        Dim Values As String() = IO.File.ReadAllText(Path).Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
        Assert.True(Values.Length >= 3)
        Assert.All(Values, Sub(v) Assert.True(Integer.TryParse(v, Nothing)))
        IO.File.Delete(Path)

        ' A file that cannot be opened is reported.
        WaitUntil(Function() Tests.lblStartStop.Image IsNot Running)
        UI(Sub() Tests.llFilePath.Tag = "/proc/quadcp/rpm.txt")
        Assert.Contains("/proc/quadcp/rpm.txt", MessageOf(Sub() Click(Tests.lblStartStop)))
        ' This click stops the test that the message left running.
        UI(Sub() Click(Tests.lblStartStop))
    End Sub
End Class
