' Parameterless constructor for this GraphicPanel subclass; it only calls InitializeComponent.
Partial Public Class SfpPanel
    Inherits GraphicPanel

    Private firstTime As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
