<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgUpdate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgUpdate))
        Me.pct = New System.Windows.Forms.PictureBox()
        Me.pBar = New System.Windows.Forms.ProgressBar()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.lnkMoreDetails = New System.Windows.Forms.LinkLabel()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.TerminalPane1 = New MiveTro.TerminalPane()
        CType(Me.pct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pct
        '
        Me.pct.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pct.Image = My.Resources.Resources.wait
        Me.pct.Location = New System.Drawing.Point(77, 9)
        Me.pct.Name = "pct"
        Me.pct.Size = New System.Drawing.Size(281, 33)
        Me.pct.TabIndex = 11
        Me.pct.TabStop = False
        Me.pct.Visible = False
        Me.pct.WaitOnLoad = True
        '
        'pBar
        '
        Me.pBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pBar.Location = New System.Drawing.Point(23, 75)
        Me.pBar.MarqueeAnimationSpeed = 50
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(392, 14)
        Me.pBar.TabIndex = 12
        '
        'lbl1
        '
        Me.lbl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl1.Location = New System.Drawing.Point(23, 46)
        Me.lbl1.MaximumSize = New System.Drawing.Size(450, 26)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(392, 14)
        Me.lbl1.TabIndex = 13
        Me.lbl1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lnkMoreDetails
        '
        Me.lnkMoreDetails.AutoSize = True
        Me.lnkMoreDetails.Location = New System.Drawing.Point(20, 98)
        Me.lnkMoreDetails.Name = "lnkMoreDetails"
        Me.lnkMoreDetails.Size = New System.Drawing.Size(66, 13)
        Me.lnkMoreDetails.TabIndex = 16
        Me.lnkMoreDetails.TabStop = True
        Me.lnkMoreDetails.Text = "More Details"
        '
        'lbl2
        '
        Me.lbl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl2.Location = New System.Drawing.Point(23, 60)
        Me.lbl2.MaximumSize = New System.Drawing.Size(450, 26)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(392, 14)
        Me.lbl2.TabIndex = 18
        '
        'TerminalPane1
        '
        Me.TerminalPane1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TerminalPane1.LastLine = Nothing
        Me.TerminalPane1.Location = New System.Drawing.Point(20, 125)
        Me.TerminalPane1.Name = "TerminalPane1"
        Me.TerminalPane1.Size = New System.Drawing.Size(395, 136)
        Me.TerminalPane1.TabIndex = 17
        '
        'dlgUpdate
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(434, 124)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.TerminalPane1)
        Me.Controls.Add(Me.lnkMoreDetails)
        Me.Controls.Add(Me.pBar)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.pct)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "dlgUpdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = " "
        CType(Me.pct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pct As System.Windows.Forms.PictureBox
    Friend WithEvents pBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lnkMoreDetails As System.Windows.Forms.LinkLabel
    Friend WithEvents TerminalPane1 As MiveTro.TerminalPane
    Friend WithEvents lbl2 As Label
End Class
