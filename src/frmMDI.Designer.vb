<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMDI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDI))
        Dim DockPanelSkin1 As WeifenLuo.WinFormsUI.Docking.DockPanelSkin = New WeifenLuo.WinFormsUI.Docking.DockPanelSkin()
        Dim AutoHideStripSkin1 As WeifenLuo.WinFormsUI.Docking.AutoHideStripSkin = New WeifenLuo.WinFormsUI.Docking.AutoHideStripSkin()
        Dim DockPanelGradient1 As WeifenLuo.WinFormsUI.Docking.DockPanelGradient = New WeifenLuo.WinFormsUI.Docking.DockPanelGradient()
        Dim TabGradient1 As WeifenLuo.WinFormsUI.Docking.TabGradient = New WeifenLuo.WinFormsUI.Docking.TabGradient()
        Dim DockPaneStripSkin1 As WeifenLuo.WinFormsUI.Docking.DockPaneStripSkin = New WeifenLuo.WinFormsUI.Docking.DockPaneStripSkin()
        Dim DockPaneStripGradient1 As WeifenLuo.WinFormsUI.Docking.DockPaneStripGradient = New WeifenLuo.WinFormsUI.Docking.DockPaneStripGradient()
        Dim TabGradient2 As WeifenLuo.WinFormsUI.Docking.TabGradient = New WeifenLuo.WinFormsUI.Docking.TabGradient()
        Dim DockPanelGradient2 As WeifenLuo.WinFormsUI.Docking.DockPanelGradient = New WeifenLuo.WinFormsUI.Docking.DockPanelGradient()
        Dim TabGradient3 As WeifenLuo.WinFormsUI.Docking.TabGradient = New WeifenLuo.WinFormsUI.Docking.TabGradient()
        Dim DockPaneStripToolWindowGradient1 As WeifenLuo.WinFormsUI.Docking.DockPaneStripToolWindowGradient = New WeifenLuo.WinFormsUI.Docking.DockPaneStripToolWindowGradient()
        Dim TabGradient4 As WeifenLuo.WinFormsUI.Docking.TabGradient = New WeifenLuo.WinFormsUI.Docking.TabGradient()
        Dim TabGradient5 As WeifenLuo.WinFormsUI.Docking.TabGradient = New WeifenLuo.WinFormsUI.Docking.TabGradient()
        Dim DockPanelGradient3 As WeifenLuo.WinFormsUI.Docking.DockPanelGradient = New WeifenLuo.WinFormsUI.Docking.DockPanelGradient()
        Dim TabGradient6 As WeifenLuo.WinFormsUI.Docking.TabGradient = New WeifenLuo.WinFormsUI.Docking.TabGradient()
        Dim TabGradient7 As WeifenLuo.WinFormsUI.Docking.TabGradient = New WeifenLuo.WinFormsUI.Docking.TabGradient()
        Me.mnuMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuMenuRemote = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemoteVJoystick = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssRemote1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRemoteReset = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMenuWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindowVQuad = New System.Windows.Forms.ToolStripMenuItem()
        Me.spWindow1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWindowLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindowPRYT = New System.Windows.Forms.ToolStripMenuItem()
        Me.spWindow2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWindowOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConnQuad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConnTransmitter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ssMain = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sslPINGOut = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sslPINGIn = New System.Windows.Forms.ToolStripStatusLabel()
        Me.timPing = New System.Windows.Forms.Timer(Me.components)
        Me.timPingInOff = New System.Windows.Forms.Timer(Me.components)
        Me.timPingOutOff = New System.Windows.Forms.Timer(Me.components)
        Me.timPRPush = New System.Windows.Forms.Timer(Me.components)
        Me.timTPush = New System.Windows.Forms.Timer(Me.components)
        Me.timYPush = New System.Windows.Forms.Timer(Me.components)
        Me.dpMain = New WeifenLuo.WinFormsUI.Docking.DockPanel()
        Me.mnuMenu.SuspendLayout()
        Me.ssMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMenu
        '
        Me.mnuMenu.BackColor = System.Drawing.SystemColors.Control
        Me.mnuMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMenuRemote, Me.mnuMenuWindow, Me.mnuConnQuad, Me.mnuConnTransmitter, Me.mnuHelp})
        Me.mnuMenu.Location = New System.Drawing.Point(0, 0)
        Me.mnuMenu.Name = "mnuMenu"
        Me.mnuMenu.Size = New System.Drawing.Size(763, 24)
        Me.mnuMenu.TabIndex = 5
        Me.mnuMenu.Text = "MenuStrip1"
        '
        'mnuMenuRemote
        '
        Me.mnuMenuRemote.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRemoteVJoystick, Me.tssRemote1, Me.mnuRemoteReset})
        Me.mnuMenuRemote.Name = "mnuMenuRemote"
        Me.mnuMenuRemote.ShowShortcutKeys = False
        Me.mnuMenuRemote.Size = New System.Drawing.Size(95, 20)
        Me.mnuMenuRemote.Text = "&Τηλεχειρισμός"
        '
        'mnuRemoteVJoystick
        '
        Me.mnuRemoteVJoystick.Image = CType(resources.GetObject("mnuRemoteVJoystick.Image"), System.Drawing.Image)
        Me.mnuRemoteVJoystick.Name = "mnuRemoteVJoystick"
        Me.mnuRemoteVJoystick.Size = New System.Drawing.Size(193, 22)
        Me.mnuRemoteVJoystick.Text = "Εικονικό Joystick"
        '
        'tssRemote1
        '
        Me.tssRemote1.Name = "tssRemote1"
        Me.tssRemote1.Size = New System.Drawing.Size(190, 6)
        '
        'mnuRemoteReset
        '
        Me.mnuRemoteReset.Image = CType(resources.GetObject("mnuRemoteReset.Image"), System.Drawing.Image)
        Me.mnuRemoteReset.Name = "mnuRemoteReset"
        Me.mnuRemoteReset.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuRemoteReset.Size = New System.Drawing.Size(193, 22)
        Me.mnuRemoteReset.Text = "Επαναφορά όλων!"
        '
        'mnuMenuWindow
        '
        Me.mnuMenuWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWindowLog, Me.mnuWindowPRYT, Me.spWindow1, Me.mnuWindowVQuad, Me.spWindow2, Me.mnuWindowOptions})
        Me.mnuMenuWindow.Name = "mnuMenuWindow"
        Me.mnuMenuWindow.Size = New System.Drawing.Size(77, 20)
        Me.mnuMenuWindow.Text = "&Παράθυρο"
        '
        'mnuWindowVQuad
        '
        Me.mnuWindowVQuad.Image = CType(resources.GetObject("mnuWindowVQuad.Image"), System.Drawing.Image)
        Me.mnuWindowVQuad.Name = "mnuWindowVQuad"
        Me.mnuWindowVQuad.Size = New System.Drawing.Size(184, 22)
        Me.mnuWindowVQuad.Text = "Εικονικό Quadcopter"
        '
        'spWindow1
        '
        Me.spWindow1.Name = "spWindow1"
        Me.spWindow1.Size = New System.Drawing.Size(181, 6)
        '
        'mnuWindowLog
        '
        Me.mnuWindowLog.Image = CType(resources.GetObject("mnuWindowLog.Image"), System.Drawing.Image)
        Me.mnuWindowLog.Name = "mnuWindowLog"
        Me.mnuWindowLog.Size = New System.Drawing.Size(184, 22)
        Me.mnuWindowLog.Text = "Καταγραφέας"
        '
        'mnuWindowPRYT
        '
        Me.mnuWindowPRYT.Image = CType(resources.GetObject("mnuWindowPRYT.Image"), System.Drawing.Image)
        Me.mnuWindowPRYT.Name = "mnuWindowPRYT"
        Me.mnuWindowPRYT.Size = New System.Drawing.Size(184, 22)
        Me.mnuWindowPRYT.Text = "Πακέτα ελέγχου"
        '
        'spWindow2
        '
        Me.spWindow2.Name = "spWindow2"
        Me.spWindow2.Size = New System.Drawing.Size(181, 6)
        '
        'mnuWindowOptions
        '
        Me.mnuWindowOptions.Name = "mnuWindowOptions"
        Me.mnuWindowOptions.Size = New System.Drawing.Size(184, 22)
        Me.mnuWindowOptions.Text = "Επιλογές"
        '
        'mnuConnQuad
        '
        Me.mnuConnQuad.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuConnQuad.Image = CType(resources.GetObject("mnuConnQuad.Image"), System.Drawing.Image)
        Me.mnuConnQuad.Name = "mnuConnQuad"
        Me.mnuConnQuad.Size = New System.Drawing.Size(95, 20)
        Me.mnuConnQuad.Text = "Απουσιάζει"
        '
        'mnuConnTransmitter
        '
        Me.mnuConnTransmitter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuConnTransmitter.BackColor = System.Drawing.SystemColors.Control
        Me.mnuConnTransmitter.Image = CType(resources.GetObject("mnuConnTransmitter.Image"), System.Drawing.Image)
        Me.mnuConnTransmitter.Name = "mnuConnTransmitter"
        Me.mnuConnTransmitter.Size = New System.Drawing.Size(95, 20)
        Me.mnuConnTransmitter.Text = "Απουσιάζει"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(62, 20)
        Me.mnuHelp.Text = "Βοήθεια"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(152, 22)
        Me.mnuHelpAbout.Text = "Σχετικά..."
        '
        'ssMain
        '
        Me.ssMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.sslPINGOut, Me.sslPINGIn})
        Me.ssMain.Location = New System.Drawing.Point(0, 359)
        Me.ssMain.Name = "ssMain"
        Me.ssMain.Size = New System.Drawing.Size(763, 22)
        Me.ssMain.TabIndex = 7
        Me.ssMain.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(622, 17)
        Me.ToolStripStatusLabel3.Spring = True
        '
        'sslPINGOut
        '
        Me.sslPINGOut.BackColor = System.Drawing.SystemColors.Control
        Me.sslPINGOut.Image = CType(resources.GetObject("sslPINGOut.Image"), System.Drawing.Image)
        Me.sslPINGOut.Name = "sslPINGOut"
        Me.sslPINGOut.Size = New System.Drawing.Size(77, 17)
        Me.sslPINGOut.Text = "PING OUT"
        '
        'sslPINGIn
        '
        Me.sslPINGIn.Name = "sslPINGIn"
        Me.sslPINGIn.Size = New System.Drawing.Size(49, 17)
        Me.sslPINGIn.Text = "PING IN"
        '
        'timPingInOff
        '
        Me.timPingInOff.Interval = 150
        '
        'timPingOutOff
        '
        Me.timPingOutOff.Interval = 150
        '
        'timPRPush
        '
        Me.timPRPush.Interval = 50
        '
        'timTPush
        '
        Me.timTPush.Interval = 50
        '
        'timYPush
        '
        Me.timYPush.Interval = 50
        '
        'dpMain
        '
        Me.dpMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dpMain.BackgroundImage = CType(resources.GetObject("dpMain.BackgroundImage"), System.Drawing.Image)
        Me.dpMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.dpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dpMain.Location = New System.Drawing.Point(0, 24)
        Me.dpMain.Name = "dpMain"
        Me.dpMain.ShowDocumentIcon = True
        Me.dpMain.Size = New System.Drawing.Size(763, 335)
        DockPanelGradient1.EndColor = System.Drawing.SystemColors.ControlLight
        DockPanelGradient1.StartColor = System.Drawing.SystemColors.ControlLight
        AutoHideStripSkin1.DockStripGradient = DockPanelGradient1
        TabGradient1.EndColor = System.Drawing.SystemColors.Control
        TabGradient1.StartColor = System.Drawing.SystemColors.Control
        TabGradient1.TextColor = System.Drawing.SystemColors.ControlDarkDark
        AutoHideStripSkin1.TabGradient = TabGradient1
        AutoHideStripSkin1.TextFont = New System.Drawing.Font("Segoe UI", 9.0!)
        DockPanelSkin1.AutoHideStripSkin = AutoHideStripSkin1
        TabGradient2.EndColor = System.Drawing.SystemColors.ControlLightLight
        TabGradient2.StartColor = System.Drawing.SystemColors.ControlLightLight
        TabGradient2.TextColor = System.Drawing.SystemColors.ControlText
        DockPaneStripGradient1.ActiveTabGradient = TabGradient2
        DockPanelGradient2.EndColor = System.Drawing.SystemColors.Control
        DockPanelGradient2.StartColor = System.Drawing.SystemColors.Control
        DockPaneStripGradient1.DockStripGradient = DockPanelGradient2
        TabGradient3.EndColor = System.Drawing.SystemColors.ControlLight
        TabGradient3.StartColor = System.Drawing.SystemColors.ControlLight
        TabGradient3.TextColor = System.Drawing.SystemColors.ControlText
        DockPaneStripGradient1.InactiveTabGradient = TabGradient3
        DockPaneStripSkin1.DocumentGradient = DockPaneStripGradient1
        DockPaneStripSkin1.TextFont = New System.Drawing.Font("Segoe UI", 9.0!)
        TabGradient4.EndColor = System.Drawing.SystemColors.ActiveCaption
        TabGradient4.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        TabGradient4.StartColor = System.Drawing.SystemColors.GradientActiveCaption
        TabGradient4.TextColor = System.Drawing.SystemColors.ActiveCaptionText
        DockPaneStripToolWindowGradient1.ActiveCaptionGradient = TabGradient4
        TabGradient5.EndColor = System.Drawing.SystemColors.Control
        TabGradient5.StartColor = System.Drawing.SystemColors.Control
        TabGradient5.TextColor = System.Drawing.SystemColors.ControlText
        DockPaneStripToolWindowGradient1.ActiveTabGradient = TabGradient5
        DockPanelGradient3.EndColor = System.Drawing.SystemColors.ControlLight
        DockPanelGradient3.StartColor = System.Drawing.SystemColors.ControlLight
        DockPaneStripToolWindowGradient1.DockStripGradient = DockPanelGradient3
        TabGradient6.EndColor = System.Drawing.SystemColors.InactiveCaption
        TabGradient6.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        TabGradient6.StartColor = System.Drawing.SystemColors.GradientInactiveCaption
        TabGradient6.TextColor = System.Drawing.SystemColors.InactiveCaptionText
        DockPaneStripToolWindowGradient1.InactiveCaptionGradient = TabGradient6
        TabGradient7.EndColor = System.Drawing.Color.Transparent
        TabGradient7.StartColor = System.Drawing.Color.Transparent
        TabGradient7.TextColor = System.Drawing.SystemColors.ControlDarkDark
        DockPaneStripToolWindowGradient1.InactiveTabGradient = TabGradient7
        DockPaneStripSkin1.ToolWindowGradient = DockPaneStripToolWindowGradient1
        DockPanelSkin1.DockPaneStripSkin = DockPaneStripSkin1
        Me.dpMain.Theme = New WeifenLuo.WinFormsUI.Docking.SkinTheme(DockPanelSkin1)
        Me.dpMain.TabIndex = 3
        '
        'frmMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(763, 381)
        Me.Controls.Add(Me.dpMain)
        Me.Controls.Add(Me.mnuMenu)
        Me.Controls.Add(Me.ssMain)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnuMenu
        Me.Name = "frmMDI"
        Me.Text = "QCC - Version 0.2.5.0 Alpha"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuMenu.ResumeLayout(False)
        Me.mnuMenu.PerformLayout()
        Me.ssMain.ResumeLayout(False)
        Me.ssMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dpMain As WeifenLuo.WinFormsUI.Docking.DockPanel
    Friend WithEvents mnuMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuMenuWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWindowLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWindowPRYT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConnQuad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ssMain As System.Windows.Forms.StatusStrip
    Friend WithEvents sslPINGOut As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents timPing As System.Windows.Forms.Timer
    Friend WithEvents timPingInOff As System.Windows.Forms.Timer
    Friend WithEvents timPingOutOff As System.Windows.Forms.Timer
    Friend WithEvents timPRPush As System.Windows.Forms.Timer
    Friend WithEvents timTPush As System.Windows.Forms.Timer
    Friend WithEvents timYPush As System.Windows.Forms.Timer
    Friend WithEvents mnuMenuRemote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemoteReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemoteVJoystick As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssRemote1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConnTransmitter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents spWindow1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuWindowVQuad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sslPINGIn As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents spWindow2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuWindowOptions As System.Windows.Forms.ToolStripMenuItem
End Class
