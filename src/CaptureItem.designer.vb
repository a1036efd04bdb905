<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaptureItem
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
        Me.lblText = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnVerticalScale = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkShow = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblText
        '
        Me.lblText.AutoSize = True
        Me.lblText.Location = New System.Drawing.Point(3, 6)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(38, 13)
        Me.lblText.TabIndex = 0
        Me.lblText.Text = "lblText"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(94, 1)
        Me.Panel1.TabIndex = 1
        '
        'btnVerticalScale
        '
        Me.btnVerticalScale.Image = Global.MiveTro.My.Resources.Resources.vertical_scale
        Me.btnVerticalScale.Location = New System.Drawing.Point(28, 19)
        Me.btnVerticalScale.Name = "btnVerticalScale"
        Me.btnVerticalScale.Size = New System.Drawing.Size(23, 22)
        Me.btnVerticalScale.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnVerticalScale, "Vertical Scale Setup")
        Me.btnVerticalScale.UseVisualStyleBackColor = True
        '
        'chkShow
        '
        Me.chkShow.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkShow.Checked = True
        Me.chkShow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShow.Image = Global.MiveTro.My.Resources.Resources.chart
        Me.chkShow.Location = New System.Drawing.Point(3, 19)
        Me.chkShow.Name = "chkShow"
        Me.chkShow.Size = New System.Drawing.Size(23, 22)
        Me.chkShow.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.chkShow, "Show Chart")
        Me.chkShow.UseVisualStyleBackColor = True
        '
        'CaptureItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.Controls.Add(Me.chkShow)
        Me.Controls.Add(Me.btnVerticalScale)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblText)
        Me.Name = "CaptureItem"
        Me.Padding = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Size = New System.Drawing.Size(100, 44)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblText As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnVerticalScale As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents chkShow As CheckBox
End Class
