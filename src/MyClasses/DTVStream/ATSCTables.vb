' Converts the ATSC master guide table and the terrestrial and cable virtual channel tables
' between their object form and one long-form section each. GetSection writes the body field by
' field and passes it to Section.Build with private_indicator set. Parse reads version_number from
' the sixth section byte, then walks the body that Section.Body returns using fixed offsets. VCT
' holds the layout the two channel tables share; TVCT and CVCT supply only their table_id and
' channel type, and the two cable-only flag bits pass through VirtualChannel.CableBits.
Imports MyClasses.DTVStream.Collections
Imports MyClasses.DTVStream.Descriptors

Namespace Global.MyClasses.DTVStream.ATSCTables

#Region "MGT"
    ''' <summary>Master guide table (ATSC A/65, table_id 0xC7 on PID 0x1FFB).</summary>
    <Serializable()>
    Public Class MGT

        ''' <summary>
        ''' One entry of the table loop; GetSection writes its fields in declaration order, each
        ''' masked to its field width, and Parse builds one per entry.
        ''' </summary>
        <Serializable()>
        Public Class MGTTable
            ''' <summary>0 = TVCT (current), 2 = CVCT (current), ...</summary>
            Public Property TableType As UInt16
            Public Property TableTypePID As UInt16
            Public Property TableTypeVersionNumber As Byte
            Public Property NumberBytes As UInt32
            Public ReadOnly Property Descriptors As New DescriptorCollection
        End Class

        <Serializable()>
        Public Class MGTTableCollection
            Inherits List(Of MGTTable)
            ''' <summary>
            ''' Returns the first entry whose TableType matches, or Nothing when none does.
            ''' </summary>
            Public Function GetByTableType(ByVal tableType As UInt16) As MGTTable
                Return Find(Function(t) t.TableType = tableType)
            End Function
        End Class

        Public Property Version As Byte
        Public ReadOnly Property MGTTables As New MGTTableCollection
        Public ReadOnly Property Descriptors As New DescriptorCollection
        Public Property IsCompleted As Boolean

        ''' <summary>
        ''' The body is protocol_version, a 16-bit entry count, the entries, then the outer
        ''' descriptor loop; the section's extension field is written as 0.
        ''' </summary>
        Friend Function GetSection() As Byte()
            Dim l As New List(Of Byte)
            l.Add(0)                                                        ' protocol_version
            Section.AddU16(l, MGTTables.Count)
            For Each t As MGTTable In MGTTables
                Section.AddU16(l, t.TableType)
                ' PID keeps its low 13 bits under three reserved 1 bits: PID 0x1FFB is written as
                ' 0xFFFB.
                Section.AddU16(l, &HE000 Or (t.TableTypePID And &H1FFF))
                ' version_number is 5 bits under three reserved 1 bits, so a version of 33 is
                ' written as 1.
                l.Add(CByte(&HE0 Or (t.TableTypeVersionNumber And &H1F)))
                Section.AddU32(l, t.NumberBytes)
                ' Each entry's descriptors go in as a 12-bit length with four reserved 1 bits,
                ' followed by the bytes.
                Section.AddLoop(l, t.Descriptors.GetBytes)
            Next
            Section.AddLoop(l, Descriptors.GetBytes)
            Return Section.Build(&HC7, 0, Version, l.ToArray, True)
        End Function

        ''' <summary>
        ''' Entries are appended to MGTTables, which keeps whatever it already held.
        ''' </summary>
        Friend Sub Parse(ByVal sec As Byte())
            Version = CByte((sec(5) >> 1) And &H1F)
            Dim b As Byte() = Section.Body(sec)
            ' b(0) is protocol_version and b(1..2) the entry count, so the first entry starts at
            ' offset 3.
            Dim n As Integer = Section.U16(b, 1), i As Integer = 3
            For k As Integer = 1 To n
                ' An entry's fixed part is 11 bytes: type at +0, PID at +2, version at +4,
                ' number_bytes at +5 and descriptor length at +9.
                Dim t As New MGTTable With {.TableType = Section.U16(b, i), .TableTypePID = CUShort(Section.U16(b, i + 2) And &H1FFF), .TableTypeVersionNumber = CByte(b(i + 4) And &H1F), .NumberBytes = Section.U32(b, i + 5)}
                Dim len As Integer = Section.U16(b, i + 9) And &HFFF
                t.Descriptors.AddRange(DescriptorCollection.Parse(b, i + 11, len))
                MGTTables.Add(t)
                ' The next entry follows the descriptors: with a 5-byte descriptor loop, an entry
                ' at 3 is followed by one at 19.
                i += 11 + len
            Next
            IsCompleted = True
        End Sub
    End Class
