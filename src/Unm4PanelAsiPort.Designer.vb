<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Unm4PanelAsiPort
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Unm4PanelAsiPort))
        Me.pnlInterface = New MyControls.MyPanel()
        Me.pnlOutputActive = New MyControls.MyPanel()
        Me.SetButton1 = New MiveTro.SetButton()
        Me.shpRightLine = New MyShapeControl()
        Me.slbBR = New MiveTro.StateLabel()
        Me.slbState = New MiveTro.StateLabel()
        Me.pnlPort = New MiveTro.BkgPanel()
        Me.lblDirection = New System.Windows.Forms.Label()
        Me.shpLeftLine = New MyShapeControl()
        Me.pnlInterface.SuspendLayout()
        Me.pnlPort.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlInterface
        '
        Me.pnlInterface.BackColor = System.Drawing.Color.Aquamarine
        Me.pnlInterface.BlendFactor = 1.0!
        Me.pnlInterface.BlendPosition = 0.5!
        Me.pnlInterface.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlInterface.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInterface.BorderWidth = 1.0!
        Me.pnlInterface.Controls.Add(Me.pnlOutputActive)
        Me.pnlInterface.Controls.Add(Me.slbBR)
        Me.pnlInterface.Controls.Add(Me.slbState)
        Me.pnlInterface.Curvature = 4
        Me.pnlInterface.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlInterface.Location = New System.Drawing.Point(72, 0)
        Me.pnlInterface.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlInterface.Name = "pnlInterface"
        Me.pnlInterface.PreventMouseWheelScroll = False
        Me.pnlInterface.Size = New System.Drawing.Size(122, 41)
        Me.pnlInterface.TabIndex = 905
        Me.pnlInterface.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlInterface.TextMarginHorizontal = 0
        Me.pnlInterface.TextMarginVertical = 3
        '
        'pnlOutputActive
        '
        Me.pnlOutputActive.BackColor = System.Drawing.Color.GreenYellow
        Me.pnlOutputActive.BlendFactor = 1.0!
        Me.pnlOutputActive.BlendPosition = 0.5!
        Me.pnlOutputActive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOutputActive.BorderWidth = 1.0!
        Me.pnlOutputActive.Curvature = 2
        Me.pnlOutputActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlOutputActive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pnlOutputActive.Location = New System.Drawing.Point(4, 25)
        Me.pnlOutputActive.Name = "pnlOutputActive"
        Me.pnlOutputActive.PreventMouseWheelScroll = False
        Me.pnlOutputActive.Size = New System.Drawing.Size(24, 11)
        Me.pnlOutputActive.TabIndex = 914
        Me.pnlOutputActive.Text = "ACT"
        Me.pnlOutputActive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlOutputActive.TextMarginHorizontal = 1
        Me.pnlOutputActive.TextMarginVertical = -1
        Me.pnlOutputActive.Visible = False
        '
        'SetButton1
        '
        Me.SetButton1.BackColor = System.Drawing.Color.Aquamarine
        Me.SetButton1.Image = CType(resources.GetObject("SetButton1.Image"), System.Drawing.Image)
        Me.SetButton1.ImageSize = New System.Drawing.Size(12, 11)
        Me.SetButton1.Location = New System.Drawing.Point(76, 4)
        Me.SetButton1.Name = "SetButton1"
        Me.SetButton1.Size = New System.Drawing.Size(18, 15)
        Me.SetButton1.TabIndex = 904
        Me.SetButton1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.SetButton1.TextMarginHorizontal = 0
        Me.SetButton1.TextMarginVertical = 0
        '
        'shpRightLine
        '
        Me.shpRightLine.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.shpRightLine.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.shpRightLine.BorderWidth = 3
        Me.shpRightLine.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.shpRightLine.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.shpRightLine.Location = New System.Drawing.Point(194, 20)
        Me.shpRightLine.Name = "shpRightLine"
        Me.shpRightLine.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.shpRightLine.Size = New System.Drawing.Size(10, 1)
        Me.shpRightLine.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.shpRightLine.TabIndex = 906
        Me.shpRightLine.UseGradient = False
        '
        'slbBR
        '
        Me.slbBR.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slbBR.BlendFactor = 1.0!
        Me.slbBR.BlendPosition = 0.5!
        Me.slbBR.BorderWidth = 1.0!
        Me.slbBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slbBR.Location = New System.Drawing.Point(32, 23)
        Me.slbBR.Name = "slbBR"
        Me.slbBR.PreventMouseWheelScroll = False
        Me.slbBR.ShowAsNormalLabel = False
        Me.slbBR.Size = New System.Drawing.Size(85, 14)
        Me.slbBR.TabIndex = 880
        Me.slbBR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slbBR.TextMarginHorizontal = 0
        Me.slbBR.TextMarginVertical = 0
        Me.slbBR.VarName = ""
        '
        'slbState
        '
        Me.slbState.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slbState.BlendFactor = 1.0!
        Me.slbState.BlendPosition = 0.5!
        Me.slbState.BorderWidth = 1.0!
        Me.slbState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slbState.Location = New System.Drawing.Point(32, 4)
        Me.slbState.Name = "slbState"
        Me.slbState.PreventMouseWheelScroll = False
        Me.slbState.ShowAsNormalLabel = False
        Me.slbState.Size = New System.Drawing.Size(85, 14)
        Me.slbState.TabIndex = 885
        Me.slbState.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slbState.TextMarginHorizontal = 0
        Me.slbState.TextMarginVertical = 0
        Me.slbState.VarName = ""
        '
        'pnlPort
        '
        Me.pnlPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlPort.BlendFactor = 1.0!
        Me.pnlPort.BlendPosition = 0.5!
        Me.pnlPort.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPort.BorderWidth = 1.0!
        Me.pnlPort.Controls.Add(Me.lblDirection)
        Me.pnlPort.Curvature = 8
        Me.pnlPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPort.Location = New System.Drawing.Point(0, 12)
        Me.pnlPort.Name = "pnlPort"
        Me.pnlPort.PreventMouseWheelScroll = False
        Me.pnlPort.Size = New System.Drawing.Size(65, 17)
        Me.pnlPort.TabIndex = 902
        Me.pnlPort.Text = "SFP 1"
        Me.pnlPort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlPort.TextMarginHorizontal = 6
        Me.pnlPort.TextMarginVertical = 0
        '
        'lblDirection
        '
        Me.lblDirection.AutoSize = True
        Me.lblDirection.Image = Global.MiveTro.My.Resources.Resources.right7x7
        Me.lblDirection.Location = New System.Drawing.Point(48, 2)
        Me.lblDirection.Name = "lblDirection"
        Me.lblDirection.Size = New System.Drawing.Size(11, 13)
        Me.lblDirection.TabIndex = 905
        Me.lblDirection.Text = " "
        '
        'shpLeftLine
        '
        Me.shpLeftLine.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.shpLeftLine.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.shpLeftLine.BorderWidth = 3
        Me.shpLeftLine.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.shpLeftLine.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.shpLeftLine.Location = New System.Drawing.Point(65, 20)
        Me.shpLeftLine.Name = "shpLeftLine"
        Me.shpLeftLine.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.shpLeftLine.Size = New System.Drawing.Size(7, 1)
        Me.shpLeftLine.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.shpLeftLine.TabIndex = 903
        Me.shpLeftLine.UseGradient = False
        '
        'Unm4PanelAsiPort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SetButton1)
        Me.Controls.Add(Me.shpRightLine)
        Me.Controls.Add(Me.pnlInterface)
        Me.Controls.Add(Me.pnlPort)
        Me.Controls.Add(Me.shpLeftLine)
        Me.Name = "Unm4PanelAsiPort"
        Me.Size = New System.Drawing.Size(204, 41)
        Me.pnlInterface.ResumeLayout(False)
        Me.pnlPort.ResumeLayout(False)
        Me.pnlPort.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SetButton1 As SetButton
    Friend WithEvents shpRightLine As MyShapeControl
    Friend WithEvents pnlInterface As MyControls.MyPanel
    Friend WithEvents slbBR As StateLabel
    Friend WithEvents slbState As StateLabel
    Friend WithEvents pnlPort As BkgPanel
    Friend WithEvents shpLeftLine As MyShapeControl
    Friend WithEvents lblDirection As Label
    Friend WithEvents pnlOutputActive As MyControls.MyPanel
End Class
