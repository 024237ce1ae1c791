<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dcVirtualQuad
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dcVirtualQuad))
        Me.lvLog = New System.Windows.Forms.ListView()
        Me.chData = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.imlSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSendHandshake = New System.Windows.Forms.Button()
        Me.tcMain = New System.Windows.Forms.TabControl()
        Me.tpGeneric = New System.Windows.Forms.TabPage()
        Me.chkMuteQuad = New System.Windows.Forms.CheckBox()
        Me.nudDelay = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnSendDecouple = New System.Windows.Forms.Button()
        Me.btnSendPING = New System.Windows.Forms.Button()
        Me.cmbDMode = New System.Windows.Forms.ComboBox()
        Me.cmbPINGMode = New System.Windows.Forms.ComboBox()
        Me.cmbHMode = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tpMotors = New System.Windows.Forms.TabPage()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tpProximity = New System.Windows.Forms.TabPage()
        Me.timHandshake = New System.Windows.Forms.Timer(Me.components)
        Me.timPING = New System.Windows.Forms.Timer(Me.components)
        Me.timDecouple = New System.Windows.Forms.Timer(Me.components)
        Me.timControlPackets = New System.Windows.Forms.Timer(Me.components)
        Me.lblNotice = New System.Windows.Forms.Label()
        Me.UcSerialText1 = New QuadCP.ucSerialText()
        Me.tcMain.SuspendLayout()
        Me.tpGeneric.SuspendLayout()
        CType(Me.nudDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpMotors.SuspendLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lvLog
        '
        Me.lvLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chData})
        Me.lvLog.FullRowSelect = True
        Me.lvLog.GridLines = True
        Me.lvLog.Location = New System.Drawing.Point(12, 44)
        Me.lvLog.Name = "lvLog"
        Me.lvLog.Size = New System.Drawing.Size(400, 199)
        Me.lvLog.SmallImageList = Me.imlSmall
        Me.lvLog.TabIndex = 0
        Me.lvLog.UseCompatibleStateImageBehavior = False
        Me.lvLog.View = System.Windows.Forms.View.Details
        '
        'chData
        '
        Me.chData.Text = "Δεδομένα:"
        Me.chData.Width = 324
        '
        'imlSmall
        '
        Me.imlSmall.ImageStream = CType(resources.GetObject("imlSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.imlSmall.Images.SetKeyName(0, "IN")
        Me.imlSmall.Images.SetKeyName(1, "OUT")
        '
        'btnSendHandshake
        '
        Me.btnSendHandshake.Location = New System.Drawing.Point(172, 51)
        Me.btnSendHandshake.Name = "btnSendHandshake"
        Me.btnSendHandshake.Size = New System.Drawing.Size(99, 21)
        Me.btnSendHandshake.TabIndex = 2
        Me.btnSendHandshake.Text = "Αποστολή τώρα"
        Me.btnSendHandshake.UseVisualStyleBackColor = True
        '
        'tcMain
        '
        Me.tcMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcMain.Controls.Add(Me.tpGeneric)
        Me.tcMain.Controls.Add(Me.tpMotors)
        Me.tcMain.Controls.Add(Me.tpProximity)
        Me.tcMain.Location = New System.Drawing.Point(12, 249)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(400, 201)
        Me.tcMain.TabIndex = 5
        '
        'tpGeneric
        '
        Me.tpGeneric.AutoScroll = True
        Me.tpGeneric.Controls.Add(Me.chkMuteQuad)
        Me.tpGeneric.Controls.Add(Me.nudDelay)
        Me.tpGeneric.Controls.Add(Me.Label8)
        Me.tpGeneric.Controls.Add(Me.btnSendDecouple)
        Me.tpGeneric.Controls.Add(Me.btnSendPING)
        Me.tpGeneric.Controls.Add(Me.cmbDMode)
        Me.tpGeneric.Controls.Add(Me.cmbPINGMode)
        Me.tpGeneric.Controls.Add(Me.cmbHMode)
        Me.tpGeneric.Controls.Add(Me.Label7)
        Me.tpGeneric.Controls.Add(Me.Label6)
        Me.tpGeneric.Controls.Add(Me.Label5)
        Me.tpGeneric.Controls.Add(Me.btnSendHandshake)
        Me.tpGeneric.Location = New System.Drawing.Point(4, 22)
        Me.tpGeneric.Name = "tpGeneric"
        Me.tpGeneric.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGeneric.Size = New System.Drawing.Size(392, 175)
        Me.tpGeneric.TabIndex = 0
        Me.tpGeneric.Text = "Γενικά"
        Me.tpGeneric.UseVisualStyleBackColor = True
        '
        'chkMuteQuad
        '
        Me.chkMuteQuad.AutoSize = True
        Me.chkMuteQuad.Location = New System.Drawing.Point(9, 132)
        Me.chkMuteQuad.Name = "chkMuteQuad"
        Me.chkMuteQuad.Size = New System.Drawing.Size(135, 17)
        Me.chkMuteQuad.TabIndex = 15
        Me.chkMuteQuad.Text = "Διακοπή επικοινωνιών"
        Me.chkMuteQuad.UseVisualStyleBackColor = True
        '
        'nudDelay
        '
        Me.nudDelay.Location = New System.Drawing.Point(195, 7)
        Me.nudDelay.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudDelay.Name = "nudDelay"
        Me.nudDelay.Size = New System.Drawing.Size(52, 20)
        Me.nudDelay.TabIndex = 14
        Me.nudDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(265, 18)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Χρονοκαθυστέρηση στην αποστολή:                     ms"
        '
        'btnSendDecouple
        '
        Me.btnSendDecouple.Location = New System.Drawing.Point(172, 105)
        Me.btnSendDecouple.Name = "btnSendDecouple"
        Me.btnSendDecouple.Size = New System.Drawing.Size(99, 21)
        Me.btnSendDecouple.TabIndex = 12
        Me.btnSendDecouple.Text = "Αποστολή τώρα"
        Me.btnSendDecouple.UseVisualStyleBackColor = True
        '
        'btnSendPING
        '
        Me.btnSendPING.Location = New System.Drawing.Point(172, 78)
        Me.btnSendPING.Name = "btnSendPING"
        Me.btnSendPING.Size = New System.Drawing.Size(99, 21)
        Me.btnSendPING.TabIndex = 11
        Me.btnSendPING.Text = "Αποστολή τώρα"
        Me.btnSendPING.UseVisualStyleBackColor = True
        '
        'cmbDMode
        '
        Me.cmbDMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDMode.FormattingEnabled = True
        Me.cmbDMode.Items.AddRange(New Object() {"Αυτόματο", "Χειροκίνητο"})
        Me.cmbDMode.Location = New System.Drawing.Point(77, 105)
        Me.cmbDMode.Name = "cmbDMode"
        Me.cmbDMode.Size = New System.Drawing.Size(89, 21)
        Me.cmbDMode.TabIndex = 10
        '
        'cmbPINGMode
        '
        Me.cmbPINGMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPINGMode.FormattingEnabled = True
        Me.cmbPINGMode.Items.AddRange(New Object() {"Αυτόματο", "Χειροκίνητο"})
        Me.cmbPINGMode.Location = New System.Drawing.Point(77, 78)
        Me.cmbPINGMode.Name = "cmbPINGMode"
        Me.cmbPINGMode.Size = New System.Drawing.Size(89, 21)
        Me.cmbPINGMode.TabIndex = 9
        '
        'cmbHMode
        '
        Me.cmbHMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHMode.FormattingEnabled = True
        Me.cmbHMode.Items.AddRange(New Object() {"Αυτόματο", "Χειροκίνητο"})
        Me.cmbHMode.Location = New System.Drawing.Point(77, 51)
        Me.cmbHMode.Name = "cmbHMode"
        Me.cmbHMode.Size = New System.Drawing.Size(89, 21)
        Me.cmbHMode.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Decouple:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "PING:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Handshake:"
        '
        'tpMotors
        '
        Me.tpMotors.Controls.Add(Me.Button5)
        Me.tpMotors.Controls.Add(Me.NumericUpDown5)
        Me.tpMotors.Controls.Add(Me.NumericUpDown4)
        Me.tpMotors.Controls.Add(Me.NumericUpDown3)
        Me.tpMotors.Controls.Add(Me.NumericUpDown2)
        Me.tpMotors.Controls.Add(Me.Label4)
        Me.tpMotors.Controls.Add(Me.Label3)
        Me.tpMotors.Controls.Add(Me.NumericUpDown1)
        Me.tpMotors.Controls.Add(Me.CheckBox2)
        Me.tpMotors.Controls.Add(Me.Label2)
        Me.tpMotors.Location = New System.Drawing.Point(4, 22)
        Me.tpMotors.Name = "tpMotors"
        Me.tpMotors.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMotors.Size = New System.Drawing.Size(392, 175)
        Me.tpMotors.TabIndex = 1
        Me.tpMotors.Text = "Κινητήρες"
        Me.tpMotors.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(202, 96)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(110, 20)
        Me.Button5.TabIndex = 9
        Me.Button5.Text = "Αποστολή τώρα"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Location = New System.Drawing.Point(156, 96)
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(39, 20)
        Me.NumericUpDown5.TabIndex = 8
        Me.NumericUpDown5.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(111, 96)
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(39, 20)
        Me.NumericUpDown4.TabIndex = 7
        Me.NumericUpDown4.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(66, 96)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(39, 20)
        Me.NumericUpDown3.TabIndex = 6
        Me.NumericUpDown3.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(21, 96)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(39, 20)
        Me.NumericUpDown2.TabIndex = 5
        Me.NumericUpDown2.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(164, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Προσαρμοσμένη ανάδραση (%):"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(292, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "ms"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(228, 38)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(58, 20)
        Me.NumericUpDown1.TabIndex = 2
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(21, 39)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(213, 17)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "Αυτόματη αποστολή δεδομένων ανα "
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(156, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Ανάδραση κινητήρων ενεργή."
        '
        'tpProximity
        '
        Me.tpProximity.Location = New System.Drawing.Point(4, 22)
        Me.tpProximity.Name = "tpProximity"
        Me.tpProximity.Padding = New System.Windows.Forms.Padding(3)
        Me.tpProximity.Size = New System.Drawing.Size(392, 175)
        Me.tpProximity.TabIndex = 2
        Me.tpProximity.Text = "Προσέγγιση"
        Me.tpProximity.UseVisualStyleBackColor = True
        '
        'lblNotice
        '
        Me.lblNotice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNotice.AutoEllipsis = True
        Me.lblNotice.Image = CType(resources.GetObject("lblNotice.Image"), System.Drawing.Image)
        Me.lblNotice.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNotice.Location = New System.Drawing.Point(9, 12)
        Me.lblNotice.Name = "lblNotice"
        Me.lblNotice.Size = New System.Drawing.Size(403, 26)
        Me.lblNotice.TabIndex = 12
        Me.lblNotice.Text = "       Ενεργό μόνο σε λειτουργία Self-Test"
        Me.lblNotice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UcSerialText1
        '
        Me.UcSerialText1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcSerialText1.BackColor = System.Drawing.Color.White
        Me.UcSerialText1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcSerialText1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.UcSerialText1.Location = New System.Drawing.Point(12, 12)
        Me.UcSerialText1.MinimumSize = New System.Drawing.Size(2, 26)
        Me.UcSerialText1.Name = "UcSerialText1"
        Me.UcSerialText1.Size = New System.Drawing.Size(400, 26)
        Me.UcSerialText1.TabIndex = 17
        '
        'dcVirtualQuad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 462)
        Me.Controls.Add(Me.lblNotice)
        Me.Controls.Add(Me.UcSerialText1)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.lvLog)
        Me.DockAreas = CType((((WeifenLuo.WinFormsUI.Docking.DockAreas.Float Or WeifenLuo.WinFormsUI.Docking.DockAreas.DockLeft) _
            Or WeifenLuo.WinFormsUI.Docking.DockAreas.DockRight) _
            Or WeifenLuo.WinFormsUI.Docking.DockAreas.Document), WeifenLuo.WinFormsUI.Docking.DockAreas)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dcVirtualQuad"
        Me.Text = "Εικονικό QUAD"
        Me.tcMain.ResumeLayout(False)
        Me.tpGeneric.ResumeLayout(False)
        Me.tpGeneric.PerformLayout()
        CType(Me.nudDelay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpMotors.ResumeLayout(False)
        Me.tpMotors.PerformLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvLog As System.Windows.Forms.ListView
    Friend WithEvents chData As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSendHandshake As System.Windows.Forms.Button
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents tpGeneric As System.Windows.Forms.TabPage
    Friend WithEvents tpMotors As System.Windows.Forms.TabPage
    Friend WithEvents tpProximity As System.Windows.Forms.TabPage
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents imlSmall As System.Windows.Forms.ImageList
    Friend WithEvents cmbHMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnSendDecouple As System.Windows.Forms.Button
    Friend WithEvents btnSendPING As System.Windows.Forms.Button
    Friend WithEvents cmbDMode As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPINGMode As System.Windows.Forms.ComboBox
    Friend WithEvents chkMuteQuad As System.Windows.Forms.CheckBox
    Friend WithEvents timHandshake As System.Windows.Forms.Timer
    Friend WithEvents timPING As System.Windows.Forms.Timer
    Friend WithEvents timDecouple As System.Windows.Forms.Timer
    Friend WithEvents timControlPackets As System.Windows.Forms.Timer
    Friend WithEvents lblNotice As System.Windows.Forms.Label
    Friend WithEvents UcSerialText1 As QuadCP.ucSerialText
End Class
