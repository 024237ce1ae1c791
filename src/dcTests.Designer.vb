<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dcTests
    Inherits WeifenLuo.WinFormsUI.Docking.DockContent

    'Form 覆寫 Dispose 以清除元件清單。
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

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dcTests))
        Me.pnlTest = New System.Windows.Forms.Panel()
        Me.llFilePath = New System.Windows.Forms.LinkLabel()
        Me.lblStartStop = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.cmbTestTypes = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SFD = New System.Windows.Forms.SaveFileDialog()
        Me.pnlTest.SuspendLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTest
        '
        Me.pnlTest.AutoScroll = True
        Me.pnlTest.BackColor = System.Drawing.Color.Wheat
        Me.pnlTest.Controls.Add(Me.llFilePath)
        Me.pnlTest.Controls.Add(Me.lblStartStop)
        Me.pnlTest.Controls.Add(Me.lblCount)
        Me.pnlTest.Controls.Add(Me.picClose)
        Me.pnlTest.Controls.Add(Me.cmbTestTypes)
        Me.pnlTest.Controls.Add(Me.PictureBox1)
        Me.pnlTest.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTest.Location = New System.Drawing.Point(0, 200)
        Me.pnlTest.Name = "pnlTest"
        Me.pnlTest.Size = New System.Drawing.Size(284, 62)
        Me.pnlTest.TabIndex = 43
        '
        'llFilePath
        '
        Me.llFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llFilePath.AutoEllipsis = True
        Me.llFilePath.Location = New System.Drawing.Point(70, 35)
        Me.llFilePath.Name = "llFilePath"
        Me.llFilePath.Size = New System.Drawing.Size(195, 18)
        Me.llFilePath.TabIndex = 46
        Me.llFilePath.TabStop = True
        Me.llFilePath.Text = "Αρχείο προορισμού..."
        '
        'lblStartStop
        '
        Me.lblStartStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStartStop.Image = CType(resources.GetObject("lblStartStop.Image"), System.Drawing.Image)
        Me.lblStartStop.Location = New System.Drawing.Point(43, 6)
        Me.lblStartStop.Name = "lblStartStop"
        Me.lblStartStop.Size = New System.Drawing.Size(21, 21)
        Me.lblStartStop.TabIndex = 45
        '
        'lblCount
        '
        Me.lblCount.AutoEllipsis = True
        Me.lblCount.Location = New System.Drawing.Point(0, 43)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(37, 19)
        Me.lblCount.TabIndex = 44
        Me.lblCount.Text = "445"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picClose.Image = CType(resources.GetObject("picClose.Image"), System.Drawing.Image)
        Me.picClose.Location = New System.Drawing.Point(271, 3)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(10, 10)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picClose.TabIndex = 42
        Me.picClose.TabStop = False
        '
        'cmbTestTypes
        '
        Me.cmbTestTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTestTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTestTypes.FormattingEnabled = True
        Me.cmbTestTypes.Items.AddRange(New Object() {"RPM", "Ανταπόκριση", "Ώθηση"})
        Me.cmbTestTypes.Location = New System.Drawing.Point(70, 6)
        Me.cmbTestTypes.Name = "cmbTestTypes"
        Me.cmbTestTypes.Size = New System.Drawing.Size(195, 21)
        Me.cmbTestTypes.TabIndex = 43
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(37, 59)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 41
        Me.PictureBox1.TabStop = False
        '
        'SFD
        '
        Me.SFD.Filter = "Αρχείο CSV|*.csv|Αρχείο κειμένου|*.txt"
        '
        'dcTests
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Controls.Add(Me.pnlTest)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dcTests"
        Me.Text = "Κέντρο Δοκιμών"
        Me.pnlTest.ResumeLayout(False)
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTest As System.Windows.Forms.Panel
    Friend WithEvents llFilePath As System.Windows.Forms.LinkLabel
    Friend WithEvents lblStartStop As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents cmbTestTypes As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
End Class
