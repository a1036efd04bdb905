<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Unm4IpSwitchPort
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Unm4IpSwitchPort))
        Me.pnlInterface = New MyControls.MyPanel()
        Me.lblPVID = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlPortMode = New MyControls.MyPanel()
        Me.pnlQosPriority = New MyControls.MyPanel()
        Me.pnlQosStatus = New MyControls.MyPanel()
        Me.pctQoS = New System.Windows.Forms.PictureBox()
        Me.pnlUncLimiter = New MyControls.MyPanel()
        Me.pnlMtcLimiter = New MyControls.MyPanel()
        Me.pnlBdcLimiter = New MyControls.MyPanel()
        Me.pctFrameLimiter = New System.Windows.Forms.PictureBox()
        Me.lblStaticMacAddresses = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlPort = New MiveTro.BkgPanel()
        Me.sbtSettings = New MiveTro.SetButton()
        Me.shpLeftLine = New MyShapeControl()
        Me.pnlInterface.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctQoS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctFrameLimiter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlInterface
        '
        Me.pnlInterface.BackColor = System.Drawing.Color.Aquamarine
        Me.pnlInterface.BlendFactor = 1!
        Me.pnlInterface.BlendPosition = 0.5!
        Me.pnlInterface.BorderColor = System.Drawing.Color.Gainsboro
        Me.pnlInterface.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInterface.Controls.Add(Me.lblPVID)
        Me.pnlInterface.Controls.Add(Me.PictureBox1)
        Me.pnlInterface.Controls.Add(Me.Label4)
        Me.pnlInterface.Controls.Add(Me.pnlPortMode)
        Me.pnlInterface.Controls.Add(Me.pnlQosPriority)
        Me.pnlInterface.Controls.Add(Me.pnlQosStatus)
        Me.pnlInterface.Controls.Add(Me.pctQoS)
        Me.pnlInterface.Controls.Add(Me.pnlUncLimiter)
        Me.pnlInterface.Controls.Add(Me.pnlMtcLimiter)
        Me.pnlInterface.Controls.Add(Me.pnlBdcLimiter)
        Me.pnlInterface.Controls.Add(Me.pctFrameLimiter)
        Me.pnlInterface.Curvature = 4
        Me.pnlInterface.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlInterface.Location = New System.Drawing.Point(61, 0)
        Me.pnlInterface.Name = "pnlInterface"
        Me.pnlInterface.PreventMouseWheelScroll = False
        Me.pnlInterface.Size = New System.Drawing.Size(130, 54)
        Me.pnlInterface.TabIndex = 403
        Me.pnlInterface.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlInterface.TextMarginHorizontal = 0
        Me.pnlInterface.TextMarginVertical = 0
        '
        'lblPVID
        '
        Me.lblPVID.Location = New System.Drawing.Point(96, 6)
        Me.lblPVID.Name = "lblPVID"
        Me.lblPVID.Size = New System.Drawing.Size(31, 13)
        Me.lblPVID.TabIndex = 455
        Me.lblPVID.Text = "0000"
        Me.lblPVID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.vid
        Me.PictureBox1.Location = New System.Drawing.Point(63, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 459
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(77, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 9)
        Me.Label4.TabIndex = 460
        Me.Label4.Text = "PVID"
        '
        'pnlPortMode
        '
        Me.pnlPortMode.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlPortMode.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlPortMode.BlendFactor = 1!
        Me.pnlPortMode.BlendPosition = 0.5!
        Me.pnlPortMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPortMode.Curvature = 3
        Me.pnlPortMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPortMode.ForeColor = System.Drawing.Color.Khaki
        Me.pnlPortMode.Location = New System.Drawing.Point(5, 5)
        Me.pnlPortMode.Name = "pnlPortMode"
        Me.pnlPortMode.PreventMouseWheelScroll = False
        Me.pnlPortMode.Size = New System.Drawing.Size(50, 13)
        Me.pnlPortMode.TabIndex = 451
        Me.pnlPortMode.Text = "ACCESS"
        Me.pnlPortMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlPortMode.TextMarginHorizontal = 1
        Me.pnlPortMode.TextMarginVertical = -1
        '
        'pnlQosPriority
        '
        Me.pnlQosPriority.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlQosPriority.BackColor = System.Drawing.Color.GreenYellow
        Me.pnlQosPriority.BlendFactor = 1!
        Me.pnlQosPriority.BlendPosition = 0.5!
        Me.pnlQosPriority.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlQosPriority.Curvature = 3
        Me.pnlQosPriority.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlQosPriority.ForeColor = System.Drawing.Color.Indigo
        Me.pnlQosPriority.Location = New System.Drawing.Point(83, 22)
        Me.pnlQosPriority.Name = "pnlQosPriority"
        Me.pnlQosPriority.PreventMouseWheelScroll = False
        Me.pnlQosPriority.Size = New System.Drawing.Size(40, 13)
        Me.pnlQosPriority.TabIndex = 450
        Me.pnlQosPriority.Text = "0"
        Me.pnlQosPriority.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlQosPriority.TextMarginHorizontal = 1
        Me.pnlQosPriority.TextMarginVertical = -1
        Me.pnlQosPriority.Visible = False
        '
        'pnlQosStatus
        '
        Me.pnlQosStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlQosStatus.BackColor = System.Drawing.Color.GreenYellow
        Me.pnlQosStatus.BlendFactor = 1!
        Me.pnlQosStatus.BlendPosition = 0.5!
        Me.pnlQosStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlQosStatus.Curvature = 3
        Me.pnlQosStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlQosStatus.ForeColor = System.Drawing.Color.Indigo
        Me.pnlQosStatus.Location = New System.Drawing.Point(22, 22)
        Me.pnlQosStatus.Name = "pnlQosStatus"
        Me.pnlQosStatus.PreventMouseWheelScroll = False
        Me.pnlQosStatus.Size = New System.Drawing.Size(57, 13)
        Me.pnlQosStatus.TabIndex = 449
        Me.pnlQosStatus.Text = "OFF"
        Me.pnlQosStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlQosStatus.TextMarginHorizontal = 1
        Me.pnlQosStatus.TextMarginVertical = -1
        '
        'pctQoS
        '
        Me.pctQoS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pctQoS.Image = My.Resources.Resources.QoS
        Me.pctQoS.Location = New System.Drawing.Point(6, 21)
        Me.pctQoS.Name = "pctQoS"
        Me.pctQoS.Size = New System.Drawing.Size(14, 14)
        Me.pctQoS.TabIndex = 448
        Me.pctQoS.TabStop = False
        '
        'pnlUncLimiter
        '
        Me.pnlUncLimiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlUncLimiter.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlUncLimiter.BlendFactor = 1!
        Me.pnlUncLimiter.BlendPosition = 0.5!
        Me.pnlUncLimiter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlUncLimiter.Curvature = 3
        Me.pnlUncLimiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlUncLimiter.ForeColor = System.Drawing.Color.Indigo
        Me.pnlUncLimiter.Location = New System.Drawing.Point(92, 38)
        Me.pnlUncLimiter.Name = "pnlUncLimiter"
        Me.pnlUncLimiter.PreventMouseWheelScroll = False
        Me.pnlUncLimiter.Size = New System.Drawing.Size(31, 13)
        Me.pnlUncLimiter.TabIndex = 447
        Me.pnlUncLimiter.Text = "UNC"
        Me.pnlUncLimiter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlUncLimiter.TextMarginHorizontal = 1
        Me.pnlUncLimiter.TextMarginVertical = -1
        '
        'pnlMtcLimiter
        '
        Me.pnlMtcLimiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMtcLimiter.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlMtcLimiter.BlendFactor = 1!
        Me.pnlMtcLimiter.BlendPosition = 0.5!
        Me.pnlMtcLimiter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMtcLimiter.Curvature = 3
        Me.pnlMtcLimiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMtcLimiter.ForeColor = System.Drawing.Color.Indigo
        Me.pnlMtcLimiter.Location = New System.Drawing.Point(57, 38)
        Me.pnlMtcLimiter.Name = "pnlMtcLimiter"
        Me.pnlMtcLimiter.PreventMouseWheelScroll = False
        Me.pnlMtcLimiter.Size = New System.Drawing.Size(31, 13)
        Me.pnlMtcLimiter.TabIndex = 446
        Me.pnlMtcLimiter.Text = "MTC"
        Me.pnlMtcLimiter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlMtcLimiter.TextMarginHorizontal = 1
        Me.pnlMtcLimiter.TextMarginVertical = -1
        '
        'pnlBdcLimiter
        '
        Me.pnlBdcLimiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBdcLimiter.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlBdcLimiter.BlendFactor = 1!
        Me.pnlBdcLimiter.BlendPosition = 0.5!
        Me.pnlBdcLimiter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBdcLimiter.Curvature = 3
        Me.pnlBdcLimiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlBdcLimiter.ForeColor = System.Drawing.Color.Indigo
        Me.pnlBdcLimiter.Location = New System.Drawing.Point(22, 38)
        Me.pnlBdcLimiter.Name = "pnlBdcLimiter"
        Me.pnlBdcLimiter.PreventMouseWheelScroll = False
        Me.pnlBdcLimiter.Size = New System.Drawing.Size(31, 13)
        Me.pnlBdcLimiter.TabIndex = 445
        Me.pnlBdcLimiter.Text = "BDC"
        Me.pnlBdcLimiter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlBdcLimiter.TextMarginHorizontal = 1
        Me.pnlBdcLimiter.TextMarginVertical = -1
        '
        'pctFrameLimiter
        '
        Me.pctFrameLimiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pctFrameLimiter.Image = My.Resources.Resources.limiter
        Me.pctFrameLimiter.Location = New System.Drawing.Point(6, 37)
        Me.pctFrameLimiter.Name = "pctFrameLimiter"
        Me.pctFrameLimiter.Size = New System.Drawing.Size(13, 13)
        Me.pctFrameLimiter.TabIndex = 444
        Me.pctFrameLimiter.TabStop = False
        '
        'lblStaticMacAddresses
        '
        Me.lblStaticMacAddresses.AutoSize = True
        Me.lblStaticMacAddresses.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblStaticMacAddresses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStaticMacAddresses.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStaticMacAddresses.Location = New System.Drawing.Point(194, 31)
        Me.lblStaticMacAddresses.Name = "lblStaticMacAddresses"
        Me.lblStaticMacAddresses.Size = New System.Drawing.Size(82, 50)
        Me.lblStaticMacAddresses.TabIndex = 454
        Me.lblStaticMacAddresses.Text = "00:00:00:00:00:00" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "00:00:00:00:00:00" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "00:00:00:00:00:00" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "00:00:00" & _
    ":00:00:00"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'pnlPort
        '
        Me.pnlPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlPort.BlendFactor = 1.0!
        Me.pnlPort.BlendPosition = 0.5!
        Me.pnlPort.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPort.Curvature = 8
        Me.pnlPort.CurveMode = CType(0, MyControls.CornerCurveMode)
        Me.pnlPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPort.Location = New System.Drawing.Point(-1, 19)
        Me.pnlPort.Name = "pnlPort"
        Me.pnlPort.PreventMouseWheelScroll = False
        Me.pnlPort.Size = New System.Drawing.Size(52, 17)
        Me.pnlPort.TabIndex = 458
        Me.pnlPort.Text = "MODEM"
        Me.pnlPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlPort.TextMarginHorizontal = -2
        Me.pnlPort.TextMarginVertical = 0
        '
        'sbtSettings
        '
        Me.sbtSettings.Image = CType(resources.GetObject("sbtSettings.Image"), System.Drawing.Image)
        Me.sbtSettings.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtSettings.Location = New System.Drawing.Point(63, 56)
        Me.sbtSettings.Name = "sbtSettings"
        Me.sbtSettings.Size = New System.Drawing.Size(18, 15)
        Me.sbtSettings.TabIndex = 456
        Me.sbtSettings.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtSettings.TextMarginHorizontal = 0
        Me.sbtSettings.TextMarginVertical = 0
        Me.sbtSettings.Visible = False
        '
        'shpLeftLine
        '
        Me.shpLeftLine.BorderColor = System.Drawing.Color.DarkGray
        Me.shpLeftLine.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.shpLeftLine.BorderWidth = 3
        Me.shpLeftLine.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.shpLeftLine.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.shpLeftLine.Location = New System.Drawing.Point(51, 27)
        Me.shpLeftLine.Name = "shpLeftLine"
        Me.shpLeftLine.Shape = CType(0, MyControls.ShapeControl.ShapeType)
        Me.shpLeftLine.Size = New System.Drawing.Size(10, 1)
        Me.shpLeftLine.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.shpLeftLine.TabIndex = 402
        Me.shpLeftLine.UseGradient = False
        '
        'Unm4IpSwitchPort
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Controls.Add(Me.pnlPort)
        Me.Controls.Add(Me.sbtSettings)
        Me.Controls.Add(Me.lblStaticMacAddresses)
        Me.Controls.Add(Me.pnlInterface)
        Me.Controls.Add(Me.shpLeftLine)
        Me.MaximumSize = New System.Drawing.Size(278, 82)
        Me.MinimumSize = New System.Drawing.Size(278, 82)
        Me.Name = "Unm4IpSwitchPort"
        Me.Size = New System.Drawing.Size(278, 82)
        Me.pnlInterface.ResumeLayout(False)
        Me.pnlInterface.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctQoS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctFrameLimiter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlInterface As MyControls.MyPanel
    Friend WithEvents shpLeftLine As MyShapeControl
    Friend WithEvents pnlUncLimiter As MyControls.MyPanel
    Friend WithEvents pnlMtcLimiter As MyControls.MyPanel
    Friend WithEvents pnlBdcLimiter As MyControls.MyPanel
    Friend WithEvents pctFrameLimiter As System.Windows.Forms.PictureBox
    Friend WithEvents pctQoS As System.Windows.Forms.PictureBox
    Friend WithEvents pnlQosStatus As MyControls.MyPanel
    Friend WithEvents pnlQosPriority As MyControls.MyPanel
    Friend WithEvents lblStaticMacAddresses As Label
    Friend WithEvents lblPVID As Label
    Friend WithEvents sbtSettings As SetButton
    Friend WithEvents pnlPort As BkgPanel
    Friend WithEvents Timer1 As Timer
    Friend WithEvents pnlPortMode As MyControls.MyPanel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label4 As Label
End Class
