' Turns SNMP values into BER tag-length-value bytes and back. The Ber module builds each TLV
' bottom-up, and Tlv wraps already encoded children into constructed types. BerReader walks a byte
' array one TLV at a time and returns raw contents for the Decode functions to interpret. Only
' single-byte tags and definite lengths of up to four length bytes are handled, so nested
' structures are read by opening a new BerReader on the contents of each constructed TLV.
Namespace Global.MyClasses.CommunicationProtocols.Snmp.BerCoding

    ''' <summary>
    ''' Basic Encoding Rules (X.690) as SNMP uses them: definite lengths, INTEGER, OCTET STRING,
    ''' NULL, OBJECT IDENTIFIER and the constructed SEQUENCE/PDU types.
    ''' </summary>
    Public Module Ber

        Public Const TagInteger As Byte = &H2
        Public Const TagOctetString As Byte = &H4
        Public Const TagNull As Byte = &H5
        Public Const TagOid As Byte = &H6
        Public Const TagSequence As Byte = &H30

        ''' <summary>Tag, length and contents.</summary>
        Public Function Tlv(ByVal tag As Byte, ByVal contents() As Byte) As Byte()
            ' The result is one tag byte, then the length bytes, then the contents. VB array
            ' bounds are inclusive, so r(contents + length bytes) has exactly one extra slot,
            ' which holds the tag.
            Dim len() As Byte = EncodeLength(contents.Length)
            Dim r(contents.Length + len.Length) As Byte
            r(0) = tag
            Array.Copy(len, 0, r, 1, len.Length)
            Array.Copy(contents, 0, r, 1 + len.Length, contents.Length)
            Return r
        End Function

        ''' <summary>A constructed value holding the given encodings one after the other.</summary>
        Public Function Tlv(ByVal tag As Byte, ByVal ParamArray parts()() As Byte) As Byte()
            ' Concatenates the already encoded children and wraps them as one TLV, so callers nest
            ' Tlv calls to build SEQUENCEs and PDUs.
            Return Tlv(tag, parts.SelectMany(Function(p) p).ToArray)
        End Function

        ''' <summary>
        ''' Short form below 128, otherwise 0x80 plus the count of big-endian length bytes: 127
        ''' stays the single byte 7F, and 300 becomes 82 01 2C.
        ''' </summary>
        Public Function EncodeLength(ByVal length As Integer) As Byte()
            If length < &H80 Then Return New Byte() {CByte(length)}
            Dim b As New List(Of Byte)
            Do While length > 0
                b.Insert(0, CByte(length And &HFF))
                length >>= 8
            Loop
            b.Insert(0, CByte(&H80 Or b.Count))
            Return b.ToArray
        End Function

        ''' <summary>Two's complement, shortest form.</summary>
        Public Function EncodeInteger(ByVal value As Long, Optional ByVal tag As Byte = TagInteger) As Byte()
            ' Reversing BitConverter's bytes puts the most significant byte first on the
            ' little-endian platforms .NET usually runs on. Leading bytes are then dropped while
            ' the next byte still carries the same sign, so 128 encodes as 00 80, -129 as FF 7F
            ' and 0 as a single 00.
            Dim b As New List(Of Byte)(BitConverter.GetBytes(value).Reverse)
            Do While b.Count > 1 AndAlso ((b(0) = 0 AndAlso b(1) < &H80) OrElse (b(0) = &HFF AndAlso b(1) >= &H80))
                b.RemoveAt(0)
            Loop
            Return Tlv(tag, b.ToArray)
        End Function

        ''' <summary>Unsigned types (Counter32, Gauge32, TimeTicks, Counter64): a leading zero keeps them positive.</summary>
        Public Function EncodeUnsigned(ByVal value As ULong, ByVal tag As Byte) As Byte()
            ' Only zero bytes are trimmed, and one 00 stays in front of a set top bit: 200 gives
            ' 00 C8, and 2147483648 gives 00 80 00 00 00.
            Dim b As New List(Of Byte)(BitConverter.GetBytes(value).Reverse)
            Do While b.Count > 1 AndAlso b(0) = 0 AndAlso b(1) < &H80
                b.RemoveAt(0)
            Loop
            Return Tlv(tag, b.ToArray)
        End Function

        Public Function EncodeOctetString(ByVal value() As Byte) As Byte()
            Return Tlv(TagOctetString, value)
        End Function

        Public Function EncodeOid(ByVal oid As String) As Byte()
            ' Leading and trailing dots are trimmed, and ULong.Parse throws on any arc that is not
            ' a number. Fewer than two arcs are refused because the first two share one
            ' subidentifier.
            Dim arcs() As ULong = oid.Trim("."c).Split("."c).Select(Function(s) ULong.Parse(s)).ToArray
            If arcs.Length < 2 Then Throw New FormatException("Invalid OID: " & oid)
            Dim b As New List(Of Byte)
            b.AddRange(Base128(arcs(0) * 40UL + arcs(1)))
            For i As Integer = 2 To arcs.Length - 1
                b.AddRange(Base128(arcs(i)))
            Next
            Return Tlv(TagOid, b.ToArray)
        End Function

        ''' <summary>
        ''' Seven bits per byte, most significant group first, with bit 8 set on every byte but the
        ''' last: 840 becomes 86 48.
        ''' </summary>
        Private Function Base128(ByVal v As ULong) As Byte()
            Dim b As New List(Of Byte) From {CByte(v And &H7FUL)}
            v >>= 7
            Do While v > 0
                b.Insert(0, CByte((v And &H7FUL) Or &H80UL))
                v >>= 7
            Loop
            Return b.ToArray
        End Function

        Public Function DecodeInteger(ByVal contents() As Byte) As Long
            ' Starting from -1 when the first byte's top bit is set sign-extends the value: FF 7F
            ' gives -1, then -129. Empty contents give 0.
            Dim v As Long = If(contents.Length > 0 AndAlso contents(0) >= &H80, -1L, 0L)
            For Each c As Byte In contents
                v = (v << 8) Or c
            Next
            Return v
        End Function

        Public Function DecodeUnsigned(ByVal contents() As Byte) As ULong
            Dim v As ULong = 0
            For Each c As Byte In contents
                v = (v << 8) Or c
            Next
            Return v
        End Function

        Public Function DecodeOid(ByVal contents() As Byte) As String
            Dim arcs As New List(Of ULong)
            Dim v As ULong = 0
            For Each c As Byte In contents
                v = (v << 7) Or CULng(c And &H7F)
                If (c And &H80) = 0 Then
                    If arcs.Count = 0 Then
                        ' The first subidentifier is split back into two arcs, with the first
                        ' capped at 2: 43 gives 1.3, and 120 gives 2.40.
                        arcs.Add(Math.Min(v \ 40UL, 2UL))
                        arcs.Add(v - arcs(0) * 40UL)
                    Else
                        arcs.Add(v)
                    End If
                    v = 0
                End If
            Next
            Return String.Join(".", arcs)
        End Function

    End Module

    ''' <summary>Reads the TLVs of one encoding in order.</summary>
    Public Class BerReader

        Private ReadOnly _Data() As Byte
        Private _Pos As Integer

        Sub New(ByVal data() As Byte)
            _Data = data
        End Sub

        Public ReadOnly Property EndOfData As Boolean
            Get
                Return _Pos >= _Data.Length
            End Get
        End Property

        ''' <summary>Position of the next TLV in the data.</summary>
        Public ReadOnly Property Position As Integer
            Get
                Return _Pos
            End Get
        End Property

        ''' <summary>Reads the next TLV and returns its contents; tag receives its tag.</summary>
        Public Function ReadAny(ByRef tag As Byte) As Byte()
            ' At least a tag byte and one length byte must remain. The tag is taken as a single
            ' byte, so multi-byte tags are read as their first byte only.
            If _Pos + 2 > _Data.Length Then Throw New FormatException("BER data ends early.")
            tag = _Data(_Pos)
            Dim len As Integer = _Data(_Pos + 1)
            _Pos += 2
            If len >= &H80 Then
                Dim n As Integer = len And &H7F
                ' Long form: the low seven bits give the number of length bytes. Zero (the
                ' indefinite form) and more than four are refused.
                If n = 0 OrElse n > 4 OrElse _Pos + n > _Data.Length Then Throw New FormatException("Bad BER length.")
                len = 0
                For i As Integer = 1 To n
                    len = (len << 8) Or _Data(_Pos)
                    _Pos += 1
                Next
            End If
            ' A four-byte length with its top bit set shifts into a negative Integer, which this
            ' check refuses, as it does lengths that run past the data.
            If len < 0 OrElse _Pos + len > _Data.Length Then Throw New FormatException("BER data ends early.")
            Dim c(len - 1) As Byte
            Array.Copy(_Data, _Pos, c, 0, len)
            _Pos += len
            Return c
        End Function

        ''' <summary>Reads the next TLV, which must carry the given tag.</summary>
        Public Function Read(ByVal expectedTag As Byte) As Byte()
            Dim tag As Byte
            Dim c() As Byte = ReadAny(tag)
            If tag <> expectedTag Then Throw New FormatException("Unexpected BER tag " & Hex(tag) & " (expected " & Hex(expectedTag) & ").")
            Return c
        End Function

        Public Function ReadInteger() As Long
            Return DecodeInteger(Read(TagInteger))
        End Function

    End Class

End Namespace
