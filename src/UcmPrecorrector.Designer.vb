<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UcmPrecorrector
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pnlPslides = New MyControls.MyPanel()
        Me.tkbOffsetP = New MiveTro.NoFocusCuesTrackBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbScaleP = New MyControls.ReadOnlyComboBox()
        Me.btnResetP = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pnlKslides = New MyControls.MyPanel()
        Me.tkbOffsetG = New MiveTro.NoFocusCuesTrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnResetK = New System.Windows.Forms.Button()
        Me.cmbScaleG = New MyControls.ReadOnlyComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.pnlPslides.SuspendLayout()
        CType(Me.tkbOffsetP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.pnlKslides.SuspendLayout()
        CType(Me.tkbOffsetG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.pnlPslides)
        Me.GroupBox2.Location = New System.Drawing.Point(450, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(433, 436)
        Me.GroupBox2.TabIndex = 11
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
        Me.pnlPslides.BlendFactor = 1!
        Me.pnlPslides.BlendPosition = 0.5!
        Me.pnlPslides.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.pnlPslides.Controls.Add(Me.tkbOffsetP)
        Me.pnlPslides.Controls.Add(Me.Label4)
        Me.pnlPslides.Controls.Add(Me.Label3)
        Me.pnlPslides.Controls.Add(Me.cmbScaleP)
        Me.pnlPslides.Controls.Add(Me.btnResetP)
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
        'tkbOffsetP
        '
        Me.tkbOffsetP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbOffsetP.Location = New System.Drawing.Point(10, 69)
        Me.tkbOffsetP.Maximum = 100
        Me.tkbOffsetP.Name = "tkbOffsetP"
        Me.tkbOffsetP.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbOffsetP.Size = New System.Drawing.Size(45, 277)
        Me.tkbOffsetP.TabIndex = 30
        Me.tkbOffsetP.TickFrequency = 1000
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
        Me.cmbScaleP.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.AUTOSUGGEST_SUGGESTION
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
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.pnlKslides)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(433, 436)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Gain"
        '
        'pnlKslides
        '
        Me.pnlKslides.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlKslides.AutoScroll = True
        Me.pnlKslides.BackColor = System.Drawing.SystemColors.Control
        Me.pnlKslides.BlendFactor = 1!
        Me.pnlKslides.BlendPosition = 0.5!
        Me.pnlKslides.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.pnlKslides.Controls.Add(Me.tkbOffsetG)
        Me.pnlKslides.Controls.Add(Me.Label2)
        Me.pnlKslides.Controls.Add(Me.Label1)
        Me.pnlKslides.Controls.Add(Me.btnResetK)
        Me.pnlKslides.Controls.Add(Me.cmbScaleG)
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
        'tkbOffsetG
        '
        Me.tkbOffsetG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tkbOffsetG.Location = New System.Drawing.Point(10, 69)
        Me.tkbOffsetG.Maximum = 500
        Me.tkbOffsetG.Minimum = -500
        Me.tkbOffsetG.Name = "tkbOffsetG"
        Me.tkbOffsetG.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbOffsetG.Size = New System.Drawing.Size(45, 277)
        Me.tkbOffsetG.TabIndex = 29
        Me.tkbOffsetG.TickFrequency = 1000
        Me.tkbOffsetG.TickStyle = System.Windows.Forms.TickStyle.Both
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
        'cmbScaleG
        '
        Me.cmbScaleG.FormattingEnabled = True
        Me.cmbScaleG.Location = New System.Drawing.Point(14, 26)
        Me.cmbScaleG.Name = "cmbScaleG"
        Me.cmbScaleG.ReadOnly = True
        Me.cmbScaleG.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.AUTOSUGGEST_SUGGESTION
        Me.cmbScaleG.Size = New System.Drawing.Size(39, 21)
        Me.cmbScaleG.TabIndex = 24
        '
        'UcmPrecorrector
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "UcmPrecorrector"
        Me.Size = New System.Drawing.Size(892, 456)
        Me.GroupBox2.ResumeLayout(False)
        Me.pnlPslides.ResumeLayout(False)
        Me.pnlPslides.PerformLayout()
        CType(Me.tkbOffsetP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlKslides.ResumeLayout(False)
        Me.pnlKslides.PerformLayout()
        CType(Me.tkbOffsetG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents pnlPslides As MyControls.MyPanel
    Friend WithEvents tkbOffsetP As NoFocusCuesTrackBar
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbScaleP As MyControls.ReadOnlyComboBox
    Friend WithEvents btnResetP As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents pnlKslides As MyControls.MyPanel
    Friend WithEvents tkbOffsetG As NoFocusCuesTrackBar
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents btnResetK As Button
    Friend WithEvents cmbScaleG As MyControls.ReadOnlyComboBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
