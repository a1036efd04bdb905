''' <summary>
''' TextBox that turns on optimized double buffering as soon as it is constructed, to reduce flicker
''' when it repaints.
''' </summary>
Public Class DoubleBufferTextBox
    Inherits TextBox

    Public Sub New()

        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)

    End Sub
End Class
