' Holds the MPEG-2 transport stream packet, the record of a PID that no table describes, and the
' section helpers the table classes use to go between objects and packets. On the way out, a table
' body goes through Build or BuildAll, which add the long-form header and CRC-32, and Packetize
' splits each section into packets on one PID. On the way in, Collect follows the
' payload_unit_start flag and pointer_field of one PID's packets to rebuild whole sections,
' dropping long-form ones whose CRC does not match; Body, Extension, U16 and U32 then read their
' fields big-endian. Packet's IsFirstPacketOf functions identify the table a packet begins by its
' PID and the table_id after its pointer field.
Imports MyClasses.DTVStream.Collections

Namespace Global.MyClasses.DTVStream

    ''' <summary>The signalling standard a stream's SI tables follow.</summary>
    Public Enum DTVStandard
        DVB = 0
        ATSC = 1
        DVB_ATSC = 2
        SCTE = 3
    End Enum

#Region "Packet"
    ''' <summary>One 188-byte MPEG-2 transport stream packet (ISO/IEC 13818-1, 2.4.3.2).</summary>
    <Serializable()>
    Public Class Packet
        Public Const SIZE As Integer = 188
        Public Const SYNC_BYTE As Byte = &H47

        ''' <summary>
        ''' The raw packet: every accessor reads or writes these bytes, and GetBytes hands out a
        ''' copy.
        ''' </summary>
        Private _Bytes(SIZE - 1) As Byte

        ''' <summary>
        ''' A new packet has the sync byte, PID 0, no flags and adaptation_field_control 0 (no
        ''' payload), with bytes 4 to 187 set to 0xFF stuffing.
        ''' </summary>
        Public Sub New()
            _Bytes(0) = SYNC_BYTE
            For i As Integer = 4 To SIZE - 1
                _Bytes(i) = &HFF
            Next
        End Sub

        Public Sub New(ByVal bytes As Byte())
            ' Copies at most 188 bytes; a shorter array leaves the remaining bytes 0, including
            ' the sync byte when the array is empty.
            Array.Copy(bytes, _Bytes, Math.Min(bytes.Length, SIZE))
        End Sub

        Public Property PID As UInt16
            Get
                ' The PID is the low 5 bits of byte 1 and all of byte 2: bytes 0x5F 0xFB give
                ' 0x1FFB.
                Return CUShort((_Bytes(1) And &H1F) * 256 + _Bytes(2))
            End Get
            Set(ByVal value As UInt16)
                ' Keeps the top three bits of byte 1 (error, payload_unit_start and priority
                ' flags) and takes only 13 bits of the value.
                _Bytes(1) = CByte((_Bytes(1) And &HE0) Or ((value >> 8) And &H1F))
                _Bytes(2) = CByte(value And &HFF)
            End Set
        End Property

        Public ReadOnly Property [Byte](ByVal index As Integer) As Byte
            Get
                Return _Bytes(index)
            End Get
        End Property

        Public ReadOnly Property PayloadUnitStart As Boolean
            Get
                Return (_Bytes(1) And &H40) <> 0
            End Get
        End Property

        ''' <summary>Offset of the first payload byte, after any adaptation field; -1 with no payload.</summary>
        Friend ReadOnly Property PayloadOffset As Integer
            Get
                ' adaptation_field_control: 1 is payload only, 2 is adaptation field only, 3 is
                ' both and 0 is reserved.
                Dim afc As Integer = (_Bytes(3) >> 4) And 3
                If afc = 0 OrElse afc = 2 Then Return -1
                ' The adaptation field is its length byte plus that many bytes, so a length of 7
                ' puts the payload at 12; a length of 183 or more gives an offset past the packet,
                ' which callers check.
                If afc = 3 Then Return 5 + _Bytes(4)
                Return 4
            End Get
        End Property

        Public Function GetBytes() As Byte()
            ' Because this returns a copy, the caller's changes do not reach the packet; Packetize
            ' edits such a copy and wraps it in a new Packet.
            Return CType(_Bytes.Clone, Byte())
        End Function

        ''' <summary>Table id of the section that starts in this packet, or -1.</summary>
        Friend Shared Function FirstTableId(ByVal p As Packet) As Integer
            If p Is Nothing OrElse Not p.PayloadUnitStart Then Return -1
            Dim o As Integer = p.PayloadOffset
            If o < 0 OrElse o >= SIZE Then Return -1
            ' Skips the pointer_field and the bytes it counts: a payload at 4 with pointer 0 puts
            ' the table_id at byte 5.
            o += 1 + p._Bytes(o)
            If o >= SIZE Then Return -1
            Return p._Bytes(o)
        End Function

        Private Shared Function IsFirstOf(ByVal p As Packet, ByVal pid As Integer, ByVal tableId As Integer) As Boolean
            ' A pid of -1 matches any PID, which the PMT test uses.
            Return (pid < 0 OrElse p.PID = pid) AndAlso FirstTableId(p) = tableId
        End Function

        Public Shared Function IsFirstPacketOfPAT(ByVal p As Packet) As Boolean
            Return IsFirstOf(p, &H0, &H0)
        End Function
        Public Shared Function IsFirstPacketOfCAT(ByVal p As Packet) As Boolean
            Return IsFirstOf(p, &H1, &H1)
        End Function
        Public Shared Function IsFirstPacketOfPMT(ByVal p As Packet) As Boolean
            Return IsFirstOf(p, -1, &H2)
        End Function
        Public Shared Function IsFirstPacketOfNITActual(ByVal p As Packet) As Boolean
            Return IsFirstOf(p, &H10, &H40)
        End Function
        Public Shared Function IsFirstPacketOfSDTActual(ByVal p As Packet) As Boolean
            Return IsFirstOf(p, &H11, &H42)
        End Function
        Public Shared Function IsFirstPacketOfEITActualPF(ByVal p As Packet) As Boolean
            Return IsFirstOf(p, &H12, &H4E)
        End Function
        Public Shared Function IsFirstPacketOfEITActualSchedule(ByVal p As Packet) As Boolean
            Dim t As Integer = FirstTableId(p)
            ' Any table_id from 0x50 to 0x5F on PID 0x12 counts as an EIT schedule section.
            Return p IsNot Nothing AndAlso p.PID = &H12 AndAlso t >= &H50 AndAlso t <= &H5F
        End Function
        Public Shared Function IsFirstPacketOfTOT(ByVal p As Packet) As Boolean
            Return IsFirstOf(p, &H14, &H73)
        End Function
        Public Shared Function IsFirstPacketOfMGT(ByVal p As Packet) As Boolean
            Return IsFirstOf(p, &H1FFB, &HC7)
        End Function
        Public Shared Function IsFirstPacketOfTVCT(ByVal p As Packet) As Boolean
            Return IsFirstOf(p, &H1FFB, &HC8)
        End Function
        Public Shared Function IsFirstPacketOfCVCT(ByVal p As Packet) As Boolean
            Return IsFirstOf(p, &H1FFB, &HC9)
        End Function
    End Class
#End Region

#Region "Ghost"
    ''' <summary>A PID carried in a stream that no table describes.</summary>
    <Serializable()>
    Public Class Ghost
        Public Property PID As UInt16
        Public Property Rate As UInt32
        ''' <summary>Name of the input the ghost comes from.</summary>
        Public Property Tag As Object

        Public Sub New(ByVal pid As UInt16, ByVal rate As UInt32)
            Me.PID = pid
            Me.Rate = rate
        End Sub
    End Class
#End Region

#Region "Sections"
    ''' <summary>Builds and splits PSI/SI sections (ISO/IEC 13818-1, 2.4.4).</summary>
    Friend NotInheritable Class Section

        ''' <summary>A long-form section: header, body and CRC32. The bit after section_syntax_indicator is 1 in DVB SI (reserved_future_use) and ATSC PSIP (private_indicator), 0 in MPEG PSI.</summary>
        Public Const MAX_BODY As Integer = 1012                                 ' 1024-byte section less header and CRC

        ''' <summary>
        ''' The sections of a sub-table whose loop entries do not all fit in one: each section
        ''' takes as many entries as fit, in order; bodyOf builds a body from entries (first tells
        ''' the first section, which carries the loops that are not split).
        ''' </summary>
        Public Shared Function BuildAll(ByVal tableId As Byte, ByVal extension As UInt16, ByVal version As Byte, ByVal entries As IEnumerable(Of Byte()), ByVal bodyOf As Func(Of List(Of Byte()), Boolean, Byte()), Optional ByVal privateIndicator As Boolean = False) As List(Of Byte())
            ' Greedy split: each entry is added to the current body until bodyOf reports more than
            ' MAX_BODY; the body without that entry is then closed, and the entry starts the next
            ' body.
            Dim bodies As New List(Of Byte())
            Dim cur As New List(Of Byte())
            For Each e As Byte() In entries
                cur.Add(e)
                ' The Count > 1 test keeps a lone entry even when it alone exceeds MAX_BODY, so
                ' every body gets at least one entry. With 400-byte entries and a 10-byte fixed
                ' part, two entries fit (810) and the third (1210) starts a new section.
                If cur.Count > 1 AndAlso bodyOf(cur, bodies.Count = 0).Length > MAX_BODY Then
                    cur.RemoveAt(cur.Count - 1)
                    bodies.Add(bodyOf(cur, bodies.Count = 0))
                    cur = New List(Of Byte()) From {e}
                End If
            Next
            ' The last body is always added, so an empty entries list still yields one section,
            ' built from an empty list with first True.
            bodies.Add(bodyOf(cur, bodies.Count = 0))
            Dim ret As New List(Of Byte())
            For i As Integer = 0 To bodies.Count - 1
                ' section_number counts from 0 and last_section_number is the final index; CByte
                ' throws OverflowException past 256 sections.
                ret.Add(Build(tableId, extension, version, bodies(i), privateIndicator, CByte(i), CByte(bodies.Count - 1)))
            Next
            Return ret
        End Function

        Public Shared Function Build(ByVal tableId As Byte, ByVal extension As UInt16, ByVal version As Byte, ByVal body As Byte(), Optional ByVal privateIndicator As Boolean = False, Optional ByVal sectionNumber As Byte = 0, Optional ByVal lastSectionNumber As Byte = 0) As Byte()
            ' section_length covers the five header bytes after it, the body and the 4-byte CRC: a
            ' 20-byte body gives 29, and the whole section is 32 bytes.
            Dim len As Integer = body.Length + 9
            Dim s As New List(Of Byte)
            s.Add(tableId)
            ' 0xB0 sets section_syntax_indicator and the two reserved bits; privateIndicator also
            ' sets the next bit (0xF0); the low nibble holds bits 8 to 11 of section_length.
            s.Add(CByte(&HB0 Or If(privateIndicator, &H40, 0) Or ((len >> 8) And &HF)))
            s.Add(CByte(len And &HFF))
            s.Add(CByte(extension >> 8)) : s.Add(CByte(extension And &HFF))
            ' Two reserved 1 bits, version_number in bits 1 to 5 and current_next_indicator 1:
            ' version 3 gives 0xC7.
            s.Add(CByte(&HC1 Or ((version And &H1F) << 1)))
            s.Add(sectionNumber) : s.Add(lastSectionNumber)
            s.AddRange(body)
            ' The CRC covers every byte before it, header included; CrcOk checks it over the same
            ' span.
            s.AddRange(PacketCollection.GetCRC32(s.ToArray))
            Return s.ToArray
        End Function

        ''' <summary>A short-form section (no extension header, no CRC), e.g. the TDT.</summary>
        Public Shared Function BuildShort(ByVal tableId As Byte, ByVal body As Byte()) As Byte()
            Dim s As New List(Of Byte)
            s.Add(tableId)
            ' 0x70 means section_syntax_indicator 0 with the private bit and both reserved bits
            ' set; section_length counts only the body, as no CRC follows.
            s.Add(CByte(&H70 Or ((body.Length >> 8) And &HF)))
            s.Add(CByte(body.Length And &HFF))
            s.AddRange(body)
            Return s.ToArray
        End Function

        ''' <summary>Splits one section into packets: pointer field 0, stuffing 0xFF.</summary>
        Public Shared Function Packetize(ByVal pid As UInt16, ByVal section As Byte()) As List(Of Packet)
            Dim ret As New List(Of Packet)
            Dim pos As Integer = 0
            Do
                Dim p As New Packet
                Dim b As Byte() = p.GetBytes
                Dim first As Boolean = (pos = 0)
                ' Only the first packet sets payload_unit_start and carries the pointer_field.
                b(1) = CByte(If(first, &H40, 0) Or ((pid >> 8) And &H1F))
                b(2) = CByte(pid And &HFF)
                ' adaptation_field_control 1 (payload only); continuity_counter counts 0 to 15
                ' over this call's packets, starting again at 0 for each section.
                b(3) = CByte(&H10 Or (ret.Count And &HF))
                Dim o As Integer = 4
                If first Then b(4) = 0 : o = 5
                ' The first packet holds 183 section bytes and each later one holds 184. A
                ' 1024-byte section needs six packets (183 + 4 × 184 = 919, then 105), and the
                ' last is padded with the new Packet's 0xFF.
                Dim n As Integer = Math.Min(Packet.SIZE - o, section.Length - pos)
                Array.Copy(section, pos, b, o, n)
                pos += n
                ret.Add(New Packet(b))
            Loop While pos < section.Length
            Return ret
        End Function

        ''' <summary>Reassembles the sections carried on one PID, in packet order.</summary>
        Public Shared Function Collect(ByVal packets As IEnumerable(Of Packet), ByVal pid As UInt16) As List(Of Byte())
            ' buf collects the bytes of the section being rebuilt; it stays Nothing until the
            ' first payload_unit_start packet, so payload before that packet is skipped.
            Dim ret As New List(Of Byte())
            Dim buf As List(Of Byte) = Nothing
            For Each p As Packet In packets
                If p.PID <> pid Then Continue For
                Dim o As Integer = p.PayloadOffset
                If o < 0 OrElse o >= Packet.SIZE Then Continue For
                Dim b As Byte() = p.GetBytes
                If p.PayloadUnitStart Then
                    ' The pointer_field counts the bytes that finish the previous section before
                    ' the new one begins.
                    Dim ptr As Integer = b(o)
                    If buf IsNot Nothing Then
                        For i As Integer = o + 1 To Math.Min(o + ptr, Packet.SIZE - 1)
                            buf.Add(b(i))
                        Next
                        ' Any bytes Extract leaves in buf are dropped when buf is replaced next.
                        Extract(buf, ret)
                    End If
                    buf = New List(Of Byte)
                    ' The new section starts after the pointer_field and the bytes it counts.
                    o += 1 + ptr
                ElseIf buf Is Nothing Then
                    Continue For
                End If
                For i As Integer = o To Packet.SIZE - 1
                    buf.Add(b(i))
                Next
                ' Extract runs after every packet, so sections come out in the order they
                ' complete.
                Extract(buf, ret)
            Next
            Return ret
        End Function

        Private Shared Sub Extract(ByVal buf As List(Of Byte), ByVal into As List(Of Byte()))
            Do While buf.Count >= 3 AndAlso buf(0) <> &HFF
                ' The total length is the 12-bit section_length plus the 3 bytes before it: bytes
                ' 00 B0 1D give 32.
                Dim len As Integer = ((buf(1) And &HF) << 8) + buf(2) + 3
                If buf.Count < len Then Exit Do
                Dim sec As Byte() = buf.GetRange(0, len).ToArray
                buf.RemoveRange(0, len)
                ' Long-form sections (syntax bit set) are kept only when their CRC matches;
                ' short-form ones have no CRC and are kept as read.
                If (sec(1) And &H80) = 0 OrElse CrcOk(sec) Then into.Add(sec)
            Loop
            ' A 0xFF where a table_id would start marks stuffing up to the end of the payload, so
            ' the rest is discarded.
            If buf.Count > 0 AndAlso buf(0) = &HFF Then buf.Clear()
        End Sub

        Public Shared Function CrcOk(ByVal sec As Byte()) As Boolean
            ' 12 bytes is the smallest long-form section: 8 header bytes and the 4-byte CRC.
            If sec.Length < 12 Then Return False
            Dim data(sec.Length - 5) As Byte
            Array.Copy(sec, data, data.Length)
            Dim crc As Byte() = PacketCollection.GetCRC32(data)
            For i As Integer = 0 To 3
                If crc(i) <> sec(sec.Length - 4 + i) Then Return False
            Next
            Return True
        End Function

        ''' <summary>Extension field (bytes 3-4) of a long section.</summary>
        Public Shared Function Extension(ByVal sec As Byte()) As UInt16
            Return CUShort(sec(3) * 256 + sec(4))
        End Function

        ''' <summary>The bytes between the 8-byte header and the CRC.</summary>
        Public Shared Function Body(ByVal sec As Byte()) As Byte()
            ' Drops the 8 header bytes and the 4 CRC bytes, so a 32-byte section yields a 20-byte
            ' body.
            Dim b(sec.Length - 13) As Byte
            Array.Copy(sec, 8, b, 0, b.Length)
            Return b
        End Function

        Public Shared Function U16(ByVal b As Byte(), ByVal i As Integer) As UInt16
            ' Big-endian, like every section field: bytes 0x1F 0xFB give 0x1FFB.
            Return CUShort(b(i) * 256 + b(i + 1))
        End Function

        Public Shared Function U32(ByVal b As Byte(), ByVal i As Integer) As UInt32
            Return (CUInt(b(i)) << 24) Or (CUInt(b(i + 1)) << 16) Or (CUInt(b(i + 2)) << 8) Or b(i + 3)
        End Function

        Public Shared Sub AddU16(ByVal l As List(Of Byte), ByVal v As Integer)
            ' Writes only the low 16 bits of v, so anything above bit 15 is dropped.
            l.Add(CByte((v >> 8) And &HFF)) : l.Add(CByte(v And &HFF))
        End Sub

        Public Shared Sub AddU32(ByVal l As List(Of Byte), ByVal v As UInt32)
            l.Add(CByte(v >> 24)) : l.Add(CByte((v >> 16) And &HFF)) : l.Add(CByte((v >> 8) And &HFF)) : l.Add(CByte(v And &HFF))
        End Sub

        ''' <summary>Adds a 12-bit length (with 4 reserved bits set) and the data.</summary>
        Public Shared Sub AddLoop(ByVal l As List(Of Byte), ByVal data As Byte())
            ' The length field is four reserved 1 bits and a 12-bit length, so a 5-byte loop
            ' writes F0 05.
            AddU16(l, &HF000 Or (data.Length And &HFFF))
            l.AddRange(data)
        End Sub
    End Class
#End Region

End Namespace
