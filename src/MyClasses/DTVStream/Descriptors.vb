' Represents MPEG and DVB descriptors as objects that convert to and from their tag, length and
' payload bytes. The base Descriptor keeps a tag and a raw payload; each subclass overrides
' GetPayload and SetPayload to map its fields to the payload, and GetBytes adds the two-byte
' header. Create is the factory used for parsing: it picks the subclass from the tag (and, for tag
' 0x09, from the table context), and if that subclass's SetPayload throws, it falls back to a raw
' Descriptor so that the bytes survive. The shared helpers cover Latin-1 text, three-character
' codes and packed BCD numbers.
Imports MyClasses.DTVStream.MPEGTables

Namespace Global.MyClasses.DTVStream.Descriptors

#Region "Base"
    ''' <summary>A descriptor (tag, length, payload). Tags the program does not know keep their raw payload.</summary>
    <Serializable()>
    Public Class Descriptor
        ''' <summary>
        ''' The tag is fixed at construction; subclasses pass their own constant through MyBase.New.
        ''' </summary>
        Private _DescriptorTag As Byte
        ''' <summary>
        ''' Used only by the base class. Subclasses that override GetPayload and SetPayload ignore
        ''' it and keep their fields instead.
        ''' </summary>
        Private _Data As Byte() = New Byte() {}

        Public Sub New(ByVal descriptorTag As Byte)
            _DescriptorTag = descriptorTag
        End Sub

        Public ReadOnly Property DescriptorTag As Byte
            Get
                Return _DescriptorTag
            End Get
        End Property

        ''' <summary>The payload after the tag and length bytes.</summary>
        Protected Overridable Function GetPayload() As Byte()
            Return _Data
        End Function

        ''' <summary>
        ''' Subclass overrides index into the data directly, so a payload that is too short throws
        ''' here, and Create relies on that exception.
        ''' </summary>
        Protected Overridable Sub SetPayload(ByVal data As Byte())
            _Data = data
        End Sub

        Public Function GetBytes() As Byte()
            Dim p As Byte() = GetPayload()
            ' VB array bounds are inclusive, so this allocates p.Length + 2 bytes: the tag, the
            ' length and the payload.
            Dim ret(p.Length + 1) As Byte
            ret(0) = _DescriptorTag
            ' The length field is one byte. A payload over 255 bytes makes CByte throw an
            ' OverflowException instead of wrapping around.
            ret(1) = CByte(p.Length)
            Array.Copy(p, 0, ret, 2, p.Length)
            Return ret
        End Function

        ''' <summary>
        ''' Copies the descriptor by serializing it and parsing the bytes again. Only fields that
        ''' live in the payload carry over, so the Tag properties of the service entries come back
        ''' as Nothing.
        ''' </summary>
        Public Function Clone() As Descriptor
            ' The context string matches the one Create expects for tag 0x09, so a PMT ECM or CAT
            ' EMM clones into the same subclass and not into a plain ConditionalAccessDescriptor.
            Dim ctx As String = If(TypeOf Me Is PMT.ECM, "PMT", If(TypeOf Me Is CAT.EMM, "CAT", ""))
            Return Create(_DescriptorTag, GetPayload(), ctx)
        End Function

        Friend Shared Function Create(ByVal tag As Byte, ByVal data As Byte(), ByVal context As String) As Descriptor
            Dim d As Descriptor
            Select Case tag
                Case &H9
                    ' Tag 0x09 has the same byte layout in every table, so only the caller's
                    ' context separates the PMT and CAT subclasses from the generic CA descriptor.
                    If context = "PMT" Then
                        d = New PMT.ECM
                    ElseIf context = "CAT" Then
                        d = New CAT.EMM
                    Else
                        d = New ConditionalAccessDescriptor
                    End If
                Case &HA : d = New ISO639LanguageDescriptor
                Case &H13 : d = New CarouselIdentifierDescriptor
                Case &H14 : d = New AssociationTagDescriptor
                Case &H40 : d = New NetworkNameDescriptor
                Case &H41 : d = New ServiceListDescriptor
                Case &H43 : d = New SatelliteDeliverySystemDescriptor
                Case &H48 : d = New ServiceDescriptor
                Case &H52 : d = New StreamIdentifierDescriptor
                Case &H56 : d = New TeletextDescriptor
                Case &H58 : d = New LocalTimeOffsetDescriptor
                Case &H5A : d = New TerrestrialDeliverySystemDescriptor
                Case &H66 : d = New MHPDataBroadcastIdDescriptor
                Case &H6F : d = New ApplicationSignallingDescriptor
                Case &H83 : d = New LogicalChannelDescriptor
                Case Else : d = New Descriptor(tag)
            End Select
            Try
                d.SetPayload(data)
            Catch ex As Exception                                            ' a payload too short for its tag
                ' The fallback keeps the tag and the raw payload, so GetBytes still reproduces the
                ' original descriptor even when its fields cannot be decoded.
                d = New Descriptor(tag)
                d.SetPayload(data)
            End Try
            Return d
        End Function

        Protected Shared Function ReadText(ByVal b As Byte(), ByVal start As Integer, ByVal len As Integer) As String
            ' Code page 28591 is ISO-8859-1, which maps each byte to exactly one character, so the
            ' byte count equals the character count.
            Return System.Text.Encoding.GetEncoding(28591).GetString(b, start, len)
        End Function

        Protected Shared Function TextBytes(ByVal s As String) As Byte()
            ' A null string is written as an empty payload instead of throwing.
            Return System.Text.Encoding.GetEncoding(28591).GetBytes(If(s, ""))
        End Function

        Protected Shared Function Code3(ByVal c As Char()) As Byte()
            ' Codes are always three bytes. Short or null input is padded with spaces, extra
            ' characters are dropped, and each character keeps only its low byte; for example,
            ' "en" becomes 'e', 'n', 0x20.
            Dim ret As Byte() = {&H20, &H20, &H20}
            If c IsNot Nothing Then
                For i As Integer = 0 To Math.Min(2, c.Length - 1)
                    ret(i) = CByte(AscW(c(i)) And &HFF)
                Next
            End If
            Return ret
        End Function

        Protected Shared Function Chars3(ByVal b As Byte(), ByVal start As Integer) As Char()
            ' Reverses Code3 by widening each byte to a character. It needs three bytes from start
            ' onward.
            Return New Char() {ChrW(b(start)), ChrW(b(start + 1)), ChrW(b(start + 2))}
        End Function

        ''' <summary>Reads n BCD digits starting at the high nibble of b(start).</summary>
        Protected Shared Function FromBCD(ByVal b As Byte(), ByVal start As Integer, ByVal digits As Integer) As Decimal
            Dim v As Decimal = 0
            For i As Integer = 0 To digits - 1
                ' Even digit positions take the high nibble and odd ones the low nibble of byte
                ' start + i \ 2. For example, bytes 0x01 0x92 read as 4 digits give 192.
                Dim nib As Integer = If(i Mod 2 = 0, b(start + i \ 2) >> 4, b(start + i \ 2) And &HF)
                v = v * 10 + nib
            Next
            Return v
        End Function

        ''' <summary>Writes value as n BCD digits (value already scaled to an integer).</summary>
        Protected Shared Function ToBCD(ByVal value As Decimal, ByVal digits As Integer) As Byte()
            ' Rounds the value, treats negatives as 0 and pads it with zeros to the digit count.
            Dim s As String = CLng(Math.Max(0, Math.Round(value))).ToString.PadLeft(digits, "0"c)
            ' Keeps only the lowest digits (123456789 in 8 digits becomes 23456789), then pads the
            ' right side to an even count. For example, 7 digits of 275000 gives "0275000" and
            ' then "02750000".
            s = s.Substring(s.Length - digits).PadRight(((digits + 1) \ 2) * 2, "0"c)
            Dim ret(s.Length \ 2 - 1) As Byte
            For i As Integer = 0 To ret.Length - 1
                ' Each pair of ASCII digits becomes one byte: the first digit goes in the high
                ' nibble and the second in the low nibble ('4' and '2' become 0x42).
                ret(i) = CByte((AscW(s(2 * i)) - 48) * 16 + (AscW(s(2 * i + 1)) - 48))
            Next
            Return ret
        End Function
    End Class
