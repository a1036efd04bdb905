<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogViewer
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogViewer))
        Me.bgwGetLog = New System.ComponentModel.BackgroundWorker()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.bgwEraseLog = New System.ComponentModel.BackgroundWorker()
        Me.lblMemoryState = New System.Windows.Forms.Label()
        Me.vbarMemoryState = New System.Windows.Forms.ProgressBar()
        Me.LogPanel1 = New MiveTro.LogPanel()
        Me.SuspendLayout()
        '
        'bgwGetLog
        '
        Me.bgwGetLog.WorkerReportsProgress = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.SupportMultiDottedExtensions = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Log Viewer Files (*.lvf)|*.lvf"
        '
        'lblMemoryState
        '
        Me.lblMemoryState.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMemoryState.AutoSize = True
        Me.lblMemoryState.ForeColor = System.Drawing.Color.White
        Me.lblMemoryState.Location = New System.Drawing.Point(12, 510)
        Me.lblMemoryState.Name = "lblMemoryState"
        Me.lblMemoryState.Size = New System.Drawing.Size(72, 13)
        Me.lblMemoryState.TabIndex = 2
        Me.lblMemoryState.Text = "Memory State"
        Me.lblMemoryState.Visible = False
        '
        'vbarMemoryState
        '
        Me.vbarMemoryState.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.vbarMemoryState.Location = New System.Drawing.Point(88, 511)
        Me.vbarMemoryState.Name = "vbarMemoryState"
        Me.vbarMemoryState.Size = New System.Drawing.Size(100, 13)
        Me.vbarMemoryState.TabIndex = 3
        Me.vbarMemoryState.Visible = False
        '
        'LogPanel1
        '
        Me.LogPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.LogPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LogPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LogPanel1.Location = New System.Drawing.Point(0, 0)
        Me.LogPanel1.Name = "LogPanel1"
        Me.LogPanel1.ReadOnly = False
        Me.LogPanel1.Size = New System.Drawing.Size(784, 504)
        Me.LogPanel1.StopDownload = False
        Me.LogPanel1.TabIndex = 4
        '
        'frmLogViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(784, 532)
        Me.Controls.Add(Me.LogPanel1)
        Me.Controls.Add(Me.vbarMemoryState)
        Me.Controls.Add(Me.lblMemoryState)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 420)
        Me.Name = "frmLogViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Alarm Log Tool"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bgwGetLog As System.ComponentModel.BackgroundWorker
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents bgwEraseLog As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblMemoryState As System.Windows.Forms.Label
    Friend WithEvents vbarMemoryState As System.Windows.Forms.ProgressBar
    Friend WithEvents LogPanel1 As MiveTro.LogPanel
End Class
