<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FirmwareUpdateItem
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
        Me.pctLED = New System.Windows.Forms.PictureBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblCurrentRevision = New System.Windows.Forms.Label()
        Me.lblAvailableRevision = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.pctLED, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pctLED
        '
        Me.pctLED.Location = New System.Drawing.Point(3, 3)
        Me.pctLED.Name = "pctLED"
        Me.pctLED.Size = New System.Drawing.Size(11, 11)
        Me.pctLED.TabIndex = 0
        Me.pctLED.TabStop = False
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(15, 2)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(45, 13)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "lblName"
        '
        'lblCurrentRevision
        '
        Me.lblCurrentRevision.AutoSize = True
        Me.lblCurrentRevision.Location = New System.Drawing.Point(15, 19)
        Me.lblCurrentRevision.Name = "lblCurrentRevision"
        Me.lblCurrentRevision.Size = New System.Drawing.Size(92, 13)
        Me.lblCurrentRevision.TabIndex = 2
        Me.lblCurrentRevision.Text = "lblCurrentRevision"
        '
        'lblAvailableRevision
        '
        Me.lblAvailableRevision.AutoSize = True
        Me.lblAvailableRevision.Location = New System.Drawing.Point(15, 35)
        Me.lblAvailableRevision.Name = "lblAvailableRevision"
        Me.lblAvailableRevision.Size = New System.Drawing.Size(101, 13)
        Me.lblAvailableRevision.TabIndex = 3
        Me.lblAvailableRevision.Text = "lblAvailableRevision"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Controls.Add(Me.lblName)
        Me.Panel1.Controls.Add(Me.pctLED)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(119, 17)
        Me.Panel1.TabIndex = 4
        '
        'FirmwareUpdateItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblAvailableRevision)
        Me.Controls.Add(Me.lblCurrentRevision)
        Me.Name = "FirmwareUpdateItem"
        Me.Size = New System.Drawing.Size(119, 50)
        CType(Me.pctLED, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pctLED As PictureBox
    Friend WithEvents lblName As Label
    Friend WithEvents lblCurrentRevision As Label
    Friend WithEvents lblAvailableRevision As Label
    Friend WithEvents Panel1 As Panel
End Class
