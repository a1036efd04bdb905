Imports MyClasses

''' <summary>
''' Tag of a variable node of the MIB tree: the variable and the OID node of its slot.
''' </summary>
Public Class MibNodeInfo
    Public SlotOidNode As Integer
    Public SourceVar As Mainframe.Board.MenuVariable
End Class

''' <summary>
''' Tag of a node of the trap tree: the MIB node it comes from, its OID part ("slot.variable") and
''' the trap settings written to the trap database (enabled "YES"/"NO", threshold, group, number).
''' </summary>
Public Class TrapNodeInfo
    Public SourceNode As TreeNode
    Public OidPart As String
    Public Description As String
    Public TrapEnabled As String
    Public TrapThreshold As String
    Public TrapGroup As Integer
    Public TrapNumber As Integer
End Class
