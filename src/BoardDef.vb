''' <summary>
''' Serializable board record: a port list that starts empty, plus Ref and Clk, which stay Nothing
''' until assigned.
''' </summary>
<Serializable>
Public Class BoardDef
    Public Ports As New List(Of Global.MiveTro.Ports.PortDef)
    Public Ref As String = Nothing
    Public Clk As String = Nothing
End Class
