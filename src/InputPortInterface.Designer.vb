<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class InputPortInterface
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pnlInterface = New MyControls.MyPanel()
        Me.pnlVC = New MyControls.MyPanel()
        Me.pnlPort = New MyControls.MyPanel()
        Me.sbtSet = New MiveTro.SetButton()
        Me._ShapeControl14 = New MiveTro.MyShapeControl()
        Me._ShapeControl13 = New MiveTro.MyShapeControl()
        Me._ShapeControl1 = New MiveTro.MyShapeControl()
        Me._ShapeControl2 = New MiveTro.MyShapeControl()
        Me.pnlInterface.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlInterface
        '
        Me.pnlInterface.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlInterface.BackColor = System.Drawing.Color.Aquamarine
        Me.pnlInterface.BlendFactor = 1.0!
        Me.pnlInterface.BlendPosition = 0.5!
        Me.pnlInterface.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlInterface.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInterface.Controls.Add(Me.pnlVC)
        Me.pnlInterface.Curvature = 4
        Me.pnlInterface.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlInterface.Location = New System.Drawing.Point(68, 0)
        Me.pnlInterface.Name = "pnlInterface"
        Me.pnlInterface.PreventMouseWheelScroll = False
        Me.pnlInterface.Size = New System.Drawing.Size(134, 17)
        Me.pnlInterface.TabIndex = 283
        Me.pnlInterface.Text = "Rx Interface"
        Me.pnlInterface.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlInterface.TextMarginHorizontal = 0
        Me.pnlInterface.TextMarginVertical = 0
        '
        'pnlVC
        '
        Me.pnlVC.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.pnlVC.BackColor = System.Drawing.Color.Khaki
        Me.pnlVC.BlendFactor = 1.0!
        Me.pnlVC.BlendPosition = 0.5!
        Me.pnlVC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlVC.Curvature = 3
        Me.pnlVC.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlVC.Location = New System.Drawing.Point(105, 2)
        Me.pnlVC.Name = "pnlVC"
        Me.pnlVC.PreventMouseWheelScroll = False
        Me.pnlVC.Size = New System.Drawing.Size(26, 13)
        Me.pnlVC.TabIndex = 170
        Me.pnlVC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlVC.TextMarginHorizontal = 1
        Me.pnlVC.TextMarginVertical = -1
        Me.pnlVC.Visible = False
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
        Me.pnlPort.TabIndex = 280
        Me.pnlPort.Text = "SFP 1"
        Me.pnlPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlPort.TextMarginHorizontal = -1
        Me.pnlPort.TextMarginVertical = 1
        '
        'sbtSet
        '
        Me.sbtSet.BackColor = System.Drawing.Color.Aquamarine
        Me.sbtSet.Image = My.Resources.Resources.Properties
        Me.sbtSet.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtSet.Location = New System.Drawing.Point(71, 2)
        Me.sbtSet.Name = "sbtSet"
        Me.sbtSet.Size = New System.Drawing.Size(17, 13)
        Me.sbtSet.TabIndex = 461
        Me.sbtSet.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtSet.TextMarginHorizontal = 0
        Me.sbtSet.TextMarginVertical = 0
        '
        '_ShapeControl14
        '
        Me._ShapeControl14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._ShapeControl14.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl14.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl14.BorderWidth = 4
        Me._ShapeControl14.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl14.Location = New System.Drawing.Point(292, 4)
        Me._ShapeControl14.Name = "_ShapeControl14"
        Me._ShapeControl14.Shape = MyControls.ShapeControl.ShapeType.Triangle
        Me._ShapeControl14.Size = New System.Drawing.Size(9, 8)
        Me._ShapeControl14.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl14.TabIndex = 285
        Me._ShapeControl14.UseGradient = False
        '
        '_ShapeControl13
        '
        Me._ShapeControl13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._ShapeControl13.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl13.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl13.BorderWidth = 3
        Me._ShapeControl13.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl13.Location = New System.Drawing.Point(202, 8)
        Me._ShapeControl13.Name = "_ShapeControl13"
        Me._ShapeControl13.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl13.Size = New System.Drawing.Size(90, 1)
        Me._ShapeControl13.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl13.TabIndex = 286
        Me._ShapeControl13.UseGradient = False
        '
        '_ShapeControl1
        '
        Me._ShapeControl1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me._ShapeControl1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me._ShapeControl1.BorderWidth = 3
        Me._ShapeControl1.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._ShapeControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me._ShapeControl1.Location = New System.Drawing.Point(51, 8)
        Me._ShapeControl1.Name = "_ShapeControl1"
        Me._ShapeControl1.Shape = MyControls.ShapeControl.ShapeType.Line
        Me._ShapeControl1.Size = New System.Drawing.Size(8, 1)
        Me._ShapeControl1.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ShapeControl1.TabIndex = 282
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
        Me._ShapeControl2.TabIndex = 281
        Me._ShapeControl2.UseGradient = False
        '
        'InputPortInterface
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.sbtSet)
        Me.Controls.Add(Me._ShapeControl14)
        Me.Controls.Add(Me._ShapeControl13)
        Me.Controls.Add(Me.pnlInterface)
        Me.Controls.Add(Me._ShapeControl1)
        Me.Controls.Add(Me._ShapeControl2)
        Me.Controls.Add(Me.pnlPort)
        Me.Name = "InputPortInterface"
        Me.Size = New System.Drawing.Size(301, 17)
        Me.pnlInterface.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents pnlPort As MyControls.MyPanel
    Friend WithEvents _ShapeControl1 As MyShapeControl
    Friend WithEvents _ShapeControl2 As MyShapeControl
    Friend WithEvents pnlInterface As MyControls.MyPanel
    Friend WithEvents pnlVC As MyControls.MyPanel
    Friend WithEvents _ShapeControl14 As MyShapeControl
    Friend WithEvents _ShapeControl13 As MyShapeControl
    Friend WithEvents sbtSet As SetButton
End Class
