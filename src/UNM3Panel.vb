' Designer-generated part of a GraphicPanel subclass that declares its child controls, plus paired
' connecting flags and output ports, an end point and a color.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UNM3Panel
    Inherits GraphicPanel

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events.
    ''' </summary>
    Friend WithEvents lblChBw As Label
    Friend WithEvents slblGI As StateLabel
    Friend WithEvents lblGI As Label
    Friend WithEvents IntOut2PortInterface As Unm3OutputPortInterface
    Friend WithEvents IntOut2RouterPort As InputPort
    Friend WithEvents lblIntOut2State As StateLabel
    Friend WithEvents Panel1 As Panel

    Dim BbConnecting As Boolean
    Dim BbConnectingOutput As OutputPort

    Dim IfConnecting As Boolean
    Dim IfConnectingOutput As OutputPort

    Dim oldEndPoint As Point
    Dim tempColor As Color

End Class
