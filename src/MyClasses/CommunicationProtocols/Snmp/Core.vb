' Builds and parses whole SNMP messages around a one-binding PDU. SnmpPdu encodes and decodes the
' PDU fields with the Ber helpers. CommunityMessage wraps the PDU with a version and community for
' v1/v2c. UsmSession wraps it with v3 headers, USM security parameters, HMAC authentication and
' DES or AES encryption. A UsmSession keeps state between calls: Decode stores the engine ID,
' boots and time an agent reports, and the next Encode uses them for the security parameters, the
' localized keys and the AES IV, so a discovery exchange must come before an authenticated one.
Imports System.Security.Cryptography
Imports System.Text
Imports MyClasses.CommunicationProtocols.Snmp.BerCoding
Imports MyClasses.CommunicationProtocols.Snmp.Enums
Imports MyClasses.CommunicationProtocols.SnmpManager.Manager

Namespace Global.MyClasses.CommunicationProtocols.Snmp.Core

    ''' <summary>
    ''' A PDU carrying one variable binding (the manager asks for one OID at a time).
    ''' </summary>
    Public Class SnmpPdu

        Public Type As PduType
        Public RequestId As Integer
        Public ErrorStatus As ErrorStatus
        Public ErrorIndex As Integer
        Public Oid As String
        ''' <summary>Tag and contents of the bound value (NULL in a request).</summary>
        Public ValueTag As Byte = Ber.TagNull
        Public Value() As Byte = {}

        Public Function Encode() As Byte()
            ' The varbind is SEQUENCE { OID, value }, and it is wrapped in a second SEQUENCE to
            ' form a list with one entry, after request-id, error-status and error-index.
            Dim varBind() As Byte = Ber.Tlv(Ber.TagSequence, Ber.EncodeOid(Oid), Ber.Tlv(ValueTag, Value))
            Return Ber.Tlv(CByte(Type), Ber.EncodeInteger(RequestId), Ber.EncodeInteger(ErrorStatus), Ber.EncodeInteger(ErrorIndex), Ber.Tlv(Ber.TagSequence, varBind))
        End Function

        Public Shared Function Decode(ByVal tag As Byte, ByVal contents() As Byte) As SnmpPdu
            Dim r As New BerReader(contents)
            Dim p As New SnmpPdu With {.Type = CType(tag, PduType)}
            p.RequestId = CInt(r.ReadInteger)
            p.ErrorStatus = CType(r.ReadInteger, ErrorStatus)
            p.ErrorIndex = CInt(r.ReadInteger)
            Dim varBinds As New BerReader(r.Read(Ber.TagSequence))
            ' Only the first binding is read. An empty list leaves Oid Nothing and the value as an
            ' empty NULL.
            If Not varBinds.EndOfData Then
                Dim varBind As New BerReader(varBinds.Read(Ber.TagSequence))
                p.Oid = Ber.DecodeOid(varBind.Read(Ber.TagOid))
                ' ValueTag is passed ByRef, so ReadAny stores the value's tag in it while
                ' returning the raw contents.
                p.Value = varBind.ReadAny(p.ValueTag)
            End If
            Return p
        End Function

    End Class

    ''' <summary>
    ''' SNMP v1 and v2c messages: version, community and PDU (RFC 1157, RFC 1901).
    ''' </summary>
    Public Module CommunityMessage

        Public Function Encode(ByVal version As Integer, ByVal community As String, ByVal pdu As SnmpPdu) As Byte()
            Return Ber.Tlv(Ber.TagSequence, Ber.EncodeInteger(version), Ber.EncodeOctetString(Encoding.UTF8.GetBytes(If(community, ""))), pdu.Encode)
        End Function

        Public Function Decode(ByVal data() As Byte) As SnmpPdu
            ' The outer SEQUENCE's contents are reopened with a second reader. Version and
            ' community are read past.
            Dim r As New BerReader(New BerReader(data).Read(Ber.TagSequence))
            r.ReadInteger()
            r.Read(Ber.TagOctetString)
            Dim tag As Byte
            Dim pdu() As Byte = r.ReadAny(tag)
            Return SnmpPdu.Decode(tag, pdu)
        End Function

    End Module

    ''' <summary>
    ''' SNMP v3 messages with the User-based Security Model (RFC 3414): HMAC-MD5-96 or HMAC-SHA-96
    ''' authentication, CBC-DES (RFC 3414) or CFB128-AES-128 (RFC 3826) privacy.
    ''' </summary>
    Public Class UsmSession

        ''' <summary>
        ''' Empty until an agent's reply is decoded. Encode treats an empty engine ID as a discovery
        ''' request.
        ''' </summary>
        Public EngineId() As Byte = {}
        Public EngineBoots As Integer
        Public EngineTime As Integer
        Public UserName As String = ""
        Public Auth As AuthorizationProtocol = AuthorizationProtocol.None
        Public AuthPhrase As String = ""
        Public Priv As PrivacyProtocol = PrivacyProtocol.None
        Public PrivPhrase As String = ""

        Private Shared ReadOnly _Random As New Random

        Private Function NewHash() As HashAlgorithm
            If Auth = AuthorizationProtocol.MD5 Then Return MD5.Create
            Return SHA1.Create
        End Function

        ''' <summary>Password to localized key (RFC 3414 A.2): 1 MB of the repeated password, hashed, then hashed with the engine ID.</summary>
        Private Function LocalizedKey(ByVal phrase As String) As Byte()
            Dim pw() As Byte = Encoding.UTF8.GetBytes(phrase)
            If pw.Length = 0 Then Throw New ArgumentException("An SNMP v3 pass phrase is empty.")
            Dim ku() As Byte
            Using h As HashAlgorithm = NewHash()
                Dim block(63) As Byte
                Dim index As Integer = 0
                ' The password bytes cycle through 64-byte blocks across the whole megabyte,
                ' continuing where the previous block stopped: with "abc", the second block starts
                ' at "b" because 64 is one more than a multiple of 3.
                For count As Integer = 0 To 1048576 - 1 Step 64
                    For i As Integer = 0 To 63
                        block(i) = pw(index Mod pw.Length)
                        index += 1
                    Next
                    h.TransformBlock(block, 0, 64, Nothing, 0)
                Next
                h.TransformFinalBlock(block, 0, 0)
                ku = h.Hash
            End Using
            Using h As HashAlgorithm = NewHash()
                ' Localizing hashes ku, the engine ID and ku again, which ties the key to
                ' EngineId. The key is 16 bytes for MD5 and 20 for SHA-1, and Mac and Crypt
                ' recompute it on every call.
                Return h.ComputeHash(ku.Concat(EngineId).Concat(ku).ToArray)
            End Using
        End Function

        Private Function Mac(ByVal message() As Byte) As Byte()
            Dim key() As Byte = LocalizedKey(AuthPhrase)
            Using h As HMAC = If(Auth = AuthorizationProtocol.MD5, CType(New HMACMD5(key), HMAC), New HMACSHA1(key))
                ' The HMAC is cut to its first 12 bytes, the 96-bit digest carried in
                ' msgAuthenticationParameters.
                Return h.ComputeHash(message).Take(12).ToArray
            End Using
        End Function

        Private Shared Function BigEndian(ByVal v As Integer) As Byte()
            Return BitConverter.GetBytes(v).Reverse.ToArray
        End Function

        ''' <summary>Encrypts (or decrypts) a scoped PDU; salt is msgPrivacyParameters.</summary>
        Private Function Crypt(ByVal data() As Byte, ByVal salt() As Byte, ByVal encrypt As Boolean) As Byte()
            Dim key() As Byte = LocalizedKey(PrivPhrase)
            If Priv = PrivacyProtocol.DES Then
                Dim iv(7) As Byte
                For i As Integer = 0 To 7
                    ' DES takes key bytes 0-7 as the key, and XORs key bytes 8-15 with the 8-byte
                    ' salt to form the IV.
                    iv(i) = key(8 + i) Xor salt(i)
                Next
                Using des As DES = DES.Create
                    des.Mode = CipherMode.CBC
                    des.Padding = PaddingMode.None
                    Dim t As ICryptoTransform = If(encrypt, des.CreateEncryptor(key.Take(8).ToArray, iv), des.CreateDecryptor(key.Take(8).ToArray, iv))
                    ' ReDim Preserve zero-fills the data up to the next multiple of 8, so 61 bytes
                    ' become 64. Decryption needs a length that is already a multiple of 8.
                    If encrypt Then ReDim Preserve data(((data.Length + 7) \ 8) * 8 - 1)
                    If data.Length Mod 8 <> 0 Then Throw New FormatException("Bad DES data length.")
                    Return t.TransformFinalBlock(data, 0, data.Length)
                End Using
            End If
            ' AES-128 in CFB mode with a 128-bit segment, built on the ECB block cipher.
            Dim feedback() As Byte = BigEndian(EngineBoots).Concat(BigEndian(EngineTime)).Concat(salt).ToArray
            ' The IV is boots and time as big-endian 4-byte values followed by the 8-byte salt, 16
            ' bytes in all. The output is as long as the input, with no padding.
            Dim result(data.Length - 1) As Byte
            Using aes As Aes = Aes.Create
                aes.Mode = CipherMode.ECB
                aes.Padding = PaddingMode.None
                Using t As ICryptoTransform = aes.CreateEncryptor(key.Take(16).ToArray, Nothing)
                    For offset As Integer = 0 To data.Length - 1 Step 16
                        Dim stream() As Byte = t.TransformFinalBlock(feedback, 0, 16)
                        Dim n As Integer = Math.Min(16, data.Length - offset)
                        For i As Integer = 0 To n - 1
                            result(offset + i) = data(offset + i) Xor stream(i)
                        Next
                        ' Each keystream block is AES-ECB of the feedback. The next feedback is
                        ' the ciphertext segment just handled: the output when encrypting, the
                        ' input when decrypting. This is what lets the same routine reverse
                        ' itself, and a final short segment uses only as many keystream bytes as
                        ' remain.
                        feedback = If(encrypt, result, data).Skip(offset).Take(16).ToArray
                    Next
                End Using
            End Using
            Return result
        End Function

        ''' <summary>Builds a v3 message. Without an engine ID yet it is a discovery request (no security).</summary>
        Public Function Encode(ByVal msgId As Integer, ByVal pdu As SnmpPdu) As Byte()
            Dim discovery As Boolean = EngineId.Length = 0
            ' Discovery (no engine ID) turns authentication off, and privacy is used only together
            ' with authentication.
            Dim useAuth As Boolean = Not discovery AndAlso Auth <> AuthorizationProtocol.None
            Dim usePriv As Boolean = useAuth AndAlso Priv <> PrivacyProtocol.None
            ' msgFlags: 0x04 (reportable) is always set, 0x01 means authentication and 0x02
            ' privacy, so auth plus priv gives 0x07.
            Dim flags As Byte = &H4 Or If(useAuth, &H1, 0) Or If(usePriv, &H2, 0)

            ' ScopedPDU: contextEngineID (the session's engine ID), an empty contextName, then the
            ' PDU.
            Dim msgData() As Byte = Ber.Tlv(Ber.TagSequence, Ber.EncodeOctetString(EngineId), Ber.EncodeOctetString({}), pdu.Encode)
            Dim privParams() As Byte = {}
            If usePriv Then
                privParams = New Byte(7) {}
                _Random.NextBytes(privParams)
                ' The 8-byte salt is random. For DES, its first four bytes are replaced by
                ' EngineBoots in big-endian order.
                If Priv = PrivacyProtocol.DES Then Array.Copy(BigEndian(EngineBoots), privParams, 4)
                ' The encrypted scoped PDU is sent as an OCTET STRING, which is how Decode tells
                ' it apart from a plain SEQUENCE.
                msgData = Ber.EncodeOctetString(Crypt(msgData, privParams, True))
            End If

            Dim secPrefix() As Byte = Ber.EncodeOctetString(EngineId).Concat(Ber.EncodeInteger(EngineBoots)).Concat(Ber.EncodeInteger(EngineTime)) _
                                      .Concat(Ber.EncodeOctetString(Encoding.UTF8.GetBytes(If(discovery, "", UserName)))).ToArray
            ' New Byte(11) gives 12 zero bytes as the authentication placeholder, and New Byte(-1)
            ' gives an empty value when there is no authentication.
            Dim secInner() As Byte = secPrefix.Concat(Ber.EncodeOctetString(New Byte(If(useAuth, 11, -1)) {})).Concat(Ber.EncodeOctetString(privParams)).ToArray
            Dim sec() As Byte = Ber.Tlv(Ber.TagSequence, secInner)
            Dim secOctets() As Byte = Ber.EncodeOctetString(sec)
            ' msgVersion 3, then msgGlobalData: msgID, maximum size 65507, flags, and security
            ' model 3 (USM).
            Dim head() As Byte = Ber.EncodeInteger(3).Concat(Ber.Tlv(Ber.TagSequence, Ber.EncodeInteger(msgId), Ber.EncodeInteger(65507), Ber.EncodeOctetString({flags}), Ber.EncodeInteger(3))).ToArray
            Dim msg() As Byte = Ber.Tlv(Ber.TagSequence, head, secOctets, msgData)

            If useAuth Then
                ' msgAuthenticationParameters: twelve zero bytes while the HMAC is computed, then the HMAC.
                Dim offset As Integer = (msg.Length - head.Length - secOctets.Length - msgData.Length) + head.Length +
                                        (secOctets.Length - sec.Length) + (sec.Length - secInner.Length) + secPrefix.Length + 2
                ' The offset adds the outer SEQUENCE header, head, the OCTET STRING and SEQUENCE
                ' headers around the security parameters, the fields before the digest, and 2 for
                ' the placeholder's 04 0C header. For example, 3 + 17 + 2 + 2 + 30 + 2 puts the
                ' digest at byte 56. The HMAC is computed over msg with the zeros still in place
                ' and then overwrites them.
                Array.Copy(Mac(msg), 0, msg, offset, 12)
            End If
            Return msg
        End Function

        ''' <summary>Reads a v3 message, taking the engine ID, boots and time it carries.</summary>
        Public Function Decode(ByVal data() As Byte) As SnmpPdu
            Dim r As New BerReader(New BerReader(data).Read(Ber.TagSequence))
            If r.ReadInteger <> 3 Then Throw New FormatException("Not an SNMP v3 message.")
            r.Read(Ber.TagSequence)
            Dim sec As New BerReader(New BerReader(r.Read(Ber.TagOctetString)).Read(Ber.TagSequence))
            Dim engine() As Byte = sec.Read(Ber.TagOctetString)
            ' A reply with an empty engine ID keeps the known one, while boots and time are always
            ' replaced by the agent's values.
            If engine.Length > 0 Then EngineId = engine
            EngineBoots = CInt(sec.ReadInteger)
            EngineTime = CInt(sec.ReadInteger)
            ' User name and authentication parameters are read past. The privacy parameters are
            ' kept as the salt for decryption.
            sec.Read(Ber.TagOctetString)
            sec.Read(Ber.TagOctetString)
            Dim privParams() As Byte = sec.Read(Ber.TagOctetString)

            Dim tag As Byte
            Dim scoped() As Byte = r.ReadAny(tag)
            ' An OCTET STRING here means the scoped PDU is encrypted. It is decrypted and its
            ' SEQUENCE contents are read, leaving any DES zero padding after that SEQUENCE unread.
            If tag = Ber.TagOctetString Then scoped = New BerReader(Crypt(scoped, privParams, False)).Read(Ber.TagSequence)
            Dim s As New BerReader(scoped)
            s.Read(Ber.TagOctetString)
            s.Read(Ber.TagOctetString)
            Dim pdu() As Byte = s.ReadAny(tag)
            Return SnmpPdu.Decode(tag, pdu)
        End Function

    End Class

End Namespace
