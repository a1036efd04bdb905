' Serializable description of one port: display name, optional clock pin, data pin names, speed
' flag and direction type.
Namespace Ports


<Serializable()>
Public Class PortDef

    Public Name As String = ""
    Public ClockPin As String = Nothing
    Public DataPins As New List(Of String)
    Public ShowSpeed As Boolean
    Public [Type] As PortType

    Public Enum PortType As Integer
        Output = 0
        Input = 1
        Bidirectional = 2
    End Enum

End Class

End Namespace
