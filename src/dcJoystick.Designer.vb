<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dcJoystick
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dcJoystick))
        Me.OvalShape8 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.OvalShape7 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.OvalShape6 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.OvalShape5 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.oshInner3 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.oshInner4 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.oshInner2 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.oshInner1 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbThrottle = New System.Windows.Forms.TrackBar()
        Me.tbYaw = New System.Windows.Forms.TrackBar()
        Me.nudPitch = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.nudRoll = New System.Windows.Forms.NumericUpDown()
        Me.nudYaw = New System.Windows.Forms.NumericUpDown()
        Me.nudThrottle = New System.Windows.Forms.NumericUpDown()
        Me.chkSnapYaw = New System.Windows.Forms.CheckBox()
        Me.chkSnapThrot = New System.Windows.Forms.CheckBox()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.ucJ = New QuadCP.ucJoystick()
        CType(Me.tbThrottle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbYaw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPitch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRoll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudYaw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudThrottle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OvalShape8
        '
        Me.OvalShape8.Location = New System.Drawing.Point(223, 117)
        Me.OvalShape8.Name = "OvalShape8"
        Me.OvalShape8.Size = New System.Drawing.Size(100, 100)
        '
        'OvalShape7
        '
        Me.OvalShape7.Location = New System.Drawing.Point(6, 116)
        Me.OvalShape7.Name = "OvalShape7"
        Me.OvalShape7.Size = New System.Drawing.Size(100, 100)
        '
        'OvalShape6
        '
        Me.OvalShape6.Location = New System.Drawing.Point(109, 222)
        Me.OvalShape6.Name = "OvalShape6"
        Me.OvalShape6.Size = New System.Drawing.Size(100, 100)
        '
        'OvalShape5
        '
        Me.OvalShape5.Location = New System.Drawing.Point(110, 4)
        Me.OvalShape5.Name = "OvalShape5"
        Me.OvalShape5.Size = New System.Drawing.Size(100, 100)
        '
        'oshInner3
        '
        Me.oshInner3.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.oshInner3.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.oshInner3.Location = New System.Drawing.Point(31, 141)
        Me.oshInner3.Name = "oshInner3"
        Me.oshInner3.Size = New System.Drawing.Size(48, 48)
        '
        'oshInner4
        '
        Me.oshInner4.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.oshInner4.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.oshInner4.Location = New System.Drawing.Point(249, 142)
        Me.oshInner4.Name = "oshInner4"
        Me.oshInner4.Size = New System.Drawing.Size(48, 48)
        '
        'oshInner2
        '
        Me.oshInner2.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.oshInner2.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.oshInner2.Location = New System.Drawing.Point(135, 248)
        Me.oshInner2.Name = "oshInner2"
        Me.oshInner2.Size = New System.Drawing.Size(48, 48)
        '
        'LineShape2
        '
        Me.LineShape2.BorderWidth = 4
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 79
        Me.LineShape2.X2 = 249
        Me.LineShape2.Y1 = 166
        Me.LineShape2.Y2 = 166
        '
        'LineShape1
        '
        Me.LineShape1.BorderWidth = 4
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 160
        Me.LineShape1.X2 = 160
        Me.LineShape1.Y1 = 78
        Me.LineShape1.Y2 = 248
        '
        'oshInner1
        '
        Me.oshInner1.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.oshInner1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.oshInner1.Location = New System.Drawing.Point(136, 30)
        Me.oshInner1.Name = "oshInner1"
        Me.oshInner1.Size = New System.Drawing.Size(48, 48)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label1.Location = New System.Drawing.Point(144, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "#1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(144, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 16)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "100%"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(144, 273)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 16)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "100%"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label3.Location = New System.Drawing.Point(144, 257)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "#2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(258, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "100%"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label12.Location = New System.Drawing.Point(258, 151)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(33, 16)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "#4"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(39, 165)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 16)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "100%"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label14.Location = New System.Drawing.Point(39, 149)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 16)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "#3"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbThrottle
        '
        Me.tbThrottle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tbThrottle.Location = New System.Drawing.Point(553, 23)
        Me.tbThrottle.Maximum = 100
        Me.tbThrottle.Name = "tbThrottle"
        Me.tbThrottle.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbThrottle.Size = New System.Drawing.Size(45, 324)
        Me.tbThrottle.TabIndex = 23
        Me.tbThrottle.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tbThrottle.Value = 50
        '
        'tbYaw
        '
        Me.tbYaw.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tbYaw.Location = New System.Drawing.Point(407, 353)
        Me.tbYaw.Maximum = 50
        Me.tbYaw.Minimum = -50
        Me.tbYaw.Name = "tbYaw"
        Me.tbYaw.Size = New System.Drawing.Size(386, 45)
        Me.tbYaw.TabIndex = 7
        Me.tbYaw.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'nudPitch
        '
        Me.nudPitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.nudPitch.Location = New System.Drawing.Point(407, 28)
        Me.nudPitch.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nudPitch.Name = "nudPitch"
        Me.nudPitch.Size = New System.Drawing.Size(75, 38)
        Me.nudPitch.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(404, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Pitch: (%)"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(404, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Roll: (%)"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(404, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Yaw: (%)"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(404, 183)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Throotle: (%)"
        '
        'nudRoll
        '
        Me.nudRoll.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.nudRoll.Location = New System.Drawing.Point(407, 85)
        Me.nudRoll.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nudRoll.Name = "nudRoll"
        Me.nudRoll.Size = New System.Drawing.Size(75, 38)
        Me.nudRoll.TabIndex = 2
        '
        'nudYaw
        '
        Me.nudYaw.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.nudYaw.Location = New System.Drawing.Point(407, 142)
        Me.nudYaw.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudYaw.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.nudYaw.Name = "nudYaw"
        Me.nudYaw.Size = New System.Drawing.Size(75, 38)
        Me.nudYaw.TabIndex = 3
        '
        'nudThrottle
        '
        Me.nudThrottle.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.nudThrottle.Location = New System.Drawing.Point(407, 199)
        Me.nudThrottle.Name = "nudThrottle"
        Me.nudThrottle.Size = New System.Drawing.Size(75, 38)
        Me.nudThrottle.TabIndex = 4
        Me.nudThrottle.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'chkSnapYaw
        '
        Me.chkSnapYaw.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSnapYaw.Image = CType(resources.GetObject("chkSnapYaw.Image"), System.Drawing.Image)
        Me.chkSnapYaw.Location = New System.Drawing.Point(488, 142)
        Me.chkSnapYaw.Name = "chkSnapYaw"
        Me.chkSnapYaw.Size = New System.Drawing.Size(38, 38)
        Me.chkSnapYaw.TabIndex = 32
        Me.chkSnapYaw.UseVisualStyleBackColor = True
        '
        'chkSnapThrot
        '
        Me.chkSnapThrot.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSnapThrot.Checked = True
        Me.chkSnapThrot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSnapThrot.Image = CType(resources.GetObject("chkSnapThrot.Image"), System.Drawing.Image)
        Me.chkSnapThrot.Location = New System.Drawing.Point(488, 199)
        Me.chkSnapThrot.Name = "chkSnapThrot"
        Me.chkSnapThrot.Size = New System.Drawing.Size(38, 38)
        Me.chkSnapThrot.TabIndex = 33
        Me.chkSnapThrot.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(407, 243)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(119, 38)
        Me.btnReset.TabIndex = 5
        Me.btnReset.Text = "Επαναφορά! (F5)"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.ShapeContainer2)
        Me.Panel1.Location = New System.Drawing.Point(902, 47)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(329, 330)
        Me.Panel1.TabIndex = 34
        Me.Panel1.Visible = False
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.OvalShape8, Me.OvalShape7, Me.OvalShape6, Me.OvalShape5, Me.oshInner3, Me.oshInner4, Me.oshInner2, Me.LineShape2, Me.LineShape1, Me.oshInner1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(329, 330)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        '
        'TrackBar1
        '
        Me.TrackBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TrackBar1.Location = New System.Drawing.Point(604, 23)
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar1.Size = New System.Drawing.Size(45, 324)
        Me.TrackBar1.TabIndex = 35
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar1.Value = 50
        '
        'ucJ
        '
        Me.ucJ.BackColor = System.Drawing.Color.White
        Me.ucJ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ucJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucJ.JoystickMode = QuadCP.ucJoystick.JoystickModes.VirtualJoystick
        Me.ucJ.Location = New System.Drawing.Point(12, 12)
        Me.ucJ.Name = "ucJ"
        Me.ucJ.Pitch = 0
        Me.ucJ.Roll = 0
        Me.ucJ.ScaleFactor = 1.75R
        Me.ucJ.Size = New System.Drawing.Size(386, 386)
        Me.ucJ.TabIndex = 0
        Me.ucJ.Tag = "max size 442"
        '
        'dcJoystick
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(941, 750)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.chkSnapThrot)
        Me.Controls.Add(Me.chkSnapYaw)
        Me.Controls.Add(Me.nudThrottle)
        Me.Controls.Add(Me.nudYaw)
        Me.Controls.Add(Me.nudRoll)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.nudPitch)
        Me.Controls.Add(Me.ucJ)
        Me.Controls.Add(Me.tbYaw)
        Me.Controls.Add(Me.tbThrottle)
        Me.DockAreas = CType((WeifenLuo.WinFormsUI.Docking.DockAreas.Float Or WeifenLuo.WinFormsUI.Docking.DockAreas.Document), WeifenLuo.WinFormsUI.Docking.DockAreas)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Name = "dcJoystick"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Εικονικό Joystick"
        CType(Me.tbThrottle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbYaw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPitch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRoll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudYaw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudThrottle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ucJ As ucJoystick
    Friend WithEvents tbThrottle As System.Windows.Forms.TrackBar
    Friend WithEvents tbYaw As System.Windows.Forms.TrackBar
    Friend WithEvents nudPitch As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents nudRoll As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudYaw As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudThrottle As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkSnapYaw As System.Windows.Forms.CheckBox
    Friend WithEvents chkSnapThrot As System.Windows.Forms.CheckBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Private WithEvents oshInner1 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Private WithEvents OvalShape8 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Private WithEvents OvalShape7 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Private WithEvents OvalShape6 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Private WithEvents OvalShape5 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Private WithEvents oshInner3 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Private WithEvents oshInner4 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Private WithEvents oshInner2 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Private WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
End Class
