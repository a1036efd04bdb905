' Stands in for a frame's SNMP v1/v2c agent (BER over UDP): get, get-next, get-bulk and set on the
' variables of the live menu files. Community "public" reads, "private" reads and writes.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' Answers SNMP requests on a loopback UDP port from a background thread. Start receives each
''' datagram and passes it to Handle. Handle parses it with the BER readers, looks the object
''' identifiers up in the variables Menu.LoadAll returns, and builds the reply with the encoders.
''' Messages that fail to parse are dropped.
''' </summary>
Public Module SnmpAgent

    Private Class Tlv
        Public Tag As Byte
        Public Data() As Byte
    End Class

    Public Sub Start(port As Integer)
        Dim udp As New UdpClient(New IPEndPoint(IPAddress.Loopback, port))
        Dim t As New Thread(Sub()
                                Do
                                    Dim remote As New IPEndPoint(IPAddress.Any, 0)
                                    Dim req() As Byte = udp.Receive(remote)
                                    If Frame.IsDown Then Continue Do
                                    Try
                                        Dim resp() As Byte = Handle(req)
                                        If resp IsNot Nothing Then udp.Send(resp, resp.Length, remote)
                                    Catch ex As Exception
                                        ' A malformed message is dropped, as agents do.
                                    End Try
                                Loop
                            End Sub) With {.IsBackground = True}
        t.Start()
    End Sub

#Region "BER"
    Private Function ReadTlvs(data() As Byte) As List(Of Tlv)
        Dim list As New List(Of Tlv)
        Dim i As Integer = 0
        While i < data.Length
            Dim tag As Byte = data(i) : i += 1
            Dim len As Integer = data(i) : i += 1
            If (len And &H80) <> 0 Then
                Dim n As Integer = len And &H7F
                len = 0
                For k As Integer = 1 To n
                    len = (len << 8) Or data(i) : i += 1
                Next
            End If
            Dim d(len - 1) As Byte
            Array.Copy(data, i, d, 0, len)
            list.Add(New Tlv With {.Tag = tag, .Data = d})
            i += len
        End While
        Return list
    End Function

    Private Function ToLong(d() As Byte) As Long
        Dim v As Long = If(d.Length > 0 AndAlso (d(0) And &H80) <> 0, -1L, 0L)
        For Each b In d
            v = (v << 8) Or b
        Next
        Return v
    End Function

    Private Function DecodeOid(d() As Byte) As Integer()
        Dim r As New List(Of Integer) From {d(0) \ 40, d(0) Mod 40}
        Dim v As Integer = 0
        For i As Integer = 1 To d.Length - 1
            v = (v << 7) Or (d(i) And &H7F)
            If (d(i) And &H80) = 0 Then r.Add(v) : v = 0
        Next
        Return r.ToArray()
    End Function

    Private Function Enc(tag As Byte, content() As Byte) As Byte()
        Dim len As New List(Of Byte)
        If content.Length < &H80 Then
            len.Add(CByte(content.Length))
        Else
            Dim n As Integer = content.Length
            Dim b As New List(Of Byte)
            While n > 0
                b.Insert(0, CByte(n And &HFF)) : n >>= 8
            End While
            len.Add(CByte(&H80 Or b.Count)) : len.AddRange(b)
        End If
        Return New Byte() {tag}.Concat(len).Concat(content).ToArray()
    End Function

    Private Function EncInt(v As Long) As Byte()
        Dim b As New List(Of Byte)
        Do
            b.Insert(0, CByte(v And &HFF))
            v >>= 8
        Loop Until (v = 0 AndAlso (b(0) And &H80) = 0) OrElse (v = -1 AndAlso (b(0) And &H80) <> 0)
        Return Enc(2, b.ToArray())
    End Function

    Private Function EncOid(oid() As Integer) As Byte()
        Dim b As New List(Of Byte) From {CByte(oid(0) * 40 + oid(1))}
        For i As Integer = 2 To oid.Length - 1
            Dim v As Integer = oid(i)
            Dim g As New List(Of Byte) From {CByte(v And &H7F)}
            v >>= 7
            While v > 0
                g.Insert(0, CByte((v And &H7F) Or &H80)) : v >>= 7
            End While
            b.AddRange(g)
        Next
        Return Enc(6, b.ToArray())
    End Function

    Private Function EncVarBind(oid() As Integer, value() As Byte) As Byte()
        Return Enc(&H30, EncOid(oid).Concat(value).ToArray())
    End Function
