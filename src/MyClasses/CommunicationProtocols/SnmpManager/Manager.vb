' Performs single-OID SNMP GET and SET requests over UDP and turns each reply into a typed value
' or an exception. Each public request builds a PDU with NewPdu. Request then opens a UDP client
' to the agent; for v3, it first runs engine discovery with a separate GET so that the same
' UsmSession learns the engine ID, boots and time before the real request is encoded. Exchange
' sends and waits for the matching reply, and ToVariable checks for Reports, error status and
' exception values before converting the bound value.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports MyClasses.CommunicationProtocols.Snmp.BerCoding
Imports MyClasses.CommunicationProtocols.Snmp.Core
Imports MyClasses.CommunicationProtocols.Snmp.Enums

Namespace Global.MyClasses.CommunicationProtocols.SnmpManager

    ''' <summary>
    ''' SNMP manager: GET and SET of one OID over UDP, v1/v2c by community, v3 by USM user.
    ''' A request that gets no answer, an error status, a Report (unknown user, wrong digest...)
    ''' or an exception value (noSuchObject...) throws.
    ''' </summary>
    Public Class Manager

#Region "Types"
        ''' <summary>The code names one version several ways; each spelling is the same value.</summary>
        Public Enum SnmpVersion
            ''' <summary>
            ''' Each value is the SNMP version field on the wire (0 for v1, 1 for v2c, 3 for v3),
            ''' and it is passed on as the message version unchanged.
            ''' </summary>
            Version1 = 0
            SnmpV1 = 0
            SNMPv1_v2 = 0
            Version2c = 1
            SnmpV2C = 1
            Ver2 = 1
            Version3 = 3
            SnmpV3 = 3
            V3 = 3
        End Enum

        ''' <summary>
        ''' The BER tags of the SNMP value types (several spellings each). Double and Variable are
        ''' not wire types: monitoring items use them for a continuous menu variable read as a
        ''' scaled number and for an item not yet resolved to an OID.
        ''' </summary>
        Public Enum SnmpValueType
            ''' <summary>
            ''' Aliases share a value, so a Case on any spelling matches them all. 0x40-0x46 are the
            ''' application tags, and 0x80-0x82 the context tags of the v2 exception values.
            ''' </summary>
            [Integer] = &H2
            Integer32 = &H2
            IntegerValue = &H2
            OctetString = &H4
            OCTET_STRING = &H4
            AsciiString = &H4
            Null = &H5
            ObjectIdentifier = &H6
            IpAddress = &H40
            Counter32 = &H41
            Gauge32 = &H42
            TimeTicks = &H43
            Opaque = &H44
            Counter64 = &H46
            NoSuchObject = &H80
            NoSuchInstance = &H81
            EndOfMibView = &H82
            ''' <summary>
            ''' Double and Variable lie above 0xFF, so they never equal a tag read from the wire,
            ''' and NewPdu refuses to send them.
            ''' </summary>
            [Double] = &H100
            Variable = &H101
        End Enum

        ''' <summary>
        ''' UsmSession uses HMAC-MD5 for MD5 and HMAC-SHA1 for any other value, and None turns
        ''' authentication off.
        ''' </summary>
        Public Enum AuthorizationProtocol
            None = 0
            MD5 = 1
            SHA = 2
        End Enum

        ''' <summary>
        ''' Privacy applies only when authentication is also on. DES selects CBC-DES, and any other
        ''' non-None value selects AES-128 CFB.
        ''' </summary>
        Public Enum PrivacyProtocol
            None = 0
            DES = 1
            AES = 2
        End Enum

        Public Class SnmpVariable
            ''' <summary>Long for the integer types, String for OCTET STRING, IpAddress and OIDs, Byte() for Opaque.</summary>
            Public Property Value As Object
            Public Property ValueType As SnmpValueType
        End Class
