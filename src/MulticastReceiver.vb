' Receives UDP datagrams sent to one multicast group and port on the IPv4 addresses of every up
' Ethernet interface and every loopback interface, using one socket and one background thread per
' address. Start collects the addresses, sets the shared _Enabled flag and launches ReceiverLoop
' for each. Each loop binds, joins the group, splits every datagram into checksum-verified
' sentences and raises DataReceived on its own thread. Any receive failure clears _Enabled, which
' ends every loop after its next datagram. Stop closes the sockets and raises Stopped. Port and
' MulticastGroup must be set before Start.
Imports System.Net
Imports System.Net.Sockets
Imports System.Net.NetworkInformation
Imports System.Text
Imports System.Threading
Imports System.Globalization

Public Class MulticastReceiver

#Region "Variables"
    ''' <summary>
    ''' Parallel arrays: entry i of ReceiverThreads serves the socket at entry i of Sockets. Both
    ''' are filled from the same address list, in the same order as ListenedAddresses.
    ''' </summary>
    Private ReceiverThreads() As Thread = Array.CreateInstance(GetType(Thread), 0)
    Private Sockets() As Socket = Array.CreateInstance(GetType(Socket), 0)

#End Region

#Region "Properties"

    Private _Port As Integer
    Public Property Port As Integer
        Get
            Return _Port
        End Get
        Set(value As Integer)
            _Port = value
        End Set
    End Property

    Private _MulticastGroup As String = ""
    Public Property MulticastGroup As String
        Get
            Return _MulticastGroup
        End Get
        Set(value As String)
            _MulticastGroup = value
        End Set
    End Property

    ''' <summary>
    ''' Shared by all receiver threads: each loop keeps running only while this is True, and a
    ''' failure on any thread sets it False for all of them.
    ''' </summary>
    Private _Enabled As Boolean = False
    Public ReadOnly Property Enabled As Boolean
        Get
            Return _Enabled
        End Get
    End Property

    Private _ListendedAddresses() As IPAddress = Array.CreateInstance(GetType(IPAddress), 0)
    ''' <summary>
    ''' Gets the list of addresses on which the receiver is listening.
    ''' </summary>
    Public ReadOnly Property ListenedAddresses As IPAddress()
        Get
            Return _ListendedAddresses
        End Get
    End Property

    ''' <summary>
    ''' Counts subscribers by reflection. It walks the non-public fields, takes the first one
    ''' holding a non-null delegate and returns that delegate's invocation-list length; fields such
    ''' as _Port never cast to a delegate. When the Events property cannot be found, its lookup
    ''' throws, and the exception is swallowed so the field's own delegate is kept. With no
    ''' subscribers it returns 0.
    ''' </summary>
    Public ReadOnly Property ListenerCount As Integer
        Get
            Dim Listeners As Integer
            For Each EventField In Me.GetType().GetFields(Reflection.BindingFlags.Instance + Reflection.BindingFlags.Static + Reflection.BindingFlags.NonPublic)
                Dim MulticastDelegate As [Delegate] = TryCast(EventField.GetValue(Me), [Delegate])
                If MulticastDelegate IsNot Nothing Then
                    For Each EventHandler In MulticastDelegate.GetInvocationList
                    Next
                End If

                Try
                    MulticastDelegate = CType(Me.GetType().GetProperty("Events", Reflection.BindingFlags.Instance + Reflection.BindingFlags.NonPublic + Reflection.BindingFlags.FlattenHierarchy).GetValue(Me, Nothing), ComponentModel.EventHandlerList).Item(EventField.GetValue(Me))
                Catch Ex As Exception

                End Try

                If MulticastDelegate IsNot Nothing Then
                    Listeners = MulticastDelegate.GetInvocationList.Length
                    Exit For
                End If
            Next
            Return Listeners
        End Get
    End Property

#End Region

