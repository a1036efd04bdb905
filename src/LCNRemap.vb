''' <summary>
''' Class which represents a LCNRemap Table
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class LCNRemap
    Inherits CollectionBase

#Region "Properties"

    ''' <summary>
    ''' Gets an Item in the collection
    ''' </summary>
    ''' <param name="index"></param>
    ''' <value></value>
    ''' <remarks></remarks>
    Default Public ReadOnly Property Item(ByVal index As Integer) As LCNRemapItem
        Get
            Return CType(List(index), LCNRemapItem)
        End Get
    End Property

    ''' <summary>
    ''' Returns the count of the collection
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public ReadOnly Property Count() As Integer
        Get
            Return MyBase.Count
        End Get
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Adds an item to the collection
    ''' </summary>
    ''' <param name="newItem"></param>
    ''' <remarks></remarks>
    Public Sub Add(ByVal newItem As LCNRemapItem)
        InnerList.Add(newItem)
    End Sub

    ''' <summary>
    ''' Removes an item from the collection
    ''' </summary>
    ''' <param name="Item"></param>
    ''' <remarks></remarks>
    Public Sub Remove(ByVal Item As LCNRemapItem)
        ' Only this same instance is removed; an item with equal numbers does not match. An absent
        ' item is ignored.
        InnerList.Remove(Item)
    End Sub


    ''' <summary>
    ''' Clears the collection
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Clear()
        InnerList.Clear()
    End Sub

    ''' <summary>
    ''' Returns an Item if it has a specific source LCN
    ''' </summary>
    ''' <param name="sourceLCN"></param>
    ''' <remarks></remarks>
    Public Function GetItemBySource(ByVal sourceLCN As UShort) As LCNRemapItem
        ' Add allows duplicates, so this returns the first match in insertion order, or Nothing
        ' when none match.
        For Each _lcn As LCNRemapItem In List
            If _lcn.SourceLCN = sourceLCN Then
                Return _lcn
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns an item if it has a specific target lcn
    ''' </summary>
    ''' <param name="targetLCN"></param>
    ''' <remarks></remarks>
    Public Function GetItemByTarget(ByVal targetLCN As UShort) As LCNRemapItem
        ' Same first-match rule as GetItemBySource.
        For Each _lcn As LCNRemapItem In List
            If _lcn.TargetLCN = targetLCN Then
                Return _lcn
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Creates a table from the collection
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateTable() As Byte()

        ' Each item takes four bytes. An empty collection gives an upper bound of -1, which makes
        ' a zero-length array; three items give indices 0 to 11.
        Dim array(InnerList.Count * 4 - 1) As Byte

        For i = 0 To InnerList.Count - 1

            Dim lcn As LCNRemapItem = CType(InnerList(i), LCNRemapItem)

            ' Each pair is written source then target, two bytes apiece, with the True call
            ' filling the first byte and False the second.
            array(i * 4) = MyClasses.MyMath.GetBytesFromUInt16(lcn.SourceLCN, True)
            array(i * 4 + 1) = MyClasses.MyMath.GetBytesFromUInt16(lcn.SourceLCN, False)

            array(i * 4 + 2) = MyClasses.MyMath.GetBytesFromUInt16(lcn.TargetLCN, True)
            array(i * 4 + 3) = MyClasses.MyMath.GetBytesFromUInt16(lcn.TargetLCN, False)

        Next

        Return array

    End Function

#End Region

End Class
