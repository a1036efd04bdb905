<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Unm4PanelIpPort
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Unm4PanelIpPort))
        Me.pctState = New System.Windows.Forms.PictureBox()
        Me.slbTxBR = New MiveTro.StateLabel()
        Me.slbRxBR = New MiveTro.StateLabel()
        Me.pnlPort = New MiveTro.BkgPanel()
        Me.shpLeftLine = New MiveTro.MyShapeControl()
        Me.lblSpeed = New System.Windows.Forms.Label()
        Me.slbMode = New MiveTro.StateLabel()
        Me.pnlInterface = New MyControls.MyPanel()
        Me.pnlOutputActive = New MyControls.MyPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblOutput = New System.Windows.Forms.Label()
        Me.SetButton1 = New MiveTro.SetButton()
        Me.shpRightLine = New MiveTro.MyShapeControl()
        CType(Me.pctState, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInterface.SuspendLayout()
        Me.SuspendLayout()
        '
        'pctState
        '
        Me.pctState.BackColor = System.Drawing.Color.Aquamarine
        Me.pctState.Image = My.Resources.Resources.rj45_down
        Me.pctState.Location = New System.Drawing.Point(27, 4)
        Me.pctState.Name = "pctState"
        Me.pctState.Size = New System.Drawing.Size(16, 16)
        Me.pctState.TabIndex = 881
        Me.pctState.TabStop = False
        '
        'slbTxBR
        '
        Me.slbTxBR.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slbTxBR.BlendFactor = 1.0!
        Me.slbTxBR.BlendPosition = 0.5!
        Me.slbTxBR.BorderWidth = 1.0!
        Me.slbTxBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slbTxBR.Location = New System.Drawing.Point(42, 23)
        Me.slbTxBR.Name = "slbTxBR"
        Me.slbTxBR.PreventMouseWheelScroll = False
        Me.slbTxBR.ShowAsNormalLabel = False
        Me.slbTxBR.Size = New System.Drawing.Size(75, 14)
        Me.slbTxBR.TabIndex = 880
        Me.slbTxBR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slbTxBR.TextMarginHorizontal = 0
        Me.slbTxBR.TextMarginVertical = 0
        Me.slbTxBR.VarName = ""
        '
        'slbRxBR
        '
        Me.slbRxBR.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slbRxBR.BlendFactor = 1.0!
        Me.slbRxBR.BlendPosition = 0.5!
        Me.slbRxBR.BorderWidth = 1.0!
        Me.slbRxBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slbRxBR.Location = New System.Drawing.Point(42, 40)
        Me.slbRxBR.Name = "slbRxBR"
        Me.slbRxBR.PreventMouseWheelScroll = False
        Me.slbRxBR.ShowAsNormalLabel = False
        Me.slbRxBR.Size = New System.Drawing.Size(75, 14)
        Me.slbRxBR.TabIndex = 879
        Me.slbRxBR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slbRxBR.TextMarginHorizontal = 0
        Me.slbRxBR.TextMarginVertical = 0
        Me.slbRxBR.VarName = ""
        '
        'pnlPort
        '
        Me.pnlPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlPort.BlendFactor = 1.0!
        Me.pnlPort.BlendPosition = 0.5!
        Me.pnlPort.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPort.BorderWidth = 1.0!
        Me.pnlPort.Curvature = 8
        Me.pnlPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPort.Location = New System.Drawing.Point(0, 21)
        Me.pnlPort.Name = "pnlPort"
        Me.pnlPort.PreventMouseWheelScroll = False
        Me.pnlPort.Size = New System.Drawing.Size(65, 17)
        Me.pnlPort.TabIndex = 877
        Me.pnlPort.Text = "SFP 1"
        Me.pnlPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlPort.TextMarginHorizontal = -1
        Me.pnlPort.TextMarginVertical = 0
        '
        'shpLeftLine
        '
        Me.shpLeftLine.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.shpLeftLine.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.shpLeftLine.BorderWidth = 3
        Me.shpLeftLine.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.shpLeftLine.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.shpLeftLine.Location = New System.Drawing.Point(65, 29)
        Me.shpLeftLine.Name = "shpLeftLine"
        Me.shpLeftLine.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.shpLeftLine.Size = New System.Drawing.Size(7, 1)
        Me.shpLeftLine.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.shpLeftLine.TabIndex = 878
        Me.shpLeftLine.UseGradient = False
        '
        'lblSpeed
        '
        Me.lblSpeed.AutoSize = True
        Me.lblSpeed.Location = New System.Drawing.Point(43, 6)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Size = New System.Drawing.Size(0, 13)
        Me.lblSpeed.TabIndex = 884
        '
        'slbMode
        '
        Me.slbMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.slbMode.BlendFactor = 1.0!
        Me.slbMode.BlendPosition = 0.5!
        Me.slbMode.BorderWidth = 1.0!
        Me.slbMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slbMode.Location = New System.Drawing.Point(30, 5)
        Me.slbMode.Name = "slbMode"
        Me.slbMode.PreventMouseWheelScroll = False
        Me.slbMode.ShowAsNormalLabel = False
        Me.slbMode.Size = New System.Drawing.Size(87, 14)
        Me.slbMode.TabIndex = 885
        Me.slbMode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.slbMode.TextMarginHorizontal = 0
        Me.slbMode.TextMarginVertical = 0
        Me.slbMode.VarName = ""
        Me.slbMode.Visible = False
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
        Me.pnlInterface.Controls.Add(Me.Label2)
        Me.pnlInterface.Controls.Add(Me.slbTxBR)
        Me.pnlInterface.Controls.Add(Me.slbRxBR)
        Me.pnlInterface.Controls.Add(Me.pctState)
        Me.pnlInterface.Controls.Add(Me.lblSpeed)
        Me.pnlInterface.Controls.Add(Me.slbMode)
        Me.pnlInterface.Controls.Add(Me.lblOutput)
        Me.pnlInterface.Curvature = 4
        Me.pnlInterface.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlInterface.Location = New System.Drawing.Point(72, 0)
        Me.pnlInterface.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlInterface.Name = "pnlInterface"
        Me.pnlInterface.PreventMouseWheelScroll = False
        Me.pnlInterface.Size = New System.Drawing.Size(122, 59)
        Me.pnlInterface.TabIndex = 900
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
        Me.pnlOutputActive.TabIndex = 913
        Me.pnlOutputActive.Text = "ACT"
        Me.pnlOutputActive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlOutputActive.TextMarginHorizontal = 1
        Me.pnlOutputActive.TextMarginVertical = -1
        Me.pnlOutputActive.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Image = My.Resources.Resources.right7x7
        Me.Label2.Location = New System.Drawing.Point(32, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 13)
        Me.Label2.TabIndex = 903
        Me.Label2.Text = " "
        '
        'lblOutput
        '
        Me.lblOutput.AutoSize = True
        Me.lblOutput.Image = My.Resources.Resources.left7x7
        Me.lblOutput.Location = New System.Drawing.Point(31, 24)
        Me.lblOutput.Name = "lblOutput"
        Me.lblOutput.Size = New System.Drawing.Size(10, 13)
        Me.lblOutput.TabIndex = 902
        Me.lblOutput.Text = " "
        '
        'SetButton1
        '
        Me.SetButton1.BackColor = System.Drawing.Color.Aquamarine
        Me.SetButton1.Image = CType(resources.GetObject("SetButton1.Image"), System.Drawing.Image)
        Me.SetButton1.ImageSize = New System.Drawing.Size(12, 11)
        Me.SetButton1.Location = New System.Drawing.Point(76, 4)
        Me.SetButton1.Name = "SetButton1"
        Me.SetButton1.Size = New System.Drawing.Size(18, 15)
        Me.SetButton1.TabIndex = 897
        Me.SetButton1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.SetButton1.TextMarginHorizontal = 0
        Me.SetButton1.TextMarginVertical = 0
        '
        'shpRightLine
        '
        Me.shpRightLine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.shpRightLine.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.shpRightLine.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.shpRightLine.BorderWidth = 3
        Me.shpRightLine.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.shpRightLine.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.shpRightLine.Location = New System.Drawing.Point(194, 29)
        Me.shpRightLine.Name = "shpRightLine"
        Me.shpRightLine.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.shpRightLine.Size = New System.Drawing.Size(10, 1)
        Me.shpRightLine.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.shpRightLine.TabIndex = 901
        Me.shpRightLine.UseGradient = False
        '
        'Unm4PanelIpPort
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.pnlPort)
        Me.Controls.Add(Me.SetButton1)
        Me.Controls.Add(Me.shpRightLine)
        Me.Controls.Add(Me.pnlInterface)
        Me.Controls.Add(Me.shpLeftLine)
        Me.Name = "Unm4PanelIpPort"
        Me.Size = New System.Drawing.Size(204, 59)
        CType(Me.pctState, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInterface.ResumeLayout(False)
        Me.pnlInterface.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pctState As PictureBox
    Friend WithEvents slbTxBR As MiveTro.StateLabel
    Friend WithEvents slbRxBR As MiveTro.StateLabel
    Friend WithEvents pnlPort As MiveTro.BkgPanel
    Friend WithEvents shpLeftLine As MyShapeControl
    Friend WithEvents lblSpeed As Label
    Friend WithEvents slbMode As StateLabel
    Friend WithEvents pnlInterface As MyControls.MyPanel
    Friend WithEvents SetButton1 As SetButton
    Friend WithEvents shpRightLine As MyShapeControl
    Friend WithEvents lblOutput As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents pnlOutputActive As MyControls.MyPanel
End Class
