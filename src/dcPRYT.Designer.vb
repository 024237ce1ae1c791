<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dcPRYT
    Inherits WeifenLuo.WinFormsUI.Docking.DockContent

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dcPRYT))
        Me.tsMain = New System.Windows.Forms.ToolStrip()
        Me.tsbColumn = New System.Windows.Forms.ToolStripButton()
        Me.tsb2x2 = New System.Windows.Forms.ToolStripButton()
        Me.tsbMonitor = New System.Windows.Forms.ToolStripButton()
        Me.tlpPRYT = New System.Windows.Forms.TableLayoutPanel()
        Me.lvThrottle = New System.Windows.Forms.ListView()
        Me.chThrottle = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.imlSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.lvYaw = New System.Windows.Forms.ListView()
        Me.chYaw = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvPitch = New System.Windows.Forms.ListView()
        Me.chPitch = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvRoll = New System.Windows.Forms.ListView()
        Me.chRoll = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tsMain.SuspendLayout()
        Me.tlpPRYT.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMain
        '
        Me.tsMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbColumn, Me.tsb2x2, Me.tsbMonitor})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tsMain.Size = New System.Drawing.Size(381, 25)
        Me.tsMain.TabIndex = 0
        Me.tsMain.Text = "ToolStrip1"
        '
        'tsbColumn
        '
        Me.tsbColumn.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbColumn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbColumn.Image = CType(resources.GetObject("tsbColumn.Image"), System.Drawing.Image)
        Me.tsbColumn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbColumn.Name = "tsbColumn"
        Me.tsbColumn.Size = New System.Drawing.Size(23, 22)
        Me.tsbColumn.ToolTipText = "Κάθετη διάταξη"
        '
        'tsb2x2
        '
        Me.tsb2x2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsb2x2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb2x2.Image = CType(resources.GetObject("tsb2x2.Image"), System.Drawing.Image)
        Me.tsb2x2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb2x2.Name = "tsb2x2"
        Me.tsb2x2.Size = New System.Drawing.Size(23, 22)
        Me.tsb2x2.ToolTipText = "Διάταξη 2x2"
        '
        'tsbMonitor
        '
        Me.tsbMonitor.Checked = True
        Me.tsbMonitor.CheckOnClick = True
        Me.tsbMonitor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbMonitor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMonitor.Image = My.Resources.Resources.STOP_
        Me.tsbMonitor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMonitor.Name = "tsbMonitor"
        Me.tsbMonitor.Size = New System.Drawing.Size(23, 22)
        Me.tsbMonitor.Text = "Παρακολούθηση"
        '
        'tlpPRYT
        '
        Me.tlpPRYT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpPRYT.ColumnCount = 3
        Me.tlpPRYT.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPRYT.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.tlpPRYT.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPRYT.Controls.Add(Me.lvThrottle, 2, 4)
        Me.tlpPRYT.Controls.Add(Me.lvYaw, 0, 4)
        Me.tlpPRYT.Controls.Add(Me.lvPitch, 0, 0)
        Me.tlpPRYT.Controls.Add(Me.lvRoll, 2, 0)
        Me.tlpPRYT.Location = New System.Drawing.Point(0, 28)
        Me.tlpPRYT.Name = "tlpPRYT"
        Me.tlpPRYT.RowCount = 7
        Me.tlpPRYT.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpPRYT.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.tlpPRYT.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpPRYT.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPRYT.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpPRYT.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.tlpPRYT.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpPRYT.Size = New System.Drawing.Size(381, 367)
        Me.tlpPRYT.TabIndex = 1
        '
        'lvThrottle
        '
        Me.lvThrottle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvThrottle.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chThrottle})
        Me.lvThrottle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lvThrottle.GridLines = True
        Me.lvThrottle.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvThrottle.HideSelection = False
        Me.lvThrottle.Location = New System.Drawing.Point(196, 196)
        Me.lvThrottle.Name = "lvThrottle"
        Me.lvThrottle.Size = New System.Drawing.Size(182, 78)
        Me.lvThrottle.SmallImageList = Me.imlSmall
        Me.lvThrottle.TabIndex = 3
        Me.lvThrottle.UseCompatibleStateImageBehavior = False
        Me.lvThrottle.View = System.Windows.Forms.View.Details
        '
        'chThrottle
        '
        Me.chThrottle.Text = "Throttle:"
        Me.chThrottle.Width = 80
        '
        'imlSmall
        '
        Me.imlSmall.ImageStream = CType(resources.GetObject("imlSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.imlSmall.Images.SetKeyName(0, "COMMAND")
        Me.imlSmall.Images.SetKeyName(1, "ACK")
        '
        'lvYaw
        '
        Me.lvYaw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvYaw.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chYaw})
        Me.lvYaw.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lvYaw.GridLines = True
        Me.lvYaw.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvYaw.HideSelection = False
        Me.lvYaw.Location = New System.Drawing.Point(3, 196)
        Me.lvYaw.Name = "lvYaw"
        Me.lvYaw.Size = New System.Drawing.Size(182, 78)
        Me.lvYaw.SmallImageList = Me.imlSmall
        Me.lvYaw.TabIndex = 2
        Me.lvYaw.UseCompatibleStateImageBehavior = False
        Me.lvYaw.View = System.Windows.Forms.View.Details
        '
        'chYaw
        '
        Me.chYaw.Text = "Yaw:"
        Me.chYaw.Width = 80
        '
        'lvPitch
        '
        Me.lvPitch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvPitch.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chPitch})
        Me.lvPitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lvPitch.GridLines = True
        Me.lvPitch.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvPitch.HideSelection = False
        Me.lvPitch.Location = New System.Drawing.Point(3, 3)
        Me.lvPitch.Name = "lvPitch"
        Me.lvPitch.Size = New System.Drawing.Size(182, 78)
        Me.lvPitch.SmallImageList = Me.imlSmall
        Me.lvPitch.TabIndex = 0
        Me.lvPitch.UseCompatibleStateImageBehavior = False
        Me.lvPitch.View = System.Windows.Forms.View.Details
        '
        'chPitch
        '
        Me.chPitch.Text = "Pitch:"
        Me.chPitch.Width = 80
        '
        'lvRoll
        '
        Me.lvRoll.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvRoll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chRoll})
        Me.lvRoll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lvRoll.GridLines = True
        Me.lvRoll.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvRoll.HideSelection = False
        Me.lvRoll.Location = New System.Drawing.Point(196, 3)
        Me.lvRoll.Name = "lvRoll"
        Me.lvRoll.Size = New System.Drawing.Size(182, 78)
        Me.lvRoll.SmallImageList = Me.imlSmall
        Me.lvRoll.TabIndex = 1
        Me.lvRoll.UseCompatibleStateImageBehavior = False
        Me.lvRoll.View = System.Windows.Forms.View.Details
        '
        'chRoll
        '
        Me.chRoll.Text = "Roll:"
        Me.chRoll.Width = 80
        '
        'dcPRYT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(381, 397)
        Me.Controls.Add(Me.tlpPRYT)
        Me.Controls.Add(Me.tsMain)
        Me.DockAreas = CType((((WeifenLuo.WinFormsUI.Docking.DockAreas.Float Or WeifenLuo.WinFormsUI.Docking.DockAreas.DockLeft) _
            Or WeifenLuo.WinFormsUI.Docking.DockAreas.DockRight) _
            Or WeifenLuo.WinFormsUI.Docking.DockAreas.Document), WeifenLuo.WinFormsUI.Docking.DockAreas)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dcPRYT"
        Me.Text = "Πακέτα ελέγχου"
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.tlpPRYT.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tlpPRYT As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lvRoll As System.Windows.Forms.ListView
    Friend WithEvents chRoll As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvPitch As System.Windows.Forms.ListView
    Friend WithEvents chPitch As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvThrottle As System.Windows.Forms.ListView
    Friend WithEvents chThrottle As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvYaw As System.Windows.Forms.ListView
    Friend WithEvents chYaw As System.Windows.Forms.ColumnHeader
    Friend WithEvents tsb2x2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbColumn As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbMonitor As System.Windows.Forms.ToolStripButton
    Friend WithEvents imlSmall As System.Windows.Forms.ImageList
End Class
