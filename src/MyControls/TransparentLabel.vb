Namespace Global.MyControls

    ''' <summary>
    ''' A label whose background shows its parent through; GraphicPanel leaves it out of double
    ''' buffering.
    ''' </summary>
    Public Class TransparentLabel
        Inherits Label

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
        End Sub

    End Class

End Namespace
