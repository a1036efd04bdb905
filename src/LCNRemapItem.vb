''' <summary>
''' Class which represents a LCNRemap Table Item
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class LCNRemapItem

#Region "Fields"

    ''' <summary>
    ''' LCNRemap.CreateTable writes each item as four bytes, the two bytes of the source value
    ''' followed by the two bytes of the target value.
    ''' </summary>
    Private _SourceLCN As UShort
    Private _TargetLCN As UShort

#End Region

#Region "Constructor"

    Public Sub New(ByVal SourceLCN As UShort, ByVal TargetLCN As UShort)

        Me._SourceLCN = SourceLCN
        Me._TargetLCN = TargetLCN

    End Sub

#End Region

#Region "Properties"

    Public Property SourceLCN() As UShort
        Get
            Return _SourceLCN
        End Get
        Set(ByVal value As UShort)
            ' LCNRemap stores the item object itself, so a change made after adding it alters
            ' later lookups and table output.
            _SourceLCN = value
        End Set
    End Property

    Public Property TargetLCN() As UShort
        Get
            Return _TargetLCN
        End Get
        Set(ByVal value As UShort)
            _TargetLCN = value
        End Set
    End Property

#End Region

End Class
