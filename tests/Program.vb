Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's main window once, on a UI thread of its own as My.MyApplication does, and
''' runs each test step there, where the default form instances are the program's own. The ports
''' are those of stubs/env.sh: /dev/ttyS90-91 a pair, /dev/ttyS92 the stand-in quadcopter.
''' </summary>
Friend Module Program
    Private MainForm As frmMDI
    Private ReadOnly Started As New ManualResetEvent(False)

    Friend ReadOnly Property Main As frmMDI
        Get
            SyncLock Started
                If MainForm Is Nothing Then
                    Dim StartError As Exception = Nothing
                    Dim UIThread As New Thread(Sub()
                                                   Try
                                                       MainForm = Global.QuadCP.My.MyProject.Forms.frmMDI
                                                       AddHandler MainForm.Shown, Sub() Started.Set()
                                                       Application.Run(MainForm)
                                                   Catch ex As Exception
                                                       StartError = ex
                                                       Started.Set()
                                                   End Try
                                               End Sub)
                    UIThread.SetApartmentState(ApartmentState.STA)
                    UIThread.IsBackground = True
                    UIThread.Start()
                    If Not Started.WaitOne(60000) Then StartError = New TimeoutException("Το κύριο παράθυρο δεν εμφανίστηκε.")
                    If StartError IsNot Nothing Then Throw StartError
                End If
            End SyncLock
            Return MainForm
        End Get
    End Property

    ''' <summary>The program's default form instances; read them inside UI.</summary>
    Friend ReadOnly Property Forms As Global.QuadCP.My.MyProject.MyForms
        Get
            Return Global.QuadCP.My.MyProject.Forms
        End Get
    End Property

    Friend Function UI(Of T)(ByVal [Step] As Func(Of T)) As T
        Return CType(Main.Invoke([Step]), T)
    End Function

    Friend Sub UI(ByVal [Step] As Action)
        Main.Invoke([Step])
    End Sub

    Friend Sub WaitUntil(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Integer = 10)
        Dim Deadline As Date = Date.Now.AddSeconds(Seconds)
        Do Until UI(Condition)
            If Date.Now > Deadline Then Throw New TimeoutException("Ο όρος δεν ικανοποιήθηκε.")
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Runs a step that shows a message box, closes the box and returns its text.</summary>
    Friend Function MessageOf(ByVal [Step] As Action) As String
        Dim Pending As IAsyncResult = Main.BeginInvoke([Step])
        Dim Box As Form = Nothing
        WaitUntil(Function()
                      Box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "MessageBoxForm")
                      Return Box IsNot Nothing
                  End Function)
        Dim Text As String = UI(Function() CStr(Box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box)))
        UI(Sub() Box.Close())
        Main.EndInvoke(Pending)
        Return Text
    End Function

    ''' <summary>Clicks a control that has no PerformClick, such as a label; run it inside UI.</summary>
    Friend Sub Click(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {EventArgs.Empty})
    End Sub

    ''' <summary>Clicks the link of a LinkLabel; run it inside UI.</summary>
    Friend Sub ClickLink(ByVal Target As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {New LinkLabelLinkClickedEventArgs(Target.Links(0))})
    End Sub

    ''' <summary>Shows the connection centre; the next UI step runs after its Shown handler.</summary>
    Friend Function Centre() As dlgConnect
        Return UI(Function()
                      Forms.dlgConnect.Show()
                      Return Forms.dlgConnect
                  End Function)
    End Function

    ''' <summary>Picks mode and ports in the connection centre and clicks "Σύνδεση!".</summary>
    Friend Sub ConnectPorts(ByVal Mode As dlgConnect.ConnectionModes, ByVal Primary As String, Optional ByVal Virtual As String = Nothing)
        Dim dlg As dlgConnect = Centre()
        UI(Sub()
               dlg.cmbMode.SelectedIndex = Mode
               dlg.cmbBaud.Text = "9600"
               dlg.cmbPrimaryCOM.SelectedItem = Primary
               If Virtual IsNot Nothing Then dlg.cmbVirtualCOM.SelectedItem = Virtual
               dlg.btnConnect.PerformClick()
           End Sub)
    End Sub

    ''' <summary>Clicks "Σύζευξη..." and waits for the answer.</summary>
    Friend Sub Couple()
        UI(Sub() Forms.dlgConnect.btnCouple.PerformClick())
        WaitUntil(Function() QuadStatus = CoupleStates.Coupled)
    End Sub

    ''' <summary>Leaves the link as the program starts: uncoupled, ports closed, quad answering.</summary>
    Friend Sub Reset()
        UI(Sub()
               QuadStatus = CoupleStates.Uncoupled
               smPrimary.SerialDisconnect(False)
               Main.VQuadForm.smVirtual.SerialDisconnect(False)
               PortDisconnected(False)
               If Not Main.VQuadForm.IsDisposed Then
                   Main.VQuadForm.chkMuteQuad.Checked = False
                   Main.VQuadForm.nudDelay.Value = 0
               End If
           End Sub)
    End Sub
End Module

''' <summary>Each test starts and ends with the link reset.</summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected Sub New()
        Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Reset()
    End Sub
End Class