#End Region

    ''' <summary>Answers one SNMP message, or returns Nothing to drop it (bad version or community).</summary>
    Private Function Handle(req() As Byte) As Byte()
        Dim msg As List(Of Tlv) = ReadTlvs(ReadTlvs(req)(0).Data)
        Dim version As Long = ToLong(msg(0).Data)
        Dim community As String = Encoding.ASCII.GetString(msg(1).Data)
        If version > 1 OrElse (community <> "public" AndAlso community <> "private") Then Return Nothing
        Dim v1 As Boolean = version = 0
        Dim pduTag As Byte = msg(2).Tag
        Dim pdu As List(Of Tlv) = ReadTlvs(msg(2).Data)
        Dim reqId As Long = ToLong(pdu(0).Data)
        Dim oids As New List(Of Integer())
        Dim values As New List(Of Tlv)
        For Each vb In ReadTlvs(pdu(3).Data)
            Dim p As List(Of Tlv) = ReadTlvs(vb.Data)
            oids.Add(DecodeOid(p(0).Data))
            values.Add(p(1))
        Next
        Dim err As Integer = 0, errIndex As Integer = 0
        Dim out As New List(Of Byte())
        Dim all As List(Of MenuVar) = Menu.LoadAll()
        Dim text = Function(mv As MenuVar) Enc(4, Encoding.UTF8.GetBytes(mv.Value))
        Dim nextOf = Function(oid() As Integer) all.FirstOrDefault(Function(x) Menu.Compare(x.Oid, oid) > 0)
        Dim findOf = Function(oid() As Integer) all.FirstOrDefault(Function(x) Menu.Compare(x.Oid, oid) = 0)

        Select Case pduTag
            Case &HA0 ' get
                For i As Integer = 0 To oids.Count - 1
                    Dim mv As MenuVar = findOf(oids(i))
                    If mv IsNot Nothing Then
                        out.Add(EncVarBind(oids(i), text(mv)))
                    ElseIf v1 Then
                        err = 2 : errIndex = i + 1 : Exit For
                    Else
                        out.Add(EncVarBind(oids(i), {&H80, 0}))
                    End If
                Next
            Case &HA1 ' get-next
                For i As Integer = 0 To oids.Count - 1
                    Dim mv As MenuVar = nextOf(oids(i))
                    If mv IsNot Nothing Then
                        out.Add(EncVarBind(mv.Oid, text(mv)))
                    ElseIf v1 Then
                        err = 2 : errIndex = i + 1 : Exit For
                    Else
                        out.Add(EncVarBind(oids(i), {&H82, 0}))
                    End If
                Next
            Case &HA5 ' get-bulk (v2c)
                If v1 Then Return Nothing
                Dim nonRep As Integer = CInt(Math.Max(0, ToLong(pdu(1).Data))), maxRep As Integer = CInt(Math.Max(0, ToLong(pdu(2).Data)))
                ' Bindings are emitted variable by variable, with all repetitions of one before
                ' the next, and a variable stops at its first endOfMibView, whereas RFC 3416
                ' orders a GetBulk answer row by row across the repeating variables.
                For i As Integer = 0 To oids.Count - 1
                    Dim cur() As Integer = oids(i)
                    For r As Integer = 1 To If(i < nonRep, 1, Math.Min(maxRep, 200))
                        Dim mv As MenuVar = nextOf(cur)
                        If mv Is Nothing Then out.Add(EncVarBind(cur, {&H82, 0})) : Exit For
                        out.Add(EncVarBind(mv.Oid, text(mv)))
                        cur = mv.Oid
                    Next
                Next
            Case &HA3 ' set
                If community <> "private" Then
                    err = If(v1, 2, 6) : errIndex = 1
                Else
                    Dim targets As New List(Of MenuVar)
                    For i As Integer = 0 To oids.Count - 1
                        Dim mv As MenuVar = findOf(oids(i))
                        If mv Is Nothing Then err = If(v1, 2, 11) : errIndex = i + 1 : Exit For
                        ' notWritable (17) is sent to v1 managers too, although SNMPv1 defines
                        ' error statuses only up to 5.
                        If mv.IsReadOnly Then err = 17 : errIndex = i + 1 : Exit For
                        If values(i).Tag <> 4 AndAlso values(i).Tag <> 2 Then err = If(v1, 3, 7) : errIndex = i + 1 : Exit For
                        targets.Add(mv)
                    Next
                    If err = 0 Then
                        ' Sets are applied one at a time, so a failure leaves the earlier ones
                        ' already changed, whereas SNMP requires a set to take effect for all
                        ' bindings or none.
                        For i As Integer = 0 To targets.Count - 1
                            Dim s As String = If(values(i).Tag = 2, ToLong(values(i).Data).ToString(), Encoding.UTF8.GetString(values(i).Data))
                            Dim r As Integer = Menu.SetValue(targets(i), s)
                            If r <> 0 Then err = If(v1 AndAlso r = 10, 3, r) : errIndex = i + 1 : Exit For
                        Next
                    End If
                    If err = 0 Then
                        For i As Integer = 0 To oids.Count - 1
                            out.Add(EncVarBind(oids(i), Enc(values(i).Tag, values(i).Data)))
                        Next
                    End If
                End If
            Case Else
                Return Nothing
        End Select

        If err <> 0 Then
            ' An error answer carries the request's own variable bindings.
            out.Clear()
            For i As Integer = 0 To oids.Count - 1
                out.Add(EncVarBind(oids(i), Enc(values(i).Tag, values(i).Data)))
            Next
        End If
        Dim respPdu() As Byte = Enc(&HA2, EncInt(reqId).Concat(EncInt(err)).Concat(EncInt(errIndex)).Concat(Enc(&H30, out.SelectMany(Function(b) b).ToArray())).ToArray())
        Return Enc(&H30, EncInt(version).Concat(Enc(4, msg(1).Data)).Concat(respPdu).ToArray())
    End Function

End Module
