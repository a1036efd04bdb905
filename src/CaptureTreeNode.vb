''' <summary>
''' Tree node that keeps a reference to the node it was created from, plus a numeric-treatment flag
''' that starts as False.
''' </summary>
Public Class CaptureTreeNode
    Inherits TreeNode

    ReadOnly Property OriginTreeNode As TreeNode
    Property TreatAsNumeric As Boolean

    Sub New(ByVal OriginNode As TreeNode)
        TreatAsNumeric = False
        Me.OriginTreeNode = OriginNode
    End Sub
End Class
