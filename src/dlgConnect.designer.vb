<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgConnect
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgConnect))
        Me.pnlSettings = New System.Windows.Forms.Panel()
        Me.cmbBaud = New System.Windows.Forms.ComboBox()
        Me.lblPrimaryCOM = New System.Windows.Forms.Label()
        Me.lblVirtualCOM = New System.Windows.Forms.Label()
        Me.cmbVirtualCOM = New System.Windows.Forms.ComboBox()
        Me.llRefreshCOM = New System.Windows.Forms.LinkLabel()
        Me.cmbPrimaryCOM = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkConnectionCentreAtStartup = New System.Windows.Forms.CheckBox()
        Me.nudPing = New System.Windows.Forms.NumericUpDown()
        Me.lblPing = New System.Windows.Forms.Label()
        Me.cmbMode = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.llInfo = New System.Windows.Forms.LinkLabel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkTopMost = New System.Windows.Forms.CheckBox()
        Me.ucCM1 = New QuadCP.ucConnectionMap()
        Me.rtbStatus = New System.Windows.Forms.RichTextBox()
        Me.llForcedDecouple = New System.Windows.Forms.LinkLabel()
        Me.btnCouple = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.pnlSettings.SuspendLayout()
        CType(Me.nudPing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSettings
        '
        Me.pnlSettings.Controls.Add(Me.cmbBaud)
        Me.pnlSettings.Controls.Add(Me.lblPrimaryCOM)
        Me.pnlSettings.Controls.Add(Me.lblVirtualCOM)
        Me.pnlSettings.Controls.Add(Me.cmbVirtualCOM)
        Me.pnlSettings.Controls.Add(Me.llRefreshCOM)
        Me.pnlSettings.Controls.Add(Me.cmbPrimaryCOM)
        Me.pnlSettings.Controls.Add(Me.Label8)
        Me.pnlSettings.Location = New System.Drawing.Point(375, 37)
        Me.pnlSettings.Name = "pnlSettings"
        Me.pnlSettings.Size = New System.Drawing.Size(282, 170)
        Me.pnlSettings.TabIndex = 31
        '
        'cmbBaud
        '
        Me.cmbBaud.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbBaud.FormattingEnabled = True
        Me.cmbBaud.Items.AddRange(New Object() {"110", "300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "28800", "38400", "56000", "57600", "115200", "128000", "153600", "230400", "256000", "460800", "921600 "})
        Me.cmbBaud.Location = New System.Drawing.Point(13, 129)
        Me.cmbBaud.Name = "cmbBaud"
        Me.cmbBaud.Size = New System.Drawing.Size(100, 21)
        Me.cmbBaud.TabIndex = 49
        Me.cmbBaud.Text = "9600"
        '
        'lblPrimaryCOM
        '
        Me.lblPrimaryCOM.AutoSize = True
        Me.lblPrimaryCOM.Location = New System.Drawing.Point(10, 9)
        Me.lblPrimaryCOM.Name = "lblPrimaryCOM"
        Me.lblPrimaryCOM.Size = New System.Drawing.Size(36, 13)
        Me.lblPrimaryCOM.TabIndex = 41
        Me.lblPrimaryCOM.Text = "Θύρα:"
        '
        'lblVirtualCOM
        '
        Me.lblVirtualCOM.AutoSize = True
        Me.lblVirtualCOM.Location = New System.Drawing.Point(10, 57)
        Me.lblVirtualCOM.Name = "lblVirtualCOM"
        Me.lblVirtualCOM.Size = New System.Drawing.Size(36, 13)
        Me.lblVirtualCOM.TabIndex = 44
        Me.lblVirtualCOM.Text = "Θύρα:"
        '
        'cmbVirtualCOM
        '
        Me.cmbVirtualCOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVirtualCOM.FormattingEnabled = True
        Me.cmbVirtualCOM.Location = New System.Drawing.Point(13, 73)
        Me.cmbVirtualCOM.Name = "cmbVirtualCOM"
        Me.cmbVirtualCOM.Size = New System.Drawing.Size(100, 21)
        Me.cmbVirtualCOM.TabIndex = 45
        '
        'llRefreshCOM
        '
        Me.llRefreshCOM.AutoSize = True
        Me.llRefreshCOM.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.llRefreshCOM.Location = New System.Drawing.Point(143, 57)
        Me.llRefreshCOM.Name = "llRefreshCOM"
        Me.llRefreshCOM.Size = New System.Drawing.Size(134, 13)
        Me.llRefreshCOM.TabIndex = 46
        Me.llRefreshCOM.TabStop = True
        Me.llRefreshCOM.Text = "Ανανέωση λιστών Θυρών"
        Me.llRefreshCOM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPrimaryCOM
        '
        Me.cmbPrimaryCOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrimaryCOM.FormattingEnabled = True
        Me.cmbPrimaryCOM.Location = New System.Drawing.Point(13, 25)
        Me.cmbPrimaryCOM.Name = "cmbPrimaryCOM"
        Me.cmbPrimaryCOM.Size = New System.Drawing.Size(100, 21)
        Me.cmbPrimaryCOM.TabIndex = 42
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 113)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 13)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Baud Rate:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(558, 480)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(105, 23)
        Me.btnClose.TabIndex = 29
        Me.btnClose.Text = "Κλείσιμο"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(385, 384)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Κατάσταση:"
        '
        'chkConnectionCentreAtStartup
        '
        Me.chkConnectionCentreAtStartup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkConnectionCentreAtStartup.AutoEllipsis = True
        Me.chkConnectionCentreAtStartup.Location = New System.Drawing.Point(12, 487)
        Me.chkConnectionCentreAtStartup.Name = "chkConnectionCentreAtStartup"
        Me.chkConnectionCentreAtStartup.Size = New System.Drawing.Size(330, 17)
        Me.chkConnectionCentreAtStartup.TabIndex = 32
        Me.chkConnectionCentreAtStartup.Text = "Εμφάνιση του Κέντρου Συνδέσεων στην εκκίνηση."
        Me.chkConnectionCentreAtStartup.UseVisualStyleBackColor = True
        '
        'nudPing
        '
        Me.nudPing.Location = New System.Drawing.Point(558, 327)
        Me.nudPing.Maximum = New Decimal(New Integer() {7000, 0, 0, 0})
        Me.nudPing.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudPing.Name = "nudPing"
        Me.nudPing.Size = New System.Drawing.Size(53, 20)
        Me.nudPing.TabIndex = 35
        Me.nudPing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudPing.Value = New Decimal(New Integer() {3500, 0, 0, 0})
        '
        'lblPing
        '
        Me.lblPing.Location = New System.Drawing.Point(385, 325)
        Me.lblPing.Name = "lblPing"
        Me.lblPing.Size = New System.Drawing.Size(167, 20)
        Me.lblPing.TabIndex = 34
        Me.lblPing.Text = "Περίοδος PING (1000 - 7000ms):"
        Me.lblPing.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.FormattingEnabled = True
        Me.cmbMode.Items.AddRange(New Object() {"Σύνδεση με Quadcopter", "Self-Test: με Εικονικές Θύρες", "Self-Test: με 2 XBee"})
        Me.cmbMode.Location = New System.Drawing.Point(81, 9)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(258, 21)
        Me.cmbMode.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Λειτουργία:"
        '
        'llInfo
        '
        Me.llInfo.Location = New System.Drawing.Point(9, 322)
        Me.llInfo.Name = "llInfo"
        Me.llInfo.Size = New System.Drawing.Size(330, 94)
        Me.llInfo.TabIndex = 39
        Me.llInfo.TabStop = True
        Me.llInfo.Text = resources.GetString("llInfo.Text")
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(675, 515)
        Me.ShapeContainer1.TabIndex = 40
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.Color.DarkGray
        Me.LineShape1.Enabled = False
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 369
        Me.LineShape1.X2 = 369
        Me.LineShape1.Y1 = 9
        Me.LineShape1.Y2 = 503
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.chkTopMost)
        Me.Panel1.Controls.Add(Me.ucCM1)
        Me.Panel1.Controls.Add(Me.chkConnectionCentreAtStartup)
        Me.Panel1.Controls.Add(Me.llInfo)
        Me.Panel1.Controls.Add(Me.cmbMode)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(369, 515)
        Me.Panel1.TabIndex = 0
        '
        'chkTopMost
        '
        Me.chkTopMost.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTopMost.AutoEllipsis = True
        Me.chkTopMost.Location = New System.Drawing.Point(12, 464)
        Me.chkTopMost.Name = "chkTopMost"
        Me.chkTopMost.Size = New System.Drawing.Size(330, 17)
        Me.chkTopMost.TabIndex = 41
        Me.chkTopMost.Text = "Πάντα σε πρώτο πλάνο"
        Me.chkTopMost.UseVisualStyleBackColor = True
        '
        'ucCM1
        '
        Me.ucCM1.BackColor = System.Drawing.Color.White
        Me.ucCM1.ConnectionMode = QuadCP.dlgConnect.ConnectionModes.PCToQuad
        Me.ucCM1.Location = New System.Drawing.Point(15, 36)
        Me.ucCM1.Name = "ucCM1"
        Me.ucCM1.Size = New System.Drawing.Size(327, 281)
        Me.ucCM1.TabIndex = 40
        '
        'rtbStatus
        '
        Me.rtbStatus.Location = New System.Drawing.Point(388, 400)
        Me.rtbStatus.Name = "rtbStatus"
        Me.rtbStatus.ReadOnly = True
        Me.rtbStatus.Size = New System.Drawing.Size(270, 74)
        Me.rtbStatus.TabIndex = 62
        Me.rtbStatus.Text = ""
        '
        'llForcedDecouple
        '
        Me.llForcedDecouple.Location = New System.Drawing.Point(494, 288)
        Me.llForcedDecouple.Name = "llForcedDecouple"
        Me.llForcedDecouple.Size = New System.Drawing.Size(158, 16)
        Me.llForcedDecouple.TabIndex = 63
        Me.llForcedDecouple.TabStop = True
        Me.llForcedDecouple.Text = "Εξαναγκασμένη απόζευξη"
        Me.llForcedDecouple.Visible = False
        '
        'btnCouple
        '
        Me.btnCouple.Image = My.Resources.Resources.COUPLE
        Me.btnCouple.Location = New System.Drawing.Point(494, 233)
        Me.btnCouple.Name = "btnCouple"
        Me.btnCouple.Size = New System.Drawing.Size(158, 48)
        Me.btnCouple.TabIndex = 32
        Me.btnCouple.Text = "Σύζευξη..."
        Me.btnCouple.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCouple.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCouple.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.Image = My.Resources.Resources.CONNECT
        Me.btnConnect.Location = New System.Drawing.Point(388, 233)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(100, 48)
        Me.btnConnect.TabIndex = 54
        Me.btnConnect.Text = "Σύνδεση!"
        Me.btnConnect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConnect.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'dlgConnect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(675, 515)
        Me.Controls.Add(Me.llForcedDecouple)
        Me.Controls.Add(Me.rtbStatus)
        Me.Controls.Add(Me.btnCouple)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.pnlSettings)
        Me.Controls.Add(Me.lblPing)
        Me.Controls.Add(Me.nudPing)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "dlgConnect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Κέντρο Συνδέσεων"
        Me.pnlSettings.ResumeLayout(False)
        Me.pnlSettings.PerformLayout()
        CType(Me.nudPing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As Button
    Friend WithEvents btnCouple As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents chkConnectionCentreAtStartup As CheckBox
    Friend WithEvents nudPing As NumericUpDown
    Friend WithEvents lblPing As Label
    Friend WithEvents pnlSettings As Panel
    Friend WithEvents cmbMode As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents llInfo As LinkLabel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lblPrimaryCOM As Label
    Friend WithEvents cmbPrimaryCOM As ComboBox
    Friend WithEvents lblVirtualCOM As Label
    Friend WithEvents cmbVirtualCOM As ComboBox
    Friend WithEvents llRefreshCOM As LinkLabel
    Friend WithEvents Label8 As Label
    Friend WithEvents btnConnect As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ucCM1 As ucConnectionMap
    Friend WithEvents cmbBaud As ComboBox
    Friend WithEvents rtbStatus As RichTextBox
    Friend WithEvents llForcedDecouple As LinkLabel
    Friend WithEvents chkTopMost As CheckBox
End Class
