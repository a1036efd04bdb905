' Holds one remap entry per input PID, 8192 in all, and builds the binary table that sends them to
' a device address. The list index is the input PID, and each entry's PID property is the output
' PID it maps to, starting as the identity mapping. CreateTable writes an address and length
' header, packs each entry into two bytes with enable and SI flags, and appends a CRC32 computed
' over the whole table.
Imports MyClasses.MyMath

<Serializable()> _
Public Class Remap : Inherits CollectionBase

    #Region " Variables "
    Private _Input As Byte

    ''' <summary>
    ''' 8192 entries at two bytes each fill exactly these 16384 bytes.
    ''' </summary>
    Private Const BlockLength As UInt32 = 16384    ' Remap always map 16 Kb
    #End Region

    #Region " Constructor "
    Public Sub New(ByVal input As Byte)
        Me._Input = input

        ' Entries are created once here and no method removes them, so Count, the indexer and
        ' CreateTable see all 8192.
        Me.Capacity = 8192

        For i As Integer = 0 To Me.Capacity - 1
            List.Add(New RemapWord)
            List(i).PID = CUShort(i)
        Next
    End Sub
    #End Region

    #Region " Getter/Setter "
    Default Public ReadOnly Property Item(ByVal InputPID As UInt16) As RemapWord
        Get
            Return List(InputPID)
        End Get
    End Property

    Public Shadows ReadOnly Property Count As Integer
        Get
            Return Capacity
        End Get
    End Property
    #End Region

    #Region " Methods "
    Public Sub Clear()
        For i As Integer = 0 To Me.Capacity - 1
            With DirectCast(List(i), RemapWord)
                .EnablePacketOut = False
                ' Clear restores the identity mapping with output disabled instead of emptying the
                ' list.
                .PID = i
                .SITable = False
            End With
        Next
    End Sub

    ''' <summary>
    ''' Reverse lookup: returns the input PID, which is the list index, of the first entry mapped to
    ''' outputPID, optionally only if that entry is enabled; otherwise it returns &amp;H1FFF.
    ''' </summary>
    Public Function GetSourcePID(ByVal outputPID As UInt16, Optional ByVal checkEnable As Boolean = True) As UInt16
        For i As Integer = 0 To InnerList.Count - 1
            If InnerList.Item(i).PID = outputPID Then
                If checkEnable Then
                    If InnerList.Item(i).EnablePacketOut Then
                        Return i
                    End If
                Else
                    Return i
                End If
            End If
        Next
        Return &H1FFF
    End Function

    Public Function IsTargetPidEnable(ByVal PID As UInt16) As Boolean
        For Each item As RemapWord In InnerList
            If item.PID = PID AndAlso item.EnablePacketOut Then Return True
        Next
        Return False
    End Function

    Public Function CreateTable() As Byte()
        Dim Address As UInt32
        If _Input < 4 Then
            ' Inputs 0 to 3 lie in one address region and later inputs in another, 8192 apart:
            ' input 5 gives &H81000000 + 8192 = &H81002000.
            Address = &H80000000L + (_Input * 8192)
        Else
            Address = &H81000000L + ((_Input - 4) * 8192)
        End If

        ' An 8-byte header plus two bytes per entry gives 16392 bytes, and 16396 once the 4 CRC
        ' bytes are appended.
        Dim myTable(Me.InnerList.Count * 2 + 8 - 1) As Byte
        myTable(0) = GetBytesFromUInt32(Address, 0)
        myTable(1) = GetBytesFromUInt32(Address, 1)
        myTable(2) = GetBytesFromUInt32(Address, 2)
        myTable(3) = GetBytesFromUInt32(Address, 3)

        myTable(4) = GetBytesFromUInt32(BlockLength, 0)
        myTable(5) = GetBytesFromUInt32(BlockLength, 1)
        myTable(6) = GetBytesFromUInt32(BlockLength, 2)
        myTable(7) = GetBytesFromUInt32(BlockLength, 3)

        Dim i As Integer = 8
        For j As Integer = 0 To Me.InnerList.Count - 1
            ' A True Boolean converts to -1, so And keeps only the mask bit: enable adds &H40 and
            ' SI adds &H20 to the PID byte chosen with True, which goes in the second byte of the
            ' pair.
            myTable(i + 1) = (InnerList.Item(j).EnablePacketOut And &H40) + (InnerList.Item(j).SITable And &H20) + GetBytesFromUInt16(InnerList.Item(j).PID, True)
            myTable(i) = GetBytesFromUInt16(InnerList.Item(j).PID, False)
            i += 2
        Next

        'Adding the new information to the table
        Dim CRC() As Byte = MyClasses.DTVStream.Collections.PacketCollection.GetCRC32(myTable)
        Array.Resize(myTable, myTable.Length + 4)
        Array.Copy(CRC, 0, myTable, myTable.Length - 4, 4)

        Return myTable
    End Function
    #End Region
End Class

#Region " RemapWord "
<Serializable()> _
Public Class RemapWord

    #Region " Getter/Setter "
    Public Property EnablePacketOut As Boolean

    Public Property SITable As Boolean

    Public Property PID As UInt16
    #End Region
End Class
#End Region
