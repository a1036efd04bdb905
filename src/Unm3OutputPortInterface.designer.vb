<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Unm3OutputPortInterface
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

  Friend WithEvents _ShapeControl12 As MyShapeControl
  Friend WithEvents _ShapeControl11 As MyShapeControl
  Friend WithEvents pnlMode As MyControls.MyPanel
  Friend WithEvents pnlStreamType As MyControls.MyPanel
  Friend WithEvents _ShapeControl67 As MyShapeControl
  Friend WithEvents _ShapeControl68 As MyShapeControl
  Friend WithEvents pnlPort As MyControls.MyPanel
  Friend WithEvents sbtSet As SetButton

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.pnlMode = New MyControls.MyPanel()
    Me.sbtSet = New MiveTro.SetButton()
    Me.pnlStreamType = New MyControls.MyPanel()
    Me._ShapeControl67 = New MyShapeControl()
    Me._ShapeControl68 = New MyShapeControl()
    Me._ShapeControl12 = New MyShapeControl()
    Me._ShapeControl11 = New MyShapeControl()
    Me.pnlPort = New MyControls.MyPanel()
    Me.pnlMode.SuspendLayout()
    Me.SuspendLayout()
    '
    'pnlMode
    '
    Me.pnlMode.BackColor = System.Drawing.Color.Aquamarine
    Me.pnlMode.BlendFactor = 1.0!
    Me.pnlMode.BlendPosition = 0.5!
    Me.pnlMode.BorderColor = System.Drawing.SystemColors.WindowText
    Me.pnlMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pnlMode.Controls.Add(Me.sbtSet)
    Me.pnlMode.Controls.Add(Me.pnlStreamType)
    Me.pnlMode.Curvature = 4
    Me.pnlMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.pnlMode.Location = New System.Drawing.Point(19, 0)
    Me.pnlMode.Name = "pnlMode"
    Me.pnlMode.PreventMouseWheelScroll = False
    Me.pnlMode.Size = New System.Drawing.Size(51, 17)
    Me.pnlMode.TabIndex = 128
    Me.pnlMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.pnlMode.TextMarginHorizontal = 0
    Me.pnlMode.TextMarginVertical = 0
    '
    'sbtSet
    '
    Me.sbtSet.BackColor = System.Drawing.Color.Aquamarine
    Me.sbtSet.Image = Global.MiveTro.My.Resources.Resources.Properties
    Me.sbtSet.ImageSize = New System.Drawing.Size(12, 11)
    Me.sbtSet.Location = New System.Drawing.Point(2, 2)
    Me.sbtSet.Name = "sbtSet"
    Me.sbtSet.Size = New System.Drawing.Size(20, 13)
    Me.sbtSet.TabIndex = 463
    Me.sbtSet.TextAlign = System.Drawing.ContentAlignment.TopLeft
    Me.sbtSet.TextMarginHorizontal = 0
    Me.sbtSet.TextMarginVertical = 0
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
    Me.pnlStreamType.Location = New System.Drawing.Point(24, 2)
    Me.pnlStreamType.Name = "pnlStreamType"
    Me.pnlStreamType.PreventMouseWheelScroll = False
    Me.pnlStreamType.Size = New System.Drawing.Size(24, 13)
    Me.pnlStreamType.TabIndex = 171
    Me.pnlStreamType.Text = "TS"
    Me.pnlStreamType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.pnlStreamType.TextMarginHorizontal = -1
    Me.pnlStreamType.TextMarginVertical = -1
    '
    '_ShapeControl67
    '
    Me._ShapeControl67.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me._ShapeControl67.BorderColor = System.Drawing.SystemColors.WindowFrame
    Me._ShapeControl67.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
    Me._ShapeControl67.BorderWidth = 3
    Me._ShapeControl67.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me._ShapeControl67.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
    Me._ShapeControl67.Location = New System.Drawing.Point(70, 8)
    Me._ShapeControl67.Name = "_ShapeControl67"
    Me._ShapeControl67.Shape = MyControls.ShapeControl.ShapeType.Line
    Me._ShapeControl67.Size = New System.Drawing.Size(86, 1)
    Me._ShapeControl67.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me._ShapeControl67.TabIndex = 175
    Me._ShapeControl67.UseGradient = False
    '
    '_ShapeControl68
    '
    Me._ShapeControl68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me._ShapeControl68.BorderColor = System.Drawing.SystemColors.WindowFrame
    Me._ShapeControl68.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
    Me._ShapeControl68.BorderWidth = 4
    Me._ShapeControl68.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me._ShapeControl68.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
    Me._ShapeControl68.Location = New System.Drawing.Point(154, 4)
    Me._ShapeControl68.Name = "_ShapeControl68"
    Me._ShapeControl68.Shape = MyControls.ShapeControl.ShapeType.Triangle
    Me._ShapeControl68.Size = New System.Drawing.Size(9, 8)
    Me._ShapeControl68.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me._ShapeControl68.TabIndex = 174
    Me._ShapeControl68.UseGradient = False
    '
    '_ShapeControl12
    '
    Me._ShapeControl12.BorderColor = System.Drawing.SystemColors.WindowFrame
    Me._ShapeControl12.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
    Me._ShapeControl12.BorderWidth = 4
    Me._ShapeControl12.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me._ShapeControl12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
    Me._ShapeControl12.Location = New System.Drawing.Point(10, 4)
    Me._ShapeControl12.Name = "_ShapeControl12"
    Me._ShapeControl12.Shape = MyControls.ShapeControl.ShapeType.Triangle
    Me._ShapeControl12.Size = New System.Drawing.Size(9, 8)
    Me._ShapeControl12.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me._ShapeControl12.TabIndex = 19
    Me._ShapeControl12.UseGradient = False
    '
    '_ShapeControl11
    '
    Me._ShapeControl11.BorderColor = System.Drawing.SystemColors.WindowFrame
    Me._ShapeControl11.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
    Me._ShapeControl11.BorderWidth = 3
    Me._ShapeControl11.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me._ShapeControl11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
    Me._ShapeControl11.Location = New System.Drawing.Point(0, 8)
    Me._ShapeControl11.Name = "_ShapeControl11"
    Me._ShapeControl11.Shape = MyControls.ShapeControl.ShapeType.Line
    Me._ShapeControl11.Size = New System.Drawing.Size(10, 1)
    Me._ShapeControl11.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me._ShapeControl11.TabIndex = 20
    Me._ShapeControl11.UseGradient = False
    '
    'pnlPort
    '
    Me.pnlPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.pnlPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.pnlPort.BlendFactor = 1.0!
    Me.pnlPort.BlendPosition = 0.5!
    Me.pnlPort.BorderColor = System.Drawing.SystemColors.WindowText
    Me.pnlPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pnlPort.Curvature = 8
    Me.pnlPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.pnlPort.Location = New System.Drawing.Point(162, 1)
    Me.pnlPort.Name = "pnlPort"
    Me.pnlPort.PreventMouseWheelScroll = False
    Me.pnlPort.Size = New System.Drawing.Size(51, 15)
    Me.pnlPort.TabIndex = 272
    Me.pnlPort.Text = "ASI 1"
    Me.pnlPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.pnlPort.TextMarginHorizontal = -1
    Me.pnlPort.TextMarginVertical = 1
    '
    'Unm3OutputPortInterface
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.Controls.Add(Me.pnlPort)
    Me.Controls.Add(Me._ShapeControl67)
    Me.Controls.Add(Me._ShapeControl68)
    Me.Controls.Add(Me.pnlMode)
    Me.Controls.Add(Me._ShapeControl12)
    Me.Controls.Add(Me._ShapeControl11)
    Me.Name = "Unm3OutputPortInterface"
    Me.Size = New System.Drawing.Size(214, 17)
    Me.pnlMode.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