#Region "Functions"

    Public Sub Start()
        Dim ListeningInterfaces As New List(Of IPAddress)
        ' IPAddress.Parse throws on an empty or malformed MulticastGroup before any socket is
        ' created or _Enabled changes.
        Dim Multicast As IPAddress = IPAddress.Parse(_MulticastGroup)
        For Each NetInterface As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces

            ' Ethernet interfaces count only when up, loopback interfaces count whatever their
            ' status, and every other interface type is skipped. Only IPv4 addresses are kept, so
            ' an interface with several of them gets one receiver each.
            If (NetInterface.NetworkInterfaceType = NetworkInterfaceType.Ethernet AndAlso NetInterface.OperationalStatus = OperationalStatus.Up) OrElse NetInterface.NetworkInterfaceType = NetworkInterfaceType.Loopback Then
                Dim IPProperties As IPInterfaceProperties = NetInterface.GetIPProperties
                For Each UnicastIP As UnicastIPAddressInformation In IPProperties.UnicastAddresses
                    If UnicastIP.Address.AddressFamily = AddressFamily.InterNetwork Then
                        ListeningInterfaces.Add(UnicastIP.Address)
                    End If
                Next
            End If
        Next
        Array.Resize(ReceiverThreads, ListeningInterfaces.Count)
        Array.Resize(Sockets, ListeningInterfaces.Count)
        ' Set before the threads start, so each loop's While test sees True after its first
        ' datagram.
        _Enabled = True
        For i As Integer = 0 To ListeningInterfaces.Count - 1
            Sockets(i) = New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
            ReceiverThreads(i) = New Thread(AddressOf ReceiverLoop)
            ReceiverThreads(i).IsBackground = True
            ReceiverThreads(i).Start(New ReceiverLoopParameter(Sockets(i), ListeningInterfaces(i), Multicast, _Port))
        Next
        _ListendedAddresses = ListeningInterfaces.ToArray
    End Sub

    Public Sub [Stop]()
        ' Stop does nothing unless ListenerCount is 0 or 1, so with several subscribers the
        ' receiver keeps running.
        If ListenerCount <= 1 Then
            _Enabled = False
            For i As Integer = 0 To ReceiverThreads.Length - 1
                Try
                    ' Any exception from Abort is ignored, so the socket below is still closed and
                    ' cleared.
                    ReceiverThreads(i).Abort()
                Catch ex As Exception

                End Try

                If Sockets(i) IsNot Nothing Then
                    If Sockets(i).Connected Then
                        Sockets(i).Disconnect(True)
                    End If
                    Sockets(i).Close()
                    ' Clearing the entry makes a repeated Stop skip a socket that is already
                    ' closed.
                    Sockets(i) = Nothing
                End If

            Next
            ' Stopped is raised on the thread that called Stop, not on a receiver thread.
            RaiseEvent Stopped()
        End If
    End Sub

#End Region

