<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTouchscreenDisplayUpdate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.clbFrames = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lstFiles = New System.Windows.Forms.ListBox()
        Me.btnAddFiles = New System.Windows.Forms.Button()
        Me.btnRemoveFile = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ofdImages = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'ofdImages
        '
        Me.ofdImages.Filter = "Images (*.png;*.jpg;*.bmp)|*.png;*.jpg;*.bmp"
        Me.ofdImages.Multiselect = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Touchscreen frames:"
        '
        'clbFrames
        '
        Me.clbFrames.Location = New System.Drawing.Point(12, 25)
        Me.clbFrames.Size = New System.Drawing.Size(440, 124)
        Me.clbFrames.Name = "clbFrames"
        Me.clbFrames.TabIndex = 1
        Me.clbFrames.CheckOnClick = True
        Me.clbFrames.IntegralHeight = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 157)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Display images:"
        '
        'lstFiles
        '
        Me.lstFiles.Location = New System.Drawing.Point(12, 173)
        Me.lstFiles.Size = New System.Drawing.Size(359, 100)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.TabIndex = 3
        Me.lstFiles.IntegralHeight = False
        '
        'btnAddFiles
        '
        Me.btnAddFiles.Location = New System.Drawing.Point(377, 173)
        Me.btnAddFiles.Size = New System.Drawing.Size(75, 23)
        Me.btnAddFiles.Name = "btnAddFiles"
        Me.btnAddFiles.TabIndex = 4
        Me.btnAddFiles.Text = "Add..."
        '
        'btnRemoveFile
        '
        Me.btnRemoveFile.Location = New System.Drawing.Point(377, 202)
        Me.btnRemoveFile.Size = New System.Drawing.Size(75, 23)
        Me.btnRemoveFile.Name = "btnRemoveFile"
        Me.btnRemoveFile.TabIndex = 5
        Me.btnRemoveFile.Text = "Remove"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(12, 291)
        Me.lblStatus.Size = New System.Drawing.Size(278, 13)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.TabIndex = 6
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(296, 286)
        Me.btnUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.TabIndex = 7
        Me.btnUpdate.Text = "Update"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(377, 286)
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        '
        'frmTouchscreenDisplayUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(464, 321)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnRemoveFile)
        Me.Controls.Add(Me.btnAddFiles)
        Me.Controls.Add(Me.lstFiles)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.clbFrames)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmTouchscreenDisplayUpdate"
        Me.Text = "Touchscreen Display Update"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clbFrames As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents btnAddFiles As System.Windows.Forms.Button
    Friend WithEvents btnRemoveFile As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ofdImages As System.Windows.Forms.OpenFileDialog
End Class
