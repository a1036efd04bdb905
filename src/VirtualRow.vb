''' <summary>
''' Holds one row's SNMP settings. Scale defaults to 1, Offset to 0, and each instance gets its own
''' IpTrapDest list. AddSlot reads only Format.
''' </summary>
Public Class VirtualRow
    Public OID As String
    Public Format As String
    Public TrueCondition As String
    Public FalseCondition As String
    Public Scale As Decimal = 1
    Public Offset As Integer = 0
    Public Trap As String
    Public TrapThreshold As String
    Public IpTrapDest As New List(Of String)
    Public TrapGroup As Integer
    Public TrapNumber As Integer
    Public Description As String
End Class
