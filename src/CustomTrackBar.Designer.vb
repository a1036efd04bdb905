Imports MyClasses.MySscLab
Imports System
Imports System.Drawing
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomTrackBar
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.NoFocusCuesTrackBar1 = New NoFocusCuesTrackBar()
        Me.lblMax = New System.Windows.Forms.Label()
        Me.lblMin = New System.Windows.Forms.Label()
        Me.txtValue = New System.Windows.Forms.TextBox()
        CType(Me.NoFocusCuesTrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(62, 15)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "G BK Point"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NoFocusCuesTrackBar1
        '
        Me.NoFocusCuesTrackBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NoFocusCuesTrackBar1.Location = New System.Drawing.Point(27, 12)
        Me.NoFocusCuesTrackBar1.Name = "NoFocusCuesTrackBar1"
        Me.NoFocusCuesTrackBar1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.NoFocusCuesTrackBar1.Size = New System.Drawing.Size(45, 138)
        Me.NoFocusCuesTrackBar1.TabIndex = 1
        Me.NoFocusCuesTrackBar1.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'lblMax
        '
        Me.lblMax.Location = New System.Drawing.Point(-1, 18)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.Size = New System.Drawing.Size(32, 13)
        Me.lblMax.TabIndex = 2
        Me.lblMax.Text = "10.0"
        Me.lblMax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMin
        '
        Me.lblMin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMin.Location = New System.Drawing.Point(-1, 129)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.Size = New System.Drawing.Size(32, 13)
        Me.lblMin.TabIndex = 3
        Me.lblMin.Text = "-5.00"
        Me.lblMin.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtValue
        '
        Me.txtValue.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.txtValue.Location = New System.Drawing.Point(11, 150)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.ReadOnly = True
        Me.txtValue.Size = New System.Drawing.Size(40, 20)
        Me.txtValue.TabIndex = 4
        Me.txtValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CustomTrackBar
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.lblMin)
        Me.Controls.Add(Me.NoFocusCuesTrackBar1)
        Me.Controls.Add(Me.lblMax)
        Me.Name = "CustomTrackBar"
        Me.Size = New System.Drawing.Size(62, 170)
        CType(Me.NoFocusCuesTrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents NoFocusCuesTrackBar1 As NoFocusCuesTrackBar
    Friend WithEvents lblMax As System.Windows.Forms.Label
    Friend WithEvents lblMin As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox

End Class
