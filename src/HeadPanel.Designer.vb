<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HeadPanel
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
        Me.MyPanel1 = New MyControls.MyPanel()
        Me.imbClose = New MyControls.ImageButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tmrFreeze = New System.Windows.Forms.Timer(Me.components)
        Me.knbPan = New MyControls.Knob()
        Me.knbTilt = New MyControls.Knob()
        Me.knbPanOffset = New MyControls.Knob()
        Me.knbTiltOffset = New MyControls.Knob()
        Me.MyPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyPanel1
        '
        Me.MyPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.MyPanel1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.MyPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MyPanel1.BlendFactor = 1.0!
        Me.MyPanel1.BlendPosition = 0.5!
        Me.MyPanel1.Controls.Add(Me.imbClose)
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel1.ForeColor = System.Drawing.Color.White
        Me.MyPanel1.GradientMode = MyControls.LinearGradientMode.Vertical
        Me.MyPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.PreventMouseWheelScroll = False
        Me.MyPanel1.Size = New System.Drawing.Size(659, 22)
        Me.MyPanel1.TabIndex = 15
        Me.MyPanel1.Text = "Head"
        Me.MyPanel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel1.TextMarginHorizontal = CType(4, Byte)
        Me.MyPanel1.TextMarginVertical = CType(0, Byte)
        '
        'imbClose
        '
        Me.imbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imbClose.HoverImage = My.Resources.Resources.x_hover
        Me.imbClose.Image = My.Resources.Resources.x
        Me.imbClose.IsBackgroungTransparent = True
        Me.imbClose.Location = New System.Drawing.Point(639, 3)
        Me.imbClose.Name = "imbClose"
        Me.imbClose.PressedImage = My.Resources.Resources.x_pressed
        Me.imbClose.Size = New System.Drawing.Size(16, 16)
        Me.imbClose.TabIndex = 10
        Me.imbClose.Text = "ImageButton1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(481, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "Tilt Offset"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(308, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "Pan Offset"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(295, 29)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1, 33)
        Me.Panel3.TabIndex = 61
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(148, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "Tilt"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Pan"
        '
        'tmrFreeze
        '
        Me.tmrFreeze.Interval = 3000
        '
        'knbPan
        '
        Me.knbPan.Enabled = False
        Me.knbPan.Location = New System.Drawing.Point(32, 38)
        Me.knbPan.Loop = False
        Me.knbPan.Max = 360R
        Me.knbPan.Min = 0R
        Me.knbPan.Name = "knbPan"
        Me.knbPan.PixelSensitivity = CType(1, Byte)
        Me.knbPan.Size = New System.Drawing.Size(106, 16)
        Me.knbPan.Step = 0.1R
        Me.knbPan.TabIndex = 68
        Me.knbPan.Text = "Knob1"
        Me.knbPan.Value = 0R
        Me.knbPan.WheelAxe = MyControls.Knob.Orientation.Horizontal
        '
        'knbTilt
        '
        Me.knbTilt.Enabled = False
        Me.knbTilt.Location = New System.Drawing.Point(169, 38)
        Me.knbTilt.Loop = False
        Me.knbTilt.Max = 90R
        Me.knbTilt.Min = -90R
        Me.knbTilt.Name = "knbTilt"
        Me.knbTilt.PixelSensitivity = CType(1, Byte)
        Me.knbTilt.Size = New System.Drawing.Size(110, 16)
        Me.knbTilt.Step = 0.1R
        Me.knbTilt.TabIndex = 69
        Me.knbTilt.Text = "Knob2"
        Me.knbTilt.Value = 0R
        Me.knbTilt.WheelAxe = MyControls.Knob.Orientation.Horizontal
        '
        'knbPanOffset
        '
        Me.knbPanOffset.Location = New System.Drawing.Point(365, 38)
        Me.knbPanOffset.Loop = False
        Me.knbPanOffset.Max = 180R
        Me.knbPanOffset.Min = -180R
        Me.knbPanOffset.Name = "knbPanOffset"
        Me.knbPanOffset.PixelSensitivity = CType(1, Byte)
        Me.knbPanOffset.Size = New System.Drawing.Size(110, 16)
        Me.knbPanOffset.Step = 0.1R
        Me.knbPanOffset.TabIndex = 70
        Me.knbPanOffset.Text = "Knob2"
        Me.knbPanOffset.Value = 0R
        Me.knbPanOffset.WheelAxe = MyControls.Knob.Orientation.Horizontal
        '
        'knbTiltOffset
        '
        Me.knbTiltOffset.Location = New System.Drawing.Point(533, 38)
        Me.knbTiltOffset.Loop = False
        Me.knbTiltOffset.Max = 90R
        Me.knbTiltOffset.Min = -90R
        Me.knbTiltOffset.Name = "knbTiltOffset"
        Me.knbTiltOffset.PixelSensitivity = CType(1, Byte)
        Me.knbTiltOffset.Size = New System.Drawing.Size(110, 16)
        Me.knbTiltOffset.Step = 0.1R
        Me.knbTiltOffset.TabIndex = 71
        Me.knbTiltOffset.Text = "Knob2"
        Me.knbTiltOffset.Value = 0R
        Me.knbTiltOffset.WheelAxe = MyControls.Knob.Orientation.Horizontal
        '
        'HeadPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.Controls.Add(Me.knbTiltOffset)
        Me.Controls.Add(Me.knbPanOffset)
        Me.Controls.Add(Me.knbTilt)
        Me.Controls.Add(Me.knbPan)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.MyPanel1)
        Me.Name = "HeadPanel"
        Me.Size = New System.Drawing.Size(659, 69)
        Me.MyPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MyPanel1 As MyControls.MyPanel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tmrFreeze As System.Windows.Forms.Timer
    Friend WithEvents knbPan As MyControls.Knob
    Friend WithEvents knbTilt As MyControls.Knob
    Friend WithEvents knbPanOffset As MyControls.Knob
    Friend WithEvents knbTiltOffset As MyControls.Knob
    Friend WithEvents imbClose As MyControls.ImageButton

End Class
