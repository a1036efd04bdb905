' Holds program-number remapping pairs in insertion order and serializes them into a flat byte
' table. CreateTable writes each pair as four bytes, source number first and then target number,
' with GetBytesFromUInt16 splitting each number.
Imports MyClasses.MyMath

<Serializable()> _
Public Class PNRemap : Inherits CollectionBase

    #Region " Getter/Setter "
    Default Public ReadOnly Property Item(ByVal index As Integer) As PNRemapItem
        Get
            Return List(index)
        End Get
    End Property

    Public Shadows ReadOnly Property Count As Integer
        Get
            Return MyBase.Count
        End Get
    End Property
    #End Region

    #Region " Methods "
    Public Sub Add(ByVal newItem As PNRemapItem)
        InnerList.Add(newItem)
    End Sub

    Public Sub Remove(ByVal Item As PNRemapItem)
        InnerList.Remove(Item)
    End Sub

    Public Sub Clear()
        InnerList.Clear()
    End Sub

    ''' <summary>
    ''' A linear scan returns the first pair with this source number, or Nothing; later pairs with
    ''' the same source are never reached.
    ''' </summary>
    Public Function GetItemBySource(ByVal sourceProgN As UInt16) As PNRemapItem
        For Each PNRmap As PNRemapItem In InnerList
            If PNRmap.SourceProgN = sourceProgN Then
                Return PNRmap
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Return the first PNRmap found with this targetProgN
    ''' </summary>
    Public Function GetItemByTarget(ByVal targetProgN As UInt16) As PNRemapItem
        For Each PNRmap As PNRemapItem In List
            If PNRmap.TargetProgN = targetProgN Then
                Return PNRmap
            End If
        Next
        Return Nothing
    End Function

    Public Function CreateTable() As Byte()
        ' Four bytes per pair, and the bound is the length minus one: 3 pairs give bound 11 and a
        ' 12-byte array, and no pairs give an empty array.
        Dim tableSize As Integer = InnerList.Count * 2 * 2 - 1

        Dim PNR(tableSize) As Byte

        For i As Integer = 0 To InnerList.Count - 1
            Dim PNRmap As PNRemapItem = InnerList.Item(i)
            ' For each number, the byte chosen with True is written before the byte chosen with
            ' False.
            PNR(i * 4) = GetBytesFromUInt16(PNRmap.SourceProgN, True)
            PNR(i * 4 + 1) = GetBytesFromUInt16(PNRmap.SourceProgN, False)
            PNR(i * 4 + 2) = GetBytesFromUInt16(PNRmap.TargetProgN, True)
            PNR(i * 4 + 3) = GetBytesFromUInt16(PNRmap.TargetProgN, False)
        Next

        Return PNR
    End Function
    #End Region
End Class

#Region " PNRemapItem "
<Serializable()> _
Public Class PNRemapItem

    #Region " Variables "
    Private _SourceProgN As UInt16
    Private _TargetProgN As UInt16
    #End Region

    #Region " Constructor "
    ''' <summary>
    ''' Both numbers are stored as given, with no range or duplicate check.
    ''' </summary>
    Public Sub New(ByVal SourceProgN As UInt16, ByVal TargetProgN As UInt16)
        Me._SourceProgN = SourceProgN
        Me._TargetProgN = TargetProgN
    End Sub
    #End Region

    #Region " Getter/Setter "
    Public Property SourceProgN As UInt16
        Get
            Return _SourceProgN
        End Get
        Set(ByVal value As UInt16)
            _SourceProgN = value
        End Set
    End Property

    Public Property TargetProgN As UInt16
        Get
            Return _TargetProgN
        End Get
        Set(ByVal value As UInt16)
            _TargetProgN = value
        End Set
    End Property
    #End Region
End Class
#End Region
