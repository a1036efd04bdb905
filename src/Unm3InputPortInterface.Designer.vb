<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Unm3InputPortInterface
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
        Me.pnlMode = New MyControls.MyPanel
        Me.pnlStreamType = New MyControls.MyPanel
        Me.pnlFilterLed6 = New MyControls.MyPanel
        Me.pnlFilterLed5 = New MyControls.MyPanel
        Me.pnlFilterLed4 = New MyControls.MyPanel
        Me.pnlFilterLed3 = New MyControls.MyPanel
        Me.pnlVcFilter = New MyControls.MyPanel
        Me.lblOff = New System.Windows.Forms.Label
        Me.pnlFilterLed8 = New MyControls.MyPanel
        Me.imbSetVcFilter = New MyControls.ImageButton
        Me.pnlFilterLed7 = New MyControls.MyPanel
        Me.pnlFilterLed2 = New MyControls.MyPanel
        Me.pnlFilterLed1 = New MyControls.MyPanel
        Me.pnlPort = New MyControls.MyPanel
        Me._ShapeControl14 = New MyShapeControl
        Me._ShapeControl13 = New MyShapeControl
        Me._ShapeControl1 = New MyShapeControl
        Me._ShapeControl2 = New MyShapeControl
        Me._ShapeControl75 = New MyShapeControl
        Me._ShapeControl76 = New MyShapeControl
        Me.sbtSet = New MiveTro.SetButton
        Me.pnlMode.SuspendLayout()
        Me.pnlVcFilter.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMode
        '
        Me.pnlMode.BackColor = System.Drawing.Color.Aquamarine
        Me.pnlMode.BlendFactor = 1.0!
        Me.pnlMode.BlendPosition = 0.5!
        Me.pnlMode.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMode.Controls.Add(Me.pnlStreamType)
        Me.pnlMode.Curvature = 4
        Me.pnlMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMode.Location = New System.Drawing.Point(289, 0)
        Me.pnlMode.Name = "pnlMode"
        Me.pnlMode.PreventMouseWheelScroll = False
        Me.pnlMode.Size = New System.Drawing.Size(47, 17)
        Me.pnlMode.TabIndex = 127
        Me.pnlMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlMode.TextMarginHorizontal = 0
        Me.pnlMode.TextMarginVertical = 0
        '
        'pnlStreamType
        '
        Me.pnlStreamType.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.pnlStreamType.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlStreamType.BlendFactor = 1.0!
        Me.pnlStreamType.BlendPosition = 0.5!
        Me.pnlStreamType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlStreamType.Curvature = 2
        Me.pnlStreamType.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlStreamType.ForeColor = System.Drawing.Color.Khaki
        Me.pnlStreamType.Location = New System.Drawing.Point(3, 2)
        Me.pnlStreamType.Name = "pnlStreamType"
        Me.pnlStreamType.PreventMouseWheelScroll = False
        Me.pnlStreamType.Size = New System.Drawing.Size(24, 13)
        Me.pnlStreamType.TabIndex = 171
        Me.pnlStreamType.Text = "TS"
        Me.pnlStreamType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlStreamType.TextMarginHorizontal = -1
        Me.pnlStreamType.TextMarginVertical = -1
        '
        'pnlFilterLed6
        '
        Me.pnlFilterLed6.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlFilterLed6.BlendFactor = 1.0!
        Me.pnlFilterLed6.BlendPosition = 0.5!
        Me.pnlFilterLed6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFilterLed6.Curvature = 4
        Me.pnlFilterLed6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlFilterLed6.Location = New System.Drawing.Point(69, 3)
        Me.pnlFilterLed6.Name = "pnlFilterLed6"
        Me.pnlFilterLed6.PreventMouseWheelScroll = False
        Me.pnlFilterLed6.Size = New System.Drawing.Size(11, 11)
        Me.pnlFilterLed6.TabIndex = 175
        Me.pnlFilterLed6.Text = "6"
        Me.pnlFilterLed6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlFilterLed6.TextMarginHorizontal = 1
        Me.pnlFilterLed6.TextMarginVertical = -1
        Me.pnlFilterLed6.Visible = False
        '
        'pnlFilterLed5
        '
        Me.pnlFilterLed5.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlFilterLed5.BlendFactor = 1.0!
        Me.pnlFilterLed5.BlendPosition = 0.5!
        Me.pnlFilterLed5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFilterLed5.Curvature = 4
        Me.pnlFilterLed5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlFilterLed5.Location = New System.Drawing.Point(56, 3)
        Me.pnlFilterLed5.Name = "pnlFilterLed5"
        Me.pnlFilterLed5.PreventMouseWheelScroll = False
        Me.pnlFilterLed5.Size = New System.Drawing.Size(11, 11)
        Me.pnlFilterLed5.TabIndex = 174
        Me.pnlFilterLed5.Text = "5"
        Me.pnlFilterLed5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlFilterLed5.TextMarginHorizontal = 1
        Me.pnlFilterLed5.TextMarginVertical = -1
        Me.pnlFilterLed5.Visible = False
        '
        'pnlFilterLed4
        '
        Me.pnlFilterLed4.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlFilterLed4.BlendFactor = 1.0!
        Me.pnlFilterLed4.BlendPosition = 0.5!
        Me.pnlFilterLed4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFilterLed4.Curvature = 4
        Me.pnlFilterLed4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlFilterLed4.Location = New System.Drawing.Point(43, 3)
        Me.pnlFilterLed4.Name = "pnlFilterLed4"
        Me.pnlFilterLed4.PreventMouseWheelScroll = False
        Me.pnlFilterLed4.Size = New System.Drawing.Size(11, 11)
        Me.pnlFilterLed4.TabIndex = 173
        Me.pnlFilterLed4.Text = "4"
        Me.pnlFilterLed4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlFilterLed4.TextMarginHorizontal = 1
        Me.pnlFilterLed4.TextMarginVertical = -1
        Me.pnlFilterLed4.Visible = False
        '
        'pnlFilterLed3
        '
        Me.pnlFilterLed3.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlFilterLed3.BlendFactor = 1.0!
        Me.pnlFilterLed3.BlendPosition = 0.5!
        Me.pnlFilterLed3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFilterLed3.Curvature = 4
        Me.pnlFilterLed3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlFilterLed3.Location = New System.Drawing.Point(30, 3)
        Me.pnlFilterLed3.Name = "pnlFilterLed3"
        Me.pnlFilterLed3.PreventMouseWheelScroll = False
        Me.pnlFilterLed3.Size = New System.Drawing.Size(11, 11)
        Me.pnlFilterLed3.TabIndex = 172
        Me.pnlFilterLed3.Text = "3"
        Me.pnlFilterLed3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlFilterLed3.TextMarginHorizontal = 1
        Me.pnlFilterLed3.TextMarginVertical = -1
        Me.pnlFilterLed3.Visible = False
        '
        'pnlVcFilter
        '
        Me.pnlVcFilter.BackColor = System.Drawing.Color.Aquamarine
        Me.pnlVcFilter.BlendFactor = 1.0!
        Me.pnlVcFilter.BlendPosition = 0.5!
        Me.pnlVcFilter.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlVcFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlVcFilter.Controls.Add(Me.lblOff)
        Me.pnlVcFilter.Controls.Add(Me.pnlFilterLed8)
        Me.pnlVcFilter.Controls.Add(Me.imbSetVcFilter)
        Me.pnlVcFilter.Controls.Add(Me.pnlFilterLed7)
        Me.pnlVcFilter.Controls.Add(Me.pnlFilterLed6)
        Me.pnlVcFilter.Controls.Add(Me.pnlFilterLed5)
        Me.pnlVcFilter.Controls.Add(Me.pnlFilterLed4)
        Me.pnlVcFilter.Controls.Add(Me.pnlFilterLed3)
        Me.pnlVcFilter.Controls.Add(Me.pnlFilterLed2)
        Me.pnlVcFilter.Controls.Add(Me.pnlFilterLed1)
        Me.pnlVcFilter.Curvature = 4
        Me.pnlVcFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlVcFilter.Location = New System.Drawing.Point(68, 0)
        Me.pnlVcFilter.Name = "pnlVcFilter"
        Me.pnlVcFilter.PreventMouseWheelScroll = False
        Me.pnlVcFilter.Size = New System.Drawing.Size(121, 17)
        Me.pnlVcFilter.TabIndex = 182
        Me.pnlVcFilter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlVcFilter.TextMarginHorizontal = -8
        Me.pnlVcFilter.TextMarginVertical = 0
        '
        'lblOff
        '
        Me.lblOff.AutoSize = True
        Me.lblOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOff.Location = New System.Drawing.Point(48, 2)
        Me.lblOff.Name = "lblOff"
        Me.lblOff.Size = New System.Drawing.Size(21, 13)
        Me.lblOff.TabIndex = 183
        Me.lblOff.Text = "Off"
        '
        'pnlFilterLed8
        '
        Me.pnlFilterLed8.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlFilterLed8.BlendFactor = 1.0!
        Me.pnlFilterLed8.BlendPosition = 0.5!
        Me.pnlFilterLed8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFilterLed8.Curvature = 4
        Me.pnlFilterLed8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlFilterLed8.Location = New System.Drawing.Point(95, 3)
        Me.pnlFilterLed8.Name = "pnlFilterLed8"
        Me.pnlFilterLed8.PreventMouseWheelScroll = False
        Me.pnlFilterLed8.Size = New System.Drawing.Size(11, 11)
        Me.pnlFilterLed8.TabIndex = 177
        Me.pnlFilterLed8.Text = "8"
        Me.pnlFilterLed8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlFilterLed8.TextMarginHorizontal = 1
        Me.pnlFilterLed8.TextMarginVertical = -1
        Me.pnlFilterLed8.Visible = False
        '
        'imbSetVcFilter
        '
        Me.imbSetVcFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imbSetVcFilter.BackColor = System.Drawing.Color.Aquamarine
        Me.imbSetVcFilter.HoverImage = My.Resources.Resources.downarrow_over
        Me.imbSetVcFilter.Image = My.Resources.Resources.downarrow
        Me.imbSetVcFilter.IsBackgroungTransparent = False
        Me.imbSetVcFilter.Location = New System.Drawing.Point(109, 4)
        Me.imbSetVcFilter.Name = "imbSetVcFilter"
        Me.imbSetVcFilter.PressedImage = My.Resources.Resources.downarrow_over
        Me.imbSetVcFilter.Size = New System.Drawing.Size(8, 9)
        Me.imbSetVcFilter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imbSetVcFilter.TabIndex = 184
        Me.imbSetVcFilter.Text = "ImageButton1"
        '
        'pnlFilterLed7
        '
        Me.pnlFilterLed7.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlFilterLed7.BlendFactor = 1.0!
        Me.pnlFilterLed7.BlendPosition = 0.5!
        Me.pnlFilterLed7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFilterLed7.Curvature = 4
        Me.pnlFilterLed7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlFilterLed7.Location = New System.Drawing.Point(82, 3)
        Me.pnlFilterLed7.Name = "pnlFilterLed7"
        Me.pnlFilterLed7.PreventMouseWheelScroll = False
        Me.pnlFilterLed7.Size = New System.Drawing.Size(11, 11)
        Me.pnlFilterLed7.TabIndex = 176
        Me.pnlFilterLed7.Text = "7"
        Me.pnlFilterLed7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlFilterLed7.TextMarginHorizontal = 1
        Me.pnlFilterLed7.TextMarginVertical = -1
        Me.pnlFilterLed7.Visible = False
        '
        'pnlFilterLed2
        '
        Me.pnlFilterLed2.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlFilterLed2.BlendFactor = 1.0!
        Me.pnlFilterLed2.BlendPosition = 0.5!
        Me.pnlFilterLed2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFilterLed2.Curvature = 4
        Me.pnlFilterLed2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlFilterLed2.Location = New System.Drawing.Point(17, 3)
        Me.pnlFilterLed2.Name = "pnlFilterLed2"
        Me.pnlFilterLed2.PreventMouseWheelScroll = False
        Me.pnlFilterLed2.Size = New System.Drawing.Size(11, 11)
        Me.pnlFilterLed2.TabIndex = 171
        Me.pnlFilterLed2.Text = "2"
        Me.pnlFilterLed2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlFilterLed2.TextMarginHorizontal = 1
        Me.pnlFilterLed2.TextMarginVertical = -1
        Me.pnlFilterLed2.Visible = False
        '
        'pnlFilterLed1
        '
        Me.pnlFilterLed1.BackColor = System.Drawing.Color.Khaki
        Me.pnlFilterLed1.BlendFactor = 1.0!
        Me.pnlFilterLed1.BlendPosition = 0.5!
        Me.pnlFilterLed1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFilterLed1.Curvature = 4
        Me.pnlFilterLed1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlFilterLed1.Location = New System.Drawing.Point(4, 3)
        Me.pnlFilterLed1.Name = "pnlFilterLed1"
        Me.pnlFilterLed1.PreventMouseWheelScroll = False
        Me.pnlFilterLed1.Size = New System.Drawing.Size(11, 11)
        Me.pnlFilterLed1.TabIndex = 170
        Me.pnlFilterLed1.Text = "1"
        Me.pnlFilterLed1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlFilterLed1.TextMarginHorizontal = 1
        Me.pnlFilterLed1.TextMarginVertical = -1
        Me.pnlFilterLed1.Visible = False
        '
        'pnlPort
        '
        Me.pnlPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlPort.BlendFactor = 1.0!
        Me.pnlPort.BlendPosition = 0.5!
        Me.pnlPort.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPort.Curvature = 8
        Me.pnlPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPort.Location = New System.Drawing.Point(0, 1)
        Me.pnlPort.Name = "pnlPort"
        Me.pnlPort.PreventMouseWheelScroll = False
        Me.pnlPort.Size = New System.Drawing.Size(51, 15)
        Me.pnlPort.TabIndex = 271
        Me.pnlPort.Text = "ASI 1"
        Me.pnlPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlPort.TextMarginHorizontal = -1
        Me.pnlPort.TextMarginVertical = 1
        '
        '_ShapeControl14
        '
        Me._ShapeControl14.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl14.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl14.BorderWidth = 4
        Me._ShapeControl14.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl14.Location = New System.Drawing.Point(279, 4)
        Me._ShapeControl14.Name = "_ShapeControl14"
        Me._ShapeControl14.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me._ShapeControl14.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl14.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl14.TabIndex = 179
        Me._ShapeControl14.UseGradient = False
        '
        '_ShapeControl13
        '
        Me._ShapeControl13.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl13.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl13.BorderWidth = 3
        Me._ShapeControl13.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl13.Location = New System.Drawing.Point(189, 8)
        Me._ShapeControl13.Name = "_ShapeControl13"
        Me._ShapeControl13.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl13.Size = New System.Drawing.Size(90, 1)
        Me._ShapeControl13.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl13.TabIndex = 180
        Me._ShapeControl13.UseGradient = False
        '
        '_ShapeControl1
        '
        Me._ShapeControl1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl1.BorderWidth = 3
        Me._ShapeControl1.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl1.Location = New System.Drawing.Point(49, 8)
        Me._ShapeControl1.Name = "_ShapeControl1"
        Me._ShapeControl1.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl1.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl1.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl1.TabIndex = 178
        Me._ShapeControl1.UseGradient = False
        '
        '_ShapeControl2
        '
        Me._ShapeControl2.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl2.BorderWidth = 4
        Me._ShapeControl2.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl2.Location = New System.Drawing.Point(59, 4)
        Me._ShapeControl2.Name = "_ShapeControl2"
        Me._ShapeControl2.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me._ShapeControl2.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl2.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl2.TabIndex = 177
        Me._ShapeControl2.UseGradient = False
        '
        '_ShapeControl75
        '
        Me._ShapeControl75.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl75.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl75.BorderWidth = 3
        Me._ShapeControl75.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl75.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl75.Location = New System.Drawing.Point(336, 8)
        Me._ShapeControl75.Name = "_ShapeControl75"
        Me._ShapeControl75.Shape = MyControls.ShapeControl.ShapeType.Rectangle
        Me._ShapeControl75.Size = New System.Drawing.Size(10, 1)
        Me._ShapeControl75.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl75.TabIndex = 176
        Me._ShapeControl75.UseGradient = False
        '
        '_ShapeControl76
        '
        Me._ShapeControl76.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl76.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl76.BorderWidth = 4
        Me._ShapeControl76.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl76.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl76.Location = New System.Drawing.Point(346, 4)
        Me._ShapeControl76.Name = "_ShapeControl76"
        Me._ShapeControl76.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me._ShapeControl76.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl76.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl76.TabIndex = 175
        Me._ShapeControl76.UseGradient = False
        '
        'sbtSet
        '
        Me.sbtSet.BackColor = System.Drawing.Color.Aquamarine
        Me.sbtSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtSet.Image = My.Resources.Resources.Properties
        Me.sbtSet.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtSet.Location = New System.Drawing.Point(317, 2)
        Me.sbtSet.Name = "sbtSet"
        Me.sbtSet.Size = New System.Drawing.Size(17, 13)
        Me.sbtSet.TabIndex = 462
        Me.sbtSet.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtSet.TextMarginHorizontal = 0
        Me.sbtSet.TextMarginVertical = 0
        '
        'Unm3InputPortInterface
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.sbtSet)
        Me.Controls.Add(Me.pnlPort)
        Me.Controls.Add(Me.pnlVcFilter)
        Me.Controls.Add(Me._ShapeControl14)
        Me.Controls.Add(Me._ShapeControl13)
        Me.Controls.Add(Me._ShapeControl1)
        Me.Controls.Add(Me._ShapeControl2)
        Me.Controls.Add(Me._ShapeControl75)
        Me.Controls.Add(Me._ShapeControl76)
        Me.Controls.Add(Me.pnlMode)
        Me.Name = "Unm3InputPortInterface"
        Me.Size = New System.Drawing.Size(355, 17)
        Me.pnlMode.ResumeLayout(False)
        Me.pnlVcFilter.ResumeLayout(False)
        Me.pnlVcFilter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMode As MyControls.MyPanel
    Friend WithEvents pnlStreamType As MyControls.MyPanel
    Friend WithEvents _ShapeControl75 As MyShapeControl
    Friend WithEvents _ShapeControl76 As MyShapeControl
    Friend WithEvents _ShapeControl1 As MyShapeControl
    Friend WithEvents _ShapeControl2 As MyShapeControl
    Friend WithEvents _ShapeControl14 As MyShapeControl
    Friend WithEvents _ShapeControl13 As MyShapeControl
    Friend WithEvents pnlFilterLed6 As MyControls.MyPanel
    Friend WithEvents pnlFilterLed5 As MyControls.MyPanel
    Friend WithEvents pnlFilterLed4 As MyControls.MyPanel
    Friend WithEvents pnlFilterLed3 As MyControls.MyPanel
    Friend WithEvents pnlVcFilter As MyControls.MyPanel
    Friend WithEvents pnlFilterLed8 As MyControls.MyPanel
    Friend WithEvents pnlFilterLed7 As MyControls.MyPanel
    Friend WithEvents pnlFilterLed2 As MyControls.MyPanel
    Friend WithEvents pnlFilterLed1 As MyControls.MyPanel
    Friend WithEvents lblOff As System.Windows.Forms.Label
    Friend WithEvents imbSetVcFilter As MyControls.ImageButton
    Friend WithEvents pnlPort As MyControls.MyPanel
    Friend WithEvents sbtSet As SetButton

End Class