#End Region

#Region "VCT"
    ''' <summary>A virtual channel of a terrestrial or cable VCT.</summary>
    <Serializable()>
    Public MustInherit Class VirtualChannel
        Public Property ShortName As String = ""
        Public Property MajorChannelNumber As UInt16
        Public Property MinorChannelNumber As UInt16
        Public Property ModulationMode As Byte
        Public Property CarrierFrequency As UInt32
        Public Property ChannelTSID As UInt16
        Public Property ProgramNumber As UInt16
        Public Property ETMLocation As Byte
        Public Property AccessControlled As Boolean
        Public Property Hidden As Boolean
        Public Property HideGuide As Boolean
        Public Property ServiceType As Byte
        Public Property SourceId As UInt16
        Public ReadOnly Property Descriptors As New DescriptorCollection
        ''' <summary>The output PMT the channel belongs to.</summary>
        Public Property Tag As Object
        ''' <summary>The two cable-only bits (path_select, out_of_band).</summary>
        Friend Overridable Property CableBits As Integer
            Get
                ' Terrestrial channels carry no cable flags: the getter returns 3, so both bits
                ' are written as 1s, and the empty setter drops what Parse reads.
                Return 3
            End Get
            Set(ByVal value As Integer)
            End Set
        End Property
    End Class

    ''' <summary>Common encoding of the TVCT and CVCT (ATSC A/65, 6.3).</summary>
    <Serializable()>
    Public MustInherit Class VCT(Of T As {VirtualChannel, New})
        Public Property TransportStreamId As UInt16
        Public Property Version As Byte
        Public ReadOnly Property Channels As New List(Of T)
        Public ReadOnly Property AdditionalDescriptors As New DescriptorCollection
        Public Property IsCompleted As Boolean

        ''' <summary>
        ''' GetSection writes this as table_id; Parse does not read it.
        ''' </summary>
        Protected MustOverride ReadOnly Property TableId As Byte

        ''' <summary>
        ''' The body is protocol_version, a one-byte channel count, the channel records and the
        ''' additional descriptor loop; the extension field carries TransportStreamId.
        ''' </summary>
        Friend Function GetSection() As Byte()
            Dim l As New List(Of Byte)
            l.Add(0)                                                        ' protocol_version
            ' The count is a single byte, so more than 255 channels makes CByte throw
            ' OverflowException.
            l.Add(CByte(Channels.Count))
            For Each c As T In Channels
                ' short_name is exactly seven UTF-16 units, 14 bytes big-endian: "WXYZ" is padded
                ' with three NULs, a longer name is cut at seven, and Nothing becomes seven NULs.
                Dim name As String = If(c.ShortName, "").PadRight(7, ChrW(0)).Substring(0, 7)
                l.AddRange(System.Text.Encoding.BigEndianUnicode.GetBytes(name))
                ' Packs four reserved 1 bits, a 10-bit major number and a 10-bit minor number into
                ' three bytes: major 7 and minor 1 give 0xF01C01, sent as F0 1C 01.
                Dim w As Integer = &HF00000 Or ((c.MajorChannelNumber And &H3FF) << 10) Or (c.MinorChannelNumber And &H3FF)
                l.Add(CByte(w >> 16)) : l.Add(CByte((w >> 8) And &HFF)) : l.Add(CByte(w And &HFF))
                l.Add(c.ModulationMode)
                Section.AddU32(l, c.CarrierFrequency)
                Section.AddU16(l, c.ChannelTSID)
                Section.AddU16(l, c.ProgramNumber)
                ' The flag word, high to low: ETM_location (2 bits), access_controlled, hidden,
                ' the two CableBits, hide_guide, three reserved 1 bits (0x1C0) and a 6-bit
                ' service_type.
                Section.AddU16(l, ((c.ETMLocation And 3) << 14) Or If(c.AccessControlled, &H2000, 0) Or If(c.Hidden, &H1000, 0) Or ((c.CableBits And 3) << 10) Or If(c.HideGuide, &H200, 0) Or &H1C0 Or (c.ServiceType And &H3F))
                Section.AddU16(l, c.SourceId)
                Dim d As Byte() = c.Descriptors.GetBytes
                ' descriptors_length is 10 bits under six reserved 1 bits.
                Section.AddU16(l, &HFC00 Or (d.Length And &H3FF))
                l.AddRange(d)
            Next
            Dim a As Byte() = AdditionalDescriptors.GetBytes
            Section.AddU16(l, &HFC00 Or (a.Length And &H3FF))
            l.AddRange(a)
            Return Section.Build(TableId, TransportStreamId, Version, l.ToArray, True)
        End Function

        ''' <summary>
        ''' Reads TransportStreamId from the extension field, then one 32-byte fixed record plus
        ''' descriptors per channel; channels are appended to Channels.
        ''' </summary>
        Friend Sub Parse(ByVal sec As Byte())
            TransportStreamId = Section.Extension(sec)
            Version = CByte((sec(5) >> 1) And &H1F)
            Dim b As Byte() = Section.Body(sec)
            Dim i As Integer = 2
            ' b(0) is protocol_version and b(1) the channel count, so the records start at offset
            ' 2.
            For k As Integer = 1 To b(1)
                Dim c As New T
                c.ShortName = System.Text.Encoding.BigEndianUnicode.GetString(b, i, 14).TrimEnd(ChrW(0))
                ' Undoes the three-byte packing: from F0 1C 01, major is (0 << 6) Or (0x1C >> 2) =
                ' 7 and minor is ((0x1C And 3) << 8) Or 1 = 1.
                c.MajorChannelNumber = CUShort(((b(i + 14) And &HF) << 6) Or (b(i + 15) >> 2))
                c.MinorChannelNumber = CUShort(((b(i + 15) And 3) << 8) Or b(i + 16))
                c.ModulationMode = b(i + 17)
                c.CarrierFrequency = Section.U32(b, i + 18)
                c.ChannelTSID = Section.U16(b, i + 22)
                c.ProgramNumber = Section.U16(b, i + 24)
                Dim w As UInt16 = Section.U16(b, i + 26)
                c.ETMLocation = CByte(w >> 14)
                c.AccessControlled = (w And &H2000) <> 0
                c.Hidden = (w And &H1000) <> 0
                ' Bits 11 and 10: a CVCT channel turns them into PathSelect and OutOfBand, while a
                ' TVCT channel discards them.
                c.CableBits = (w >> 10) And 3
                c.HideGuide = (w And &H200) <> 0
                c.ServiceType = CByte(w And &H3F)
                c.SourceId = Section.U16(b, i + 28)
                Dim len As Integer = Section.U16(b, i + 30) And &H3FF
                c.Descriptors.AddRange(DescriptorCollection.Parse(b, i + 32, len))
                Channels.Add(c)
                ' Each record is 32 fixed bytes plus its descriptors, so a channel with 6
                ' descriptor bytes moves i from 2 to 40.
                i += 32 + len
            Next
            IsCompleted = True
        End Sub
    End Class

    ''' <summary>Terrestrial virtual channel table (table_id 0xC8).</summary>
    <Serializable()>
    Public Class TVCT
        Inherits VCT(Of TVCT.TVCTChannel)

        <Serializable()>
        Public Class TVCTChannel
            Inherits VirtualChannel
        End Class

        Protected Overrides ReadOnly Property TableId As Byte
            Get
                Return &HC8
            End Get
        End Property
    End Class

    ''' <summary>Cable virtual channel table (table_id 0xC9).</summary>
    <Serializable()>
    Public Class CVCT
        Inherits VCT(Of CVCT.CVCTChannel)

        <Serializable()>
        Public Class CVCTChannel
            Inherits VirtualChannel
            Public Property PathSelect As Boolean
            Public Property OutOfBand As Boolean

            ''' <summary>
            ''' PathSelect is bit 1 and OutOfBand bit 0 of the two-bit value that VCT shifts to bits
            ''' 11 and 10; both set gives 3.
            ''' </summary>
            Friend Overrides Property CableBits As Integer
                Get
                    Return If(PathSelect, 2, 0) Or If(OutOfBand, 1, 0)
                End Get
                Set(ByVal value As Integer)
                    PathSelect = (value And 2) <> 0
                    OutOfBand = (value And 1) <> 0
                End Set
            End Property
        End Class

        Protected Overrides ReadOnly Property TableId As Byte
            Get
                Return &HC9
            End Get
        End Property
    End Class
#End Region

End Namespace
