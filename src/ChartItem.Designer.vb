Partial Class ChartItem
    Inherits ZedGraph.ZedGraphControl

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'ChartItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.IsShowContextMenu = False
        Me.Name = "ChartItem"
        Me.ResumeLayout(False)

    End Sub
End Class
