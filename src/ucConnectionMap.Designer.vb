<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucConnectionMap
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucConnectionMap))
        Me.picQuad = New System.Windows.Forms.PictureBox()
        Me.picXBee2 = New System.Windows.Forms.PictureBox()
        Me.picWaves2 = New System.Windows.Forms.PictureBox()
        Me.picXBee1 = New System.Windows.Forms.PictureBox()
        Me.picWaves1 = New System.Windows.Forms.PictureBox()
        Me.picPC = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ln3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ln22 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ln12 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ln23 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ln13 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ln21 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ln11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.picInfo1 = New System.Windows.Forms.PictureBox()
        Me.picPort1 = New System.Windows.Forms.PictureBox()
        Me.picInfo2 = New System.Windows.Forms.PictureBox()
        Me.picPort2 = New System.Windows.Forms.PictureBox()
        Me.picLoader = New System.Windows.Forms.PictureBox()
        CType(Me.picQuad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picXBee2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWaves2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picXBee1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWaves1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPort1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInfo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPort2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLoader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picQuad
        '
        Me.picQuad.Image = CType(resources.GetObject("picQuad.Image"), System.Drawing.Image)
        Me.picQuad.Location = New System.Drawing.Point(258, 224)
        Me.picQuad.Margin = New System.Windows.Forms.Padding(0)
        Me.picQuad.Name = "picQuad"
        Me.picQuad.Size = New System.Drawing.Size(QUAD_EDGE_LENGTH, QUAD_EDGE_LENGTH)
        Me.picQuad.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picQuad.TabIndex = 72
        Me.picQuad.TabStop = False
        '
        'picXBee2
        '
        Me.picXBee2.Image = CType(resources.GetObject("picXBee2.Image"), System.Drawing.Image)
        Me.picXBee2.Location = New System.Drawing.Point(239, 15)
        Me.picXBee2.Margin = New System.Windows.Forms.Padding(0)
        Me.picXBee2.Name = "picXBee2"
        Me.picXBee2.Size = New System.Drawing.Size(XBEE_WIDTH, 35)
        Me.picXBee2.TabIndex = 70
        Me.picXBee2.TabStop = False
        '
        'picWaves2
        '
        Me.picWaves2.Image = CType(resources.GetObject("picWaves2.Image"), System.Drawing.Image)
        Me.picWaves2.Location = New System.Drawing.Point(206, 17)
        Me.picWaves2.Margin = New System.Windows.Forms.Padding(0)
        Me.picWaves2.Name = "picWaves2"
        Me.picWaves2.Size = New System.Drawing.Size(WAVES_EDGE_LENGTH, WAVES_EDGE_LENGTH)
        Me.picWaves2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picWaves2.TabIndex = 73
        Me.picWaves2.TabStop = False
        '
        'picXBee1
        '
        Me.picXBee1.Image = CType(resources.GetObject("picXBee1.Image"), System.Drawing.Image)
        Me.picXBee1.Location = New System.Drawing.Point(100, 15)
        Me.picXBee1.Margin = New System.Windows.Forms.Padding(0)
        Me.picXBee1.Name = "picXBee1"
        Me.picXBee1.Size = New System.Drawing.Size(XBEE_WIDTH, 35)
        Me.picXBee1.TabIndex = 69
        Me.picXBee1.TabStop = False
        '
        'picWaves1
        '
        Me.picWaves1.Image = CType(resources.GetObject("picWaves1.Image"), System.Drawing.Image)
        Me.picWaves1.Location = New System.Drawing.Point(131, 17)
        Me.picWaves1.Margin = New System.Windows.Forms.Padding(0)
        Me.picWaves1.Name = "picWaves1"
        Me.picWaves1.Size = New System.Drawing.Size(WAVES_EDGE_LENGTH, WAVES_EDGE_LENGTH)
        Me.picWaves1.TabIndex = 71
        Me.picWaves1.TabStop = False
        '
        'picPC
        '
        Me.picPC.Image = CType(resources.GetObject("picPC.Image"), System.Drawing.Image)
        Me.picPC.Location = New System.Drawing.Point(PC_LEFT_ON_QUAD_MODE, PC_TOP)
        Me.picPC.Name = "picPC"
        Me.picPC.Size = New System.Drawing.Size(PC_WIDTH, PC_HEIGHT)
        Me.picPC.TabIndex = 68
        Me.picPC.TabStop = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.ln3, Me.ln22, Me.ln12, Me.ln23, Me.ln13, Me.ln21, Me.ln11})
        Me.ShapeContainer1.Size = New System.Drawing.Size(327, 281)
        Me.ShapeContainer1.TabIndex = 74
        Me.ShapeContainer1.TabStop = False
        '
        'ln3
        '
        Me.ln3.BorderWidth = 4
        Me.ln3.Enabled = False
        Me.ln3.Name = "ln3"
        Me.ln3.X1 = 51
        Me.ln3.X2 = 225
        Me.ln3.Y1 = 93
        Me.ln3.Y2 = 93
        '
        'ln22
        '
        Me.ln22.BorderWidth = 4
        Me.ln22.Enabled = False
        Me.ln22.Name = "ln22"
        Me.ln22.X1 = 180
        Me.ln22.X2 = 226
        Me.ln22.Y1 = 224
        Me.ln22.Y2 = 224
        '
        'ln12
        '
        Me.ln12.BorderColor = System.Drawing.Color.Red
        Me.ln12.BorderWidth = 4
        Me.ln12.Enabled = False
        Me.ln12.Name = "ln12"
        Me.ln12.X1 = 50
        Me.ln12.X2 = 96
        Me.ln12.Y1 = 224
        Me.ln12.Y2 = 224
        '
        'ln23
        '
        Me.ln23.BorderWidth = 4
        Me.ln23.Enabled = False
        Me.ln23.Name = "ln23"
        Me.ln23.X1 = 225
        Me.ln23.X2 = 225
        Me.ln23.Y1 = 93
        Me.ln23.Y2 = 226
        '
        'ln13
        '
        Me.ln13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ln13.BorderWidth = 4
        Me.ln13.Enabled = False
        Me.ln13.Name = "ln13"
        Me.ln13.X1 = 51
        Me.ln13.X2 = 51
        Me.ln13.Y1 = 90
        Me.ln13.Y2 = 225
        '
        'ln21
        '
        Me.ln21.BorderWidth = 4
        Me.ln21.Enabled = False
        Me.ln21.Name = "ln21"
        Me.ln21.X1 = 181
        Me.ln21.X2 = 181
        Me.ln21.Y1 = 195
        Me.ln21.Y2 = 225
        '
        'ln11
        '
        Me.ln11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ln11.BorderWidth = 4
        Me.ln11.Enabled = False
        Me.ln11.Name = "ln11"
        Me.ln11.X1 = 95
        Me.ln11.X2 = 95
        Me.ln11.Y1 = 195
        Me.ln11.Y2 = 225
        '
        'picInfo1
        '
        Me.picInfo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.picInfo1.Image = CType(resources.GetObject("picInfo1.Image"), System.Drawing.Image)
        Me.picInfo1.Location = New System.Drawing.Point(26, 149)
        Me.picInfo1.Name = "picInfo1"
        Me.picInfo1.Size = New System.Drawing.Size(16, 16)
        Me.picInfo1.TabIndex = 75
        Me.picInfo1.TabStop = False
        '
        'picPort1
        '
        Me.picPort1.Image = CType(resources.GetObject("picPort1.Image"), System.Drawing.Image)
        Me.picPort1.Location = New System.Drawing.Point(7, 3)
        Me.picPort1.Name = "picPort1"
        Me.picPort1.Size = New System.Drawing.Size(50, 22)
        Me.picPort1.TabIndex = 77
        Me.picPort1.TabStop = False
        '
        'picInfo2
        '
        Me.picInfo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.picInfo2.Image = CType(resources.GetObject("picInfo2.Image"), System.Drawing.Image)
        Me.picInfo2.Location = New System.Drawing.Point(235, 149)
        Me.picInfo2.Name = "picInfo2"
        Me.picInfo2.Size = New System.Drawing.Size(16, 16)
        Me.picInfo2.TabIndex = 78
        Me.picInfo2.TabStop = False
        '
        'picPort2
        '
        Me.picPort2.Image = CType(resources.GetObject("picPort2.Image"), System.Drawing.Image)
        Me.picPort2.Location = New System.Drawing.Point(7, 28)
        Me.picPort2.Name = "picPort2"
        Me.picPort2.Size = New System.Drawing.Size(50, 22)
        Me.picPort2.TabIndex = 79
        Me.picPort2.TabStop = False
        '
        'picLoader
        '
        Me.picLoader.Image = CType(resources.GetObject("picLoader.Image"), System.Drawing.Image)
        Me.picLoader.Location = New System.Drawing.Point(26, 246)
        Me.picLoader.Name = "picLoader"
        Me.picLoader.Size = New System.Drawing.Size(58, 20)
        Me.picLoader.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLoader.TabIndex = 80
        Me.picLoader.TabStop = False
        Me.picLoader.Visible = False
        '
        'ucConnectionMap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.picLoader)
        Me.Controls.Add(Me.picPort2)
        Me.Controls.Add(Me.picInfo2)
        Me.Controls.Add(Me.picPort1)
        Me.Controls.Add(Me.picInfo1)
        Me.Controls.Add(Me.picPC)
        Me.Controls.Add(Me.picXBee1)
        Me.Controls.Add(Me.picXBee2)
        Me.Controls.Add(Me.picWaves2)
        Me.Controls.Add(Me.picWaves1)
        Me.Controls.Add(Me.picQuad)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Name = "ucConnectionMap"
        Me.Size = New System.Drawing.Size(327, 281)
        CType(Me.picQuad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picXBee2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWaves2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picXBee1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWaves1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPort1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInfo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPort2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLoader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picQuad As System.Windows.Forms.PictureBox
    Friend WithEvents picXBee2 As System.Windows.Forms.PictureBox
    Friend WithEvents picWaves2 As System.Windows.Forms.PictureBox
    Friend WithEvents picXBee1 As System.Windows.Forms.PictureBox
    Friend WithEvents picWaves1 As System.Windows.Forms.PictureBox
    Friend WithEvents picPC As System.Windows.Forms.PictureBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ln11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ln21 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ln22 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ln12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ln23 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ln13 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents picInfo1 As System.Windows.Forms.PictureBox
    Friend WithEvents ln3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents picPort1 As System.Windows.Forms.PictureBox
    Friend WithEvents picInfo2 As System.Windows.Forms.PictureBox
    Friend WithEvents picPort2 As System.Windows.Forms.PictureBox
    Friend WithEvents picLoader As System.Windows.Forms.PictureBox

End Class
