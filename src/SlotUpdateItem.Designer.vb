<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SlotUpdateItem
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
        Me.MyPanel24 = New MyControls.MyPanel()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.pctUpdateState = New System.Windows.Forms.PictureBox()
        Me.lblCurrent = New System.Windows.Forms.Label()
        Me.lblAvailable = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MyPanel24.SuspendLayout()
        CType(Me.pctUpdateState, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MyPanel24
        '
        Me.MyPanel24.BackColor = System.Drawing.Color.DimGray
        Me.MyPanel24.BackColor2 = System.Drawing.SystemColors.ControlDarkDark
        Me.MyPanel24.BlendFactor = 1.0!
        Me.MyPanel24.BlendPosition = 0.5!
        Me.MyPanel24.BorderColor = System.Drawing.Color.DimGray
        Me.MyPanel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MyPanel24.Controls.Add(Me.btnUpdate)
        Me.MyPanel24.Controls.Add(Me.pctUpdateState)
        Me.MyPanel24.CurveMode = MyControls.CornerCurveMode.Top
        Me.MyPanel24.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel24.ForeColor = System.Drawing.SystemColors.Window
        Me.MyPanel24.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel24.Name = "MyPanel24"
        Me.MyPanel24.PreventMouseWheelScroll = False
        Me.MyPanel24.Size = New System.Drawing.Size(563, 20)
        Me.MyPanel24.TabIndex = 13
        Me.MyPanel24.Text = "Slot 0"
        Me.MyPanel24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MyPanel24.TextMarginHorizontal = 17
        Me.MyPanel24.TextMarginVertical = 0
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUpdate.Location = New System.Drawing.Point(510, 0)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(50, 20)
        Me.btnUpdate.TabIndex = 1
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseCompatibleTextRendering = True
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'pctUpdateState
        '
        Me.pctUpdateState.Image = My.Resources.Resources.black
        Me.pctUpdateState.Location = New System.Drawing.Point(4, 4)
        Me.pctUpdateState.Name = "pctUpdateState"
        Me.pctUpdateState.Size = New System.Drawing.Size(11, 11)
        Me.pctUpdateState.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pctUpdateState.TabIndex = 0
        Me.pctUpdateState.TabStop = False
        '
        'lblCurrent
        '
        Me.lblCurrent.AutoSize = True
        Me.lblCurrent.Location = New System.Drawing.Point(3, 38)
        Me.lblCurrent.Name = "lblCurrent"
        Me.lblCurrent.Size = New System.Drawing.Size(41, 13)
        Me.lblCurrent.TabIndex = 2
        Me.lblCurrent.Text = "Current"
        '
        'lblAvailable
        '
        Me.lblAvailable.AutoSize = True
        Me.lblAvailable.Location = New System.Drawing.Point(3, 54)
        Me.lblAvailable.Name = "lblAvailable"
        Me.lblAvailable.Size = New System.Drawing.Size(50, 13)
        Me.lblAvailable.TabIndex = 14
        Me.lblAvailable.Text = "Available"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Location = New System.Drawing.Point(0, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(563, 17)
        Me.Panel1.TabIndex = 15
        '
        'SlotUpdateItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblAvailable)
        Me.Controls.Add(Me.lblCurrent)
        Me.Controls.Add(Me.MyPanel24)
        Me.Name = "SlotUpdateItem"
        Me.Size = New System.Drawing.Size(563, 73)
        Me.MyPanel24.ResumeLayout(False)
        CType(Me.pctUpdateState, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MyPanel24 As MyControls.MyPanel
    Friend WithEvents pctUpdateState As PictureBox
    Friend WithEvents btnUpdate As Button
    Friend WithEvents lblCurrent As Label
    Friend WithEvents lblAvailable As Label
    Friend WithEvents Panel1 As Panel
End Class
