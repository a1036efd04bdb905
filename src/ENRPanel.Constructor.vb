' Declares the panel's port arrays and builds its designer components on construction.
Partial Public Class ENRPanel
    Inherits MiveTro.GraphicPanel

    ''' <summary>
    ''' The Visual Basic upper bound 6 gives seven slots, indices 0 through 6.
    ''' </summary>
    Private OutputPorts(6) As OutputPort
    ''' <summary>
    ''' The upper bound 3 gives four slots, indices 0 through 3.
    ''' </summary>
    Private InputPorts(3) As InputPort
    Private firstTime As Boolean = True

    Sub New()
        InitializeComponent()
    End Sub

End Class
