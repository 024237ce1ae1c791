' A docked log panel that shows serial traffic and messages in an ObjectListView, with an optional
' serial terminal placed above the list. Every entry enters through InsertToLog and is kept in
' LogStack, so the view can be rebuilt from it when the filter menu changes. LogFiltering decides
' which rows appear, and FormatLogRow gives each row its icon. ApplyEnvironment lays out the
' terminal and the list, and LastDockState keeps the most recent dock state other than Hidden or
' Unknown.
Imports System.Collections.ObjectModel

Public Class dcLog

    ''' <summary>
    ''' Holds every inserted item, including those the filter hides, and is the source when
    ''' _ShowSwitches_Click refills the list.
    ''' </summary>
    Friend LogStack As New Collection(Of LogItem)

    Friend LastDockState As WeifenLuo.WinFormsUI.Docking.DockState = WeifenLuo.WinFormsUI.Docking.DockState.DockLeft

    Private Sub dcLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'INIT COMMUNICATIONS TERMINAL
        ucSerialText1.SerialMgr = smPrimary
        'INIT LOG VIEWER
        olvLog.RowFormatter = AddressOf FormatLogRow
        ' The filter is attached at load, so each item added later is tested by LogFiltering.
        olvLog.ModelFilter = New BrightIdeasSoftware.ModelFilter(AddressOf LogFiltering)

    End Sub

    Private Sub dcLog_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ApplyEnvironment(tsbCustomMesage.Checked)
    End Sub
    Private Sub dcLog_DockStateChanged(sender As Object, e As EventArgs) Handles Me.DockStateChanged
        ' Hidden and Unknown are skipped, so hiding the panel leaves the last real position in
        ' LastDockState.
        If (Me.DockState <> WeifenLuo.WinFormsUI.Docking.DockState.Hidden And Me.DockState <> WeifenLuo.WinFormsUI.Docking.DockState.Unknown) Then
            Me.LastDockState = Me.DockState
        End If

    End Sub


    Public Sub ApplyEnvironment(ByVal CustomMessageShown As Boolean)

        If CustomMessageShown Then
            olvLog.Top = ucSerialText1.Top + ucSerialText1.Height + 6
            ucSerialText1.Visible = True
        Else
            ucSerialText1.Visible = False
            olvLog.Top = tsLog.Height + 3
        End If

        ' For example, with the terminal hidden and a toolbar 25 high, Top is 28 and the list
        ' fills the client height minus 28.
        olvLog.Height = (Me.ClientSize.Height - olvLog.Top)

    End Sub


    Friend Sub InsertToLog(Item As LogItem)

        LogStack.Add(Item)
        ' The item was just appended, so index Count - 1 is the same object that was added to
        ' LogStack.
        olvLog.AddObject(LogStack(LogStack.Count - 1))

        If tsbEnsureVisible.Checked Then
            ' The new item may have been filtered out, which can leave the view empty; if it is
            ' not empty, the last visible row is scrolled to instead.
            If olvLog.Items.Count <> 0 Then
                olvLog.Items(olvLog.Items.Count - 1).EnsureVisible()
            End If
        End If

    End Sub

    Private Sub tsbCustomMesage_Click(sender As Object, e As EventArgs) Handles tsbCustomMesage.Click
        tsbCustomMesage.Checked = Not tsbCustomMesage.Checked
        ApplyEnvironment(tsbCustomMesage.Checked)
    End Sub

    Private Sub _ShowSwitches_Click(sender As Object, e As EventArgs) Handles tsmShowConnEvents.Click, tsmShowMessages.Click, tsmShowPings.Click
        Try
            ' Setting the filter again and re-adding all of LogStack runs LogFiltering against the
            ' current menu checks. Errors are ignored, so the list is left as it was when the
            ' error occurred.
            olvLog.ModelFilter = New BrightIdeasSoftware.ModelFilter(AddressOf LogFiltering)
            olvLog.ClearObjects()
            olvLog.AddObjects(LogStack)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tsbExport_Click(sender As Object, e As EventArgs) Handles tsbExport.Click
        dlgExport.ShowDialog()
    End Sub

#Region "OLV Special functions"
    Public Function LogFiltering(ByVal Row As Object) As Boolean
        Dim rowObject As LogItem = CType(Row, LogItem)

        Select Case rowObject.DataType
            ' Handshake and decouple data show only when connection events are checked, and pings
            ' only when pings are checked. Any other data always shows.
            Case LogItem.DataTypes.Incoming, LogItem.DataTypes.Outgoing
                'ConnectionEvents
                If rowObject.Data = PROTOCOL_HANDSHAKE Or rowObject.Data = PROTOCOL_DECOUPLE Then
                    If tsmShowConnEvents.Checked Then
                        Return True
                    Else
                        Return False
                    End If

                ElseIf rowObject.Data = PROTOCOL_PING Then
                    If tsmShowPings.Checked Then
                        Return True
                    Else
                        Return False
                    End If

                Else
                    Return True

                End If

            Case LogItem.DataTypes.Message
                ' If Message is unchecked, control leaves the Select and reaches the final Return
                ' False.
                If tsmShowMessages.Checked Then
                    Return True
                End If

            Case Else
                'This doesnt make sence to be referred here, so show it...
                Return True
        End Select

        'Default to false
        Return False
    End Function
    Public Sub FormatLogRow(ByVal Row As BrightIdeasSoftware.OLVListItem)
        Try
            ' Each of the four known types gets an image key and an empty first-column text. Other
            ' types keep their defaults, and a failed cast is ignored.
            With CType(Row.RowObject, LogItem)
                Select Case .DataType
                    Case LogItem.DataTypes.Incoming
                        Row.ImageKey = "IN"
                        Row.Text = ""

                    Case LogItem.DataTypes.Outgoing
                        Row.ImageKey = "OUT"
                        Row.Text = ""

                    Case LogItem.DataTypes.Message
                        Row.ImageKey = "MSG"
                        Row.Text = ""

                    Case LogItem.DataTypes.BadTransmission
                        Row.ImageKey = "BAD"
                        Row.Text = ""
                End Select
            End With
        Catch ex As Exception
        End Try
    End Sub
#End Region

    Private Sub ucSerialText1_DataSent(Data As String) Handles ucSerialText1.DataSent
        ' Text sent from the terminal is logged as Outgoing with a timestamp and passes through
        ' the same filter as other entries.
        Me.InsertToLog(New LogItem(LogItem.DataTypes.Outgoing, Data, Date.Now.ToString(TIMESTAMP_FORMAT_STRING)))
    End Sub

    Private Sub dcLog_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
    End Sub

    Private Sub tsLog_DoubleClick(sender As Object, e As EventArgs) Handles tsLog.DoubleClick
    End Sub

End Class
