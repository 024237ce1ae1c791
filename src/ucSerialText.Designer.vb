<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSerialText
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucSerialText))
        Me.mtMessage = New System.Windows.Forms.MaskedTextBox()
        Me.btnMsgType = New System.Windows.Forms.Button()
        Me.cmsMsgTypes = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmHandshake = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDecouple = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPing = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPitchRoll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmYaw = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmThrottle = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMessage = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFreeText = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblRecent = New System.Windows.Forms.Label()
        Me.lblSend = New System.Windows.Forms.Label()
        Me.cmsRecent = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsMsgTypes.SuspendLayout()
        Me.SuspendLayout()
        '
        'mtMessage
        '
        Me.mtMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mtMessage.BeepOnError = True
        Me.mtMessage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.mtMessage.Location = New System.Drawing.Point(32, 6)
        Me.mtMessage.Mask = "PR;C099;C099"
        Me.mtMessage.Name = "mtMessage"
        Me.mtMessage.Size = New System.Drawing.Size(280, 13)
        Me.mtMessage.TabIndex = 2
        '
        'btnMsgType
        '
        Me.btnMsgType.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnMsgType.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnMsgType.Location = New System.Drawing.Point(0, 0)
        Me.btnMsgType.Name = "btnMsgType"
        Me.btnMsgType.Size = New System.Drawing.Size(26, 24)
        Me.btnMsgType.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnMsgType, "Επιλέξτε το είδος του μηνύματος.")
        Me.btnMsgType.UseVisualStyleBackColor = True
        '
        'cmsMsgTypes
        '
        Me.cmsMsgTypes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmHandshake, Me.tsmDecouple, Me.tsmPing, Me.tsmPitchRoll, Me.tsmYaw, Me.tsmThrottle, Me.tsmMessage, Me.tsmFreeText})
        Me.cmsMsgTypes.Name = "cmsMsgTypes"
        Me.cmsMsgTypes.Size = New System.Drawing.Size(167, 180)
        '
        'tsmHandshake
        '
        Me.tsmHandshake.Image = CType(resources.GetObject("tsmHandshake.Image"), System.Drawing.Image)
        Me.tsmHandshake.Name = "tsmHandshake"
        Me.tsmHandshake.Size = New System.Drawing.Size(166, 22)
        Me.tsmHandshake.Text = "Handshake"
        '
        'tsmDecouple
        '
        Me.tsmDecouple.Image = CType(resources.GetObject("tsmDecouple.Image"), System.Drawing.Image)
        Me.tsmDecouple.Name = "tsmDecouple"
        Me.tsmDecouple.Size = New System.Drawing.Size(166, 22)
        Me.tsmDecouple.Text = "Decouple"
        '
        'tsmPing
        '
        Me.tsmPing.Image = CType(resources.GetObject("tsmPing.Image"), System.Drawing.Image)
        Me.tsmPing.Name = "tsmPing"
        Me.tsmPing.Size = New System.Drawing.Size(166, 22)
        Me.tsmPing.Text = "Ping"
        '
        'tsmPitchRoll
        '
        Me.tsmPitchRoll.Image = CType(resources.GetObject("tsmPitchRoll.Image"), System.Drawing.Image)
        Me.tsmPitchRoll.Name = "tsmPitchRoll"
        Me.tsmPitchRoll.Size = New System.Drawing.Size(166, 22)
        Me.tsmPitchRoll.Text = "Pitch-Roll"
        '
        'tsmYaw
        '
        Me.tsmYaw.Image = CType(resources.GetObject("tsmYaw.Image"), System.Drawing.Image)
        Me.tsmYaw.Name = "tsmYaw"
        Me.tsmYaw.Size = New System.Drawing.Size(166, 22)
        Me.tsmYaw.Text = "Yaw"
        '
        'tsmThrottle
        '
        Me.tsmThrottle.Image = CType(resources.GetObject("tsmThrottle.Image"), System.Drawing.Image)
        Me.tsmThrottle.Name = "tsmThrottle"
        Me.tsmThrottle.Size = New System.Drawing.Size(166, 22)
        Me.tsmThrottle.Text = "Throttle"
        '
        'tsmMessage
        '
        Me.tsmMessage.Image = CType(resources.GetObject("tsmMessage.Image"), System.Drawing.Image)
        Me.tsmMessage.Name = "tsmMessage"
        Me.tsmMessage.Size = New System.Drawing.Size(166, 22)
        Me.tsmMessage.Text = "Μήνυμα"
        '
        'tsmFreeText
        '
        Me.tsmFreeText.Image = CType(resources.GetObject("tsmFreeText.Image"), System.Drawing.Image)
        Me.tsmFreeText.Name = "tsmFreeText"
        Me.tsmFreeText.Size = New System.Drawing.Size(166, 22)
        Me.tsmFreeText.Text = "Eλεύθερο κείμενο"
        '
        'lblRecent
        '
        Me.lblRecent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRecent.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRecent.Image = CType(resources.GetObject("lblRecent.Image"), System.Drawing.Image)
        Me.lblRecent.Location = New System.Drawing.Point(296, 0)
        Me.lblRecent.Name = "lblRecent"
        Me.lblRecent.Size = New System.Drawing.Size(22, 24)
        Me.lblRecent.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.lblRecent, "Πρόσφατα μηνύματα...")
        '
        'lblSend
        '
        Me.lblSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSend.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblSend.Image = CType(resources.GetObject("lblSend.Image"), System.Drawing.Image)
        Me.lblSend.Location = New System.Drawing.Point(318, 0)
        Me.lblSend.Name = "lblSend"
        Me.lblSend.Size = New System.Drawing.Size(22, 24)
        Me.lblSend.TabIndex = 5
        Me.lblSend.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblSend, "Αποστολή")
        '
        'cmsRecent
        '
        Me.cmsRecent.Name = "cmsRecent"
        Me.cmsRecent.Size = New System.Drawing.Size(61, 4)
        '
        'ucSerialText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lblRecent)
        Me.Controls.Add(Me.btnMsgType)
        Me.Controls.Add(Me.mtMessage)
        Me.Controls.Add(Me.lblSend)
        Me.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MinimumSize = New System.Drawing.Size(2, 26)
        Me.Name = "ucSerialText"
        Me.Size = New System.Drawing.Size(340, 24)
        Me.cmsMsgTypes.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mtMessage As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnMsgType As System.Windows.Forms.Button
    Friend WithEvents cmsMsgTypes As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmHandshake As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDecouple As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPitchRoll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmYaw As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmThrottle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMessage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmFreeText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblRecent As System.Windows.Forms.Label
    Friend WithEvents lblSend As System.Windows.Forms.Label
    Friend WithEvents cmsRecent As System.Windows.Forms.ContextMenuStrip

End Class
