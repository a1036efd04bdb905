<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AtscOutputTables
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.nudTransportStreamId = New System.Windows.Forms.NumericUpDown()
        Me.lblTsId = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.rdbTerrestrial = New System.Windows.Forms.RadioButton()
        Me.rdbCable = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MyPanel1.SuspendLayout()
        CType(Me.nudTransportStreamId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MyPanel1
        '
        Me.MyPanel1.BlendFactor = 1.0!
        Me.MyPanel1.BlendPosition = 0.5!
        Me.MyPanel1.BorderMode = CType(13, MyControls.BorderMode)
        Me.MyPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel1.Controls.Add(Me.Panel2)
        Me.MyPanel1.Controls.Add(Me.nudTransportStreamId)
        Me.MyPanel1.Controls.Add(Me.lblTsId)
        Me.MyPanel1.Controls.Add(Me.Panel1)
        Me.MyPanel1.Controls.Add(Me.btnApply)
        Me.MyPanel1.Controls.Add(Me.btnOK)
        Me.MyPanel1.Controls.Add(Me.btnCancel)
        Me.MyPanel1.Controls.Add(Me.rdbTerrestrial)
        Me.MyPanel1.Controls.Add(Me.rdbCable)
        Me.MyPanel1.Controls.Add(Me.Label1)
        Me.MyPanel1.CurveMode = CType(12, MyControls.CornerCurveMode)
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.PreventMouseWheelScroll = False
        Me.MyPanel1.Size = New System.Drawing.Size(300, 177)
        Me.MyPanel1.TabIndex = 1
        Me.MyPanel1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MyPanel1.TextMarginHorizontal = 0
        Me.MyPanel1.TextMarginVertical = 0
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(87, 36)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(124, 1)
        Me.Panel2.TabIndex = 92
        '
        'nudTransportStreamId
        '
        Me.nudTransportStreamId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTransportStreamId.Location = New System.Drawing.Point(123, 86)
        Me.nudTransportStreamId.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudTransportStreamId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTransportStreamId.Name = "nudTransportStreamId"
        Me.nudTransportStreamId.Size = New System.Drawing.Size(51, 20)
        Me.nudTransportStreamId.TabIndex = 91
        Me.nudTransportStreamId.Tag = CType(0, Byte)
        Me.nudTransportStreamId.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudTransportStreamId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblTsId
        '
        Me.lblTsId.AutoSize = True
        Me.lblTsId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTsId.Location = New System.Drawing.Point(84, 88)
        Me.lblTsId.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTsId.Name = "lblTsId"
        Me.lblTsId.Size = New System.Drawing.Size(33, 13)
        Me.lblTsId.TabIndex = 90
        Me.lblTsId.Tag = CType(0, Byte)
        Me.lblTsId.Text = "TS Id"
        Me.lblTsId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(2, 137)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(296, 1)
        Me.Panel1.TabIndex = 10
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(239, 146)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(50, 23)
        Me.btnApply.TabIndex = 8
        Me.btnApply.Text = "Apply"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(127, 146)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(50, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(183, 146)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(50, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'rdbTerrestrial
        '
        Me.rdbTerrestrial.AutoSize = True
        Me.rdbTerrestrial.Location = New System.Drawing.Point(87, 43)
        Me.rdbTerrestrial.Name = "rdbTerrestrial"
        Me.rdbTerrestrial.Size = New System.Drawing.Size(71, 17)
        Me.rdbTerrestrial.TabIndex = 85
        Me.rdbTerrestrial.Text = "Terrestrial"
        Me.rdbTerrestrial.UseVisualStyleBackColor = True
        '
        'rdbCable
        '
        Me.rdbCable.AutoSize = True
        Me.rdbCable.Location = New System.Drawing.Point(164, 43)
        Me.rdbCable.Name = "rdbCable"
        Me.rdbCable.Size = New System.Drawing.Size(52, 17)
        Me.rdbCable.TabIndex = 86
        Me.rdbCable.Text = "Cable"
        Me.rdbCable.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(84, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "System Type"
        '
        'AtscOutputTables
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.MyPanel1)
        Me.Name = "AtscOutputTables"
        Me.Size = New System.Drawing.Size(300, 177)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        CType(Me.nudTransportStreamId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MyPanel1 As MyControls.MyPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents rdbTerrestrial As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCable As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTsId As System.Windows.Forms.Label
    Friend WithEvents nudTransportStreamId As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

End Class
