Imports MyClasses.DTVStream.MPEGTables
Imports MyClasses.DTVStream.Descriptors

Namespace Global.MyClasses.DTVStream.Collections

    ''' <summary>An ordered list of transport stream packets.</summary>
    <Serializable()>
    Public Class PacketCollection
        Inherits List(Of Packet)

        Private Shared _CrcTable As UInt32()

        ''' <summary>All packets, one after the other.</summary>
        Public Function GetBytes() As Byte()
            Dim ret(Count * Packet.SIZE - 1) As Byte
            For i As Integer = 0 To Count - 1
                Array.Copy(Item(i).GetBytes, 0, ret, i * Packet.SIZE, Packet.SIZE)
            Next
            Return ret
        End Function

        ''' <summary>
        ''' CRC-32 of ISO/IEC 13818-1 Annex A (polynomial 0x04C11DB7, initial value 0xFFFFFFFF,
        ''' no reflection, no final XOR), most significant byte first.
        ''' </summary>
        Public Shared Function GetCRC32(ByVal data As Byte()) As Byte()
            If _CrcTable Is Nothing Then
                Dim t(255) As UInt32
                For i As UInt32 = 0 To 255
                    Dim c As UInt32 = i << 24
                    For j As Integer = 0 To 7
                        c = If((c And &H80000000UI) <> 0, (c << 1) Xor &H4C11DB7UI, c << 1)
                    Next
                    t(i) = c
                Next
                _CrcTable = t
            End If
            Dim crc As UInt32 = &HFFFFFFFFUI
            For Each b As Byte In data
                crc = (crc << 8) Xor _CrcTable(CInt((crc >> 24) Xor b))
            Next
            Return New Byte() {CByte(crc >> 24), CByte((crc >> 16) And &HFF), CByte((crc >> 8) And &HFF), CByte(crc And &HFF)}
        End Function
    End Class

    ''' <summary>The PMTs of a stream.</summary>
    <Serializable()>
    Public Class PMTCollection
        Inherits List(Of PMT)

        Public Function GetByProgramN(ByVal programNumber As UInt16) As PMTCollection
            Dim ret As New PMTCollection
            For Each p As PMT In Me
                If p.ProgramNumber = programNumber Then ret.Add(p)
            Next
            Return ret
        End Function

        ''' <summary>Index of the first PMT carried on the PID, or -1.</summary>
        Public Function GetFirstIndexByPID(ByVal pid As UInt16) As Integer
            Return FindIndex(Function(p) p.PID = pid)
        End Function

        Public Function ProgramExists(ByVal pmt As PMT) As Boolean
            Return Contains(pmt)
        End Function
    End Class

    ''' <summary>A descriptor loop.</summary>
    <Serializable()>
    Public Class DescriptorCollection
        Inherits List(Of Descriptor)

        Public Function GetBytes() As Byte()
            Dim l As New List(Of Byte)
            For Each d As Descriptor In Me
                l.AddRange(d.GetBytes)
            Next
            Return l.ToArray
        End Function

        ''' <summary>Reads a descriptor loop; context names the table it sits in (a CA descriptor is an ECM in a PMT and an EMM in the CAT).</summary>
        Friend Shared Function Parse(ByVal b As Byte(), ByVal start As Integer, ByVal length As Integer, Optional ByVal context As String = "") As DescriptorCollection
            Dim ret As New DescriptorCollection
            Dim i As Integer = start
            Do While i + 2 <= start + length AndAlso i + 2 <= b.Length
                Dim len As Integer = b(i + 1)
                If i + 2 + len > b.Length Then Exit Do
                Dim data(len - 1) As Byte
                Array.Copy(b, i + 2, data, 0, len)
                ret.Add(Descriptor.Create(b(i), data, context))
                i += 2 + len
            Loop
            Return ret
        End Function
    End Class

End Namespace
