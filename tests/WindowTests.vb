Imports WeifenLuo.WinFormsUI.Docking

Public Class WindowTests
    Inherits ProgramTest

    <Fact>
    Public Sub StartDocksThePanels()
        UI(Sub()
               ' These are the startup layout positions that the other tests expect.
               Assert.Equal(DockState.DockRight, Main.TestsForm.DockState)
               Assert.Equal(DockState.DockBottom, Main.MotorForm.DockState)
               Assert.Equal(DockState.DockLeft, Main.LogForm.DockState)
               Assert.Equal(DockState.DockLeft, Main.PRYTForm.DockState)
               ' PRYT sits below the log within the same left dock, as shown by comparing the Top
               ' of their panes.
               Assert.True(Main.PRYTForm.Pane.Top > Main.LogForm.Pane.Top)
               Assert.Equal(DockState.Document, Main.VJoyForm.DockState)
           End Sub)

        ' The title can be set from another thread.
        Dim Title As String = UI(Function() Main.Text)
        Main.TestProcedure2(7)
        Assert.Equal("TestProc2: 7", UI(Function() Main.Text))
        UI(Sub() Main.Text = Title)
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        UI(Sub() Main.mnuHelpAbout.PerformClick())
        Dim About As dlgAbout = UI(Function() Forms.dlgAbout)
        UI(Sub()
               Assert.True(About.Visible)
               ' Under the test host, Info may describe the test assembly instead of the program.
               Assert.Equal(Global.QuadCP.My.Application.Info.ProductName, About.lblProductName.Text)
               Assert.Equal("Έκδοση " & Global.QuadCP.My.Application.Info.Version.ToString, About.lblVersion.Text)
               About.btnOK.PerformClick()
           End Sub)
        ' The OK button closes About and disposes of it.
        Assert.True(UI(Function() About.IsDisposed))
    End Sub

    <Fact>
    Public Sub WindowMenuReopensClosedWindows()
        UI(Sub()
               Main.mnuWindowVQuad.PerformClick()
               Assert.True(Main.VQuadForm.Visible)
               ' As the close button of each caption does.
               For Each Window As DockContent In {Main.LogForm, Main.PRYTForm, Main.VQuadForm}
                   Window.Pane.ActiveContent = Window
                   Window.Pane.CloseActiveContent()
               Next
               Assert.False(Main.LogForm.Visible)
               Assert.True(Main.PRYTForm.IsDisposed)
               Assert.True(Main.VQuadForm.IsDisposed)

               Main.mnuWindowLog.PerformClick()
               Main.mnuWindowPRYT.PerformClick()
               Main.mnuWindowVQuad.PerformClick()
               Assert.Equal(DockState.DockLeft, Main.LogForm.DockState)
               Assert.Equal(DockState.Float, Main.PRYTForm.DockState)
               ' The assertions after reopening show where each window lands, and the step that
               ' follows docks PRYT back under the log.
               Assert.Equal(DockState.Float, Main.VQuadForm.DockState)

               ' Back to the layout of the start for the other tests.
               Main.PRYTForm.Show(Main.LogForm.Pane, DockAlignment.Bottom, 0.5)
           End Sub)
    End Sub
End Class
