<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dcLog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dcLog))
        Me.olvLog = New BrightIdeasSoftware.ObjectListView()
        Me.olcLogIcon = New BrightIdeasSoftware.OLVColumn()
        Me.olcLogData = New BrightIdeasSoftware.OLVColumn()
        Me.olcLogTime = New BrightIdeasSoftware.OLVColumn()
        Me.imlSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.tsLog = New System.Windows.Forms.ToolStrip()
        Me.tsbCustomMesage = New System.Windows.Forms.ToolStripButton()
        Me.tss1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsdLog = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmLogConnEvents = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmLogPings = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmLogMessages = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsdFilter = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmShowConnEvents = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmShowPings = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmShowMessages = New System.Windows.Forms.ToolStripMenuItem()
        Me.tss2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEnsureVisible = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ΑυτόματηΔιαγραφήToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Ανα100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ανα500ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ανα1000ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tss3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbExport = New System.Windows.Forms.ToolStripButton()
        Me.ucSerialText1 = New QuadCP.ucSerialText()
        CType(Me.olvLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsLog.SuspendLayout()
        Me.SuspendLayout()
        '
        'olvLog
        '
        Me.olvLog.AllColumns.Add(Me.olcLogIcon)
        Me.olvLog.AllColumns.Add(Me.olcLogData)
        Me.olvLog.AllColumns.Add(Me.olcLogTime)
        Me.olvLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.olvLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.olcLogIcon, Me.olcLogData, Me.olcLogTime})
        Me.olvLog.FullRowSelect = True
        Me.olvLog.GridLines = True
        Me.olvLog.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.olvLog.HideSelection = False
        Me.olvLog.Location = New System.Drawing.Point(0, 60)
        Me.olvLog.MinimumSize = New System.Drawing.Size(120, 120)
        Me.olvLog.Name = "olvLog"
        Me.olvLog.ShowGroups = False
        Me.olvLog.Size = New System.Drawing.Size(221, 308)
        Me.olvLog.SmallImageList = Me.imlSmall
        Me.olvLog.SortGroupItemsByPrimaryColumn = False
        Me.olvLog.TabIndex = 39
        Me.olvLog.UseCompatibleStateImageBehavior = False
        Me.olvLog.UseFiltering = True
        Me.olvLog.View = System.Windows.Forms.View.Details
        '
        'olcLogIcon
        '
        Me.olcLogIcon.AspectName = "DataType"
        Me.olcLogIcon.CellPadding = Nothing
        Me.olcLogIcon.MaximumWidth = 20
        Me.olcLogIcon.MinimumWidth = 20
        Me.olcLogIcon.Sortable = False
        Me.olcLogIcon.Text = ""
        Me.olcLogIcon.Width = 20
        '
        'olcLogData
        '
        Me.olcLogData.AspectName = "Data"
        Me.olcLogData.CellPadding = Nothing
        Me.olcLogData.FillsFreeSpace = True
        Me.olcLogData.Sortable = False
        Me.olcLogData.Text = "Δεδομένα:"
        Me.olcLogData.Width = 103
        '
        'olcLogTime
        '
        Me.olcLogTime.AspectName = "Timestamp"
        Me.olcLogTime.CellPadding = Nothing
        Me.olcLogTime.Sortable = False
        Me.olcLogTime.Text = "Ώρα:"
        Me.olcLogTime.Width = 70
        '
        'imlSmall
        '
        Me.imlSmall.ImageStream = CType(resources.GetObject("imlSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.imlSmall.Images.SetKeyName(0, "IN")
        Me.imlSmall.Images.SetKeyName(1, "OUT")
        Me.imlSmall.Images.SetKeyName(2, "MSG")
        Me.imlSmall.Images.SetKeyName(3, "BAD")
        Me.imlSmall.Images.SetKeyName(4, "UNK")
        '
        'tsLog
        '
        Me.tsLog.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLog.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbCustomMesage, Me.tss1, Me.tsdLog, Me.tsdFilter, Me.tss2, Me.tsbEnsureVisible, Me.ToolStripSplitButton1, Me.tss3, Me.tsbExport})
        Me.tsLog.Location = New System.Drawing.Point(0, 0)
        Me.tsLog.Name = "tsLog"
        Me.tsLog.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tsLog.Size = New System.Drawing.Size(221, 25)
        Me.tsLog.TabIndex = 40
        Me.tsLog.Text = "ToolStrip1"
        '
        'tsbCustomMesage
        '
        Me.tsbCustomMesage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCustomMesage.Image = CType(resources.GetObject("tsbCustomMesage.Image"), System.Drawing.Image)
        Me.tsbCustomMesage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCustomMesage.Name = "tsbCustomMesage"
        Me.tsbCustomMesage.Size = New System.Drawing.Size(23, 22)
        Me.tsbCustomMesage.ToolTipText = "Σύνθεση και αποστολή προσαρμοσμένων μηνυμάτων..."
        '
        'tss1
        '
        Me.tss1.Name = "tss1"
        Me.tss1.Size = New System.Drawing.Size(6, 25)
        '
        'tsdLog
        '
        Me.tsdLog.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsdLog.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmLogConnEvents, Me.tsmLogPings, Me.tsmLogMessages})
        Me.tsdLog.Image = CType(resources.GetObject("tsdLog.Image"), System.Drawing.Image)
        Me.tsdLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdLog.Name = "tsdLog"
        Me.tsdLog.Size = New System.Drawing.Size(29, 22)
        Me.tsdLog.ToolTipText = "Επιλέξτε τι θα κταγράφεται"
        '
        'tsmLogConnEvents
        '
        Me.tsmLogConnEvents.Checked = True
        Me.tsmLogConnEvents.CheckOnClick = True
        Me.tsmLogConnEvents.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmLogConnEvents.Image = My.Resources.Resources.COUPLE
        Me.tsmLogConnEvents.Name = "tsmLogConnEvents"
        Me.tsmLogConnEvents.Size = New System.Drawing.Size(181, 22)
        Me.tsmLogConnEvents.Text = "Συμβάντα Σύνδεσης"
        '
        'tsmLogPings
        '
        Me.tsmLogPings.CheckOnClick = True
        Me.tsmLogPings.Image = CType(resources.GetObject("tsmLogPings.Image"), System.Drawing.Image)
        Me.tsmLogPings.Name = "tsmLogPings"
        Me.tsmLogPings.Size = New System.Drawing.Size(181, 22)
        Me.tsmLogPings.Text = "PINGs"
        '
        'tsmLogMessages
        '
        Me.tsmLogMessages.Checked = True
        Me.tsmLogMessages.CheckOnClick = True
        Me.tsmLogMessages.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmLogMessages.Image = CType(resources.GetObject("tsmLogMessages.Image"), System.Drawing.Image)
        Me.tsmLogMessages.Name = "tsmLogMessages"
        Me.tsmLogMessages.Size = New System.Drawing.Size(181, 22)
        Me.tsmLogMessages.Text = "Μηνύματα"
        '
        'tsdFilter
        '
        Me.tsdFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsdFilter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmShowConnEvents, Me.tsmShowPings, Me.tsmShowMessages})
        Me.tsdFilter.Image = CType(resources.GetObject("tsdFilter.Image"), System.Drawing.Image)
        Me.tsdFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdFilter.Name = "tsdFilter"
        Me.tsdFilter.Size = New System.Drawing.Size(29, 22)
        '
        'tsmShowConnEvents
        '
        Me.tsmShowConnEvents.Checked = True
        Me.tsmShowConnEvents.CheckOnClick = True
        Me.tsmShowConnEvents.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmShowConnEvents.Image = My.Resources.Resources.COUPLE
        Me.tsmShowConnEvents.Name = "tsmShowConnEvents"
        Me.tsmShowConnEvents.Size = New System.Drawing.Size(181, 22)
        Me.tsmShowConnEvents.Text = "Συμβάντα Σύνδεσης"
        '
        'tsmShowPings
        '
        Me.tsmShowPings.Checked = True
        Me.tsmShowPings.CheckOnClick = True
        Me.tsmShowPings.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmShowPings.Image = CType(resources.GetObject("tsmShowPings.Image"), System.Drawing.Image)
        Me.tsmShowPings.Name = "tsmShowPings"
        Me.tsmShowPings.Size = New System.Drawing.Size(181, 22)
        Me.tsmShowPings.Text = "PINGs"
        '
        'tsmShowMessages
        '
        Me.tsmShowMessages.Checked = True
        Me.tsmShowMessages.CheckOnClick = True
        Me.tsmShowMessages.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmShowMessages.Image = CType(resources.GetObject("tsmShowMessages.Image"), System.Drawing.Image)
        Me.tsmShowMessages.Name = "tsmShowMessages"
        Me.tsmShowMessages.Size = New System.Drawing.Size(181, 22)
        Me.tsmShowMessages.Text = "Μηνύματα"
        '
        'tss2
        '
        Me.tss2.Name = "tss2"
        Me.tss2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbEnsureVisible
        '
        Me.tsbEnsureVisible.Checked = True
        Me.tsbEnsureVisible.CheckOnClick = True
        Me.tsbEnsureVisible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbEnsureVisible.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEnsureVisible.Image = CType(resources.GetObject("tsbEnsureVisible.Image"), System.Drawing.Image)
        Me.tsbEnsureVisible.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEnsureVisible.Name = "tsbEnsureVisible"
        Me.tsbEnsureVisible.Size = New System.Drawing.Size(23, 22)
        Me.tsbEnsureVisible.ToolTipText = "Κύλιση της λίστας ώστε να φαίνεται πάντα το πιο πρόσφατο στοιχείο"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ΑυτόματηΔιαγραφήToolStripMenuItem, Me.ToolStripSeparator1, Me.Ανα100ToolStripMenuItem, Me.Ανα500ToolStripMenuItem, Me.Ανα1000ToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton1.Text = "ToolStripSplitButton1"
        '
        'ΑυτόματηΔιαγραφήToolStripMenuItem
        '
        Me.ΑυτόματηΔιαγραφήToolStripMenuItem.BackColor = System.Drawing.Color.LightBlue
        Me.ΑυτόματηΔιαγραφήToolStripMenuItem.Enabled = False
        Me.ΑυτόματηΔιαγραφήToolStripMenuItem.Name = "ΑυτόματηΔιαγραφήToolStripMenuItem"
        Me.ΑυτόματηΔιαγραφήToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.ΑυτόματηΔιαγραφήToolStripMenuItem.Text = "Αυτόματη διαγραφή:"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(185, 6)
        '
        'Ανα100ToolStripMenuItem
        '
        Me.Ανα100ToolStripMenuItem.Name = "Ανα100ToolStripMenuItem"
        Me.Ανα100ToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.Ανα100ToolStripMenuItem.Text = "Ανα 100"
        '
        'Ανα500ToolStripMenuItem
        '
        Me.Ανα500ToolStripMenuItem.Checked = True
        Me.Ανα500ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ανα500ToolStripMenuItem.Name = "Ανα500ToolStripMenuItem"
        Me.Ανα500ToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.Ανα500ToolStripMenuItem.Text = "Ανα 500"
        '
        'Ανα1000ToolStripMenuItem
        '
        Me.Ανα1000ToolStripMenuItem.Name = "Ανα1000ToolStripMenuItem"
        Me.Ανα1000ToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.Ανα1000ToolStripMenuItem.Text = "Ανα 1000"
        '
        'tss3
        '
        Me.tss3.Name = "tss3"
        Me.tss3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbExport
        '
        Me.tsbExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbExport.Image = CType(resources.GetObject("tsbExport.Image"), System.Drawing.Image)
        Me.tsbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExport.Name = "tsbExport"
        Me.tsbExport.Size = New System.Drawing.Size(23, 22)
        '
        'ucSerialText1
        '
        Me.ucSerialText1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ucSerialText1.BackColor = System.Drawing.Color.White
        Me.ucSerialText1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucSerialText1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ucSerialText1.Location = New System.Drawing.Point(0, 28)
        Me.ucSerialText1.MinimumSize = New System.Drawing.Size(2, 26)
        Me.ucSerialText1.Name = "ucSerialText1"
        Me.ucSerialText1.Size = New System.Drawing.Size(221, 26)
        Me.ucSerialText1.TabIndex = 43
        '
        'dcLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(221, 368)
        Me.Controls.Add(Me.olvLog)
        Me.Controls.Add(Me.ucSerialText1)
        Me.Controls.Add(Me.tsLog)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.HideOnClose = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(40, 38)
        Me.Name = "dcLog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Καταγραφέας"
        CType(Me.olvLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsLog.ResumeLayout(False)
        Me.tsLog.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents olvLog As BrightIdeasSoftware.ObjectListView
    Friend WithEvents olcLogIcon As BrightIdeasSoftware.OLVColumn
    Friend WithEvents olcLogData As BrightIdeasSoftware.OLVColumn
    Friend WithEvents olcLogTime As BrightIdeasSoftware.OLVColumn
    Friend WithEvents imlSmall As System.Windows.Forms.ImageList
    Friend WithEvents tsLog As System.Windows.Forms.ToolStrip
    Friend WithEvents tss1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tss2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbEnsureVisible As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsdLog As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmLogConnEvents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLogPings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLogMessages As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsdFilter As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmShowConnEvents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmShowPings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmShowMessages As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ΑυτόματηΔιαγραφήToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ανα100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Ανα500ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ανα1000ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ucSerialText1 As ucSerialText
    Friend WithEvents tsbCustomMesage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tss3 As System.Windows.Forms.ToolStripSeparator
End Class
