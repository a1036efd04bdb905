Partial Class PolarChart
    Inherits MyControls.CircleControl

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'PolarChart
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Name = "PolarChart"
        Me.ResumeLayout(False)

    End Sub

End Class