#End Region

#Region "ISO/IEC 13818-1 descriptors"
    ''' <summary>CA_descriptor (0x09).</summary>
    <Serializable()>
    Public Class ConditionalAccessDescriptor
        Inherits Descriptor
        Public Property CASystemId As UInt16
        Public Property CA_PID As UInt16
        Public Property PrivateData As Byte() = New Byte() {}

        Public Sub New()
            MyBase.New(&H9)
        End Sub

        Protected Overrides Function GetPayload() As Byte()
            Dim l As New List(Of Byte)
            DTVStream.Section.AddU16(l, CASystemId)
            ' The three reserved bits above the 13-bit PID are written as ones. Parse masks them
            ' off again.
            DTVStream.Section.AddU16(l, &HE000 Or (CA_PID And &H1FFF))
            l.AddRange(PrivateData)
            Return l.ToArray
        End Function

        Protected Overrides Sub SetPayload(ByVal data As Byte())
            CASystemId = DTVStream.Section.U16(data, 0)
            CA_PID = DTVStream.Section.U16(data, 2) And &H1FFF
            ' Anything after the first four bytes is kept as opaque private data.
            PrivateData = data.Skip(4).ToArray
        End Sub
    End Class

    ''' <summary>ISO_639_language_descriptor (0x0A).</summary>
    <Serializable()>
    Public Class ISO639LanguageDescriptor
        Inherits Descriptor

        <Serializable()>
        Public Class Language
            Public Property ISO639LanguageCode As Char()
            Public Property AudioType As Byte
            Public Sub New(ByVal code As Char(), ByVal audioType As Byte)
                ISO639LanguageCode = code
                Me.AudioType = audioType
            End Sub
        End Class

        Public ReadOnly Property Languages As New List(Of Language)

        Public Sub New()
            MyBase.New(&HA)
        End Sub

        Protected Overrides Function GetPayload() As Byte()
            Dim l As New List(Of Byte)
            For Each lg As Language In Languages
                l.AddRange(Code3(lg.ISO639LanguageCode))
                l.Add(lg.AudioType)
            Next
            Return l.ToArray
        End Function

        Protected Overrides Sub SetPayload(ByVal data As Byte())
            Languages.Clear()
            ' Each entry is 4 bytes: a three-character code and an audio type. A trailing partial
            ' entry is ignored, so a 9-byte payload yields entries at offsets 0 and 4 and drops
            ' byte 8.
            For i As Integer = 0 To data.Length - 4 Step 4
                Languages.Add(New Language(Chars3(data, i), data(i + 3)))
            Next
        End Sub
    End Class

    ''' <summary>carousel_identifier_descriptor (0x13, ETSI TS 102 809).</summary>
    <Serializable()>
    Public Class CarouselIdentifierDescriptor
        Inherits Descriptor
        Public Property CarouselId As UInt32
        Public Property FormatId As Byte
        Public Property PrivateData As Byte() = New Byte() {}

        Public Sub New()
            MyBase.New(&H13)
        End Sub

        ''' <summary>
        ''' PrivateData stays empty unless it is set afterwards.
        ''' </summary>
        Public Sub New(ByVal carouselId As UInt32, ByVal formatId As Byte)
            Me.New()
            Me.CarouselId = carouselId
            Me.FormatId = formatId
        End Sub

        Protected Overrides Function GetPayload() As Byte()
            Dim l As New List(Of Byte)
            DTVStream.Section.AddU32(l, CarouselId)
            l.Add(FormatId)
            l.AddRange(PrivateData)
            Return l.ToArray
        End Function

        Protected Overrides Sub SetPayload(ByVal data As Byte())
            CarouselId = DTVStream.Section.U32(data, 0)
            FormatId = data(4)
            ' A payload shorter than 5 bytes throws on data(4), and Create then keeps the
            ' descriptor raw.
            PrivateData = data.Skip(5).ToArray
        End Sub
    End Class

    ''' <summary>association_tag_descriptor (0x14, ISO/IEC 13818-6).</summary>
    <Serializable()>
    Public Class AssociationTagDescriptor
        Inherits Descriptor
        Public Property AssociationTag As UInt16
        Public Property Use As UInt16
        Public Property SelectorBytes As Byte() = New Byte() {}
        Public Property PrivateData As Byte() = New Byte() {}

        Public Sub New()
            MyBase.New(&H14)
        End Sub

        ''' <summary>Use 0x0000: the selector holds a transaction id and a time-out.</summary>
        Public Sub New(ByVal associationTag As UInt16, ByVal transactionId As UInt32, ByVal timeOut As UInt32)
            Me.New()
            Me.AssociationTag = associationTag
            Dim l As New List(Of Byte)
            DTVStream.Section.AddU32(l, transactionId)
            DTVStream.Section.AddU32(l, timeOut)
            SelectorBytes = l.ToArray
        End Sub

        Public Sub New(ByVal associationTag As UInt16, ByVal use As UInt16, ByVal selector As Byte())
            Me.New()
            Me.AssociationTag = associationTag
            Me.Use = use
            SelectorBytes = selector
        End Sub

        Protected Overrides Function GetPayload() As Byte()
            Dim l As New List(Of Byte)
            DTVStream.Section.AddU16(l, AssociationTag)
            DTVStream.Section.AddU16(l, Use)
            ' The selector length is a single byte, so a selector over 255 bytes makes CByte
            ' throw.
            l.Add(CByte(SelectorBytes.Length))
            l.AddRange(SelectorBytes)
            l.AddRange(PrivateData)
            Return l.ToArray
        End Function

        Protected Overrides Sub SetPayload(ByVal data As Byte())
            AssociationTag = DTVStream.Section.U16(data, 0)
            Use = DTVStream.Section.U16(data, 2)
            ' The selector length at byte 4 sets how many bytes belong to the selector; all bytes
            ' after them become private data. Take stops early if the payload is shorter than the
            ' stated length.
            SelectorBytes = data.Skip(5).Take(data(4)).ToArray
            PrivateData = data.Skip(5 + data(4)).ToArray
        End Sub
    End Class