#Region "Receiver"

    ''' <summary>
    ''' Bundles what one receiver thread needs, so it can be passed as the single argument of
    ''' Thread.Start.
    ''' </summary>
    Private Structure ReceiverLoopParameter
        Public Socket As Socket
        Public LocalAddress As IPAddress
        Public MulticastAddress As IPAddress
        Public Port As Integer

        Public Sub New(ByVal Socket As Socket, ByVal LocalAddress As IPAddress, ByVal MulticastAddress As IPAddress, ByVal Port As Integer)
            Me.Socket = Socket
            Me.LocalAddress = LocalAddress
            Me.MulticastAddress = MulticastAddress
            Me.Port = Port
        End Sub
    End Structure

    Private Sub ReceiverLoop(ByVal Parameter As ReceiverLoopParameter)
        Dim Socket As Socket = Parameter.Socket
        ' Linux hands a group's datagrams only to sockets bound to the port on any address.
        Dim EndPoint As New IPEndPoint(If(Environment.OSVersion.Platform = PlatformID.Unix, IPAddress.Any, Parameter.LocalAddress), Parameter.Port)
        ' ReuseAddress has to be set before Bind so that the several sockets Start creates can all
        ' bind the same port, which on Unix is the same any-address endpoint each time.
        Socket.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)

        Try
            Socket.Bind(EndPoint)
        Catch ex As Exception
            ' A SocketException with error code 10048 ends only this thread, and the other
            ' receivers go on. Any other bind failure disables the receiver and ends this thread.
            If Not (TypeOf ex Is System.Net.Sockets.SocketException) OrElse CType(ex, Net.Sockets.SocketException).ErrorCode <> 10048 Then
                RaiseEvent ErrorOccurred(ex)
                _Enabled = False
            End If
            Exit Sub
        End Try

        Try
            ' Joins the group on the interface that owns LocalAddress; a failure here disables
            ' every receiver.
            Socket.SetSocketOption(SocketOptionLevel.IP, SocketOptionName.AddMembership, New MulticastOption(Parameter.MulticastAddress, Parameter.LocalAddress))
        Catch ex As Exception
            RaiseEvent ErrorOccurred(ex)
            _Enabled = False
            Exit Sub
        End Try

        ' The buffer holds 256 bytes. It is zeroed before each receive because parsing stops at
        ' the first zero byte, which marks where the received data ends.
        Dim Buffer As Byte() = New Byte(255) {}

        Dim SentencesStarts As String() = Array.CreateInstance(GetType(String), 0)
        Dim Index As Integer = 0
        Dim CheckSum As Byte
        Dim SentenceStarted As Boolean = False
        Dim StartIndex As Integer
        Dim DesiredCheckSum As Byte

        Dim RemoteEndPoint As New IPEndPoint(IPAddress.Any, 0)

        ' Parsing rules: byte 36 opens a sentence and resets the XOR checksum, and byte 42 closes
        ' it, followed by two hex digits. Every other byte seen while a sentence is open is XORed
        ' into the checksum. Example: with the start byte at 0, payload at 1 and 2 and the end
        ' byte at 3, Index moves to 4 and the kept text is 4 - 1 - 1 = 2 bytes long.
        Do

            Try
                Array.Clear(Buffer, 0, Buffer.Length)
                Socket.ReceiveFrom(Buffer, RemoteEndPoint)
                Array.Resize(SentencesStarts, 0)
                Index = 0
                SentenceStarted = False
                Do Until Index >= Buffer.Length OrElse Buffer(Index) = 0

                    If Buffer(Index) = 36 Then
                        CheckSum = 0
                        StartIndex = Index + 1
                        SentenceStarted = True
                    ElseIf Buffer(Index) = 42 Then
                        Index += 1

                        ' The digits are read only when at least one more byte follows them in the
                        ' buffer. Otherwise the end byte is passed over and the sentence stays
                        ' open.
                        If Buffer.Length > Index + 2 Then
                            ' Example: for payload bytes 0x41 and 0x42 the checksum is 0x03, so
                            ' the digits must read "03". Non-hex digits count as a mismatch.
                            If Byte.TryParse(Encoding.ASCII.GetString(Buffer, Index, 2), NumberStyles.AllowHexSpecifier, CultureInfo.InvariantCulture, DesiredCheckSum) AndAlso DesiredCheckSum = CheckSum Then
                                Array.Resize(SentencesStarts, SentencesStarts.Length + 1)
                                SentencesStarts(SentencesStarts.Length - 1) = Encoding.ASCII.GetString(Buffer, StartIndex, Index - 1 - StartIndex)
                            End If

                            ' A sentence whose checksum does not match is dropped silently. Either
                            ' way, the next sentence needs a new start byte.
                            SentenceStarted = False
                        End If
                    Else
                        If SentenceStarted Then
                            CheckSum = CheckSum Xor Buffer(Index)
                        End If

                    End If
                    Index += 1

                Loop
                ' Raised once per datagram on this receiver thread, even when no sentence passed.
                ' Handlers that touch UI controls must marshal to the UI thread themselves.
                OnDataReceived(RemoteEndPoint, SentencesStarts)
            Catch ex As Exception
                ' Any failure while receiving or parsing ends this loop. Clearing the shared flag
                ' also ends the other loops, each once it receives its next datagram.
                RaiseEvent ErrorOccurred(ex)
                _Enabled = False
            End Try

        Loop While _Enabled

    End Sub

    Private Sub OnDataReceived(ByVal RemoteEndPoint As IPEndPoint, ByVal Sentences As String())
        RaiseEvent DataReceived(RemoteEndPoint, Sentences)
    End Sub

#End Region

#Region "Events"

    Public Event DataReceived(ByVal RemoteEndPoint As IPEndPoint, ByVal Sentences As String())
    Public Event ErrorOccurred(ByVal ex As Exception)
    Public Event Stopped()

#End Region

End Class
