<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ElevationPanel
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
        Me.MyPanel1 = New MyControls.MyPanel()
        Me.ElevationProfileControl1 = New MiveTro.ElevationProfileControl()
        Me.SuspendLayout()
        '
        'MyPanel1
        '
        Me.MyPanel1.BackColor = System.Drawing.Color.DimGray
        Me.MyPanel1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.MyPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MyPanel1.BlendFactor = 1.0!
        Me.MyPanel1.BlendPosition = 0.5!
        Me.MyPanel1.BorderColor = System.Drawing.Color.DimGray
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel1.ForeColor = System.Drawing.Color.White
        Me.MyPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.PreventMouseWheelScroll = False
        Me.MyPanel1.Size = New System.Drawing.Size(200, 22)
        Me.MyPanel1.TabIndex = 14
        Me.MyPanel1.Text = "Elevation Profile"
        Me.MyPanel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel1.TextMarginHorizontal = 3
        Me.MyPanel1.TextMarginVertical = 0
        '
        'ElevationProfileControl1
        '
        Me.ElevationProfileControl1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ElevationProfileControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElevationProfileControl1.LocalImage = Nothing
        Me.ElevationProfileControl1.Location = New System.Drawing.Point(0, 22)
        Me.ElevationProfileControl1.Name = "ElevationProfileControl1"
        Me.ElevationProfileControl1.RemoteImage = Nothing
        Me.ElevationProfileControl1.Size = New System.Drawing.Size(200, 84)
        Me.ElevationProfileControl1.TabIndex = 15
        Me.ElevationProfileControl1.Text = "ElevationProfileControl1"
        '
        'ElevationPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.Controls.Add(Me.ElevationProfileControl1)
        Me.Controls.Add(Me.MyPanel1)
        Me.DoubleBuffered = True
        Me.Name = "ElevationPanel"
        Me.Size = New System.Drawing.Size(200, 106)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MyPanel1 As MyControls.MyPanel
    Friend WithEvents ElevationProfileControl1 As MiveTro.ElevationProfileControl

End Class