#End Region

#Region "ETSI EN 300 468 descriptors"
    ''' <summary>network_name_descriptor (0x40).</summary>
    <Serializable()>
    Public Class NetworkNameDescriptor
        Inherits Descriptor
        Public Property NetworkName As String = ""

        Public Sub New()
            MyBase.New(&H40)
        End Sub

        Public Sub New(ByVal name As String)
            Me.New()
            NetworkName = name
        End Sub

        Protected Overrides Function GetPayload() As Byte()
            Return TextBytes(NetworkName)
        End Function

        Protected Overrides Sub SetPayload(ByVal data As Byte())
            ' The whole payload is the name; it has no inner length byte.
            NetworkName = ReadText(data, 0, data.Length)
        End Sub
    End Class

    ''' <summary>service_list_descriptor (0x41).</summary>
    <Serializable()>
    Public Class ServiceListDescriptor
        Inherits Descriptor

        ''' <summary>
        ''' The Tag property is not part of the payload, so it is not written, not parsed and not
        ''' kept by Clone.
        ''' </summary>
        <Serializable()>
        Public Class Service
            Public Property ServiceId As UInt16
            Public Property ServiceType As Byte
            ''' <summary>The output PMT the entry belongs to.</summary>
            Public Property Tag As Object
            Public Sub New(ByVal serviceId As UInt16, ByVal serviceType As Byte)
                Me.ServiceId = serviceId
                Me.ServiceType = serviceType
            End Sub
        End Class

        Public ReadOnly Property Services As New List(Of Service)

        Public Sub New()
            MyBase.New(&H41)
        End Sub

        Protected Overrides Function GetPayload() As Byte()
            Dim l As New List(Of Byte)
            For Each s As Service In Services
                DTVStream.Section.AddU16(l, s.ServiceId)
                l.Add(s.ServiceType)
            Next
            Return l.ToArray
        End Function

        Protected Overrides Sub SetPayload(ByVal data As Byte())
            Services.Clear()
            ' Entries are 3 bytes each: a 16-bit service id and a service type. Trailing bytes
            ' that do not form a full entry are ignored.
            For i As Integer = 0 To data.Length - 3 Step 3
                Services.Add(New Service(DTVStream.Section.U16(data, i), data(i + 2)))
            Next
        End Sub
    End Class

    ''' <summary>satellite_delivery_system_descriptor (0x43).</summary>
    <Serializable()>
    Public Class SatelliteDeliverySystemDescriptor
        Inherits Descriptor

        Public Enum Polarizations As Byte
            LinearHorizontal = 0
            LinearVertical = 1
            CircularLeft = 2
            CircularRight = 3
        End Enum

        Public Enum ModulationSystems As Byte
            DVB_S = 0
            DVB_S2 = 1
        End Enum

        Public Enum ModulationTypes As Byte
            Auto = 0
            QPSK = 1
            PSK8 = 2
            QAM16 = 3
        End Enum

        ''' <summary>GHz, 5 decimals.</summary>
        Public Property Frequency As Decimal
        ''' <summary>Degrees, 1 decimal.</summary>
        Public Property OrbitalPosition As Decimal
        Public Property WestEastFlag As Byte
        Public Property Polarization As Polarizations
        Public Property RollOff As Byte
        Public Property ModulationSystem As ModulationSystems
        Public Property ModulationType As ModulationTypes
        ''' <summary>Msymbol/s, 4 decimals.</summary>
        Public Property SymbolRate As Decimal
        Public Property FEC As Byte

        Public Sub New()
            MyBase.New(&H43)
        End Sub

        Public Sub New(ByVal frequency As Decimal, ByVal orbitalPosition As Decimal, ByVal westEastFlag As Byte, ByVal polarization As Polarizations, ByVal rollOff As Byte, ByVal modulationSystem As ModulationSystems, ByVal modulationType As ModulationTypes, ByVal symbolRate As Decimal, ByVal fec As Byte)
            Me.New()
            Me.Frequency = frequency
            Me.OrbitalPosition = orbitalPosition
            Me.WestEastFlag = westEastFlag
            Me.Polarization = polarization
            Me.RollOff = rollOff
            Me.ModulationSystem = modulationSystem
            Me.ModulationType = modulationType
            Me.SymbolRate = symbolRate
            Me.FEC = fec
        End Sub

        Protected Overrides Function GetPayload() As Byte()
            Dim l As New List(Of Byte)
            ' Frequency is stored as 8 BCD digits in units of 10 kHz. For example, 11.72748 GHz
            ' times 100000 is 1172748, which is written as 01 17 27 48.
            l.AddRange(ToBCD(Frequency * 100000D, 8))
            ' Orbital position is 4 BCD digits in tenths of a degree, so 19.2 becomes 0192,
            ' written as bytes 01 92.
            l.AddRange(ToBCD(OrbitalPosition * 10D, 4))
            ' The roll-off is written only for DVB-S2; for DVB-S those bits are zero whatever
            ' RollOff holds.
            Dim ro As Integer = If(ModulationSystem = ModulationSystems.DVB_S2, RollOff And 3, 0)
            ' Byte 6 packs the west/east flag (bit 7), polarization (bits 6-5), roll-off (bits
            ' 4-3), modulation system (bit 2) and modulation type (bits 1-0).
            l.Add(CByte(((WestEastFlag And 1) << 7) Or ((Polarization And 3) << 5) Or (ro << 3) Or ((ModulationSystem And 1) << 2) Or (ModulationType And 3)))
            ' The symbol rate is 7 BCD digits in units of 100 symbols per second, for example 27.5
            ' times 10000 = 275000, giving bytes 02 75 00 00.
            Dim sr As Byte() = ToBCD(SymbolRate * 10000D, 7)
            ' ToBCD pads 7 digits to 8, so the last nibble of sr(3) is free; it is replaced with
            ' the 4-bit FEC inner code.
            sr(3) = CByte((sr(3) And &HF0) Or (FEC And &HF))
            l.AddRange(sr)
            Return l.ToArray
        End Function

        Protected Overrides Sub SetPayload(ByVal data As Byte())
            Frequency = FromBCD(data, 0, 8) / 100000D
            OrbitalPosition = FromBCD(data, 4, 4) / 10D
            WestEastFlag = CByte(data(6) >> 7)
            Polarization = CType((data(6) >> 5) And 3, Polarizations)
            ' Roll-off is read whatever the modulation system is, while GetPayload writes it only
            ' for DVB-S2.
            RollOff = CByte((data(6) >> 3) And 3)
            ModulationSystem = CType((data(6) >> 2) And 1, ModulationSystems)
            ModulationType = CType(data(6) And 3, ModulationTypes)
            ' Reads 7 nibbles from bytes 7 to 10, stopping at the high nibble of byte 10. The low
            ' nibble holds the FEC read on the next line.
            SymbolRate = FromBCD(data, 7, 7) / 10000D
            FEC = CByte(data(10) And &HF)
        End Sub
    End Class

    ''' <summary>service_descriptor (0x48).</summary>
    <Serializable()>
    Public Class ServiceDescriptor
        Inherits Descriptor
        Public Property ServiceType As Byte
        Public Property ServiceProviderName As String = ""
        Public Property ServiceName As String = ""

        Public Sub New()
            MyBase.New(&H48)
        End Sub

        Public Sub New(ByVal serviceType As Byte, ByVal providerName As String, ByVal serviceName As String)
            Me.New()
            Me.ServiceType = serviceType
            Me.ServiceProviderName = providerName
            Me.ServiceName = serviceName
        End Sub

        Protected Overrides Function GetPayload() As Byte()
            Dim l As New List(Of Byte)
            l.Add(ServiceType)
            ' Each name is written with its own one-byte length, so a name over 255 Latin-1 bytes
            ' makes CByte throw.
            Dim p As Byte() = TextBytes(ServiceProviderName), s As Byte() = TextBytes(ServiceName)
            l.Add(CByte(p.Length)) : l.AddRange(p)
            l.Add(CByte(s.Length)) : l.AddRange(s)
            Return l.ToArray
        End Function

        Protected Overrides Sub SetPayload(ByVal data As Byte())
            ServiceType = data(0)
            ' The provider name starts at offset 2 and its length is data(1).
            ServiceProviderName = ReadText(data, 2, data(1))
            ' The service name length sits just after the provider name, at offset 2 + data(1).
            ' For example, with a 2-byte provider name, the length is at 4 and the name starts at
            ' 5.
            ServiceName = ReadText(data, 3 + data(1), data(2 + data(1)))
        End Sub
    End Class

    ''' <summary>stream_identifier_descriptor (0x52).</summary>
    <Serializable()>
    Public Class StreamIdentifierDescriptor
        Inherits Descriptor
        Public Property ComponentTag As Byte

        Public Sub New()
            MyBase.New(&H52)
        End Sub

        Public Sub New(ByVal componentTag As Byte)
            Me.New()
            Me.ComponentTag = componentTag
        End Sub

        Protected Overrides Function GetPayload() As Byte()
            Return New Byte() {ComponentTag}
        End Function

        Protected Overrides Sub SetPayload(ByVal data As Byte())
            ' Only the first byte is read; any later bytes are ignored and are not written back.
            ComponentTag = data(0)
        End Sub
    End Class

    ''' <summary>teletext_descriptor (0x56), one entry.</summary>
    <Serializable()>
    Public Class TeletextDescriptor
        Inherits Descriptor
        Public Property ISO639LanguageCode As Char()
        Public Property TeletextType As Byte
        Public Property MagazineNumber As Byte
        Public Property PageNumber As Byte

        Public Sub New()
            MyBase.New(&H56)
        End Sub

        Public Sub New(ByVal languageCode As Char(), ByVal teletextType As Byte, ByVal magazineNumber As Byte, ByVal pageNumber As Byte)
            Me.New()
            ISO639LanguageCode = languageCode
            Me.TeletextType = teletextType
            Me.MagazineNumber = magazineNumber
            Me.PageNumber = pageNumber
        End Sub

        Protected Overrides Function GetPayload() As Byte()
            ' Only one teletext entry is kept. Parse reads the first 5-byte entry and ignores any
            ' entries after it.
            Dim l As New List(Of Byte)(Code3(ISO639LanguageCode))
            ' The teletext type takes the upper 5 bits and the magazine number the lower 3 bits of
            ' the fourth byte.
            l.Add(CByte(((TeletextType And &H1F) << 3) Or (MagazineNumber And 7)))
            l.Add(PageNumber)
            Return l.ToArray
        End Function

        Protected Overrides Sub SetPayload(ByVal data As Byte())
            ISO639LanguageCode = Chars3(data, 0)
            TeletextType = CByte(data(3) >> 3)
            MagazineNumber = CByte(data(3) And 7)
            PageNumber = data(4)
        End Sub
    End Class

    ''' <summary>local_time_offset_descriptor (0x58), one entry.</summary>
    <Serializable()>
    Public Class LocalTimeOffsetDescriptor
        Inherits Descriptor
        Public Property CountryCode As Char()
        Public Property CountryRegionId As Byte
        Public Property LocalTimeOffsetPolarity As Boolean
        ''' <summary>Offset, time of change and next offset, as they sit on the wire (BCD hhmm, MJD+UTC).</summary>
        Public Property LocalTimeOffset As UInt16
        Public Property TimeOfChange As Byte() = New Byte(4) {}
        Public Property NextTimeOffset As UInt16

        Public Sub New()
            MyBase.New(&H58)
        End Sub

        Protected Overrides Function GetPayload() As Byte()
            Dim l As New List(Of Byte)(Code3(CountryCode))
            ' Byte 3 holds a 6-bit region id, then one reserved bit written as 1, then the
            ' polarity bit.
            l.Add(CByte(((CountryRegionId And &H3F) << 2) Or &H2 Or If(LocalTimeOffsetPolarity, 1, 0)))
            DTVStream.Section.AddU16(l, LocalTimeOffset)
            ' TimeOfChange is copied as-is, so an array that is not 5 bytes long changes the
            ' payload length and shifts NextTimeOffset.
            l.AddRange(TimeOfChange)
            DTVStream.Section.AddU16(l, NextTimeOffset)
            Return l.ToArray
        End Function

        Protected Overrides Sub SetPayload(ByVal data As Byte())
            CountryCode = Chars3(data, 0)
            CountryRegionId = CByte(data(3) >> 2)
            LocalTimeOffsetPolarity = (data(3) And 1) = 1
            LocalTimeOffset = DTVStream.Section.U16(data, 4)
            TimeOfChange = data.Skip(6).Take(5).ToArray
            ' The payload needs at least 13 bytes; a shorter one throws here and Create keeps it
            ' raw.
            NextTimeOffset = DTVStream.Section.U16(data, 11)
        End Sub
    End Class

    ''' <summary>terrestrial_delivery_system_descriptor (0x5A).</summary>
    <Serializable()>
    Public Class TerrestrialDeliverySystemDescriptor
        Inherits Descriptor

        Public Enum BandWidthEnum As Byte
            MHz8 = 0
            MHz7 = 1
            MHz6 = 2
            MHz5 = 3
        End Enum

        Public Enum PriorityEnum As Byte
            LowPriority = 0
            HighPriority = 1
        End Enum

        Public Enum ConstellationEnum As Byte
            QPSK = 0
            QAM16 = 1
            QAM64 = 2
        End Enum

        Public Enum CodeRate As Byte
            CR1_2 = 0
            CR2_3 = 1
            CR3_4 = 2
            CR5_6 = 3
            CR7_8 = 4
        End Enum

        Public Enum GuardIntervalEnum As Byte
            GI1_32 = 0
            GI1_16 = 1
            GI1_8 = 2
            GI1_4 = 3
        End Enum

        Public Enum TransmissionModeEnum As Byte
            Mode2k = 0
            Mode8k = 1
            Mode4k = 2
        End Enum

        ''' <summary>Hz (the wire carries units of 10 Hz).</summary>
        Public Property CenterFrequency As Decimal
        Public Property BandWidth As BandWidthEnum
        Public Property Priority As PriorityEnum
        Public Property TimeSlicingIndicator As Boolean
        Public Property MPEFECIndicator As Boolean
        Public Property Constellation As ConstellationEnum
        Public Property HierarchyInformation As Byte
        Public Property CodeRateHPstream As CodeRate
        Public Property CodeRateLPstream As CodeRate
        Public Property GuardInterval As GuardIntervalEnum
        Public Property TransmissionMode As TransmissionModeEnum
        Public Property OtherFrequencyFlag As Byte

        Public Sub New()
            MyBase.New(&H5A)
        End Sub

        ''' <param name="frequency">Centre frequency in MHz.</param>
        Public Sub New(ByVal frequency As Decimal, ByVal bandWidth As BandWidthEnum, ByVal priority As PriorityEnum, ByVal timeSlicing As Boolean, ByVal mpeFec As Boolean, ByVal constellation As ConstellationEnum, ByVal hierarchyInformation As Byte, ByVal codeRateHP As CodeRate, ByVal codeRateLP As CodeRate, ByVal guardInterval As GuardIntervalEnum, ByVal transmissionMode As TransmissionModeEnum, ByVal otherFrequencyFlag As Byte)
            Me.New()
            ' The constructor takes MHz and stores Hz, so 474 becomes 474000000.
            CenterFrequency = frequency * 1000000D
            Me.BandWidth = bandWidth
            Me.Priority = priority
            TimeSlicingIndicator = timeSlicing
            MPEFECIndicator = mpeFec
            Me.Constellation = constellation
            Me.HierarchyInformation = hierarchyInformation
            CodeRateHPstream = codeRateHP
            CodeRateLPstream = codeRateLP
            Me.GuardInterval = guardInterval
            Me.TransmissionMode = transmissionMode
            Me.OtherFrequencyFlag = otherFrequencyFlag
        End Sub

        Protected Overrides Function GetPayload() As Byte()
            Dim l As New List(Of Byte)
            ' The wire carries 10 Hz units, so 474000000 Hz is written as 47400000; values are
            ' rounded to the nearest 10 Hz.
            DTVStream.Section.AddU32(l, CUInt(Math.Round(CenterFrequency / 10D)))
            ' Byte 4 packs bandwidth (bits 7-5), priority, the time slicing and MPE-FEC
            ' indicators, and two reserved bits set to one.
            l.Add(CByte(((BandWidth And 7) << 5) Or ((Priority And 1) << 4) Or If(TimeSlicingIndicator, 8, 0) Or If(MPEFECIndicator, 4, 0) Or 3))
            ' Byte 5 packs constellation (bits 7-6), hierarchy information (bits 5-3) and the
            ' high-priority code rate (bits 2-0).
            l.Add(CByte(((Constellation And 3) << 6) Or ((HierarchyInformation And 7) << 3) Or (CodeRateHPstream And 7)))
            ' Byte 6 packs the low-priority code rate, guard interval, transmission mode and the
            ' other-frequency flag.
            l.Add(CByte(((CodeRateLPstream And 7) << 5) Or ((GuardInterval And 3) << 3) Or ((TransmissionMode And 3) << 1) Or (OtherFrequencyFlag And 1)))
            ' Four reserved bytes written as 0xFF complete an 11-byte payload.
            l.AddRange(New Byte() {&HFF, &HFF, &HFF, &HFF})
            Return l.ToArray
        End Function

        Protected Overrides Sub SetPayload(ByVal data As Byte())
            ' Converts the 10 Hz wire units back to Hz.
            CenterFrequency = CDec(DTVStream.Section.U32(data, 0)) * 10D
            BandWidth = CType(data(4) >> 5, BandWidthEnum)
            Priority = CType((data(4) >> 4) And 1, PriorityEnum)
            TimeSlicingIndicator = (data(4) And 8) <> 0
            MPEFECIndicator = (data(4) And 4) <> 0
            Constellation = CType(data(5) >> 6, ConstellationEnum)
            HierarchyInformation = CByte((data(5) >> 3) And 7)
            CodeRateHPstream = CType(data(5) And 7, CodeRate)
            CodeRateLPstream = CType(data(6) >> 5, CodeRate)
            GuardInterval = CType((data(6) >> 3) And 3, GuardIntervalEnum)
            TransmissionMode = CType((data(6) >> 1) And 3, TransmissionModeEnum)
            OtherFrequencyFlag = CByte(data(6) And 1)
        End Sub
    End Class

    ''' <summary>data_broadcast_id_descriptor (0x66) with the MHP selector (data_broadcast_id 0xF0): application types.</summary>
    <Serializable()>
    Public Class MHPDataBroadcastIdDescriptor
        Inherits Descriptor
        Public Property DataBroadcastId As UInt16
        Public ReadOnly Property ApplicationTypes As New List(Of UInt16)

        Public Sub New()
            MyBase.New(&H66)
        End Sub

        Protected Overrides Function GetPayload() As Byte()
            Dim l As New List(Of Byte)
            DTVStream.Section.AddU16(l, DataBroadcastId)
            ' Application types follow the 16-bit data broadcast id directly, two bytes each.
            For Each t As UInt16 In ApplicationTypes
                DTVStream.Section.AddU16(l, t)
            Next
            Return l.ToArray
        End Function

        Protected Overrides Sub SetPayload(ByVal data As Byte())
            DataBroadcastId = DTVStream.Section.U16(data, 0)
            ApplicationTypes.Clear()
            ' Reads pairs from offset 2 onward. An odd trailing byte is ignored, so a 7-byte
            ' payload yields types from bytes 2-3 and 4-5 only.
            For i As Integer = 2 To data.Length - 2 Step 2
                ApplicationTypes.Add(DTVStream.Section.U16(data, i))
            Next
        End Sub
    End Class

    ''' <summary>application_signalling_descriptor (0x6F, ETSI TS 102 809).</summary>
    <Serializable()>
    Public Class ApplicationSignallingDescriptor
        Inherits Descriptor

        <Serializable()>
        Public Class ApplicationInformation
            Public Property ApplicationType As UInt16
            Public Property AITVersionNumber As Byte
            Public Sub New(ByVal applicationType As UInt16, ByVal aitVersionNumber As Byte)
                Me.ApplicationType = applicationType
                Me.AITVersionNumber = aitVersionNumber
            End Sub
        End Class

        Public ReadOnly Property Applications As New List(Of ApplicationInformation)

        Public Sub New()
            MyBase.New(&H6F)
        End Sub

        Protected Overrides Function GetPayload() As Byte()
            Dim l As New List(Of Byte)
            For Each a As ApplicationInformation In Applications
                ' The top bit of each 16-bit application type field is cleared before writing.
                DTVStream.Section.AddU16(l, a.ApplicationType And &H7FFF)
                ' The AIT version is 5 bits; the three reserved bits above it are written as ones.
                l.Add(CByte(&HE0 Or (a.AITVersionNumber And &H1F)))
            Next
            Return l.ToArray
        End Function

        Protected Overrides Sub SetPayload(ByVal data As Byte())
            Applications.Clear()
            For i As Integer = 0 To data.Length - 3 Step 3
                ' Entries are 3 bytes each. Parsing applies the same masks that GetPayload writes
                ' with, so the reserved bits are dropped.
                Applications.Add(New ApplicationInformation(CUShort(DTVStream.Section.U16(data, i) And &H7FFF), CByte(data(i + 2) And &H1F)))
            Next
        End Sub
    End Class

    ''' <summary>logical_channel_descriptor (0x83, EACEM/NorDig private descriptor).</summary>
    <Serializable()>
    Public Class LogicalChannelDescriptor
        Inherits Descriptor

        ''' <summary>
        ''' The Tag property is not in the payload, so it is lost on parsing and on Clone.
        ''' </summary>
        <Serializable()>
        Public Class Service
            Public Property ServiceId As UInt16
            Public Property VisibleServiceFlag As Byte
            Public Property LogicalChannelNumber As UInt16
            ''' <summary>The output PMT the entry belongs to.</summary>
            Public Property Tag As Object
            Public Sub New(ByVal serviceId As UInt16, ByVal visibleServiceFlag As Byte, ByVal logicalChannelNumber As UInt16)
                Me.ServiceId = serviceId
                Me.VisibleServiceFlag = visibleServiceFlag
                Me.LogicalChannelNumber = logicalChannelNumber
            End Sub
        End Class

        Public ReadOnly Property Services As New List(Of Service)

        Public Sub New()
            MyBase.New(&H83)
        End Sub

        Protected Overrides Function GetPayload() As Byte()
            Dim l As New List(Of Byte)
            For Each s As Service In Services
                DTVStream.Section.AddU16(l, s.ServiceId)
                ' Packs the visible flag in bit 15, five reserved bits set to one and a 10-bit
                ' channel number. For example, visible with channel 5 gives 0x8000 Or 0x7C00 Or 5
                ' = 0xFC05.
                DTVStream.Section.AddU16(l, ((s.VisibleServiceFlag And 1) << 15) Or &H7C00 Or (s.LogicalChannelNumber And &H3FF))
            Next
            Return l.ToArray
        End Function

        Protected Overrides Sub SetPayload(ByVal data As Byte())
            Services.Clear()
            ' Entries are 4 bytes each: the service id, then the packed word. Trailing bytes that
            ' do not fill a full entry are skipped.
            For i As Integer = 0 To data.Length - 4 Step 4
                Dim w As UInt16 = DTVStream.Section.U16(data, i + 2)
                ' The channel number keeps only its low 10 bits and the visible flag is bit 15;
                ' the reserved bits in between are discarded.
                Services.Add(New Service(DTVStream.Section.U16(data, i), CByte(w >> 15), CUShort(w And &H3FF)))
            Next
        End Sub
    End Class
#End Region

End Namespace
