<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubMenuGraphPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SubMenuGraphPanel))
        Me.pnlTop = New MyControls.MyPanel()
        Me.imbClose = New MyControls.ImageButton()
        Me.pnlLeft = New MyControls.MyPanel()
        Me.pnlRight = New MyControls.MyPanel()
        Me.pnlBottom = New MyControls.MyPanel()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.pnlTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlTop.BackColor2 = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlTop.BlendFactor = 1.0!
        Me.pnlTop.BlendPosition = 0.5!
        Me.pnlTop.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlTop.Controls.Add(Me.imbClose)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.ForeColor = System.Drawing.Color.White
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.PreventMouseWheelScroll = False
        Me.pnlTop.Size = New System.Drawing.Size(504, 24)
        Me.pnlTop.TabIndex = 6
        Me.pnlTop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlTop.TextMarginHorizontal = 3
        Me.pnlTop.TextMarginVertical = 0
        '
        'imbClose
        '
        Me.imbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imbClose.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.imbClose.HoverImage = CType(resources.GetObject("imbClose.HoverImage"), System.Drawing.Image)
        Me.imbClose.Image = CType(resources.GetObject("imbClose.Image"), System.Drawing.Image)
        Me.imbClose.IsBackgroungTransparent = False
        Me.imbClose.Location = New System.Drawing.Point(483, 4)
        Me.imbClose.Name = "imbClose"
        Me.imbClose.PressedImage = CType(resources.GetObject("imbClose.PressedImage"), System.Drawing.Image)
        Me.imbClose.Size = New System.Drawing.Size(16, 16)
        Me.imbClose.TabIndex = 9
        Me.imbClose.Text = "ImageButton1"
        '
        'pnlLeft
        '
        Me.pnlLeft.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlLeft.BlendFactor = 1.0!
        Me.pnlLeft.BlendPosition = 0.5!
        Me.pnlLeft.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 24)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.PreventMouseWheelScroll = False
        Me.pnlLeft.Size = New System.Drawing.Size(4, 294)
        Me.pnlLeft.TabIndex = 7
        Me.pnlLeft.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlLeft.TextMarginHorizontal = 0
        Me.pnlLeft.TextMarginVertical = 0
        '
        'pnlRight
        '
        Me.pnlRight.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlRight.BlendFactor = 1.0!
        Me.pnlRight.BlendPosition = 0.5!
        Me.pnlRight.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlRight.Location = New System.Drawing.Point(500, 24)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.PreventMouseWheelScroll = False
        Me.pnlRight.Size = New System.Drawing.Size(4, 294)
        Me.pnlRight.TabIndex = 8
        Me.pnlRight.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlRight.TextMarginHorizontal = 0
        Me.pnlRight.TextMarginVertical = 0
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBottom.BlendFactor = 1.0!
        Me.pnlBottom.BlendPosition = 0.5!
        Me.pnlBottom.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(4, 314)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.PreventMouseWheelScroll = False
        Me.pnlBottom.Size = New System.Drawing.Size(496, 4)
        Me.pnlBottom.TabIndex = 9
        Me.pnlBottom.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.pnlBottom.TextMarginHorizontal = 0
        Me.pnlBottom.TextMarginVertical = 0
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(419, 285)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 10
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'SubMenuGraphPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.pnlTop)
        Me.Name = "SubMenuGraphPanel"
        Me.Size = New System.Drawing.Size(504, 318)
        Me.pnlTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTop As MyControls.MyPanel
    Friend WithEvents imbClose As MyControls.ImageButton
    Friend WithEvents pnlLeft As MyControls.MyPanel
    Friend WithEvents pnlRight As MyControls.MyPanel
    Friend WithEvents pnlBottom As MyControls.MyPanel
    Friend WithEvents btnApply As System.Windows.Forms.Button
End Class
