<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RemotePanel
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tslImage = New System.Windows.Forms.ToolStripLabel()
        Me.tsbPersistence = New System.Windows.Forms.ToolStripButton()
        Me.tsbDirection = New System.Windows.Forms.ToolStripButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLatitude = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtLongitude = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtElevation = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDistance = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.DimGray
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslImage, Me.tsbPersistence, Me.tsbDirection})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(260, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tslImage
        '
        Me.tslImage.ForeColor = System.Drawing.Color.White
        Me.tslImage.Margin = New System.Windows.Forms.Padding(3, 1, 0, 2)
        Me.tslImage.Name = "tslImage"
        Me.tslImage.Size = New System.Drawing.Size(47, 22)
        Me.tslImage.Text = "Remote"
        '
        'tsbPersistence
        '
        Me.tsbPersistence.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbPersistence.CheckOnClick = True
        Me.tsbPersistence.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPersistence.Image = My.Resources.Resources.persistence_track_white
        Me.tsbPersistence.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPersistence.Name = "tsbPersistence"
        Me.tsbPersistence.Size = New System.Drawing.Size(23, 22)
        Me.tsbPersistence.ToolTipText = "Show track persistence"
        '
        'tsbDirection
        '
        Me.tsbDirection.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbDirection.CheckOnClick = True
        Me.tsbDirection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDirection.Image = My.Resources.Resources.direction_white
        Me.tsbDirection.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDirection.Name = "tsbDirection"
        Me.tsbDirection.Size = New System.Drawing.Size(23, 22)
        Me.tsbDirection.ToolTipText = "Rotate point according to its movement direction"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(2, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Latitude"
        '
        'txtLatitude
        '
        Me.txtLatitude.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtLatitude.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLatitude.Location = New System.Drawing.Point(5, 43)
        Me.txtLatitude.Name = "txtLatitude"
        Me.txtLatitude.ReadOnly = True
        Me.txtLatitude.Size = New System.Drawing.Size(100, 20)
        Me.txtLatitude.TabIndex = 2
        Me.txtLatitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(112, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Longitude"
        '
        'txtLongitude
        '
        Me.txtLongitude.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtLongitude.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLongitude.Location = New System.Drawing.Point(115, 43)
        Me.txtLongitude.Name = "txtLongitude"
        Me.txtLongitude.ReadOnly = True
        Me.txtLongitude.Size = New System.Drawing.Size(100, 20)
        Me.txtLongitude.TabIndex = 4
        Me.txtLongitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(2, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Elevation"
        '
        'txtElevation
        '
        Me.txtElevation.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtElevation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtElevation.Location = New System.Drawing.Point(5, 81)
        Me.txtElevation.Name = "txtElevation"
        Me.txtElevation.ReadOnly = True
        Me.txtElevation.Size = New System.Drawing.Size(70, 20)
        Me.txtElevation.TabIndex = 6
        Me.txtElevation.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(112, 67)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Distance"
        '
        'txtDistance
        '
        Me.txtDistance.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDistance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDistance.Location = New System.Drawing.Point(115, 81)
        Me.txtDistance.Name = "txtDistance"
        Me.txtDistance.ReadOnly = True
        Me.txtDistance.Size = New System.Drawing.Size(70, 20)
        Me.txtDistance.TabIndex = 8
        Me.txtDistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RemotePanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Controls.Add(Me.txtDistance)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtElevation)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtLongitude)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtLatitude)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "RemotePanel"
        Me.Size = New System.Drawing.Size(260, 106)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tslImage As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbPersistence As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDirection As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLatitude As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLongitude As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtElevation As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDistance As System.Windows.Forms.TextBox

End Class
