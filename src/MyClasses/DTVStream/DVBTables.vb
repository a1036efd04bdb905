' Models three DVB service-information tables (NIT, SDT and TOT) and the per-transmitter part of
' an SFN mega-frame initialization packet, and converts the tables between objects and raw section
' bytes. For NIT and SDT, each list entry is first serialized on its own, and then
' Section.BuildAll splits the entries into sections, calling a lambda that wraps one section's
' entries in the table-specific body. Parse does the reverse from a single section: it reads the
' table id extension and version, walks the body, adds entries to the existing lists, and sets
' IsCompleted. TOT builds its one section itself, patching section_length before it appends the
' CRC.
Imports MyClasses.DTVStream.Collections
Imports MyClasses.DTVStream.Descriptors

Namespace Global.MyClasses.DTVStream.DVBTables

#Region "NIT"
    ''' <summary>Network information table, actual network (table_id 0x40 on PID 0x0010).</summary>
    <Serializable()>
    Public Class NIT

        ''' <summary>
        ''' One entry of the NIT transport stream loop. GetSections serializes it as its two ids
        ''' followed by its descriptor loop, and Parse fills it the same way.
        ''' </summary>
        <Serializable()>
        Public Class TransportStream
            Public Property TransportStreamId As UInt16
            Public Property OriginalNetworkId As UInt16
            Public ReadOnly Property Descriptors As New DescriptorCollection
        End Class

        ''' <summary>
        ''' Passed to BuildAll as the table id extension and read back in Parse through
        ''' Section.Extension.
        ''' </summary>
        Public Property NetworkId As UInt16
        Public Property Version As Byte
        Public ReadOnly Property NetworkDescriptors As New DescriptorCollection
        Public ReadOnly Property TransportStreams As New List(Of TransportStream)
        ''' <summary>
        ''' Parse sets this to true after handling a single section; nothing in this class sets it
        ''' back to false.
        ''' </summary>
        Public Property IsCompleted As Boolean

        ''' <summary>Length in bytes of the network descriptor loop.</summary>
        Public ReadOnly Property NetworkDescriptorsLength As Integer
            Get
                ' Rebuilds the serialized descriptors on every call, so the value always matches
                ' the current contents, including the two tag and length bytes of each descriptor.
                Return NetworkDescriptors.GetBytes.Length
            End Get
        End Property

        Friend ReadOnly Property IsEmpty As Boolean
            Get
                ' True only when both lists are empty; the Version and NetworkId values play no
                ' part in it.
                Return NetworkDescriptors.Count = 0 AndAlso TransportStreams.Count = 0
            End Get
        End Property

        ''' <summary>The network loop goes in the first section; the transport streams are spread over as many as needed.</summary>
        Friend Function GetSections() As List(Of Byte())
            ' Each transport stream is serialized up front as a separate byte array, so BuildAll
            ' can place whole entries in sections and never splits an entry across two of them.
            Dim entries As New List(Of Byte())
            For Each t As TransportStream In TransportStreams
                Dim ts As New List(Of Byte)
                Section.AddU16(ts, t.TransportStreamId)
                Section.AddU16(ts, t.OriginalNetworkId)
                Section.AddLoop(ts, t.Descriptors.GetBytes)
                entries.Add(ts.ToArray)
            Next
            ' The lambda gets the entries chosen for one section and a flag that marks the first
            ' section; it returns that section's body, which is the network descriptor loop
            ' followed by the transport stream loop.
            Return Section.BuildAll(&H40, NetworkId, Version, entries,
                Function(l, first)
                    Dim b As New List(Of Byte)
                    ' Sections other than the first still write a network descriptor loop, but an
                    ' empty one, so every section keeps the same layout and Parse can read any of
                    ' them.
                    Section.AddLoop(b, If(first, NetworkDescriptors.GetBytes, New Byte() {}))
                    Section.AddLoop(b, l.SelectMany(Function(x) x).ToArray)
                    Return b.ToArray
                End Function, True)
        End Function

        Friend Sub Parse(ByVal sec As Byte())
            NetworkId = Section.Extension(sec)
            ' Byte 5 of the section holds the 5-bit version number between two reserved bits and
            ' the current_next bit, hence the shift by one and the mask 0x1F.
            Version = CByte((sec(5) >> 1) And &H1F)
            Dim b As Byte() = Section.Body(sec)
            ' The first 12-bit length is the network descriptor loop. For example, with len 10 the
            ' descriptors sit at body offsets 2 to 11, the transport stream loop length takes 12
            ' and 13, and the first entry starts at 4 + len = 14.
            Dim len As Integer = Section.U16(b, 0) And &HFFF
            NetworkDescriptors.AddRange(DescriptorCollection.Parse(b, 2, len))
            Dim i As Integer = 4 + len
            ' Each entry needs a 6-byte header (two ids and a 12-bit descriptor length), and the
            ' loop stops once fewer than 6 bytes remain. The transport stream loop length itself
            ' is skipped and never checked.
            Do While i + 6 <= b.Length
                Dim t As New TransportStream With {.TransportStreamId = Section.U16(b, i), .OriginalNetworkId = Section.U16(b, i + 2)}
                len = Section.U16(b, i + 4) And &HFFF
                t.Descriptors.AddRange(DescriptorCollection.Parse(b, i + 6, len))
                TransportStreams.Add(t)
                i += 6 + len
            Loop
            IsCompleted = True
        End Sub
    End Class
#End Region

#Region "SDT"
    ''' <summary>Service description table, actual transport stream (table_id 0x42 on PID 0x0011).</summary>
    <Serializable()>
    Public Class SDT

        ''' <summary>
        ''' One service entry. The Tag property travels with the object but is never written to or
        ''' read from the section bytes.
        ''' </summary>
        <Serializable()>
        Public Class ServiceDescriptionCls
            Public Property ServiceId As UInt16
            Public Property EITScheduleFlag As Boolean
            Public Property EITPresentFollowingFlag As Boolean
            ''' <summary>4 = running.</summary>
            Public Property RunningStatus As Byte = 4
            Public Property FreeCAMode As Boolean
            Public ReadOnly Property Descriptors As New DescriptorCollection
            ''' <summary>The output PMT the service belongs to.</summary>
            Public Property Tag As Object
        End Class

        Public Property TransportStreamId As UInt16
        Public Property OriginalNetworkId As UInt16
        Public Property Version As Byte
        Public ReadOnly Property Services As New List(Of ServiceDescriptionCls)
        Public Property IsCompleted As Boolean

        Friend Function GetSections() As List(Of Byte())
            Dim entries As New List(Of Byte())
            For Each s As ServiceDescriptionCls In Services
                Dim l As New List(Of Byte)
                Section.AddU16(l, s.ServiceId)
                ' The six reserved bits are written as ones; the EIT schedule flag is bit 1 and
                ' the present/following flag is bit 0.
                l.Add(CByte(&HFC Or If(s.EITScheduleFlag, 2, 0) Or If(s.EITPresentFollowingFlag, 1, 0)))
                Dim d As Byte() = s.Descriptors.GetBytes
                ' Packs running_status into 3 bits, free_CA_mode into 1 bit and the loop length
                ' into 12 bits. For example, running status 4 with CA off and 20 descriptor bytes
                ' gives (4 << 13) Or 20 = 0x8014.
                Section.AddU16(l, ((s.RunningStatus And 7) << 13) Or If(s.FreeCAMode, &H1000, 0) Or (d.Length And &HFFF))
                l.AddRange(d)
                entries.Add(l.ToArray)
            Next
            Return Section.BuildAll(&H42, TransportStreamId, Version, entries,
                Function(l, first)
                    Dim b As New List(Of Byte)
                    Section.AddU16(b, OriginalNetworkId)
                    ' The body starts with original_network_id and one reserved byte, so service
                    ' entries begin at offset 3, which is where Parse starts reading.
                    b.Add(&HFF)
                    b.AddRange(l.SelectMany(Function(x) x))
                    Return b.ToArray
                End Function, True)
        End Function

        Friend Sub Parse(ByVal sec As Byte())
            TransportStreamId = Section.Extension(sec)
            Version = CByte((sec(5) >> 1) And &H1F)
            Dim b As Byte() = Section.Body(sec)
            OriginalNetworkId = Section.U16(b, 0)
            Dim i As Integer = 3
            ' Each service needs a 5-byte header before its descriptors. A section with trailing
            ' bytes shorter than that ends the loop.
            Do While i + 5 <= b.Length
                Dim s As New ServiceDescriptionCls With {.ServiceId = Section.U16(b, i), .EITScheduleFlag = (b(i + 2) And 2) <> 0, .EITPresentFollowingFlag = (b(i + 2) And 1) <> 0}
                Dim w As UInt16 = Section.U16(b, i + 3)
                ' The top 3 bits of the word are running_status. Shifting a 16-bit value right by
                ' 13 leaves only those bits, so no mask is needed.
                s.RunningStatus = CByte(w >> 13)
                s.FreeCAMode = (w And &H1000) <> 0
                Dim len As Integer = w And &HFFF
                s.Descriptors.AddRange(DescriptorCollection.Parse(b, i + 5, len))
                Services.Add(s)
                i += 5 + len
            Loop
            IsCompleted = True
        End Sub
    End Class
