Partial Class TiltKnob

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'TiltKnob
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Name = "TiltKnob"
        Me.ResumeLayout(False)

    End Sub
End Class
