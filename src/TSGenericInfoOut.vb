' Parses a byte stream of 8-byte records into address/value pairs: the first four bytes of each
' record are the address and the next four are the value, both read with BitConverter in the
' machine's byte order.
Imports MyClasses.DTVStream.Collections

Public Class TSGenericInfoOut : Inherits CollectionBase
    Public Structure InfoItem
        Private _Address As UInt32
        Private _Value As UInt32

        Public ReadOnly Property Address As UInt32
            Get
                Return _Address
            End Get
        End Property

        Public ReadOnly Property Value As UInt32
            Get
                Return _Value
            End Get
        End Property

        Friend Sub New(ByVal infoAddress As UInt32, ByVal infoValue As UInt32)
            _Address = infoAddress
            _Value = infoValue
        End Sub
    End Structure

    Public Const IS_EIT_PRESENT_ADDRESS As UInt32 = &H82005828UI
    Public Const IS_EIT_PRESENT_MASK As UInt32 = &H2

    Public Sub New(ByVal stream As Byte())
        InnerList.Clear()

        ' If the stream length is not a multiple of 8, Array.Copy throws on the final partial
        ' record; an empty stream yields no items.
        For i As Integer = 0 To stream.Length - 1 Step 8
            Dim buff(3) As Byte
            Array.Copy(stream, i, buff, 0, 4)

            Dim add As UInt32 = BitConverter.ToUInt32(buff, 0)

            Array.Copy(stream, i + 4, buff, 0, 4)

            Dim value As UInt32 = BitConverter.ToUInt32(buff, 0)

            InnerList.Add(New InfoItem(add, value))
        Next
    End Sub

    Public Shadows ReadOnly Property Count As Integer
        Get
            Return InnerList.Count
        End Get
    End Property
End Class
