<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgOptions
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
        Me.components = New System.ComponentModel.Container()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Joystick", "JOYSTICK")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("EWFA", "JOYSTICK")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgOptions))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iml32 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnMakeDefault = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbProfiles = New System.Windows.Forms.ComboBox()
        Me.pnlAxes = New System.Windows.Forms.Panel()
        Me.lblAxX = New System.Windows.Forms.Label()
        Me.cmbAxX = New System.Windows.Forms.ComboBox()
        Me.cmbAxV = New System.Windows.Forms.ComboBox()
        Me.lblAxY = New System.Windows.Forms.Label()
        Me.lblAxV = New System.Windows.Forms.Label()
        Me.cmbAxY = New System.Windows.Forms.ComboBox()
        Me.cmbAxU = New System.Windows.Forms.ComboBox()
        Me.lblAxZ = New System.Windows.Forms.Label()
        Me.lblAxU = New System.Windows.Forms.Label()
        Me.cmbAxZ = New System.Windows.Forms.ComboBox()
        Me.cmbAxR = New System.Windows.Forms.ComboBox()
        Me.lblAxR = New System.Windows.Forms.Label()
        Me.lblJoyButtonsCaption = New System.Windows.Forms.Label()
        Me.lvButtonCombos = New System.Windows.Forms.ListView()
        Me.clhAction = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clhCombination = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblJoyButtons = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.pnlAxes.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.HideSelection = False
        ListViewItem1.StateImageIndex = 0
        ListViewItem2.StateImageIndex = 0
        Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2})
        Me.ListView1.LargeImageList = Me.iml32
        Me.ListView1.Location = New System.Drawing.Point(12, 12)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(127, 365)
        Me.ListView1.SmallImageList = Me.iml32
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 123
        '
        'iml32
        '
        Me.iml32.ImageStream = CType(resources.GetObject("iml32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.iml32.TransparentColor = System.Drawing.Color.Transparent
        Me.iml32.Images.SetKeyName(0, "JOYSTICK")
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.btnMakeDefault)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmbProfiles)
        Me.Panel1.Controls.Add(Me.pnlAxes)
        Me.Panel1.Controls.Add(Me.lblJoyButtonsCaption)
        Me.Panel1.Controls.Add(Me.lvButtonCombos)
        Me.Panel1.Controls.Add(Me.lblJoyButtons)
        Me.Panel1.Location = New System.Drawing.Point(145, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(496, 365)
        Me.Panel1.TabIndex = 1
        '
        'btnMakeDefault
        '
        Me.btnMakeDefault.Location = New System.Drawing.Point(317, 14)
        Me.btnMakeDefault.Name = "btnMakeDefault"
        Me.btnMakeDefault.Size = New System.Drawing.Size(139, 23)
        Me.btnMakeDefault.TabIndex = 22
        Me.btnMakeDefault.Text = "Ορισμός ως Προεπιλογή"
        Me.btnMakeDefault.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(228, 14)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(83, 23)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "Αποθήκευση"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Προφίλ:"
        '
        'cmbProfiles
        '
        Me.cmbProfiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProfiles.FormattingEnabled = True
        Me.cmbProfiles.Location = New System.Drawing.Point(6, 16)
        Me.cmbProfiles.Name = "cmbProfiles"
        Me.cmbProfiles.Size = New System.Drawing.Size(216, 21)
        Me.cmbProfiles.TabIndex = 18
        '
        'pnlAxes
        '
        Me.pnlAxes.Controls.Add(Me.lblAxX)
        Me.pnlAxes.Controls.Add(Me.cmbAxX)
        Me.pnlAxes.Controls.Add(Me.cmbAxV)
        Me.pnlAxes.Controls.Add(Me.lblAxY)
        Me.pnlAxes.Controls.Add(Me.lblAxV)
        Me.pnlAxes.Controls.Add(Me.cmbAxY)
        Me.pnlAxes.Controls.Add(Me.cmbAxU)
        Me.pnlAxes.Controls.Add(Me.lblAxZ)
        Me.pnlAxes.Controls.Add(Me.lblAxU)
        Me.pnlAxes.Controls.Add(Me.cmbAxZ)
        Me.pnlAxes.Controls.Add(Me.cmbAxR)
        Me.pnlAxes.Controls.Add(Me.lblAxR)
        Me.pnlAxes.Location = New System.Drawing.Point(326, 157)
        Me.pnlAxes.Name = "pnlAxes"
        Me.pnlAxes.Size = New System.Drawing.Size(156, 168)
        Me.pnlAxes.TabIndex = 17
        '
        'lblAxX
        '
        Me.lblAxX.AutoSize = True
        Me.lblAxX.Location = New System.Drawing.Point(3, 9)
        Me.lblAxX.Name = "lblAxX"
        Me.lblAxX.Size = New System.Drawing.Size(81, 13)
        Me.lblAxX.TabIndex = 2
        Me.lblAxX.Text = "Χ Άξονας: -100"
        '
        'cmbAxX
        '
        Me.cmbAxX.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAxX.FormattingEnabled = True
        Me.cmbAxX.Items.AddRange(New Object() {"---", "Pitch", "Roll", "Yaw", "Throttle"})
        Me.cmbAxX.Location = New System.Drawing.Point(90, 6)
        Me.cmbAxX.Name = "cmbAxX"
        Me.cmbAxX.Size = New System.Drawing.Size(61, 21)
        Me.cmbAxX.TabIndex = 5
        '
        'cmbAxV
        '
        Me.cmbAxV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAxV.FormattingEnabled = True
        Me.cmbAxV.Items.AddRange(New Object() {"---", "Pitch", "Roll", "Yaw", "Throttle"})
        Me.cmbAxV.Location = New System.Drawing.Point(90, 141)
        Me.cmbAxV.Name = "cmbAxV"
        Me.cmbAxV.Size = New System.Drawing.Size(61, 21)
        Me.cmbAxV.TabIndex = 15
        '
        'lblAxY
        '
        Me.lblAxY.AutoSize = True
        Me.lblAxY.Location = New System.Drawing.Point(3, 36)
        Me.lblAxY.Name = "lblAxY"
        Me.lblAxY.Size = New System.Drawing.Size(81, 13)
        Me.lblAxY.TabIndex = 6
        Me.lblAxY.Text = "Y Άξονας: -100"
        '
        'lblAxV
        '
        Me.lblAxV.AutoSize = True
        Me.lblAxV.Location = New System.Drawing.Point(3, 144)
        Me.lblAxV.Name = "lblAxV"
        Me.lblAxV.Size = New System.Drawing.Size(81, 13)
        Me.lblAxV.TabIndex = 14
        Me.lblAxV.Text = "V Άξονας: -100"
        '
        'cmbAxY
        '
        Me.cmbAxY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAxY.FormattingEnabled = True
        Me.cmbAxY.Items.AddRange(New Object() {"---", "Pitch", "Roll", "Yaw", "Throttle"})
        Me.cmbAxY.Location = New System.Drawing.Point(90, 33)
        Me.cmbAxY.Name = "cmbAxY"
        Me.cmbAxY.Size = New System.Drawing.Size(61, 21)
        Me.cmbAxY.TabIndex = 7
        '
        'cmbAxU
        '
        Me.cmbAxU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAxU.FormattingEnabled = True
        Me.cmbAxU.Items.AddRange(New Object() {"---", "Pitch", "Roll", "Yaw", "Throttle"})
        Me.cmbAxU.Location = New System.Drawing.Point(90, 114)
        Me.cmbAxU.Name = "cmbAxU"
        Me.cmbAxU.Size = New System.Drawing.Size(61, 21)
        Me.cmbAxU.TabIndex = 13
        '
        'lblAxZ
        '
        Me.lblAxZ.AutoSize = True
        Me.lblAxZ.Location = New System.Drawing.Point(3, 63)
        Me.lblAxZ.Name = "lblAxZ"
        Me.lblAxZ.Size = New System.Drawing.Size(81, 13)
        Me.lblAxZ.TabIndex = 8
        Me.lblAxZ.Text = "Z Άξονας: -100"
        '
        'lblAxU
        '
        Me.lblAxU.AutoSize = True
        Me.lblAxU.Location = New System.Drawing.Point(3, 117)
        Me.lblAxU.Name = "lblAxU"
        Me.lblAxU.Size = New System.Drawing.Size(82, 13)
        Me.lblAxU.TabIndex = 12
        Me.lblAxU.Text = "U Άξονας: -100"
        '
        'cmbAxZ
        '
        Me.cmbAxZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAxZ.FormattingEnabled = True
        Me.cmbAxZ.Items.AddRange(New Object() {"---", "Pitch", "Roll", "Yaw", "Throttle"})
        Me.cmbAxZ.Location = New System.Drawing.Point(90, 60)
        Me.cmbAxZ.Name = "cmbAxZ"
        Me.cmbAxZ.Size = New System.Drawing.Size(61, 21)
        Me.cmbAxZ.TabIndex = 9
        '
        'cmbAxR
        '
        Me.cmbAxR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAxR.FormattingEnabled = True
        Me.cmbAxR.Items.AddRange(New Object() {"---", "Pitch", "Roll", "Yaw", "Throttle"})
        Me.cmbAxR.Location = New System.Drawing.Point(90, 87)
        Me.cmbAxR.Name = "cmbAxR"
        Me.cmbAxR.Size = New System.Drawing.Size(61, 21)
        Me.cmbAxR.TabIndex = 11
        '
        'lblAxR
        '
        Me.lblAxR.AutoSize = True
        Me.lblAxR.Location = New System.Drawing.Point(3, 90)
        Me.lblAxR.Name = "lblAxR"
        Me.lblAxR.Size = New System.Drawing.Size(82, 13)
        Me.lblAxR.TabIndex = 10
        Me.lblAxR.Text = "R Άξονας: -100"
        '
        'lblJoyButtonsCaption
        '
        Me.lblJoyButtonsCaption.AutoSize = True
        Me.lblJoyButtonsCaption.Location = New System.Drawing.Point(3, 65)
        Me.lblJoyButtonsCaption.Name = "lblJoyButtonsCaption"
        Me.lblJoyButtonsCaption.Size = New System.Drawing.Size(103, 13)
        Me.lblJoyButtonsCaption.TabIndex = 16
        Me.lblJoyButtonsCaption.Text = "Πατημένα κουμπιά:"
        '
        'lvButtonCombos
        '
        Me.lvButtonCombos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clhAction, Me.clhCombination})
        Me.lvButtonCombos.FullRowSelect = True
        Me.lvButtonCombos.GridLines = True
        Me.lvButtonCombos.Location = New System.Drawing.Point(6, 132)
        Me.lvButtonCombos.MultiSelect = False
        Me.lvButtonCombos.Name = "lvButtonCombos"
        Me.lvButtonCombos.Size = New System.Drawing.Size(305, 230)
        Me.lvButtonCombos.TabIndex = 3
        Me.lvButtonCombos.UseCompatibleStateImageBehavior = False
        Me.lvButtonCombos.View = System.Windows.Forms.View.Details
        '
        'clhAction
        '
        Me.clhAction.Text = "Ενέργεια:"
        Me.clhAction.Width = 82
        '
        'clhCombination
        '
        Me.clhCombination.Text = "Συνδυασμός:"
        Me.clhCombination.Width = 87
        '
        'lblJoyButtons
        '
        Me.lblJoyButtons.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblJoyButtons.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblJoyButtons.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblJoyButtons.Location = New System.Drawing.Point(3, 78)
        Me.lblJoyButtons.Name = "lblJoyButtons"
        Me.lblJoyButtons.Size = New System.Drawing.Size(308, 41)
        Me.lblJoyButtons.TabIndex = 0
        Me.lblJoyButtons.Text = "---"
        Me.lblJoyButtons.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(485, 383)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Αχρείαστα"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(566, 383)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "προς το παρόν"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'dlgOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 420)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ListView1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgOptions"
        Me.Text = "Επιλογές"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlAxes.ResumeLayout(False)
        Me.pnlAxes.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents iml32 As System.Windows.Forms.ImageList
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblJoyButtons As System.Windows.Forms.Label
    Friend WithEvents lvButtonCombos As System.Windows.Forms.ListView
    Friend WithEvents clhAction As System.Windows.Forms.ColumnHeader
    Friend WithEvents clhCombination As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblAxX As System.Windows.Forms.Label
    Friend WithEvents cmbAxX As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAxV As System.Windows.Forms.ComboBox
    Friend WithEvents lblAxV As System.Windows.Forms.Label
    Friend WithEvents cmbAxU As System.Windows.Forms.ComboBox
    Friend WithEvents lblAxU As System.Windows.Forms.Label
    Friend WithEvents cmbAxR As System.Windows.Forms.ComboBox
    Friend WithEvents lblAxR As System.Windows.Forms.Label
    Friend WithEvents cmbAxZ As System.Windows.Forms.ComboBox
    Friend WithEvents lblAxZ As System.Windows.Forms.Label
    Friend WithEvents cmbAxY As System.Windows.Forms.ComboBox
    Friend WithEvents lblAxY As System.Windows.Forms.Label
    Friend WithEvents lblJoyButtonsCaption As System.Windows.Forms.Label
    Friend WithEvents pnlAxes As System.Windows.Forms.Panel
    Friend WithEvents cmbProfiles As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnMakeDefault As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
