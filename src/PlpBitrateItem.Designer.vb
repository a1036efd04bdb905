<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PlpBitrateItem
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
        Me.lblMaxBitrate = New System.Windows.Forms.Label()
        Me.ValueBar1 = New MyControls.ValueBar()
        Me.lblPlpNumber = New System.Windows.Forms.Label()
        Me.MyPanel1 = New MyControls.MyPanel()
        Me.SuspendLayout()
        '
        'lblMaxBitrate
        '
        Me.lblMaxBitrate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMaxBitrate.Location = New System.Drawing.Point(97, 17)
        Me.lblMaxBitrate.Name = "lblMaxBitrate"
        Me.lblMaxBitrate.Size = New System.Drawing.Size(74, 13)
        Me.lblMaxBitrate.TabIndex = 5
        Me.lblMaxBitrate.Text = "100.000 Mb/s"
        Me.lblMaxBitrate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ValueBar1
        '
        Me.ValueBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ValueBar1.BackColor = System.Drawing.Color.Transparent
        Me.ValueBar1.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ValueBar1.DecimalPlaces = 3
        Me.ValueBar1.DrawThresholds = False
        Me.ValueBar1.Location = New System.Drawing.Point(0, 16)
        Me.ValueBar1.Name = "ValueBar1"
        Me.ValueBar1.Orientation = MyControls.ValueBar.ValueBarOrientation.Horizontal
        Me.ValueBar1.Segment2Color = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ValueBar1.Segment2StartThreshold = 100.0R
        Me.ValueBar1.Segment3StartThreshold = 100.0R
        Me.ValueBar1.SegmentCount = MyControls.ValueBar.NeroBarSegments.Two
        Me.ValueBar1.ShowValue = True
        Me.ValueBar1.Size = New System.Drawing.Size(98, 15)
        Me.ValueBar1.TabIndex = 4
        Me.ValueBar1.Text = "ValueBar1"
        Me.ValueBar1.Unit = "Mb/s"
        Me.ValueBar1.Value = 70.0R
        '
        'lblPlpNumber
        '
        Me.lblPlpNumber.AutoSize = True
        Me.lblPlpNumber.Location = New System.Drawing.Point(-2, 0)
        Me.lblPlpNumber.Name = "lblPlpNumber"
        Me.lblPlpNumber.Size = New System.Drawing.Size(67, 13)
        Me.lblPlpNumber.TabIndex = 6
        Me.lblPlpNumber.Text = "BASE PLP 1"
        '
        'MyPanel1
        '
        Me.MyPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.MyPanel1.BackColor2 = System.Drawing.Color.Ivory
        Me.MyPanel1.BlendFactor = 1.0!
        Me.MyPanel1.BlendPosition = 0.5!
        Me.MyPanel1.BorderColor = System.Drawing.Color.Gray
        Me.MyPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel1.Curvature = 3
        Me.MyPanel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanel1.Location = New System.Drawing.Point(104, 0)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.PreventMouseWheelScroll = False
        Me.MyPanel1.Size = New System.Drawing.Size(64, 13)
        Me.MyPanel1.TabIndex = 7
        Me.MyPanel1.Text = "256QAM - 3/4"
        Me.MyPanel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MyPanel1.TextMarginHorizontal = 0
        Me.MyPanel1.TextMarginVertical = 0
        '
        'PlpBitrateItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.lblPlpNumber)
        Me.Controls.Add(Me.ValueBar1)
        Me.Controls.Add(Me.lblMaxBitrate)
        Me.Name = "PlpBitrateItem"
        Me.Size = New System.Drawing.Size(170, 31)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMaxBitrate As System.Windows.Forms.Label
    Friend WithEvents ValueBar1 As MyControls.ValueBar
    Friend WithEvents lblPlpNumber As System.Windows.Forms.Label
    Friend WithEvents MyPanel1 As MyControls.MyPanel
End Class
