<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BMPort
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.chkClock = New System.Windows.Forms.CheckBox()
        Me.cmbClockDirection = New MyControls.ReadOnlyComboBox()
        Me.cmbData = New MyControls.ReadOnlyComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkShowSpeed = New System.Windows.Forms.CheckBox()
        Me.cmbType = New MyControls.ReadOnlyComboBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(0, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(38, 0)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(80, 20)
        Me.txtName.TabIndex = 1
        '
        'chkClock
        '
        Me.chkClock.AutoSize = True
        Me.chkClock.Checked = True
        Me.chkClock.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkClock.Location = New System.Drawing.Point(263, 2)
        Me.chkClock.Name = "chkClock"
        Me.chkClock.Size = New System.Drawing.Size(53, 17)
        Me.chkClock.TabIndex = 2
        Me.chkClock.Text = "Clock"
        Me.chkClock.UseVisualStyleBackColor = True
        '
        'cmbClockDirection
        '
        Me.cmbClockDirection.FormattingEnabled = True
        Me.cmbClockDirection.Items.AddRange(New Object() {"Co-Directional", "Counter-Directional"})
        Me.cmbClockDirection.Location = New System.Drawing.Point(318, 0)
        Me.cmbClockDirection.Name = "cmbClockDirection"
        Me.cmbClockDirection.ReadOnly = True
        Me.cmbClockDirection.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.TextBased
        Me.cmbClockDirection.Size = New System.Drawing.Size(121, 21)
        Me.cmbClockDirection.TabIndex = 3
        Me.cmbClockDirection.Text = "Co-Directional"
        Me.cmbClockDirection.Visible = False
        '
        'cmbData
        '
        Me.cmbData.FormattingEnabled = True
        Me.cmbData.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbData.Location = New System.Drawing.Point(214, 0)
        Me.cmbData.Name = "cmbData"
        Me.cmbData.ReadOnly = True
        Me.cmbData.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.TextBased
        Me.cmbData.Size = New System.Drawing.Size(37, 21)
        Me.cmbData.TabIndex = 4
        Me.cmbData.Text = "1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(128, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Data Pins count"
        '
        'chkShowSpeed
        '
        Me.chkShowSpeed.AutoSize = True
        Me.chkShowSpeed.Checked = True
        Me.chkShowSpeed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowSpeed.Location = New System.Drawing.Point(349, 2)
        Me.chkShowSpeed.Name = "chkShowSpeed"
        Me.chkShowSpeed.Size = New System.Drawing.Size(87, 17)
        Me.chkShowSpeed.TabIndex = 6
        Me.chkShowSpeed.Text = "Show Speed"
        Me.chkShowSpeed.UseVisualStyleBackColor = True
        Me.chkShowSpeed.Visible = False
        '
        'cmbType
        '
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"Output", "Input", "Bidirectional"})
        Me.cmbType.Location = New System.Drawing.Point(442, 0)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.ReadOnly = True
        Me.cmbType.SearchingMode = MyControls.ReadOnlyComboBox.ReadOnlyComboBoxSearchingMode.TextBased
        Me.cmbType.Size = New System.Drawing.Size(80, 21)
        Me.cmbType.TabIndex = 7
        '
        'BMPort
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.chkShowSpeed)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbData)
        Me.Controls.Add(Me.cmbClockDirection)
        Me.Controls.Add(Me.chkClock)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label1)
        Me.Name = "BMPort"
        Me.Size = New System.Drawing.Size(524, 21)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents chkClock As System.Windows.Forms.CheckBox
    Friend WithEvents cmbClockDirection As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbData As MyControls.ReadOnlyComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkShowSpeed As System.Windows.Forms.CheckBox
    Friend WithEvents cmbType As MyControls.ReadOnlyComboBox

End Class