#End Region

        ''' <summary>
        ''' Shared by all instances and seeded at random between 1 and 999999. NewPdu advances it
        ''' with Interlocked.Increment, so concurrent requests get distinct IDs.
        ''' </summary>
        Private Shared _RequestId As Integer = New Random().Next(1, 1000000)

        Public Shared Function ValueTypeToString(ByVal type As SnmpValueType) As String
            Select Case type
                Case SnmpValueType.Integer : Return "INTEGER"
                Case SnmpValueType.OctetString : Return "OCTET STRING"
                Case SnmpValueType.Null : Return "NULL"
                Case SnmpValueType.ObjectIdentifier : Return "OBJECT IDENTIFIER"
                Case SnmpValueType.NoSuchObject : Return "noSuchObject"
                Case SnmpValueType.NoSuchInstance : Return "noSuchInstance"
                Case SnmpValueType.EndOfMibView : Return "endOfMibView"
                ' Names outside the cases fall back to Enum.ToString, which for an aliased value
                ' returns one of its spellings.
                Case Else : Return type.ToString
            End Select
        End Function

#Region "Requests"
        ''' <summary>SNMP v1/v2c GET. retry: one more attempt after a timeout. timeout in ms.</summary>
        Public Function [Get](ByVal version As SnmpVersion, ByVal community As String, ByVal oid As String, ByVal ip As String, ByVal port As Integer, ByVal retry As Boolean, ByVal timeout As Integer) As SnmpVariable
            Return Request(version, community, Nothing, NewPdu(PduType.GetRequest, oid, Nothing, SnmpValueType.Null), ip, port, retry, timeout)
        End Function

        ''' <summary>SNMP v1/v2c SET of value as the given type; returns the variable the agent answers.</summary>
        Public Function [Set](ByVal version As SnmpVersion, ByVal community As String, ByVal oid As String, ByVal value As Object, ByVal type As SnmpValueType, ByVal ip As String, ByVal port As Integer, ByVal retry As Boolean, ByVal timeout As Integer) As SnmpVariable
            Return Request(version, community, Nothing, NewPdu(PduType.SetRequest, oid, value, type), ip, port, retry, timeout)
        End Function

        ''' <summary>SNMP v3 GET as the given USM user.</summary>
        Public Function GetV3(ByVal oid As String, ByVal ip As String, ByVal user As String, ByVal auth As AuthorizationProtocol, ByVal authPhrase As String,
                              ByVal priv As PrivacyProtocol, ByVal privPhrase As String, ByVal port As Integer, ByVal retry As Boolean, ByVal timeout As Integer) As SnmpVariable
            Dim usm As New UsmSession With {.UserName = user, .Auth = auth, .AuthPhrase = authPhrase, .Priv = priv, .PrivPhrase = privPhrase}
            Return Request(SnmpVersion.V3, Nothing, usm, NewPdu(PduType.GetRequest, oid, Nothing, SnmpValueType.Null), ip, port, retry, timeout)
        End Function

        ''' <summary>SNMP v3 SET as the given USM user.</summary>
        Public Function SetV3(ByVal oid As String, ByVal value As Object, ByVal type As SnmpValueType, ByVal ip As String, ByVal user As String, ByVal auth As AuthorizationProtocol, ByVal authPhrase As String,
                              ByVal priv As PrivacyProtocol, ByVal privPhrase As String, ByVal port As Integer, ByVal retry As Boolean, ByVal timeout As Integer) As SnmpVariable
            Dim usm As New UsmSession With {.UserName = user, .Auth = auth, .AuthPhrase = authPhrase, .Priv = priv, .PrivPhrase = privPhrase}
            Return Request(SnmpVersion.V3, Nothing, usm, NewPdu(PduType.SetRequest, oid, value, type), ip, port, retry, timeout)
        End Function

        Private Function NewPdu(ByVal type As PduType, ByVal oid As String, ByVal value As Object, ByVal valueType As SnmpValueType) As SnmpPdu
            Dim tlv() As Byte
            Select Case valueType
                Case SnmpValueType.Integer
                    ' Each case builds a complete TLV. Integer uses the universal INTEGER tag, and
                    ' value must convert with CLng.
                    tlv = Ber.EncodeInteger(CLng(value))
                Case SnmpValueType.OctetString, SnmpValueType.Opaque
                    ' A Byte() is sent as is, and anything else as the UTF-8 bytes of its string
                    ' form.
                    tlv = Ber.Tlv(CByte(valueType), If(TypeOf value Is Byte(), DirectCast(value, Byte()), Encoding.UTF8.GetBytes(CStr(value))))
                Case SnmpValueType.IpAddress
                    ' IPAddress.Parse must succeed, and an IPv4 address gives 4 content bytes.
                    tlv = Ber.Tlv(CByte(valueType), IPAddress.Parse(CStr(value)).GetAddressBytes)
                Case SnmpValueType.Counter32, SnmpValueType.Gauge32, SnmpValueType.TimeTicks, SnmpValueType.Counter64
                    tlv = Ber.EncodeUnsigned(CULng(value), CByte(valueType))
                Case SnmpValueType.ObjectIdentifier
                    tlv = Ber.EncodeOid(CStr(value))
                Case SnmpValueType.Null
                    tlv = Ber.Tlv(Ber.TagNull, New Byte() {})
                Case Else
                    ' Exception values, Double and Variable end up here.
                    Throw New ArgumentException("SNMP cannot send a value of type " & ValueTypeToString(valueType) & ".")
            End Select
            Dim tag As Byte
            ' The encoded TLV is read back to split it into the tag and the contents, which
            ' SnmpPdu keeps in separate fields.
            Dim contents() As Byte = New BerReader(tlv).ReadAny(tag)
            Return New SnmpPdu With {.Type = type, .RequestId = Threading.Interlocked.Increment(_RequestId), .Oid = oid, .ValueTag = tag, .Value = contents}
        End Function

        Private Function Request(ByVal version As SnmpVersion, ByVal community As String, ByVal usm As UsmSession, ByVal pdu As SnmpPdu,
                                 ByVal ip As String, ByVal port As Integer, ByVal retry As Boolean, ByVal timeout As Integer) As SnmpVariable
            Using udp As New UdpClient(ip, port)
                ' Socket.ReceiveTimeout treats 0 as no timeout, so values below 1 are raised to 1
                ' ms to keep every wait bounded.
                udp.Client.ReceiveTimeout = Math.Max(timeout, 1)
                Dim answer As SnmpPdu
                If usm Is Nothing Then
                    answer = Exchange(udp, CommunityMessage.Encode(version, community, pdu), pdu.RequestId, Function(d) CommunityMessage.Decode(d), retry, ip, port)
                Else
                    ' Discovery first: the agent's Report carries its engine ID, boots and time.
                    Dim probe As SnmpPdu = NewPdu(PduType.GetRequest, "1.3.6.1.2.1.1.1.0", Nothing, SnmpValueType.Null)
                    ' The probe asks for sysDescr.0. Its Report answer carries no data the caller
                    ' uses; it is decoded only so that usm stores the engine ID, boots and time.
                    Dim report As SnmpPdu = Exchange(udp, usm.Encode(probe.RequestId, probe), probe.RequestId, Function(d) usm.Decode(d), retry, ip, port)
                    ' An agent that answers without an engine ID leaves EngineId empty, which
                    ' would make the next Encode another discovery, so the request stops here.
                    If usm.EngineId.Length = 0 Then Throw New Exception("SNMP v3 engine discovery failed at " & ip & ":" & port & ".")
                    ' The real request reuses the same UDP client and session, so its keys are
                    ' localized to the discovered engine ID and its time fields are the agent's.
                    answer = Exchange(udp, usm.Encode(pdu.RequestId, pdu), pdu.RequestId, Function(d) usm.Decode(d), retry, ip, port)
                End If
                Return ToVariable(answer)
            End Using
        End Function

        ''' <summary>Sends a request and waits for the reply with its request ID (twice when retry is set).</summary>
        Private Function Exchange(ByVal udp As UdpClient, ByVal message() As Byte, ByVal requestId As Integer, ByVal decode As Func(Of Byte(), SnmpPdu),
                                  ByVal retry As Boolean, ByVal ip As String, ByVal port As Integer) As SnmpPdu
            ' Each attempt resends the message and then keeps receiving until one receive times
            ' out. retry gives two attempts; otherwise there is one.
            For attempt As Integer = 1 To If(retry, 2, 1)
                udp.Send(message, message.Length)
                Do
                    Dim from As IPEndPoint = Nothing
                    Dim data() As Byte
                    Try
                        data = udp.Receive(from)
                    Catch ex As SocketException When ex.SocketErrorCode = SocketError.TimedOut
                        ' A timeout ends this attempt, while other socket errors propagate to the
                        ' caller.
                        Exit Do
                    End Try
                    Dim pdu As SnmpPdu
                    Try
                        pdu = decode(data)
                    Catch ex As FormatException
                        ' Datagrams that fail to parse as BER are skipped, and the wait starts
                        ' again with a fresh timeout.
                        Continue Do
                    End Try
                    ' Replies for another request ID are ignored, but a Report is returned
                    ' whatever its ID, which is how discovery answers and USM refusals reach the
                    ' caller.
                    If pdu.RequestId = requestId OrElse pdu.Type = PduType.Report Then Return pdu
                Loop
            Next
            Throw New TimeoutException("Timeout: no SNMP answer from " & ip & ":" & port & ".")
        End Function

        Private Function ToVariable(ByVal pdu As SnmpPdu) As SnmpVariable
            If pdu.Type = PduType.Report Then
                ' usmStats counters: 1 unsupported level, 2 not in time window, 3 unknown user, 4 unknown engine, 5 wrong digest, 6 decryption error.
                Dim reasons() As String = {"", "unsupported security level", "not in time window", "unknown user name", "unknown engine ID", "wrong digest (authentication failed)", "decryption error"}
                Dim reason As String = pdu.Oid
                If pdu.Oid IsNot Nothing AndAlso pdu.Oid.StartsWith("1.3.6.1.6.3.15.1.1.") Then
                    ' Substring(19) drops the 19-character prefix and Val reads the leading
                    ' number, so 1.3.6.1.6.3.15.1.1.3.0 gives 3, "unknown user name". Any other
                    ' OID is reported as it is.
                    Dim n As Integer = Val(pdu.Oid.Substring(19))
                    If n > 0 AndAlso n < reasons.Length Then reason = reasons(n)
                End If
                Throw New Exception("SNMP v3 request refused: " & reason & ".")
            End If
            If pdu.ErrorStatus <> ErrorStatus.noError Then
                ' A nonzero error-status throws with the status name and number, for example
                ' noSuchName (2) in a v1 reply.
                Throw New Exception("SNMP error " & pdu.ErrorStatus.ToString & " (" & CInt(pdu.ErrorStatus) & ") for " & pdu.Oid & ".")
            End If
            ' The tag byte maps straight onto SnmpValueType, so tags without a case fall to Case
            ' Else and return the raw contents bytes.
            Dim v As New SnmpVariable With {.ValueType = CType(pdu.ValueTag, SnmpValueType)}
            Select Case v.ValueType
                Case SnmpValueType.Integer
                    v.Value = Ber.DecodeInteger(pdu.Value)
                Case SnmpValueType.OctetString
                    v.Value = Encoding.UTF8.GetString(pdu.Value)
                Case SnmpValueType.IpAddress
                    v.Value = New IPAddress(pdu.Value).ToString
                Case SnmpValueType.ObjectIdentifier
                    v.Value = Ber.DecodeOid(pdu.Value)
                Case SnmpValueType.Counter32, SnmpValueType.Gauge32, SnmpValueType.TimeTicks
                    ' These fit in 32 bits and widen to Long. Counter64 stays ULong because it can
                    ' exceed Long.MaxValue.
                    v.Value = CLng(Ber.DecodeUnsigned(pdu.Value))
                Case SnmpValueType.Counter64
                    v.Value = Ber.DecodeUnsigned(pdu.Value)
                Case SnmpValueType.NoSuchObject, SnmpValueType.NoSuchInstance, SnmpValueType.EndOfMibView
                    ' noSuchObject, noSuchInstance and endOfMibView come back in the value field
                    ' while error-status stays noError, so they are turned into exceptions here.
                    Throw New Exception("SNMP " & ValueTypeToString(v.ValueType) & " for " & pdu.Oid & ".")
                Case SnmpValueType.Null
                    v.Value = Nothing
                Case Else
                    v.Value = pdu.Value
            End Select
            Return v
        End Function
#End Region

    End Class

End Namespace
