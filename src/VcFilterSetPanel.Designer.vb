<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VcFilterSetPanel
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
        Me.chkVC1 = New System.Windows.Forms.CheckBox()
        Me.chkVC5 = New System.Windows.Forms.CheckBox()
        Me.chkVC2 = New System.Windows.Forms.CheckBox()
        Me.chkVC6 = New System.Windows.Forms.CheckBox()
        Me.chkVC3 = New System.Windows.Forms.CheckBox()
        Me.chkVC4 = New System.Windows.Forms.CheckBox()
        Me.chkVC7 = New System.Windows.Forms.CheckBox()
        Me.chkVC8 = New System.Windows.Forms.CheckBox()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.tmrShow = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'chkVC1
        '
        Me.chkVC1.AutoSize = True
        Me.chkVC1.Location = New System.Drawing.Point(11, 3)
        Me.chkVC1.Margin = New System.Windows.Forms.Padding(0)
        Me.chkVC1.Name = "chkVC1"
        Me.chkVC1.Size = New System.Drawing.Size(49, 17)
        Me.chkVC1.TabIndex = 0
        Me.chkVC1.Text = "VC 1"
        Me.chkVC1.UseVisualStyleBackColor = True
        '
        'chkVC5
        '
        Me.chkVC5.AutoSize = True
        Me.chkVC5.Location = New System.Drawing.Point(64, 3)
        Me.chkVC5.Margin = New System.Windows.Forms.Padding(0)
        Me.chkVC5.Name = "chkVC5"
        Me.chkVC5.Size = New System.Drawing.Size(49, 17)
        Me.chkVC5.TabIndex = 1
        Me.chkVC5.Text = "VC 5"
        Me.chkVC5.UseVisualStyleBackColor = True
        '
        'chkVC2
        '
        Me.chkVC2.AutoSize = True
        Me.chkVC2.Location = New System.Drawing.Point(11, 20)
        Me.chkVC2.Margin = New System.Windows.Forms.Padding(0)
        Me.chkVC2.Name = "chkVC2"
        Me.chkVC2.Size = New System.Drawing.Size(49, 17)
        Me.chkVC2.TabIndex = 2
        Me.chkVC2.Text = "VC 2"
        Me.chkVC2.UseVisualStyleBackColor = True
        '
        'chkVC6
        '
        Me.chkVC6.AutoSize = True
        Me.chkVC6.Location = New System.Drawing.Point(64, 20)
        Me.chkVC6.Margin = New System.Windows.Forms.Padding(0)
        Me.chkVC6.Name = "chkVC6"
        Me.chkVC6.Size = New System.Drawing.Size(49, 17)
        Me.chkVC6.TabIndex = 3
        Me.chkVC6.Text = "VC 6"
        Me.chkVC6.UseVisualStyleBackColor = True
        '
        'chkVC3
        '
        Me.chkVC3.AutoSize = True
        Me.chkVC3.Location = New System.Drawing.Point(11, 37)
        Me.chkVC3.Margin = New System.Windows.Forms.Padding(0)
        Me.chkVC3.Name = "chkVC3"
        Me.chkVC3.Size = New System.Drawing.Size(49, 17)
        Me.chkVC3.TabIndex = 4
        Me.chkVC3.Text = "VC 3"
        Me.chkVC3.UseVisualStyleBackColor = True
        '
        'chkVC4
        '
        Me.chkVC4.AutoSize = True
        Me.chkVC4.Location = New System.Drawing.Point(11, 54)
        Me.chkVC4.Margin = New System.Windows.Forms.Padding(0)
        Me.chkVC4.Name = "chkVC4"
        Me.chkVC4.Size = New System.Drawing.Size(49, 17)
        Me.chkVC4.TabIndex = 5
        Me.chkVC4.Text = "VC 4"
        Me.chkVC4.UseVisualStyleBackColor = True
        '
        'chkVC7
        '
        Me.chkVC7.AutoSize = True
        Me.chkVC7.Location = New System.Drawing.Point(64, 37)
        Me.chkVC7.Margin = New System.Windows.Forms.Padding(0)
        Me.chkVC7.Name = "chkVC7"
        Me.chkVC7.Size = New System.Drawing.Size(49, 17)
        Me.chkVC7.TabIndex = 6
        Me.chkVC7.Text = "VC 7"
        Me.chkVC7.UseVisualStyleBackColor = True
        '
        'chkVC8
        '
        Me.chkVC8.AutoSize = True
        Me.chkVC8.Location = New System.Drawing.Point(64, 54)
        Me.chkVC8.Margin = New System.Windows.Forms.Padding(0)
        Me.chkVC8.Name = "chkVC8"
        Me.chkVC8.Size = New System.Drawing.Size(49, 17)
        Me.chkVC8.TabIndex = 7
        Me.chkVC8.Text = "VC 8"
        Me.chkVC8.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(68, 74)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(50, 23)
        Me.btnApply.TabIndex = 8
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(16, 74)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(50, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'tmrShow
        '
        Me.tmrShow.Interval = 50
        '
        'VcFilterSetPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.chkVC8)
        Me.Controls.Add(Me.chkVC7)
        Me.Controls.Add(Me.chkVC4)
        Me.Controls.Add(Me.chkVC3)
        Me.Controls.Add(Me.chkVC6)
        Me.Controls.Add(Me.chkVC2)
        Me.Controls.Add(Me.chkVC5)
        Me.Controls.Add(Me.chkVC1)
        Me.Name = "VcFilterSetPanel"
        Me.Size = New System.Drawing.Size(121, 100)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkVC1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVC5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVC2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVC6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVC3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVC4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVC7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVC8 As System.Windows.Forms.CheckBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tmrShow As System.Windows.Forms.Timer
End Class
