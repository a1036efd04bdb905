<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sta10Panel
    Inherits GraphicPanel

    'Utilizzato da Progettazione Windows Form per il componente designer.
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  Non modificarla mediante l'utilizzo dell'editor del codice.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sta10Panel))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlSTM1 = New MyControls.MyPanel()
        Me.StateLabel1 = New MiveTro.StateLabel()
        Me.StateLabel18 = New MiveTro.StateLabel()
        Me.StateLabel17 = New MiveTro.StateLabel()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmsIpStatistics = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MyShapeControl2 = New MiveTro.MyShapeControl()
        Me.MyShapeControl1 = New MiveTro.MyShapeControl()
        Me.AsiPort2Rx = New MiveTro.Unm4PanelAsiPort()
        Me.AsiPort2Tx = New MiveTro.Unm4PanelAsiPort()
        Me.AsiPort1Rx = New MiveTro.Unm4PanelAsiPort()
        Me.AsiPort1Tx = New MiveTro.Unm4PanelAsiPort()
        Me.btnResetStatistics = New System.Windows.Forms.Button()
        Me.AsiPort11Tx = New MiveTro.Unm4PanelAsiPort()
        Me.AsiPort11Rx = New MiveTro.Unm4PanelAsiPort()
        Me.AsiPort5Tx = New MiveTro.Unm4PanelAsiPort()
        Me.AsiPort3Rx = New MiveTro.Unm4PanelAsiPort()
        Me.AsiPort5Rx = New MiveTro.Unm4PanelAsiPort()
        Me.AsiPort4Tx = New MiveTro.Unm4PanelAsiPort()
        Me.MyPanel3 = New MyControls.MyPanel()
        Me.sbtAsiIp = New MiveTro.SetButton()
        Me.AsiPort4Rx = New MiveTro.Unm4PanelAsiPort()
        Me.AsiPort3Tx = New MiveTro.Unm4PanelAsiPort()
        Me.sbtSTM1Statistics = New MiveTro.SetButton()
        Me.sbtSTM1 = New MiveTro.SetButton()
        Me.MyShapeControl12 = New MiveTro.MyShapeControl()
        Me.MyShapeControl11 = New MiveTro.MyShapeControl()
        Me.Unm4PanelPort8 = New MiveTro.Unm4PanelIpPort()
        Me.Unm4PanelPort7 = New MiveTro.Unm4PanelIpPort()
        Me.Unm4PanelPort6 = New MiveTro.Unm4PanelIpPort()
        Me.MyShapeControl34 = New MiveTro.MyShapeControl()
        Me.BkgPanel9 = New MiveTro.BkgPanel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pnlIpSwitch = New MyControls.MyPanel()
        Me.sbtIpStatistics = New MiveTro.SetButton()
        Me.sbtIpSwitch = New MiveTro.SetButton()
        Me.BkgPanel8 = New MiveTro.BkgPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.MyShapeControl14 = New MiveTro.MyShapeControl()
        Me.MyPanel1 = New MiveTro.BkgPanel()
        Me.lblBoardTemp = New System.Windows.Forms.Label()
        Me.lblDSP = New MiveTro.StateLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblFPGA = New MiveTro.StateLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblHW = New MiveTro.StateLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Unm4PanelPort9 = New MiveTro.Unm4PanelIpPort()
        Me.pnlSTM1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.MyPanel3.SuspendLayout()
        Me.BkgPanel9.SuspendLayout()
        Me.pnlIpSwitch.SuspendLayout()
        Me.BkgPanel8.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSTM1
        '
        Me.pnlSTM1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlSTM1.BackColor = System.Drawing.Color.Aquamarine
        Me.pnlSTM1.BlendFactor = 1.0!
        Me.pnlSTM1.BlendPosition = 0.5!
        Me.pnlSTM1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlSTM1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSTM1.BorderWidth = 1.5!
        Me.pnlSTM1.Controls.Add(Me.StateLabel1)
        Me.pnlSTM1.Controls.Add(Me.StateLabel18)
        Me.pnlSTM1.Controls.Add(Me.StateLabel17)
        Me.pnlSTM1.Curvature = 4
        Me.pnlSTM1.Enabled = False
        Me.pnlSTM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSTM1.Location = New System.Drawing.Point(130, 105)
        Me.pnlSTM1.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlSTM1.Name = "pnlSTM1"
        Me.pnlSTM1.PreventMouseWheelScroll = False
        Me.pnlSTM1.Size = New System.Drawing.Size(242, 113)
        Me.pnlSTM1.TabIndex = 430
        Me.pnlSTM1.Text = "STM-1"
        Me.pnlSTM1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pnlSTM1.TextMarginHorizontal = 0
        Me.pnlSTM1.TextMarginVertical = 4
        '
        'StateLabel1
        '
        Me.StateLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel1.BlendFactor = 1.0!
        Me.StateLabel1.BlendPosition = 0.5!
        Me.StateLabel1.BorderWidth = 1.0!
        Me.StateLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel1.Location = New System.Drawing.Point(5, 32)
        Me.StateLabel1.Name = "StateLabel1"
        Me.StateLabel1.PreventMouseWheelScroll = False
        Me.StateLabel1.ShowAsNormalLabel = False
        Me.StateLabel1.Size = New System.Drawing.Size(76, 14)
        Me.StateLabel1.TabIndex = 819
        Me.StateLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel1.TextMarginHorizontal = 0
        Me.StateLabel1.TextMarginVertical = 0
        Me.StateLabel1.VarName = "T10 state"
        '
        'StateLabel18
        '
        Me.StateLabel18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel18.BlendFactor = 1.0!
        Me.StateLabel18.BlendPosition = 0.5!
        Me.StateLabel18.BorderWidth = 1.0!
        Me.StateLabel18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel18.Location = New System.Drawing.Point(5, 78)
        Me.StateLabel18.Name = "StateLabel18"
        Me.StateLabel18.PreventMouseWheelScroll = False
        Me.StateLabel18.ShowAsNormalLabel = False
        Me.StateLabel18.Size = New System.Drawing.Size(76, 14)
        Me.StateLabel18.TabIndex = 407
        Me.StateLabel18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel18.TextMarginHorizontal = 0
        Me.StateLabel18.TextMarginVertical = 0
        Me.StateLabel18.VarName = "R10 state"
        '
        'StateLabel17
        '
        Me.StateLabel17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StateLabel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StateLabel17.BlendFactor = 1.0!
        Me.StateLabel17.BlendPosition = 0.5!
        Me.StateLabel17.BorderWidth = 1.0!
        Me.StateLabel17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateLabel17.Location = New System.Drawing.Point(5, 137)
        Me.StateLabel17.Name = "StateLabel17"
        Me.StateLabel17.PreventMouseWheelScroll = False
        Me.StateLabel17.ShowAsNormalLabel = False
        Me.StateLabel17.Size = New System.Drawing.Size(76, 14)
        Me.StateLabel17.TabIndex = 406
        Me.StateLabel17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StateLabel17.TextMarginHorizontal = 0
        Me.StateLabel17.TextMarginVertical = 0
        Me.StateLabel17.VarName = "T10 state"
        '
        'cmsIpStatistics
        '
        Me.cmsIpStatistics.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.cmsIpStatistics.Name = "ContextMenuStrip"
        Me.cmsIpStatistics.ShowImageMargin = False
        Me.cmsIpStatistics.Size = New System.Drawing.Size(36, 4)
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.MyShapeControl2)
        Me.Panel1.Controls.Add(Me.MyShapeControl1)
        Me.Panel1.Controls.Add(Me.AsiPort2Rx)
        Me.Panel1.Controls.Add(Me.AsiPort2Tx)
        Me.Panel1.Controls.Add(Me.AsiPort1Rx)
        Me.Panel1.Controls.Add(Me.AsiPort1Tx)
        Me.Panel1.Controls.Add(Me.btnResetStatistics)
        Me.Panel1.Controls.Add(Me.AsiPort11Tx)
        Me.Panel1.Controls.Add(Me.AsiPort11Rx)
        Me.Panel1.Controls.Add(Me.AsiPort5Tx)
        Me.Panel1.Controls.Add(Me.AsiPort3Rx)
        Me.Panel1.Controls.Add(Me.AsiPort5Rx)
        Me.Panel1.Controls.Add(Me.AsiPort4Tx)
        Me.Panel1.Controls.Add(Me.MyPanel3)
        Me.Panel1.Controls.Add(Me.AsiPort4Rx)
        Me.Panel1.Controls.Add(Me.AsiPort3Tx)
        Me.Panel1.Controls.Add(Me.sbtSTM1Statistics)
        Me.Panel1.Controls.Add(Me.sbtSTM1)
        Me.Panel1.Controls.Add(Me.MyShapeControl12)
        Me.Panel1.Controls.Add(Me.MyShapeControl11)
        Me.Panel1.Controls.Add(Me.Unm4PanelPort8)
        Me.Panel1.Controls.Add(Me.Unm4PanelPort7)
        Me.Panel1.Controls.Add(Me.Unm4PanelPort6)
        Me.Panel1.Controls.Add(Me.MyShapeControl34)
        Me.Panel1.Controls.Add(Me.BkgPanel9)
        Me.Panel1.Controls.Add(Me.pnlIpSwitch)
        Me.Panel1.Controls.Add(Me.pnlSTM1)
        Me.Panel1.Controls.Add(Me.BkgPanel8)
        Me.Panel1.Controls.Add(Me.MyShapeControl14)
        Me.Panel1.Controls.Add(Me.MyPanel1)
        Me.Panel1.Controls.Add(Me.Unm4PanelPort9)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 600)
        Me.Panel1.TabIndex = 2
        '
        'MyShapeControl2
        '
        Me.MyShapeControl2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl2.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl2.BorderWidth = 3
        Me.MyShapeControl2.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl2.Location = New System.Drawing.Point(538, 166)
        Me.MyShapeControl2.Name = "MyShapeControl2"
        Me.MyShapeControl2.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl2.Size = New System.Drawing.Size(30, 1)
        Me.MyShapeControl2.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl2.TabIndex = 920
        Me.MyShapeControl2.UseGradient = False
        '
        'MyShapeControl1
        '
        Me.MyShapeControl1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl1.BorderWidth = 3
        Me.MyShapeControl1.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl1.Location = New System.Drawing.Point(372, 166)
        Me.MyShapeControl1.Name = "MyShapeControl1"
        Me.MyShapeControl1.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl1.Size = New System.Drawing.Size(30, 1)
        Me.MyShapeControl1.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl1.TabIndex = 919
        Me.MyShapeControl1.UseGradient = False
        '
        'AsiPort2Rx
        '
        Me.AsiPort2Rx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Rx
        Me.AsiPort2Rx.Location = New System.Drawing.Point(198, 400)
        Me.AsiPort2Rx.Name = "AsiPort2Rx"
        Me.AsiPort2Rx.OutputActive = False
        Me.AsiPort2Rx.PortName = "SFP 2"
        Me.AsiPort2Rx.PortNamePadding = 7
        Me.AsiPort2Rx.SfpIndex = 2
        Me.AsiPort2Rx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort2Rx.TabIndex = 917
        '
        'AsiPort2Tx
        '
        Me.AsiPort2Tx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Tx
        Me.AsiPort2Tx.Location = New System.Drawing.Point(198, 444)
        Me.AsiPort2Tx.Name = "AsiPort2Tx"
        Me.AsiPort2Tx.OutputActive = False
        Me.AsiPort2Tx.PortName = "SFP 2"
        Me.AsiPort2Tx.PortNamePadding = 7
        Me.AsiPort2Tx.SfpIndex = 2
        Me.AsiPort2Tx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort2Tx.TabIndex = 918
        '
        'AsiPort1Rx
        '
        Me.AsiPort1Rx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Rx
        Me.AsiPort1Rx.Location = New System.Drawing.Point(198, 305)
        Me.AsiPort1Rx.Name = "AsiPort1Rx"
        Me.AsiPort1Rx.OutputActive = False
        Me.AsiPort1Rx.PortName = "SFP 1"
        Me.AsiPort1Rx.PortNamePadding = 7
        Me.AsiPort1Rx.SfpIndex = 1
        Me.AsiPort1Rx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort1Rx.TabIndex = 915
        '
        'AsiPort1Tx
        '
        Me.AsiPort1Tx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Tx
        Me.AsiPort1Tx.Location = New System.Drawing.Point(198, 349)
        Me.AsiPort1Tx.Name = "AsiPort1Tx"
        Me.AsiPort1Tx.OutputActive = False
        Me.AsiPort1Tx.PortName = "SFP 1"
        Me.AsiPort1Tx.PortNamePadding = 7
        Me.AsiPort1Tx.SfpIndex = 1
        Me.AsiPort1Tx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort1Tx.TabIndex = 916
        '
        'btnResetStatistics
        '
        Me.btnResetStatistics.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnResetStatistics.Image = My.Resources.Resources.reset_icon
        Me.btnResetStatistics.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnResetStatistics.Location = New System.Drawing.Point(43, 44)
        Me.btnResetStatistics.Name = "btnResetStatistics"
        Me.btnResetStatistics.Size = New System.Drawing.Size(105, 23)
        Me.btnResetStatistics.TabIndex = 914
        Me.btnResetStatistics.Text = "Reset Statistics"
        Me.btnResetStatistics.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnResetStatistics.UseVisualStyleBackColor = True
        '
        'AsiPort11Tx
        '
        Me.AsiPort11Tx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Tx
        Me.AsiPort11Tx.Location = New System.Drawing.Point(538, 539)
        Me.AsiPort11Tx.Name = "AsiPort11Tx"
        Me.AsiPort11Tx.OutputActive = False
        Me.AsiPort11Tx.PortName = "Int"
        Me.AsiPort11Tx.PortNamePadding = 16
        Me.AsiPort11Tx.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AsiPort11Tx.SfpIndex = 11
        Me.AsiPort11Tx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort11Tx.TabIndex = 911
        '
        'AsiPort11Rx
        '
        Me.AsiPort11Rx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Rx
        Me.AsiPort11Rx.Location = New System.Drawing.Point(538, 495)
        Me.AsiPort11Rx.Name = "AsiPort11Rx"
        Me.AsiPort11Rx.OutputActive = False
        Me.AsiPort11Rx.PortName = "Int"
        Me.AsiPort11Rx.PortNamePadding = 17
        Me.AsiPort11Rx.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AsiPort11Rx.SfpIndex = 11
        Me.AsiPort11Rx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort11Rx.TabIndex = 910
        '
        'AsiPort5Tx
        '
        Me.AsiPort5Tx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Tx
        Me.AsiPort5Tx.Location = New System.Drawing.Point(538, 444)
        Me.AsiPort5Tx.Name = "AsiPort5Tx"
        Me.AsiPort5Tx.OutputActive = False
        Me.AsiPort5Tx.PortName = "SFP 5"
        Me.AsiPort5Tx.PortNamePadding = 7
        Me.AsiPort5Tx.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AsiPort5Tx.SfpIndex = 5
        Me.AsiPort5Tx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort5Tx.TabIndex = 909
        '
        'AsiPort3Rx
        '
        Me.AsiPort3Rx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Rx
        Me.AsiPort3Rx.Location = New System.Drawing.Point(198, 495)
        Me.AsiPort3Rx.Name = "AsiPort3Rx"
        Me.AsiPort3Rx.OutputActive = False
        Me.AsiPort3Rx.PortName = "SFP 3"
        Me.AsiPort3Rx.PortNamePadding = 7
        Me.AsiPort3Rx.SfpIndex = 3
        Me.AsiPort3Rx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort3Rx.TabIndex = 902
        '
        'AsiPort5Rx
        '
        Me.AsiPort5Rx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Rx
        Me.AsiPort5Rx.Location = New System.Drawing.Point(538, 400)
        Me.AsiPort5Rx.Name = "AsiPort5Rx"
        Me.AsiPort5Rx.OutputActive = False
        Me.AsiPort5Rx.PortName = "SFP 5"
        Me.AsiPort5Rx.PortNamePadding = 7
        Me.AsiPort5Rx.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AsiPort5Rx.SfpIndex = 5
        Me.AsiPort5Rx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort5Rx.TabIndex = 908
        '
        'AsiPort4Tx
        '
        Me.AsiPort4Tx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Tx
        Me.AsiPort4Tx.Location = New System.Drawing.Point(538, 349)
        Me.AsiPort4Tx.Name = "AsiPort4Tx"
        Me.AsiPort4Tx.OutputActive = False
        Me.AsiPort4Tx.PortName = "SFP 4"
        Me.AsiPort4Tx.PortNamePadding = 7
        Me.AsiPort4Tx.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AsiPort4Tx.SfpIndex = 4
        Me.AsiPort4Tx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort4Tx.TabIndex = 907
        '
        'MyPanel3
        '
        Me.MyPanel3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel3.BackColor = System.Drawing.Color.Plum
        Me.MyPanel3.BlendFactor = 1.0!
        Me.MyPanel3.BlendPosition = 0.5!
        Me.MyPanel3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.MyPanel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel3.BorderWidth = 1.5!
        Me.MyPanel3.Controls.Add(Me.sbtAsiIp)
        Me.MyPanel3.Curvature = 4
        Me.MyPanel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel3.Location = New System.Drawing.Point(402, 44)
        Me.MyPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.PreventMouseWheelScroll = False
        Me.MyPanel3.Size = New System.Drawing.Size(136, 536)
        Me.MyPanel3.TabIndex = 905
        Me.MyPanel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MyPanel3.TextMarginHorizontal = 0
        Me.MyPanel3.TextMarginVertical = 0
        '
        'sbtAsiIp
        '
        Me.sbtAsiIp.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.sbtAsiIp.Image = CType(resources.GetObject("sbtAsiIp.Image"), System.Drawing.Image)
        Me.sbtAsiIp.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtAsiIp.Location = New System.Drawing.Point(5, 5)
        Me.sbtAsiIp.Name = "sbtAsiIp"
        Me.sbtAsiIp.Size = New System.Drawing.Size(18, 15)
        Me.sbtAsiIp.TabIndex = 300
        Me.sbtAsiIp.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtAsiIp.TextMarginHorizontal = 0
        Me.sbtAsiIp.TextMarginVertical = 0
        '
        'AsiPort4Rx
        '
        Me.AsiPort4Rx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Rx
        Me.AsiPort4Rx.Location = New System.Drawing.Point(538, 305)
        Me.AsiPort4Rx.Name = "AsiPort4Rx"
        Me.AsiPort4Rx.OutputActive = False
        Me.AsiPort4Rx.PortName = "SFP 4"
        Me.AsiPort4Rx.PortNamePadding = 7
        Me.AsiPort4Rx.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AsiPort4Rx.SfpIndex = 4
        Me.AsiPort4Rx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort4Rx.TabIndex = 904
        '
        'AsiPort3Tx
        '
        Me.AsiPort3Tx.Direction = MiveTro.Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Tx
        Me.AsiPort3Tx.Location = New System.Drawing.Point(198, 539)
        Me.AsiPort3Tx.Name = "AsiPort3Tx"
        Me.AsiPort3Tx.OutputActive = False
        Me.AsiPort3Tx.PortName = "SFP 3"
        Me.AsiPort3Tx.PortNamePadding = 7
        Me.AsiPort3Tx.SfpIndex = 3
        Me.AsiPort3Tx.Size = New System.Drawing.Size(204, 41)
        Me.AsiPort3Tx.TabIndex = 903
        '
        'sbtSTM1Statistics
        '
        Me.sbtSTM1Statistics.BackColor = System.Drawing.Color.Aquamarine
        Me.sbtSTM1Statistics.Image = My.Resources.Resources.statistics
        Me.sbtSTM1Statistics.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtSTM1Statistics.Location = New System.Drawing.Point(156, 110)
        Me.sbtSTM1Statistics.Name = "sbtSTM1Statistics"
        Me.sbtSTM1Statistics.Size = New System.Drawing.Size(18, 15)
        Me.sbtSTM1Statistics.TabIndex = 899
        Me.sbtSTM1Statistics.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtSTM1Statistics.TextMarginHorizontal = 0
        Me.sbtSTM1Statistics.TextMarginVertical = 0
        '
        'sbtSTM1
        '
        Me.sbtSTM1.BackColor = System.Drawing.Color.Aquamarine
        Me.sbtSTM1.Image = CType(resources.GetObject("sbtSTM1.Image"), System.Drawing.Image)
        Me.sbtSTM1.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtSTM1.Location = New System.Drawing.Point(135, 110)
        Me.sbtSTM1.Name = "sbtSTM1"
        Me.sbtSTM1.Size = New System.Drawing.Size(18, 15)
        Me.sbtSTM1.TabIndex = 898
        Me.sbtSTM1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtSTM1.TextMarginHorizontal = 0
        Me.sbtSTM1.TextMarginVertical = 0
        '
        'MyShapeControl12
        '
        Me.MyShapeControl12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl12.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl12.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl12.BorderWidth = 4
        Me.MyShapeControl12.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl12.Location = New System.Drawing.Point(111, 140)
        Me.MyShapeControl12.Name = "MyShapeControl12"
        Me.MyShapeControl12.Shape = MyControls.ShapeControl.ShapeType.Terminal
        Me.MyShapeControl12.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl12.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl12.TabIndex = 898
        Me.MyShapeControl12.UseGradient = False
        '
        'MyShapeControl11
        '
        Me.MyShapeControl11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl11.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl11.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl11.BorderWidth = 4
        Me.MyShapeControl11.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl11.Location = New System.Drawing.Point(121, 186)
        Me.MyShapeControl11.Name = "MyShapeControl11"
        Me.MyShapeControl11.Shape = MyControls.ShapeControl.ShapeType.Terminal2
        Me.MyShapeControl11.Size = New System.Drawing.Size(9, 8)
        Me.MyShapeControl11.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl11.TabIndex = 897
        Me.MyShapeControl11.UseGradient = False
        '
        'Unm4PanelPort8
        '
        Me.Unm4PanelPort8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Unm4PanelPort8.Enabled = False
        Me.Unm4PanelPort8.Location = New System.Drawing.Point(654, 168)
        Me.Unm4PanelPort8.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4PanelPort8.Name = "Unm4PanelPort8"
        Me.Unm4PanelPort8.OutputActive = False
        Me.Unm4PanelPort8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Unm4PanelPort8.SfpIndex = 8
        Me.Unm4PanelPort8.Size = New System.Drawing.Size(204, 59)
        Me.Unm4PanelPort8.TabIndex = 892
        '
        'Unm4PanelPort7
        '
        Me.Unm4PanelPort7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Unm4PanelPort7.Enabled = False
        Me.Unm4PanelPort7.Location = New System.Drawing.Point(654, 106)
        Me.Unm4PanelPort7.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4PanelPort7.Name = "Unm4PanelPort7"
        Me.Unm4PanelPort7.OutputActive = False
        Me.Unm4PanelPort7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Unm4PanelPort7.SfpIndex = 7
        Me.Unm4PanelPort7.Size = New System.Drawing.Size(204, 59)
        Me.Unm4PanelPort7.TabIndex = 891
        '
        'Unm4PanelPort6
        '
        Me.Unm4PanelPort6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Unm4PanelPort6.Enabled = False
        Me.Unm4PanelPort6.Location = New System.Drawing.Point(654, 44)
        Me.Unm4PanelPort6.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4PanelPort6.Name = "Unm4PanelPort6"
        Me.Unm4PanelPort6.OutputActive = False
        Me.Unm4PanelPort6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Unm4PanelPort6.SfpIndex = 6
        Me.Unm4PanelPort6.Size = New System.Drawing.Size(204, 59)
        Me.Unm4PanelPort6.TabIndex = 890
        '
        'MyShapeControl34
        '
        Me.MyShapeControl34.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl34.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl34.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl34.BorderWidth = 3
        Me.MyShapeControl34.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl34.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl34.Location = New System.Drawing.Point(120, 144)
        Me.MyShapeControl34.Name = "MyShapeControl34"
        Me.MyShapeControl34.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl34.Size = New System.Drawing.Size(10, 1)
        Me.MyShapeControl34.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl34.TabIndex = 816
        Me.MyShapeControl34.UseGradient = False
        '
        'BkgPanel9
        '
        Me.BkgPanel9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BkgPanel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BkgPanel9.BlendFactor = 1.0!
        Me.BkgPanel9.BlendPosition = 0.5!
        Me.BkgPanel9.BorderColor = System.Drawing.SystemColors.WindowText
        Me.BkgPanel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BkgPanel9.BorderWidth = 1.0!
        Me.BkgPanel9.Controls.Add(Me.Label13)
        Me.BkgPanel9.Curvature = 8
        Me.BkgPanel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BkgPanel9.Location = New System.Drawing.Point(43, 136)
        Me.BkgPanel9.Name = "BkgPanel9"
        Me.BkgPanel9.PreventMouseWheelScroll = False
        Me.BkgPanel9.Size = New System.Drawing.Size(68, 17)
        Me.BkgPanel9.TabIndex = 815
        Me.BkgPanel9.Text = "SFP 10"
        Me.BkgPanel9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BkgPanel9.TextMarginHorizontal = 6
        Me.BkgPanel9.TextMarginVertical = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Image = My.Resources.Resources.left7x7
        Me.Label13.Location = New System.Drawing.Point(50, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(11, 13)
        Me.Label13.TabIndex = 903
        Me.Label13.Text = " "
        '
        'pnlIpSwitch
        '
        Me.pnlIpSwitch.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlIpSwitch.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.pnlIpSwitch.BlendFactor = 1.0!
        Me.pnlIpSwitch.BlendPosition = 0.5!
        Me.pnlIpSwitch.BorderColor = System.Drawing.SystemColors.WindowText
        Me.pnlIpSwitch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlIpSwitch.BorderWidth = 1.5!
        Me.pnlIpSwitch.Controls.Add(Me.sbtIpStatistics)
        Me.pnlIpSwitch.Controls.Add(Me.sbtIpSwitch)
        Me.pnlIpSwitch.Curvature = 4
        Me.pnlIpSwitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlIpSwitch.Location = New System.Drawing.Point(568, 44)
        Me.pnlIpSwitch.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlIpSwitch.Name = "pnlIpSwitch"
        Me.pnlIpSwitch.PreventMouseWheelScroll = False
        Me.pnlIpSwitch.Size = New System.Drawing.Size(86, 245)
        Me.pnlIpSwitch.TabIndex = 353
        Me.pnlIpSwitch.Text = "IP Switch"
        Me.pnlIpSwitch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnlIpSwitch.TextMarginHorizontal = 0
        Me.pnlIpSwitch.TextMarginVertical = 0
        '
        'sbtIpStatistics
        '
        Me.sbtIpStatistics.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtIpStatistics.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.sbtIpStatistics.Image = My.Resources.Resources.statistics
        Me.sbtIpStatistics.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtIpStatistics.Location = New System.Drawing.Point(63, 5)
        Me.sbtIpStatistics.Name = "sbtIpStatistics"
        Me.sbtIpStatistics.Size = New System.Drawing.Size(18, 15)
        Me.sbtIpStatistics.TabIndex = 301
        Me.sbtIpStatistics.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtIpStatistics.TextMarginHorizontal = 0
        Me.sbtIpStatistics.TextMarginVertical = 0
        '
        'sbtIpSwitch
        '
        Me.sbtIpSwitch.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.sbtIpSwitch.Image = CType(resources.GetObject("sbtIpSwitch.Image"), System.Drawing.Image)
        Me.sbtIpSwitch.ImageSize = New System.Drawing.Size(12, 11)
        Me.sbtIpSwitch.Location = New System.Drawing.Point(5, 5)
        Me.sbtIpSwitch.Name = "sbtIpSwitch"
        Me.sbtIpSwitch.Size = New System.Drawing.Size(18, 15)
        Me.sbtIpSwitch.TabIndex = 300
        Me.sbtIpSwitch.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.sbtIpSwitch.TextMarginHorizontal = 0
        Me.sbtIpSwitch.TextMarginVertical = 0
        '
        'BkgPanel8
        '
        Me.BkgPanel8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BkgPanel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BkgPanel8.BlendFactor = 1.0!
        Me.BkgPanel8.BlendPosition = 0.5!
        Me.BkgPanel8.BorderColor = System.Drawing.SystemColors.WindowText
        Me.BkgPanel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BkgPanel8.BorderWidth = 1.0!
        Me.BkgPanel8.Controls.Add(Me.Label14)
        Me.BkgPanel8.Curvature = 8
        Me.BkgPanel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BkgPanel8.Location = New System.Drawing.Point(43, 181)
        Me.BkgPanel8.Name = "BkgPanel8"
        Me.BkgPanel8.PreventMouseWheelScroll = False
        Me.BkgPanel8.Size = New System.Drawing.Size(68, 17)
        Me.BkgPanel8.TabIndex = 427
        Me.BkgPanel8.Text = "SFP 10"
        Me.BkgPanel8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BkgPanel8.TextMarginHorizontal = 6
        Me.BkgPanel8.TextMarginVertical = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Image = My.Resources.Resources.right7x7
        Me.Label14.Location = New System.Drawing.Point(52, 2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(11, 13)
        Me.Label14.TabIndex = 904
        Me.Label14.Text = " "
        '
        'MyShapeControl14
        '
        Me.MyShapeControl14.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyShapeControl14.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyShapeControl14.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.MyShapeControl14.BorderWidth = 3
        Me.MyShapeControl14.CenterColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyShapeControl14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MyShapeControl14.Location = New System.Drawing.Point(111, 190)
        Me.MyShapeControl14.Name = "MyShapeControl14"
        Me.MyShapeControl14.Shape = MyControls.ShapeControl.ShapeType.Line
        Me.MyShapeControl14.Size = New System.Drawing.Size(10, 1)
        Me.MyShapeControl14.SurroundColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyShapeControl14.TabIndex = 428
        Me.MyShapeControl14.UseGradient = False
        '
        'MyPanel1
        '
        Me.MyPanel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MyPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel1.BlendFactor = 1.0!
        Me.MyPanel1.BlendPosition = 0.5!
        Me.MyPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel1.BorderWidth = 1.0!
        Me.MyPanel1.Controls.Add(Me.lblBoardTemp)
        Me.MyPanel1.Controls.Add(Me.lblDSP)
        Me.MyPanel1.Controls.Add(Me.Label1)
        Me.MyPanel1.Controls.Add(Me.lblFPGA)
        Me.MyPanel1.Controls.Add(Me.Label2)
        Me.MyPanel1.Controls.Add(Me.lblHW)
        Me.MyPanel1.Controls.Add(Me.Label3)
        Me.MyPanel1.Curvature = 3
        Me.MyPanel1.Location = New System.Drawing.Point(7, 3)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.PreventMouseWheelScroll = False
        Me.MyPanel1.Size = New System.Drawing.Size(886, 21)
        Me.MyPanel1.TabIndex = 175
        Me.MyPanel1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel1.TextMarginHorizontal = 0
        Me.MyPanel1.TextMarginVertical = 0
        '
        'lblBoardTemp
        '
        Me.lblBoardTemp.AutoSize = True
        Me.lblBoardTemp.BackColor = System.Drawing.SystemColors.Control
        Me.lblBoardTemp.Image = My.Resources.Resources.temp_meter_13
        Me.lblBoardTemp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBoardTemp.Location = New System.Drawing.Point(3, 4)
        Me.lblBoardTemp.Name = "lblBoardTemp"
        Me.lblBoardTemp.Size = New System.Drawing.Size(57, 13)
        Me.lblBoardTemp.TabIndex = 474
        Me.lblBoardTemp.Text = "     55,4 °C"
        Me.lblBoardTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDSP
        '
        Me.lblDSP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDSP.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblDSP.BlendFactor = 1.0!
        Me.lblDSP.BlendPosition = 0.5!
        Me.lblDSP.BorderWidth = 1.0!
        Me.lblDSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSP.Location = New System.Drawing.Point(680, 3)
        Me.lblDSP.Name = "lblDSP"
        Me.lblDSP.PreventMouseWheelScroll = False
        Me.lblDSP.ShowAsNormalLabel = False
        Me.lblDSP.Size = New System.Drawing.Size(42, 14)
        Me.lblDSP.TabIndex = 160
        Me.lblDSP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDSP.TextMarginHorizontal = 0
        Me.lblDSP.TextMarginVertical = 0
        Me.lblDSP.VarName = Nothing
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(650, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "DSP"
        '
        'lblFPGA
        '
        Me.lblFPGA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFPGA.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblFPGA.BlendFactor = 1.0!
        Me.lblFPGA.BlendPosition = 0.5!
        Me.lblFPGA.BorderWidth = 1.0!
        Me.lblFPGA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFPGA.Location = New System.Drawing.Point(764, 3)
        Me.lblFPGA.Name = "lblFPGA"
        Me.lblFPGA.PreventMouseWheelScroll = False
        Me.lblFPGA.ShowAsNormalLabel = False
        Me.lblFPGA.Size = New System.Drawing.Size(42, 14)
        Me.lblFPGA.TabIndex = 159
        Me.lblFPGA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFPGA.TextMarginHorizontal = 0
        Me.lblFPGA.TextMarginVertical = 0
        Me.lblFPGA.VarName = Nothing
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(728, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "FPGA"
        '
        'lblHW
        '
        Me.lblHW.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHW.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblHW.BlendFactor = 1.0!
        Me.lblHW.BlendPosition = 0.5!
        Me.lblHW.BorderWidth = 1.0!
        Me.lblHW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHW.Location = New System.Drawing.Point(839, 3)
        Me.lblHW.Name = "lblHW"
        Me.lblHW.PreventMouseWheelScroll = False
        Me.lblHW.ShowAsNormalLabel = False
        Me.lblHW.Size = New System.Drawing.Size(42, 14)
        Me.lblHW.TabIndex = 158
        Me.lblHW.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHW.TextMarginHorizontal = 0
        Me.lblHW.TextMarginVertical = 0
        Me.lblHW.VarName = Nothing
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(812, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 155
        Me.Label3.Text = "HW"
        '
        'Unm4PanelPort9
        '
        Me.Unm4PanelPort9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Unm4PanelPort9.Enabled = False
        Me.Unm4PanelPort9.Location = New System.Drawing.Point(654, 230)
        Me.Unm4PanelPort9.Margin = New System.Windows.Forms.Padding(0)
        Me.Unm4PanelPort9.Name = "Unm4PanelPort9"
        Me.Unm4PanelPort9.OutputActive = False
        Me.Unm4PanelPort9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Unm4PanelPort9.SfpIndex = 9
        Me.Unm4PanelPort9.Size = New System.Drawing.Size(204, 59)
        Me.Unm4PanelPort9.TabIndex = 901
        '
        'Sta10Panel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Sta10Panel"
        Me.pnlSTM1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.MyPanel3.ResumeLayout(False)
        Me.BkgPanel9.ResumeLayout(False)
        Me.BkgPanel9.PerformLayout()
        Me.pnlIpSwitch.ResumeLayout(False)
        Me.BkgPanel8.ResumeLayout(False)
        Me.BkgPanel8.PerformLayout()
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StateLabel18 As MiveTro.StateLabel
    Friend WithEvents StateLabel17 As MiveTro.StateLabel
    Friend WithEvents pnlSTM1 As MyControls.MyPanel
    Friend WithEvents BkgPanel8 As MiveTro.BkgPanel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents MyShapeControl14 As MiveTro.MyShapeControl
    Friend WithEvents MyPanel1 As MiveTro.BkgPanel
    Friend WithEvents lblBoardTemp As System.Windows.Forms.Label
    Friend WithEvents lblDSP As MiveTro.StateLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFPGA As MiveTro.StateLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblHW As MiveTro.StateLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Unm4PanelPort9 As MiveTro.Unm4PanelIpPort
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents cmsIpStatistics As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents sbtIpStatistics As MiveTro.SetButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnResetStatistics As System.Windows.Forms.Button
    Friend WithEvents AsiPort11Tx As MiveTro.Unm4PanelAsiPort
    Friend WithEvents AsiPort11Rx As MiveTro.Unm4PanelAsiPort
    Friend WithEvents AsiPort5Tx As MiveTro.Unm4PanelAsiPort
    Friend WithEvents AsiPort3Rx As MiveTro.Unm4PanelAsiPort
    Friend WithEvents AsiPort5Rx As MiveTro.Unm4PanelAsiPort
    Friend WithEvents AsiPort4Tx As MiveTro.Unm4PanelAsiPort
    Friend WithEvents MyPanel3 As MyControls.MyPanel
    Friend WithEvents sbtAsiIp As MiveTro.SetButton
    Friend WithEvents AsiPort4Rx As MiveTro.Unm4PanelAsiPort
    Friend WithEvents AsiPort3Tx As MiveTro.Unm4PanelAsiPort
    Friend WithEvents sbtSTM1Statistics As MiveTro.SetButton
    Friend WithEvents sbtSTM1 As MiveTro.SetButton
    Friend WithEvents MyShapeControl12 As MiveTro.MyShapeControl
    Friend WithEvents MyShapeControl11 As MiveTro.MyShapeControl
    Friend WithEvents Unm4PanelPort8 As MiveTro.Unm4PanelIpPort
    Friend WithEvents Unm4PanelPort7 As MiveTro.Unm4PanelIpPort
    Friend WithEvents Unm4PanelPort6 As MiveTro.Unm4PanelIpPort
    Friend WithEvents MyShapeControl34 As MiveTro.MyShapeControl
    Friend WithEvents BkgPanel9 As MiveTro.BkgPanel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents pnlIpSwitch As MyControls.MyPanel
    Friend WithEvents sbtIpSwitch As MiveTro.SetButton
    Friend WithEvents AsiPort1Rx As MiveTro.Unm4PanelAsiPort
    Friend WithEvents AsiPort1Tx As MiveTro.Unm4PanelAsiPort
    Friend WithEvents AsiPort2Rx As MiveTro.Unm4PanelAsiPort
    Friend WithEvents AsiPort2Tx As MiveTro.Unm4PanelAsiPort
    Friend WithEvents MyShapeControl1 As MiveTro.MyShapeControl
    Friend WithEvents MyShapeControl2 As MiveTro.MyShapeControl
    Friend WithEvents StateLabel1 As MiveTro.StateLabel
End Class
