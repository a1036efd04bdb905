<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrecorrectorPanel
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pnlPslides = New MyControls.MyPanel()
        Me.lblP6 = New System.Windows.Forms.Label()
        Me.lblP5 = New System.Windows.Forms.Label()
        Me.lblP4 = New System.Windows.Forms.Label()
        Me.lblP3 = New System.Windows.Forms.Label()
        Me.lblP2 = New System.Windows.Forms.Label()
        Me.lblP1 = New System.Windows.Forms.Label()
        Me.chkP6 = New System.Windows.Forms.CheckBox()
        Me.chkP5 = New System.Windows.Forms.CheckBox()
        Me.chkP4 = New System.Windows.Forms.CheckBox()
        Me.chkP3 = New System.Windows.Forms.CheckBox()
        Me.chkP2 = New System.Windows.Forms.CheckBox()
        Me.chkP1 = New System.Windows.Forms.CheckBox()
        Me.txtP6 = New System.Windows.Forms.TextBox()
        Me.txtP5 = New System.Windows.Forms.TextBox()
        Me.txtP4 = New System.Windows.Forms.TextBox()
        Me.txtP3 = New System.Windows.Forms.TextBox()
        Me.txtP2 = New System.Windows.Forms.TextBox()
        Me.txtP1 = New System.Windows.Forms.TextBox()
        Me.tkbP6 = New MiveTro.NoFocusCuesTrackBar()
        Me.tkbP5 = New MiveTro.NoFocusCuesTrackBar()
        Me.tkbP4 = New MiveTro.NoFocusCuesTrackBar()
        Me.tkbP3 = New MiveTro.NoFocusCuesTrackBar()
        Me.tkbP2 = New MiveTro.NoFocusCuesTrackBar()
        Me.tkbP1 = New MiveTro.NoFocusCuesTrackBar()
        Me.tkbOffsetP = New MiveTro.NoFocusCuesTrackBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbScaleP = New MyControls.ReadOnlyComboBox()
        Me.btnResetP = New System.Windows.Forms.Button()
        Me.lblZeroP = New System.Windows.Forms.Label()
        Me.lblMinP = New System.Windows.Forms.Label()
        Me.lblMaxP = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pnlKslides = New MyControls.MyPanel()
        Me.lblK6 = New System.Windows.Forms.Label()
        Me.lblK5 = New System.Windows.Forms.Label()
        Me.lblK4 = New System.Windows.Forms.Label()
        Me.lblK3 = New System.Windows.Forms.Label()
        Me.lblK2 = New System.Windows.Forms.Label()
        Me.lblK1 = New System.Windows.Forms.Label()
        Me.chkK6 = New System.Windows.Forms.CheckBox()
        Me.chkK5 = New System.Windows.Forms.CheckBox()
        Me.chkK4 = New System.Windows.Forms.CheckBox()
        Me.chkK3 = New System.Windows.Forms.CheckBox()
        Me.chkK2 = New System.Windows.Forms.CheckBox()
        Me.chkK1 = New System.Windows.Forms.CheckBox()
        Me.txtK6 = New System.Windows.Forms.TextBox()
        Me.txtK5 = New System.Windows.Forms.TextBox()
        Me.txtK4 = New System.Windows.Forms.TextBox()
        Me.txtK3 = New System.Windows.Forms.TextBox()
        Me.txtK2 = New System.Windows.Forms.TextBox()
        Me.txtK1 = New System.Windows.Forms.TextBox()
        Me.tkbK6 = New MiveTro.NoFocusCuesTrackBar()
        Me.tkbK5 = New MiveTro.NoFocusCuesTrackBar()
        Me.tkbK4 = New MiveTro.NoFocusCuesTrackBar()
        Me.tkbK3 = New MiveTro.NoFocusCuesTrackBar()
        Me.tkbK2 = New MiveTro.NoFocusCuesTrackBar()
        Me.tkbK1 = New MiveTro.NoFocusCuesTrackBar()
        Me.tkbOffsetK = New MiveTro.NoFocusCuesTrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnResetK = New System.Windows.Forms.Button()
        Me.cmbScaleK = New MyControls.ReadOnlyComboBox()
        Me.lblZeroK = New System.Windows.Forms.Label()
        Me.lblMinK = New System.Windows.Forms.Label()
        Me.lblMaxK = New System.Windows.Forms.Label()
        Me.tmrKKeyUp = New System.Windows.Forms.Timer(Me.components)
        Me.tmrPKeyUp = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.pnlPslides.SuspendLayout()
        CType(Me.tkbP6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbP5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbP4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbP3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbP2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbOffsetP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.pnlKslides.SuspendLayout()
        CType(Me.tkbK6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbK5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbK4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbK3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbK2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbK1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbOffsetK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.pnlPslides)
        Me.GroupBox2.Location = New System.Drawing.Point(450, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(433, 436)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Phase"
        '
        'pnlPslides
        '
        Me.pnlPslides.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPslides.AutoScroll = True
        Me.pnlPslides.BackColor = System.Drawing.SystemColors.Control
        Me.pnlPslides.BlendFactor = 1.0!
        Me.pnlPslides.BlendPosition = 0.5!
        Me.pnlPslides.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.pnlPslides.Controls.Add(Me.lblP6)
        Me.pnlPslides.Controls.Add(Me.lblP5)
        Me.pnlPslides.Controls.Add(Me.lblP4)
        Me.pnlPslides.Controls.Add(Me.lblP3)
        Me.pnlPslides.Controls.Add(Me.lblP2)
        Me.pnlPslides.Controls.Add(Me.lblP1)
        Me.pnlPslides.Controls.Add(Me.chkP6)
        Me.pnlPslides.Controls.Add(Me.chkP5)
        Me.pnlPslides.Controls.Add(Me.chkP4)
        Me.pnlPslides.Controls.Add(Me.chkP3)
        Me.pnlPslides.Controls.Add(Me.chkP2)
        Me.pnlPslides.Controls.Add(Me.chkP1)
        Me.pnlPslides.Controls.Add(Me.txtP6)
        Me.pnlPslides.Controls.Add(Me.txtP5)
        Me.pnlPslides.Controls.Add(Me.txtP4)
        Me.pnlPslides.Controls.Add(Me.txtP3)
        Me.pnlPslides.Controls.Add(Me.txtP2)
        Me.pnlPslides.Controls.Add(Me.txtP1)
        Me.pnlPslides.Controls.Add(Me.tkbP6)
        Me.pnlPslides.Controls.Add(Me.tkbP5)
        Me.pnlPslides.Controls.Add(Me.tkbP4)
        Me.pnlPslides.Controls.Add(Me.tkbP3)
        Me.pnlPslides.Controls.Add(Me.tkbP2)
        Me.pnlPslides.Controls.Add(Me.tkbP1)
        Me.pnlPslides.Controls.Add(Me.tkbOffsetP)
        Me.pnlPslides.Controls.Add(Me.Label4)
        Me.pnlPslides.Controls.Add(Me.Label3)
        Me.pnlPslides.Controls.Add(Me.cmbScaleP)
        Me.pnlPslides.Controls.Add(Me.btnResetP)
        Me.pnlPslides.Controls.Add(Me.lblZeroP)
        Me.pnlPslides.Controls.Add(Me.lblMinP)
        Me.pnlPslides.Controls.Add(Me.lblMaxP)
        Me.pnlPslides.Curvature = 4
        Me.pnlPslides.CurveMode = MyControls.CornerCurveMode.All
        Me.pnlPslides.Location = New System.Drawing.Point(2, 14)
        Me.pnlPslides.Name = "pnlPslides"
        Me.pnlPslides.PreventMouseWheelScroll = False
        Me.pnlPslides.Size = New System.Drawing.Size(428, 418)
        Me.pnlPslides.TabIndex = 6
        Me.pnlPslides.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlPslides.TextMarginHorizontal = 0
        Me.pnlPslides.TextMarginVertical = 0
        '
        'lblP6
        '
        Me.lblP6.AutoSize = True
        Me.lblP6.Location = New System.Drawing.Point(377, 10)
        Me.lblP6.Name = "lblP6"
        Me.lblP6.Size = New System.Drawing.Size(20, 13)
        Me.lblP6.TabIndex = 74
        Me.lblP6.Text = "P6"
        '
        'lblP5
        '
        Me.lblP5.AutoSize = True
        Me.lblP5.Location = New System.Drawing.Point(322, 10)
        Me.lblP5.Name = "lblP5"
        Me.lblP5.Size = New System.Drawing.Size(20, 13)
        Me.lblP5.TabIndex = 73
        Me.lblP5.Text = "P5"
        '
        'lblP4
        '
        Me.lblP4.AutoSize = True
        Me.lblP4.Location = New System.Drawing.Point(269, 10)
        Me.lblP4.Name = "lblP4"
        Me.lblP4.Size = New System.Drawing.Size(20, 13)
        Me.lblP4.TabIndex = 72
        Me.lblP4.Text = "P4"
        '
        'lblP3
        '
        Me.lblP3.AutoSize = True
        Me.lblP3.Location = New System.Drawing.Point(216, 10)
        Me.lblP3.Name = "lblP3"
        Me.lblP3.Size = New System.Drawing.Size(20, 13)
        Me.lblP3.TabIndex = 71
        Me.lblP3.Text = "P3"
        '
        'lblP2
        '
        Me.lblP2.AutoSize = True
        Me.lblP2.Location = New System.Drawing.Point(165, 10)
        Me.lblP2.Name = "lblP2"
        Me.lblP2.Size = New System.Drawing.Size(20, 13)
        Me.lblP2.TabIndex = 70
        Me.lblP2.Text = "P2"
        '
        'lblP1
        '
        Me.lblP1.AutoSize = True
        Me.lblP1.Location = New System.Drawing.Point(110, 10)
        Me.lblP1.Name = "lblP1"
        Me.lblP1.Size = New System.Drawing.Size(20, 13)
        Me.lblP1.TabIndex = 69
        Me.lblP1.Text = "P1"
        '
        'chkP6
        '
        Me.chkP6.AutoSize = True
        Me.chkP6.Location = New System.Drawing.Point(403, 10)
        Me.chkP6.Name = "chkP6"
        Me.chkP6.Size = New System.Drawing.Size(15, 14)
        Me.chkP6.TabIndex = 68
        Me.chkP6.UseVisualStyleBackColor = True
        '
        'chkP5
        '
        Me.chkP5.AutoSize = True
        Me.chkP5.Location = New System.Drawing.Point(348, 10)
        Me.chkP5.Name = "chkP5"
        Me.chkP5.Size = New System.Drawing.Size(15, 14)
        Me.chkP5.TabIndex = 67
        Me.chkP5.UseVisualStyleBackColor = True
        '
        'chkP4
        '
        Me.chkP4.AutoSize = True
        Me.chkP4.Location = New System.Drawing.Point(295, 10)
        Me.chkP4.Name = "chkP4"
        Me.chkP4.Size = New System.Drawing.Size(15, 14)
        Me.chkP4.TabIndex = 66
        Me.chkP4.UseVisualStyleBackColor = True
        '
        'chkP3
        '
        Me.chkP3.AutoSize = True
        Me.chkP3.Location = New System.Drawing.Point(242, 10)
        Me.chkP3.Name = "chkP3"
        Me.chkP3.Size = New System.Drawing.Size(15, 14)
        Me.chkP3.TabIndex = 65
        Me.chkP3.UseVisualStyleBackColor = True
        '
        'chkP2
        '
        Me.chkP2.AutoSize = True
        Me.chkP2.Location = New System.Drawing.Point(191, 10)
        Me.chkP2.Name = "chkP2"
        Me.chkP2.Size = New System.Drawing.Size(15, 14)
        Me.chkP2.TabIndex = 64
        Me.chkP2.UseVisualStyleBackColor = True
        '
        'chkP1
        '
        Me.chkP1.AutoSize = True
        Me.chkP1.Location = New System.Drawing.Point(136, 10)
        Me.chkP1.Name = "chkP1"
        Me.chkP1.Size = New System.Drawing.Size(15, 14)
        Me.chkP1.TabIndex = 52
        Me.chkP1.UseVisualStyleBackColor = True
        '
        'txtP6
        '
        Me.txtP6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtP6.Location = New System.Drawing.Point(368, 388)
        Me.txtP6.Name = "txtP6"
        Me.txtP6.ReadOnly = True
        Me.txtP6.Size = New System.Drawing.Size(38, 20)
        Me.txtP6.TabIndex = 63
        Me.txtP6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP5
        '
        Me.txtP5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtP5.Location = New System.Drawing.Point(315, 388)
        Me.txtP5.Name = "txtP5"
        Me.txtP5.ReadOnly = True
        Me.txtP5.Size = New System.Drawing.Size(38, 20)
        Me.txtP5.TabIndex = 62
        Me.txtP5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP4
        '
        Me.txtP4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtP4.Location = New System.Drawing.Point(262, 388)
        Me.txtP4.Name = "txtP4"
        Me.txtP4.ReadOnly = True
        Me.txtP4.Size = New System.Drawing.Size(38, 20)
        Me.txtP4.TabIndex = 61
        Me.txtP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP3
        '
        Me.txtP3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtP3.Location = New System.Drawing.Point(209, 388)
        Me.txtP3.Name = "txtP3"
        Me.txtP3.ReadOnly = True
        Me.txtP3.Size = New System.Drawing.Size(38, 20)
        Me.txtP3.TabIndex = 60
        Me.txtP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP2
        '
        Me.txtP2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtP2.Location = New System.Drawing.Point(156, 388)
        Me.txtP2.Name = "txtP2"
        Me.txtP2.ReadOnly = True
        Me.txtP2.Size = New System.Drawing.Size(38, 20)
        Me.txtP2.TabIndex = 59
        Me.txtP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtP1
        '
        Me.txtP1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtP1.Location = New System.Drawing.Point(102, 388)
        Me.txtP1.Name = "txtP1"
        Me.txtP1.ReadOnly = True
        Me.txtP1.Size = New System.Drawing.Size(38, 20)
        Me.txtP1.TabIndex = 51
        Me.txtP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tkbP6
        '
        Me.tkbP6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbP6.Location = New System.Drawing.Point(366, 23)
        Me.tkbP6.Maximum = 100
        Me.tkbP6.Minimum = -100
        Me.tkbP6.Name = "tkbP6"
        Me.tkbP6.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbP6.Size = New System.Drawing.Size(45, 368)
        Me.tkbP6.TabIndex = 58
        Me.tkbP6.TickFrequency = 5
        Me.tkbP6.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'tkbP5
        '
        Me.tkbP5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbP5.Location = New System.Drawing.Point(313, 23)
        Me.tkbP5.Maximum = 100
        Me.tkbP5.Minimum = -100
        Me.tkbP5.Name = "tkbP5"
        Me.tkbP5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbP5.Size = New System.Drawing.Size(45, 368)
        Me.tkbP5.TabIndex = 57
        Me.tkbP5.TickFrequency = 5
        Me.tkbP5.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'tkbP4
        '
        Me.tkbP4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbP4.Location = New System.Drawing.Point(260, 23)
        Me.tkbP4.Maximum = 100
        Me.tkbP4.Minimum = -100
        Me.tkbP4.Name = "tkbP4"
        Me.tkbP4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbP4.Size = New System.Drawing.Size(45, 368)
        Me.tkbP4.TabIndex = 56
        Me.tkbP4.TickFrequency = 5
        Me.tkbP4.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'tkbP3
        '
        Me.tkbP3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbP3.Location = New System.Drawing.Point(207, 23)
        Me.tkbP3.Maximum = 100
        Me.tkbP3.Minimum = -100
        Me.tkbP3.Name = "tkbP3"
        Me.tkbP3.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbP3.Size = New System.Drawing.Size(45, 368)
        Me.tkbP3.TabIndex = 55
        Me.tkbP3.TickFrequency = 5
        Me.tkbP3.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'tkbP2
        '
        Me.tkbP2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbP2.Location = New System.Drawing.Point(154, 23)
        Me.tkbP2.Maximum = 100
        Me.tkbP2.Minimum = -100
        Me.tkbP2.Name = "tkbP2"
        Me.tkbP2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbP2.Size = New System.Drawing.Size(45, 368)
        Me.tkbP2.TabIndex = 54
        Me.tkbP2.TickFrequency = 5
        Me.tkbP2.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'tkbP1
        '
        Me.tkbP1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbP1.Location = New System.Drawing.Point(101, 23)
        Me.tkbP1.Maximum = 100
        Me.tkbP1.Minimum = -100
        Me.tkbP1.Name = "tkbP1"
        Me.tkbP1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbP1.Size = New System.Drawing.Size(45, 368)
        Me.tkbP1.TabIndex = 53
        Me.tkbP1.TickFrequency = 5
        Me.tkbP1.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'tkbOffsetP
        '
        Me.tkbOffsetP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbOffsetP.Location = New System.Drawing.Point(10, 69)
        Me.tkbOffsetP.Maximum = 500
        Me.tkbOffsetP.Minimum = -500
        Me.tkbOffsetP.Name = "tkbOffsetP"
        Me.tkbOffsetP.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbOffsetP.Size = New System.Drawing.Size(45, 277)
        Me.tkbOffsetP.TabIndex = 30
        Me.tkbOffsetP.TickFrequency = 50
        Me.tkbOffsetP.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Offset"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Scale"
        '
        'cmbScaleP
        '
        Me.cmbScaleP.FormattingEnabled = True
        Me.cmbScaleP.Location = New System.Drawing.Point(14, 26)
        Me.cmbScaleP.Name = "cmbScaleP"
        Me.cmbScaleP.ReadOnly = True
        Me.cmbScaleP.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.SelectTypedItem
        Me.cmbScaleP.Size = New System.Drawing.Size(39, 21)
        Me.cmbScaleP.TabIndex = 25
        '
        'btnResetP
        '
        Me.btnResetP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnResetP.Location = New System.Drawing.Point(10, 387)
        Me.btnResetP.Name = "btnResetP"
        Me.btnResetP.Size = New System.Drawing.Size(43, 21)
        Me.btnResetP.TabIndex = 28
        Me.btnResetP.Text = "Reset"
        Me.btnResetP.UseVisualStyleBackColor = True
        '
        'lblZeroP
        '
        Me.lblZeroP.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblZeroP.AutoSize = True
        Me.lblZeroP.Location = New System.Drawing.Point(67, 200)
        Me.lblZeroP.Name = "lblZeroP"
        Me.lblZeroP.Size = New System.Drawing.Size(28, 13)
        Me.lblZeroP.TabIndex = 26
        Me.lblZeroP.Text = "0.00"
        '
        'lblMinP
        '
        Me.lblMinP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMinP.AutoSize = True
        Me.lblMinP.Location = New System.Drawing.Point(64, 370)
        Me.lblMinP.Name = "lblMinP"
        Me.lblMinP.Size = New System.Drawing.Size(31, 13)
        Me.lblMinP.TabIndex = 25
        Me.lblMinP.Text = "-1.00"
        '
        'lblMaxP
        '
        Me.lblMaxP.AutoSize = True
        Me.lblMaxP.Location = New System.Drawing.Point(67, 29)
        Me.lblMaxP.Name = "lblMaxP"
        Me.lblMaxP.Size = New System.Drawing.Size(28, 13)
        Me.lblMaxP.TabIndex = 24
        Me.lblMaxP.Text = "1.00"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.pnlKslides)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(433, 436)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Amplitude"
        '
        'pnlKslides
        '
        Me.pnlKslides.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlKslides.AutoScroll = True
        Me.pnlKslides.BackColor = System.Drawing.SystemColors.Control
        Me.pnlKslides.BlendFactor = 1.0!
        Me.pnlKslides.BlendPosition = 0.5!
        Me.pnlKslides.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.pnlKslides.Controls.Add(Me.lblK6)
        Me.pnlKslides.Controls.Add(Me.lblK5)
        Me.pnlKslides.Controls.Add(Me.lblK4)
        Me.pnlKslides.Controls.Add(Me.lblK3)
        Me.pnlKslides.Controls.Add(Me.lblK2)
        Me.pnlKslides.Controls.Add(Me.lblK1)
        Me.pnlKslides.Controls.Add(Me.chkK6)
        Me.pnlKslides.Controls.Add(Me.chkK5)
        Me.pnlKslides.Controls.Add(Me.chkK4)
        Me.pnlKslides.Controls.Add(Me.chkK3)
        Me.pnlKslides.Controls.Add(Me.chkK2)
        Me.pnlKslides.Controls.Add(Me.chkK1)
        Me.pnlKslides.Controls.Add(Me.txtK6)
        Me.pnlKslides.Controls.Add(Me.txtK5)
        Me.pnlKslides.Controls.Add(Me.txtK4)
        Me.pnlKslides.Controls.Add(Me.txtK3)
        Me.pnlKslides.Controls.Add(Me.txtK2)
        Me.pnlKslides.Controls.Add(Me.txtK1)
        Me.pnlKslides.Controls.Add(Me.tkbK6)
        Me.pnlKslides.Controls.Add(Me.tkbK5)
        Me.pnlKslides.Controls.Add(Me.tkbK4)
        Me.pnlKslides.Controls.Add(Me.tkbK3)
        Me.pnlKslides.Controls.Add(Me.tkbK2)
        Me.pnlKslides.Controls.Add(Me.tkbK1)
        Me.pnlKslides.Controls.Add(Me.tkbOffsetK)
        Me.pnlKslides.Controls.Add(Me.Label2)
        Me.pnlKslides.Controls.Add(Me.Label1)
        Me.pnlKslides.Controls.Add(Me.btnResetK)
        Me.pnlKslides.Controls.Add(Me.cmbScaleK)
        Me.pnlKslides.Controls.Add(Me.lblZeroK)
        Me.pnlKslides.Controls.Add(Me.lblMinK)
        Me.pnlKslides.Controls.Add(Me.lblMaxK)
        Me.pnlKslides.Curvature = 4
        Me.pnlKslides.CurveMode = MyControls.CornerCurveMode.All
        Me.pnlKslides.Location = New System.Drawing.Point(3, 14)
        Me.pnlKslides.Name = "pnlKslides"
        Me.pnlKslides.PreventMouseWheelScroll = False
        Me.pnlKslides.Size = New System.Drawing.Size(428, 418)
        Me.pnlKslides.TabIndex = 6
        Me.pnlKslides.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlKslides.TextMarginHorizontal = 0
        Me.pnlKslides.TextMarginVertical = 0
        '
        'lblK6
        '
        Me.lblK6.AutoSize = True
        Me.lblK6.Location = New System.Drawing.Point(377, 10)
        Me.lblK6.Name = "lblK6"
        Me.lblK6.Size = New System.Drawing.Size(20, 13)
        Me.lblK6.TabIndex = 50
        Me.lblK6.Text = "K6"
        '
        'lblK5
        '
        Me.lblK5.AutoSize = True
        Me.lblK5.Location = New System.Drawing.Point(322, 10)
        Me.lblK5.Name = "lblK5"
        Me.lblK5.Size = New System.Drawing.Size(20, 13)
        Me.lblK5.TabIndex = 49
        Me.lblK5.Text = "K5"
        '
        'lblK4
        '
        Me.lblK4.AutoSize = True
        Me.lblK4.Location = New System.Drawing.Point(269, 10)
        Me.lblK4.Name = "lblK4"
        Me.lblK4.Size = New System.Drawing.Size(20, 13)
        Me.lblK4.TabIndex = 48
        Me.lblK4.Text = "K4"
        '
        'lblK3
        '
        Me.lblK3.AutoSize = True
        Me.lblK3.Location = New System.Drawing.Point(216, 10)
        Me.lblK3.Name = "lblK3"
        Me.lblK3.Size = New System.Drawing.Size(20, 13)
        Me.lblK3.TabIndex = 47
        Me.lblK3.Text = "K3"
        '
        'lblK2
        '
        Me.lblK2.AutoSize = True
        Me.lblK2.Location = New System.Drawing.Point(165, 10)
        Me.lblK2.Name = "lblK2"
        Me.lblK2.Size = New System.Drawing.Size(20, 13)
        Me.lblK2.TabIndex = 47
        Me.lblK2.Text = "K2"
        '
        'lblK1
        '
        Me.lblK1.AutoSize = True
        Me.lblK1.Location = New System.Drawing.Point(110, 10)
        Me.lblK1.Name = "lblK1"
        Me.lblK1.Size = New System.Drawing.Size(20, 13)
        Me.lblK1.TabIndex = 46
        Me.lblK1.Text = "K1"
        '
        'chkK6
        '
        Me.chkK6.AutoSize = True
        Me.chkK6.Location = New System.Drawing.Point(403, 10)
        Me.chkK6.Name = "chkK6"
        Me.chkK6.Size = New System.Drawing.Size(15, 14)
        Me.chkK6.TabIndex = 45
        Me.chkK6.UseVisualStyleBackColor = True
        '
        'chkK5
        '
        Me.chkK5.AutoSize = True
        Me.chkK5.Location = New System.Drawing.Point(348, 10)
        Me.chkK5.Name = "chkK5"
        Me.chkK5.Size = New System.Drawing.Size(15, 14)
        Me.chkK5.TabIndex = 44
        Me.chkK5.UseVisualStyleBackColor = True
        '
        'chkK4
        '
        Me.chkK4.AutoSize = True
        Me.chkK4.Location = New System.Drawing.Point(295, 10)
        Me.chkK4.Name = "chkK4"
        Me.chkK4.Size = New System.Drawing.Size(15, 14)
        Me.chkK4.TabIndex = 43
        Me.chkK4.UseVisualStyleBackColor = True
        '
        'chkK3
        '
        Me.chkK3.AutoSize = True
        Me.chkK3.Location = New System.Drawing.Point(242, 10)
        Me.chkK3.Name = "chkK3"
        Me.chkK3.Size = New System.Drawing.Size(15, 14)
        Me.chkK3.TabIndex = 42
        Me.chkK3.UseVisualStyleBackColor = True
        '
        'chkK2
        '
        Me.chkK2.AutoSize = True
        Me.chkK2.Location = New System.Drawing.Point(191, 10)
        Me.chkK2.Name = "chkK2"
        Me.chkK2.Size = New System.Drawing.Size(15, 14)
        Me.chkK2.TabIndex = 41
        Me.chkK2.UseVisualStyleBackColor = True
        '
        'chkK1
        '
        Me.chkK1.AutoSize = True
        Me.chkK1.Location = New System.Drawing.Point(136, 10)
        Me.chkK1.Name = "chkK1"
        Me.chkK1.Size = New System.Drawing.Size(15, 14)
        Me.chkK1.TabIndex = 10
        Me.chkK1.UseVisualStyleBackColor = True
        '
        'txtK6
        '
        Me.txtK6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtK6.Location = New System.Drawing.Point(368, 388)
        Me.txtK6.Name = "txtK6"
        Me.txtK6.ReadOnly = True
        Me.txtK6.Size = New System.Drawing.Size(38, 20)
        Me.txtK6.TabIndex = 40
        Me.txtK6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtK5
        '
        Me.txtK5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtK5.Location = New System.Drawing.Point(315, 388)
        Me.txtK5.Name = "txtK5"
        Me.txtK5.ReadOnly = True
        Me.txtK5.Size = New System.Drawing.Size(38, 20)
        Me.txtK5.TabIndex = 39
        Me.txtK5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtK4
        '
        Me.txtK4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtK4.Location = New System.Drawing.Point(262, 388)
        Me.txtK4.Name = "txtK4"
        Me.txtK4.ReadOnly = True
        Me.txtK4.Size = New System.Drawing.Size(38, 20)
        Me.txtK4.TabIndex = 38
        Me.txtK4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtK3
        '
        Me.txtK3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtK3.Location = New System.Drawing.Point(209, 388)
        Me.txtK3.Name = "txtK3"
        Me.txtK3.ReadOnly = True
        Me.txtK3.Size = New System.Drawing.Size(38, 20)
        Me.txtK3.TabIndex = 37
        Me.txtK3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtK2
        '
        Me.txtK2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtK2.Location = New System.Drawing.Point(156, 388)
        Me.txtK2.Name = "txtK2"
        Me.txtK2.ReadOnly = True
        Me.txtK2.Size = New System.Drawing.Size(38, 20)
        Me.txtK2.TabIndex = 36
        Me.txtK2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtK1
        '
        Me.txtK1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtK1.Location = New System.Drawing.Point(102, 388)
        Me.txtK1.Name = "txtK1"
        Me.txtK1.ReadOnly = True
        Me.txtK1.Size = New System.Drawing.Size(38, 20)
        Me.txtK1.TabIndex = 10
        Me.txtK1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tkbK6
        '
        Me.tkbK6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbK6.LargeChange = 50
        Me.tkbK6.Location = New System.Drawing.Point(366, 23)
        Me.tkbK6.Maximum = 1000
        Me.tkbK6.Minimum = -1000
        Me.tkbK6.Name = "tkbK6"
        Me.tkbK6.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbK6.Size = New System.Drawing.Size(45, 368)
        Me.tkbK6.TabIndex = 35
        Me.tkbK6.TickFrequency = 50
        Me.tkbK6.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'tkbK5
        '
        Me.tkbK5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbK5.LargeChange = 50
        Me.tkbK5.Location = New System.Drawing.Point(313, 23)
        Me.tkbK5.Maximum = 1000
        Me.tkbK5.Minimum = -1000
        Me.tkbK5.Name = "tkbK5"
        Me.tkbK5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbK5.Size = New System.Drawing.Size(45, 368)
        Me.tkbK5.TabIndex = 34
        Me.tkbK5.TickFrequency = 50
        Me.tkbK5.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'tkbK4
        '
        Me.tkbK4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbK4.LargeChange = 50
        Me.tkbK4.Location = New System.Drawing.Point(260, 23)
        Me.tkbK4.Maximum = 1000
        Me.tkbK4.Minimum = -1000
        Me.tkbK4.Name = "tkbK4"
        Me.tkbK4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbK4.Size = New System.Drawing.Size(45, 368)
        Me.tkbK4.TabIndex = 33
        Me.tkbK4.TickFrequency = 50
        Me.tkbK4.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'tkbK3
        '
        Me.tkbK3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbK3.LargeChange = 50
        Me.tkbK3.Location = New System.Drawing.Point(207, 23)
        Me.tkbK3.Maximum = 1000
        Me.tkbK3.Minimum = -1000
        Me.tkbK3.Name = "tkbK3"
        Me.tkbK3.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbK3.Size = New System.Drawing.Size(45, 368)
        Me.tkbK3.TabIndex = 32
        Me.tkbK3.TickFrequency = 50
        Me.tkbK3.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'tkbK2
        '
        Me.tkbK2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbK2.LargeChange = 50
        Me.tkbK2.Location = New System.Drawing.Point(154, 23)
        Me.tkbK2.Maximum = 1000
        Me.tkbK2.Minimum = -1000
        Me.tkbK2.Name = "tkbK2"
        Me.tkbK2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbK2.Size = New System.Drawing.Size(45, 368)
        Me.tkbK2.TabIndex = 31
        Me.tkbK2.TickFrequency = 50
        Me.tkbK2.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'tkbK1
        '
        Me.tkbK1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbK1.LargeChange = 50
        Me.tkbK1.Location = New System.Drawing.Point(101, 23)
        Me.tkbK1.Maximum = 1000
        Me.tkbK1.Minimum = -1000
        Me.tkbK1.Name = "tkbK1"
        Me.tkbK1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbK1.Size = New System.Drawing.Size(45, 368)
        Me.tkbK1.TabIndex = 30
        Me.tkbK1.TickFrequency = 50
        Me.tkbK1.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'tkbOffsetK
        '
        Me.tkbOffsetK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbOffsetK.Location = New System.Drawing.Point(10, 69)
        Me.tkbOffsetK.Maximum = 500
        Me.tkbOffsetK.Minimum = -500
        Me.tkbOffsetK.Name = "tkbOffsetK"
        Me.tkbOffsetK.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbOffsetK.Size = New System.Drawing.Size(45, 277)
        Me.tkbOffsetK.TabIndex = 29
        Me.tkbOffsetK.TickFrequency = 50
        Me.tkbOffsetK.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Offset"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Scale"
        '
        'btnResetK
        '
        Me.btnResetK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnResetK.Location = New System.Drawing.Point(10, 387)
        Me.btnResetK.Name = "btnResetK"
        Me.btnResetK.Size = New System.Drawing.Size(43, 21)
        Me.btnResetK.TabIndex = 26
        Me.btnResetK.Text = "Reset"
        Me.btnResetK.UseVisualStyleBackColor = True
        '
        'cmbScaleK
        '
        Me.cmbScaleK.FormattingEnabled = True
        Me.cmbScaleK.Location = New System.Drawing.Point(14, 26)
        Me.cmbScaleK.Name = "cmbScaleK"
        Me.cmbScaleK.ReadOnly = True
        Me.cmbScaleK.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.SelectTypedItem
        Me.cmbScaleK.Size = New System.Drawing.Size(39, 21)
        Me.cmbScaleK.TabIndex = 24
        '
        'lblZeroK
        '
        Me.lblZeroK.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblZeroK.AutoSize = True
        Me.lblZeroK.Location = New System.Drawing.Point(67, 200)
        Me.lblZeroK.Name = "lblZeroK"
        Me.lblZeroK.Size = New System.Drawing.Size(28, 13)
        Me.lblZeroK.TabIndex = 5
        Me.lblZeroK.Text = "0.00"
        '
        'lblMinK
        '
        Me.lblMinK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMinK.AutoSize = True
        Me.lblMinK.Location = New System.Drawing.Point(64, 370)
        Me.lblMinK.Name = "lblMinK"
        Me.lblMinK.Size = New System.Drawing.Size(31, 13)
        Me.lblMinK.TabIndex = 4
        Me.lblMinK.Text = "-1.00"
        '
        'lblMaxK
        '
        Me.lblMaxK.AutoSize = True
        Me.lblMaxK.Location = New System.Drawing.Point(67, 29)
        Me.lblMaxK.Name = "lblMaxK"
        Me.lblMaxK.Size = New System.Drawing.Size(28, 13)
        Me.lblMaxK.TabIndex = 3
        Me.lblMaxK.Text = "1.00"
        '
        'tmrKKeyUp
        '
        Me.tmrKKeyUp.Interval = 250
        '
        'tmrPKeyUp
        '
        Me.tmrPKeyUp.Interval = 250
        '
        'PrecorrectorPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "PrecorrectorPanel"
        Me.Size = New System.Drawing.Size(892, 456)
        Me.GroupBox2.ResumeLayout(False)
        Me.pnlPslides.ResumeLayout(False)
        Me.pnlPslides.PerformLayout()
        CType(Me.tkbP6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbP5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbP4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbP3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbP2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbP1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbOffsetP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlKslides.ResumeLayout(False)
        Me.pnlKslides.PerformLayout()
        CType(Me.tkbK6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbK5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbK4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbK3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbK2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbK1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbOffsetK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlPslides As MyControls.MyPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbScaleP As MyControls.ReadOnlyComboBox
    Friend WithEvents btnResetP As System.Windows.Forms.Button
    Friend WithEvents lblZeroP As System.Windows.Forms.Label
    Friend WithEvents lblMinP As System.Windows.Forms.Label
    Friend WithEvents lblMaxP As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlKslides As MyControls.MyPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnResetK As System.Windows.Forms.Button
    Friend WithEvents cmbScaleK As MyControls.ReadOnlyComboBox
    Friend WithEvents lblZeroK As System.Windows.Forms.Label
    Friend WithEvents lblMinK As System.Windows.Forms.Label
    Friend WithEvents lblMaxK As System.Windows.Forms.Label
    Friend WithEvents tkbOffsetK As MiveTro.NoFocusCuesTrackBar
    Friend WithEvents tkbOffsetP As MiveTro.NoFocusCuesTrackBar
    Friend WithEvents tmrKKeyUp As System.Windows.Forms.Timer
    Friend WithEvents tmrPKeyUp As System.Windows.Forms.Timer
    Friend WithEvents tkbK1 As MiveTro.NoFocusCuesTrackBar
    Friend WithEvents tkbK6 As MiveTro.NoFocusCuesTrackBar
    Friend WithEvents tkbK5 As MiveTro.NoFocusCuesTrackBar
    Friend WithEvents tkbK4 As MiveTro.NoFocusCuesTrackBar
    Friend WithEvents tkbK3 As MiveTro.NoFocusCuesTrackBar
    Friend WithEvents tkbK2 As MiveTro.NoFocusCuesTrackBar
    Friend WithEvents txtK1 As System.Windows.Forms.TextBox
    Friend WithEvents txtK6 As System.Windows.Forms.TextBox
    Friend WithEvents txtK5 As System.Windows.Forms.TextBox
    Friend WithEvents txtK4 As System.Windows.Forms.TextBox
    Friend WithEvents txtK3 As System.Windows.Forms.TextBox
    Friend WithEvents txtK2 As System.Windows.Forms.TextBox
    Friend WithEvents chkK6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkK5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkK4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkK3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkK2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkK1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblK6 As System.Windows.Forms.Label
    Friend WithEvents lblK5 As System.Windows.Forms.Label
    Friend WithEvents lblK4 As System.Windows.Forms.Label
    Friend WithEvents lblK3 As System.Windows.Forms.Label
    Friend WithEvents lblK2 As System.Windows.Forms.Label
    Friend WithEvents lblK1 As System.Windows.Forms.Label
    Friend WithEvents lblP6 As System.Windows.Forms.Label
    Friend WithEvents lblP5 As System.Windows.Forms.Label
    Friend WithEvents lblP4 As System.Windows.Forms.Label
    Friend WithEvents lblP3 As System.Windows.Forms.Label
    Friend WithEvents lblP2 As System.Windows.Forms.Label
    Friend WithEvents lblP1 As System.Windows.Forms.Label
    Friend WithEvents chkP6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkP5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkP4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkP3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkP2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkP1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtP6 As System.Windows.Forms.TextBox
    Friend WithEvents txtP5 As System.Windows.Forms.TextBox
    Friend WithEvents txtP4 As System.Windows.Forms.TextBox
    Friend WithEvents txtP3 As System.Windows.Forms.TextBox
    Friend WithEvents txtP2 As System.Windows.Forms.TextBox
    Friend WithEvents txtP1 As System.Windows.Forms.TextBox
    Friend WithEvents tkbP6 As MiveTro.NoFocusCuesTrackBar
    Friend WithEvents tkbP5 As MiveTro.NoFocusCuesTrackBar
    Friend WithEvents tkbP4 As MiveTro.NoFocusCuesTrackBar
    Friend WithEvents tkbP3 As MiveTro.NoFocusCuesTrackBar
    Friend WithEvents tkbP2 As MiveTro.NoFocusCuesTrackBar
    Friend WithEvents tkbP1 As MiveTro.NoFocusCuesTrackBar

End Class
