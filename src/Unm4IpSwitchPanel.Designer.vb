<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Unm4IpSwitchPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Unm4IpSwitchPanel))
        Me.pnlMain = New MyControls.MyPanel()
        Me.Unm4Port7 = New MiveTro.Unm4IpSwitchPort()
        Me.sbtOpen = New MiveTro.SetButton()
        Me.sbtSave = New MiveTro.SetButton()
        Me.sbtVIDs = New MiveTro.SetButton()
        Me.Unm4Port4 = New MiveTro.Unm4IpSwitchPort()
        Me.Unm4Router1 = New MiveTro.Unm4Router()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.imbClose = New MyControls.ImageButton()
        Me.Unm4Port1 = New MiveTro.Unm4IpSwitchPort()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Unm4Port0 = New MiveTro.Unm4IpSwitchPort()
        Me.Unm4Port3 = New MiveTro.Unm4IpSwitchPort()
        Me.Unm4Port2 = New MiveTro.Unm4IpSwitchPort()
        Me.Unm4Port6 = New MiveTro.Unm4IpSwitchPort()
        Me.Unm4Port5 = New MiveTro.Unm4IpSwitchPort()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlMain.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.pnlMain.BlendFactor = 1.0!
        Me.pnlMain.BlendPosition = 0.5!
        Me.pnlMain.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMain.BorderWidth = 2.0!
        Me.pnlMain.Controls.Add(Me.Unm4Port7)
        Me.pnlMain.Controls.Add(Me.sbtOpen)
        Me.pnlMain.Controls.Add(Me.sbtSave)
        Me.pnlMain.Controls.Add(Me.sbtVIDs)
        Me.pnlMain.Controls.Add(Me.Unm4Port4)
        Me.pnlMain.Controls.Add(Me.Unm4Router1)
        Me.pnlMain.Controls.Add(Me.btnApply)
        Me.pnlMain.Controls.Add(Me.imbClose)
        Me.pnlMain.Controls.Add(Me.Unm4Port1)
        Me.pnlMain.Controls.Add(Me.PictureBox1)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Controls.Add(Me.Unm4Port0)
        Me.pnlMain.Controls.Add(Me.Unm4Port3)
        Me.pnlMain.Controls.Add(Me.Unm4Port2)
        Me.pnlMain.Controls.Add(Me.Unm4Port6)
        Me.pnlMain.Controls.Add(Me.Unm4Port5)
        Me.pnlMain.Curvature = 4
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMain.ForeColor = System.Drawing.Color.White
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.PreventMouseWheelScroll = False
        Me.pnlMain.Size = New System.Drawing.Size(846, 470)
        Me.pnlMain.TabIndex = 354
        Me.pnlMain.Text = "IP Switch"
        Me.pnlMain.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlMain.TextMarginHorizontal = 7
        Me.pnlMain.TextMarginVertical = 8
        '
        'Unm4Port7
        '
        Me.Unm4Port7.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Unm4Port7.BroadcastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Unm4Port7.Location = New System.Drawing.Point(3, 291)
        Me.Unm4Port7.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4Port7.MaximumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port7.MinimumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port7.MulticastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port7.Name = "Unm4Port7"
        Me.Unm4Port7.PCP = CType(0, Byte)
        Me.Unm4Port7.PortIndex = 7
        Me.Unm4Port7.PortMode = Nothing
        Me.Unm4Port7.PortName = "ASI / IP"
        Me.Unm4Port7.PortType = MiveTro.Unm4IpSwitchPort.Unm4PortType.RJ45
        Me.Unm4Port7.PVID = 0
        Me.Unm4Port7.QosType = "off"
        Me.Unm4Port7.Selected = False
        Me.Unm4Port7.Size = New System.Drawing.Size(278, 82)
        Me.Unm4Port7.Splitted = False
        Me.Unm4Port7.TabIndex = 304
        Me.Unm4Port7.UnicastFrameLimit = CType(0UI, UInteger)
        '
        'sbtOpen
        '
        Me.sbtOpen.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.sbtOpen.Image = My.Resources.Resources.OpenFolder16
        Me.sbtOpen.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtOpen.Location = New System.Drawing.Point(93, 8)
        Me.sbtOpen.Name = "sbtOpen"
        Me.sbtOpen.Size = New System.Drawing.Size(18, 15)
        Me.sbtOpen.TabIndex = 303
        Me.sbtOpen.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtOpen.TextMarginHorizontal = 0
        Me.sbtOpen.TextMarginVertical = 0
        '
        'sbtSave
        '
        Me.sbtSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.sbtSave.Image = My.Resources.Resources.Floppy16
        Me.sbtSave.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtSave.Location = New System.Drawing.Point(72, 8)
        Me.sbtSave.Name = "sbtSave"
        Me.sbtSave.Size = New System.Drawing.Size(18, 15)
        Me.sbtSave.TabIndex = 302
        Me.sbtSave.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtSave.TextMarginHorizontal = 0
        Me.sbtSave.TextMarginVertical = 0
        '
        'sbtVIDs
        '
        Me.sbtVIDs.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.sbtVIDs.Image = CType(resources.GetObject("sbtVIDs.Image"), System.Drawing.Image)
        Me.sbtVIDs.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtVIDs.Location = New System.Drawing.Point(220, 16)
        Me.sbtVIDs.Name = "sbtVIDs"
        Me.sbtVIDs.Size = New System.Drawing.Size(18, 15)
        Me.sbtVIDs.TabIndex = 301
        Me.sbtVIDs.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtVIDs.TextMarginHorizontal = 0
        Me.sbtVIDs.TextMarginVertical = 0
        '
        'Unm4Port4
        '
        Me.Unm4Port4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Unm4Port4.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Unm4Port4.BroadcastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Unm4Port4.Location = New System.Drawing.Point(565, 168)
        Me.Unm4Port4.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4Port4.MaximumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port4.MinimumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port4.MulticastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port4.Name = "Unm4Port4"
        Me.Unm4Port4.PCP = CType(0, Byte)
        Me.Unm4Port4.PortIndex = 4
        Me.Unm4Port4.PortMode = Nothing
        Me.Unm4Port4.PortName = "SFP 7"
        Me.Unm4Port4.PortType = MiveTro.Unm4IpSwitchPort.Unm4PortType.RJ45
        Me.Unm4Port4.PVID = 0
        Me.Unm4Port4.QosType = "off"
        Me.Unm4Port4.Selected = False
        Me.Unm4Port4.Size = New System.Drawing.Size(278, 82)
        Me.Unm4Port4.Splitted = True
        Me.Unm4Port4.TabIndex = 184
        Me.Unm4Port4.UnicastFrameLimit = CType(0UI, UInteger)
        '
        'Unm4Router1
        '
        Me.Unm4Router1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Unm4Router1.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Unm4Router1.ConnectingPortIndex = -1
        Me.Unm4Router1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Unm4Router1.Location = New System.Drawing.Point(281, 19)
        Me.Unm4Router1.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4Router1.MinimumSize = New System.Drawing.Size(284, 0)
        Me.Unm4Router1.Name = "Unm4Router1"
        Me.Unm4Router1.Size = New System.Drawing.Size(284, 397)
        Me.Unm4Router1.TabIndex = 181
        Me.Unm4Router1.Text = "Unm4Router1"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnApply.Location = New System.Drawing.Point(782, 439)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(56, 23)
        Me.btnApply.TabIndex = 191
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        Me.btnApply.Visible = False
        '
        'imbClose
        '
        Me.imbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imbClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.imbClose.HoverImage = My.Resources.Resources.x_hover
        Me.imbClose.Image = My.Resources.Resources.x_white
        Me.imbClose.IsBackgroungTransparent = False
        Me.imbClose.Location = New System.Drawing.Point(823, 7)
        Me.imbClose.Name = "imbClose"
        Me.imbClose.PressedImage = My.Resources.Resources.x_pressed
        Me.imbClose.Size = New System.Drawing.Size(16, 16)
        Me.imbClose.TabIndex = 190
        '
        'Unm4Port1
        '
        Me.Unm4Port1.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Unm4Port1.BroadcastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Unm4Port1.Location = New System.Drawing.Point(3, 45)
        Me.Unm4Port1.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4Port1.MaximumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port1.MinimumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port1.MulticastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port1.Name = "Unm4Port1"
        Me.Unm4Port1.PCP = CType(0, Byte)
        Me.Unm4Port1.PortIndex = 1
        Me.Unm4Port1.PortMode = Nothing
        Me.Unm4Port1.PortName = "SFP 1"
        Me.Unm4Port1.PortType = MiveTro.Unm4IpSwitchPort.Unm4PortType.RJ45
        Me.Unm4Port1.PVID = 0
        Me.Unm4Port1.QosType = "off"
        Me.Unm4Port1.Selected = False
        Me.Unm4Port1.Size = New System.Drawing.Size(278, 82)
        Me.Unm4Port1.Splitted = False
        Me.Unm4Port1.TabIndex = 178
        Me.Unm4Port1.UnicastFrameLimit = CType(0UI, UInteger)
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.vid_white
        Me.PictureBox1.Location = New System.Drawing.Point(244, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 188
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(258, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 9)
        Me.Label4.TabIndex = 189
        Me.Label4.Text = "VID"
        '
        'Unm4Port0
        '
        Me.Unm4Port0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Unm4Port0.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Unm4Port0.BroadcastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Unm4Port0.Location = New System.Drawing.Point(3, 385)
        Me.Unm4Port0.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4Port0.MaximumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port0.MinimumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port0.MulticastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port0.Name = "Unm4Port0"
        Me.Unm4Port0.PCP = CType(0, Byte)
        Me.Unm4Port0.PortIndex = 0
        Me.Unm4Port0.PortMode = Nothing
        Me.Unm4Port0.PortName = "MODEM"
        Me.Unm4Port0.PortType = MiveTro.Unm4IpSwitchPort.Unm4PortType.MODEM
        Me.Unm4Port0.PVID = 0
        Me.Unm4Port0.QosType = "off"
        Me.Unm4Port0.Selected = False
        Me.Unm4Port0.Size = New System.Drawing.Size(278, 82)
        Me.Unm4Port0.Splitted = False
        Me.Unm4Port0.TabIndex = 187
        Me.Unm4Port0.UnicastFrameLimit = CType(0UI, UInteger)
        '
        'Unm4Port3
        '
        Me.Unm4Port3.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Unm4Port3.BroadcastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Unm4Port3.Location = New System.Drawing.Point(3, 127)
        Me.Unm4Port3.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4Port3.MaximumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port3.MinimumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port3.MulticastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port3.Name = "Unm4Port3"
        Me.Unm4Port3.PCP = CType(0, Byte)
        Me.Unm4Port3.PortIndex = 3
        Me.Unm4Port3.PortMode = Nothing
        Me.Unm4Port3.PortName = "SFP 6"
        Me.Unm4Port3.PortType = MiveTro.Unm4IpSwitchPort.Unm4PortType.RJ45
        Me.Unm4Port3.PVID = 0
        Me.Unm4Port3.QosType = "off"
        Me.Unm4Port3.Selected = False
        Me.Unm4Port3.Size = New System.Drawing.Size(278, 82)
        Me.Unm4Port3.Splitted = False
        Me.Unm4Port3.TabIndex = 179
        Me.Unm4Port3.UnicastFrameLimit = CType(0UI, UInteger)
        '
        'Unm4Port2
        '
        Me.Unm4Port2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Unm4Port2.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Unm4Port2.BroadcastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Unm4Port2.Location = New System.Drawing.Point(565, 86)
        Me.Unm4Port2.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4Port2.MaximumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port2.MinimumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port2.MulticastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port2.Name = "Unm4Port2"
        Me.Unm4Port2.PCP = CType(0, Byte)
        Me.Unm4Port2.PortIndex = 2
        Me.Unm4Port2.PortMode = Nothing
        Me.Unm4Port2.PortName = "SFP 2"
        Me.Unm4Port2.PortType = MiveTro.Unm4IpSwitchPort.Unm4PortType.RJ45
        Me.Unm4Port2.PVID = 0
        Me.Unm4Port2.QosType = "off"
        Me.Unm4Port2.Selected = False
        Me.Unm4Port2.Size = New System.Drawing.Size(278, 82)
        Me.Unm4Port2.Splitted = True
        Me.Unm4Port2.TabIndex = 180
        Me.Unm4Port2.UnicastFrameLimit = CType(0UI, UInteger)
        '
        'Unm4Port6
        '
        Me.Unm4Port6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Unm4Port6.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Unm4Port6.BroadcastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Unm4Port6.Location = New System.Drawing.Point(565, 250)
        Me.Unm4Port6.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4Port6.MaximumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port6.MinimumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port6.MulticastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port6.Name = "Unm4Port6"
        Me.Unm4Port6.PCP = CType(0, Byte)
        Me.Unm4Port6.PortIndex = 6
        Me.Unm4Port6.PortMode = Nothing
        Me.Unm4Port6.PortName = "SFP 9"
        Me.Unm4Port6.PortType = MiveTro.Unm4IpSwitchPort.Unm4PortType.RJ45
        Me.Unm4Port6.PVID = 0
        Me.Unm4Port6.QosType = "off"
        Me.Unm4Port6.Selected = False
        Me.Unm4Port6.Size = New System.Drawing.Size(278, 82)
        Me.Unm4Port6.Splitted = True
        Me.Unm4Port6.TabIndex = 185
        Me.Unm4Port6.UnicastFrameLimit = CType(0UI, UInteger)
        '
        'Unm4Port5
        '
        Me.Unm4Port5.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Unm4Port5.BroadcastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Unm4Port5.Location = New System.Drawing.Point(3, 209)
        Me.Unm4Port5.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4Port5.MaximumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port5.MinimumSize = New System.Drawing.Size(278, 82)
        Me.Unm4Port5.MulticastFrameLimit = CType(0UI, UInteger)
        Me.Unm4Port5.Name = "Unm4Port5"
        Me.Unm4Port5.PCP = CType(0, Byte)
        Me.Unm4Port5.PortIndex = 5
        Me.Unm4Port5.PortMode = Nothing
        Me.Unm4Port5.PortName = "SFP 8"
        Me.Unm4Port5.PortType = MiveTro.Unm4IpSwitchPort.Unm4PortType.RJ45
        Me.Unm4Port5.PVID = 0
        Me.Unm4Port5.QosType = "off"
        Me.Unm4Port5.Selected = False
        Me.Unm4Port5.Size = New System.Drawing.Size(278, 82)
        Me.Unm4Port5.Splitted = False
        Me.Unm4Port5.TabIndex = 182
        Me.Unm4Port5.UnicastFrameLimit = CType(0UI, UInteger)
        '
        'Unm4IpSwitchPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "Unm4IpSwitchPanel"
        Me.Size = New System.Drawing.Size(846, 470)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Unm4Port0 As MiveTro.Unm4IpSwitchPort
    Friend WithEvents Unm4Port6 As MiveTro.Unm4IpSwitchPort
    Friend WithEvents Unm4Port4 As MiveTro.Unm4IpSwitchPort
    Friend WithEvents Unm4Port5 As MiveTro.Unm4IpSwitchPort
    Friend WithEvents Unm4Router1 As MiveTro.Unm4Router
    Friend WithEvents Unm4Port2 As MiveTro.Unm4IpSwitchPort
    Friend WithEvents Unm4Port1 As MiveTro.Unm4IpSwitchPort
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlMain As MyControls.MyPanel
    Friend WithEvents imbClose As MyControls.ImageButton
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents sbtVIDs As MiveTro.SetButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents sbtOpen As MiveTro.SetButton
    Friend WithEvents sbtSave As MiveTro.SetButton
    Friend WithEvents Unm4Port7 As MiveTro.Unm4IpSwitchPort
    Friend WithEvents Unm4Port3 As MiveTro.Unm4IpSwitchPort


End Class