#End Region

#Region "TOT"
    ''' <summary>Time offset table (table_id 0x73 on PID 0x0014).</summary>
    <Serializable()>
    Public Class TOT
        Public Property UTCTime As Date = Date.UtcNow
        Public Property LocalOffsetTimeDescriptor As LocalTimeOffsetDescriptor
        Public Property IsCompleted As Boolean

        Friend Function GetSection() As Byte()
            Dim l As New List(Of Byte)
            ' UTCTime.Date drops the time of day, so this counts whole days since the epoch in the
            ' code, which is the Modified Julian Date. The hour, minute and second follow as BCD.
            Dim mjd As Integer = CInt((UTCTime.Date - New Date(1858, 11, 17)).TotalDays)
            Section.AddU16(l, mjd)
            For Each v As Integer In New Integer() {UTCTime.Hour, UTCTime.Minute, UTCTime.Second}
                ' Each two-digit value becomes one BCD byte. For example, 23 becomes 2 * 16 + 3 =
                ' 0x23.
                l.Add(CByte((v \ 10) * 16 + v Mod 10))
            Next
            Dim d As Byte() = If(LocalOffsetTimeDescriptor Is Nothing, New Byte() {}, LocalOffsetTimeDescriptor.GetBytes)
            Section.AddLoop(l, d)
            Dim sec As New List(Of Byte)(Section.BuildShort(&H73, l.ToArray))
            Dim len As Integer = sec.Count + 1                   ' section length counts the CRC
            ' The total bytes before the CRC minus the 3 header bytes, plus the 4 CRC bytes, is
            ' Count + 1. The top nibble 0x7 leaves the section syntax indicator clear and sets the
            ' next three bits.
            sec(1) = CByte(&H70 Or ((len >> 8) And &HF))
            sec(2) = CByte(len And &HFF)
            sec.AddRange(PacketCollection.GetCRC32(sec.ToArray))
            Return sec.ToArray
        End Function

        Friend Sub Parse(ByVal sec As Byte())
            ' Offsets are into the whole section: MJD at 3 and 4, BCD hours, minutes and seconds
            ' at 5 to 7, then the 12-bit descriptor loop length at 8 and 9, with descriptors from
            ' 10.
            Dim mjd As Integer = Section.U16(sec, 3)
            Dim bcd = Function(x As Byte) (x >> 4) * 10 + (x And &HF)
            UTCTime = New Date(1858, 11, 17).AddDays(mjd).AddHours(bcd(sec(5))).AddMinutes(bcd(sec(6))).AddSeconds(bcd(sec(7)))
            Dim len As Integer = Section.U16(sec, 8) And &HFFF
            ' If there are several local time offset descriptors, the last one wins. If there are
            ' none, the earlier value of the property is kept.
            For Each d As Descriptor In DescriptorCollection.Parse(sec, 10, len)
                If TypeOf d Is LocalTimeOffsetDescriptor Then LocalOffsetTimeDescriptor = CType(d, LocalTimeOffsetDescriptor)
            Next
            IsCompleted = True
        End Sub
    End Class
#End Region

#Region "MIP"
    ''' <summary>Mega-frame initialization packet of a DVB-T SFN (ETSI TS 101 191).</summary>
    <Serializable()>
    Public Class MIP

        ''' <summary>The per-transmitter part of the MIP: a transmitter id and its functions.</summary>
        <Serializable()>
        Public Class TransmitterInformations

            ''' <summary>
            ''' Base of the transmitter functions. Each subclass fixes its FunctionTag through its
            ''' constructor (0x00 time offset, 0x01 frequency offset, 0x02 power), so the tag cannot
            ''' disagree with the subclass type.
            ''' </summary>
            <Serializable()>
            Public MustInherit Class TxFunction
                Public ReadOnly Property FunctionTag As Byte
                Protected Sub New(ByVal tag As Byte)
                    FunctionTag = tag
                End Sub
            End Class

            ''' <summary>tx_time_offset_function: units of 100 ns.</summary>
            <Serializable()>
            Public Class TimeOffsetFunction
                Inherits TxFunction
                Public Property TimeOffset As Int16
                Public Sub New(ByVal timeOffset As Int16)
                    MyBase.New(&H0)
                    Me.TimeOffset = timeOffset
                End Sub
            End Class

            ''' <summary>tx_frequency_offset_function: Hz.</summary>
            <Serializable()>
            Public Class FrequencyOffsetFunction
                Inherits TxFunction
                Public Property FrequencyOffset As Int32
                Public Sub New(ByVal frequencyOffset As Int32)
                    MyBase.New(&H1)
                    Me.FrequencyOffset = frequencyOffset
                End Sub
            End Class

            ''' <summary>tx_power_function: tenths of dBm.</summary>
            <Serializable()>
            Public Class TransmitterPowerFunction
                Inherits TxFunction
                Public Property Power As UInt16
                Public Sub New(ByVal power As UInt16)
                    MyBase.New(&H2)
                    Me.Power = power
                End Sub
            End Class

            ''' <summary>
            ''' Identifies the transmitter that the functions in the Functions list apply to.
            ''' </summary>
            Public Property TxIdentifier As UInt16
            Public ReadOnly Property Functions As New List(Of TxFunction)

            Public Sub New(ByVal txIdentifier As UInt16)
                Me.TxIdentifier = txIdentifier
            End Sub
        End Class

    End Class
#End Region

End Namespace
