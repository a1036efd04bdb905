' Groups the non-EMP ways to a frame: FTP, Telnet and SNMP access, plus the frame's /etc/passwd
' users. The constructor ties SNMP and users to the parent Mainframe and points the primary FTP
' and Telnet sessions at the parent's address. SnmpAccess reads the parent's IpAddress and Timeout
' on each call. UserCollection moves the passwd file through the parent's DownloadFile and
' UploadData, which choose EMP or FTP.
Imports MyClasses.CommunicationProtocols.SnmpManager

Namespace Global.MyClasses

    Partial Public Class Mainframe

        ''' <summary>
        ''' The ways to a frame that does not speak EMP: FTP, Telnet and SNMP sessions, and the
        ''' frame's users in /etc/passwd.
        ''' </summary>
        Public Class Compatibility

            Private _Parent As Mainframe

            Public ReadOnly Property FTP As New FtpAccess
            Public ReadOnly Property Telnet As New TelnetAccess
            Public ReadOnly Property SNMP As SnmpAccess
            Public ReadOnly Property Users As UserCollection

            Friend Sub New(ByVal Parent As Mainframe)
                _Parent = Parent
                ' These backing fields of the read-only properties are set here because they need
                ' Parent. FTP and Telnet come from their initializers, which run before this body,
                ' so SetHost below can already reach their PrimarySession.
                _SNMP = New SnmpAccess(Parent)
                _Users = New UserCollection(Parent)
                SetHost(Parent.IpAddress)
            End Sub

            ''' <summary>
            ''' Only the two primary sessions are changed. SNMP needs no host because it reads the
            ''' parent's address per call, and sessions already opened by OpenNewSession keep their
            ''' old host.
            ''' </summary>
            Friend Sub SetHost(ByVal Host As String)
                FTP.PrimarySession.Host = Host
                Telnet.PrimarySession.Host = Host
            End Sub

            Public Class FtpSession
                Inherits CommunicationProtocols.FtpClient.FtpClient
            End Class

            Public Class TelnetSession
                Inherits Global.Telnet.TelnetClient
            End Class

            Public Class FtpAccess
                Public ReadOnly Property PrimarySession As New FtpSession

                ''' <summary>The same port as PrimarySession.ControlPort.</summary>
                Public Property Port As UShort
                    Get
                        Return PrimarySession.ControlPort
                    End Get
                    Set(value As UShort)
                        PrimarySession.ControlPort = value
                    End Set
                End Property
            End Class

            Public Class TelnetAccess
                Public ReadOnly Property PrimarySession As New TelnetSession

                ''' <summary>The same port as PrimarySession.Port.</summary>
                Public Property Port As UShort
                    Get
                        Return PrimarySession.Port
                    End Get
                    Set(value As UShort)
                        PrimarySession.Port = value
                    End Set
                End Property

                ''' <summary>A further logged-in session to the same frame.</summary>
                Public Function OpenNewSession(ByVal User As String, ByVal Password As String) As TelnetSession
                    ' The host and port are copied from the primary session at this moment, but
                    ' not its credentials. The caller owns the returned session and its
                    ' connection.
                    Dim Session As New TelnetSession With {.Host = PrimarySession.Host, .Port = PrimarySession.Port}
                    Session.Connect(User, Password)
                    Return Session
                End Function
            End Class

            Public Class SnmpAccess
                Private _Parent As Mainframe

                Public Property Port As UShort = 161
                Public Property ReadCommunity As String = "public"
                Public Property WriteCommunity As String = "private"
                Public ReadOnly Property Manager As New Manager

                Friend Sub New(ByVal Parent As Mainframe)
                    _Parent = Parent
                End Sub

                ''' <summary>The value of the variable at OID ...19222.1.node.part; throws when the frame does not answer.</summary>
                Public Function [Get](ByVal Node As Integer, ByVal Part As Integer, ByVal Retry As Boolean) As String
                    ' Always SNMP version 2 with ReadCommunity. For example, Node 3 and Part 5 ask
                    ' for VariablesOid & ".3.5". The address and timeout come from the parent at
                    ' each call.
                    Return CStr(Manager.Get(Manager.SnmpVersion.Ver2, ReadCommunity, VariablesOid & "." & Node & "." & Part, _Parent.IpAddress, Port, Retry, _Parent.Timeout).Value)
                End Function
            End Class

            ''' <summary>A line of /etc/passwd: name:crypt:uid:gid:gecos:home:shell.</summary>
            Public Class User
                Public Property Username As String
                Public Property CryptedPassword As String
                Public Property Uid As Integer
                Public Property Gid As Integer
                Public Property Gecos As String
                Public Property Home As String
                Public Property Shell As String

                Public Sub New(ByVal Username As String, ByVal CryptedPassword As String, ByVal Uid As Integer, ByVal Gid As Integer, ByVal Gecos As String, ByVal Home As String, ByVal Shell As String)
                    Me.Username = Username
                    Me.CryptedPassword = CryptedPassword
                    Me.Uid = Uid
                    Me.Gid = Gid
                    Me.Gecos = Gecos
                    Me.Home = Home
                    Me.Shell = Shell
                End Sub

                Public Overrides Function ToString() As String
                    ' Rebuilds the passwd line in field order. Upload joins these strings, so what
                    ' is written is exactly this format.
                    Return String.Join(":", Username, CryptedPassword, Uid, Gid, Gecos, Home, Shell)
                End Function
            End Class

            ''' <summary>The frame's /etc/passwd, read and written with the frame's file calls.</summary>
            Public Class UserCollection
                Inherits List(Of User)

                Public Const PasswdPath As String = "/etc/passwd"
                Private _Parent As Mainframe

                Friend Sub New(ByVal Parent As Mainframe)
                    _Parent = Parent
                End Sub

                ''' <summary>Nothing when no user has the name.</summary>
                Public Function User(ByVal Username As String) As User
                    ' Find returns the first match, or Nothing since User is a class.
                    Return Find(Function(u) u.Username = Username)
                End Function

                Public Overloads Sub Remove(ByVal Username As String)
                    ' Removes every user with that name, duplicates included; an unknown name
                    ' changes nothing.
                    RemoveAll(Function(u) u.Username = Username)
                End Sub

                ''' <summary>The lowest uid above those of the group's users (gid + 1 when it has none).</summary>
                Public Function GetFirstFreeUid(ByVal Gid As Integer) As Integer
                    ' Any user's uid blocks a value, not only the group's, and the search stops at
                    ' the first gap. For Gid 100 with uids 101 and 103 taken, the result is 102.
                    Dim Uid As Integer = Gid + 1
                    Do While Exists(Function(u) u.Uid = Uid)
                        Uid += 1
                    Loop
                    Return Uid
                End Function

                Public Sub Download()
                    Dim List As New List(Of User)
                    ' Splitting on LF drops empty lines, and TrimEnd removes the CR of CRLF files.
                    ' A line with fewer than 7 fields is skipped, while a non-numeric uid or gid
                    ' makes CInt throw.
                    For Each Line As String In Text.Encoding.UTF8.GetString(_Parent.DownloadFile(PasswdPath)).Split(New Char() {vbLf}, StringSplitOptions.RemoveEmptyEntries)
                        Dim f As String() = Line.TrimEnd(vbCr).Split(":"c)
                        If f.Length >= 7 Then List.Add(New User(f(0), f(1), CInt(f(2)), CInt(f(3)), f(4), f(5), f(6)))
                    Next
                    ' The list is replaced only after the whole file has parsed, so a throw above
                    ' leaves the current users untouched.
                    Clear()
                    AddRange(List)
                End Sub

                Public Sub Upload()
                    ' Writes the whole file, one line per user joined by LF with a trailing LF.
                    ' Lines skipped by Download are therefore gone from the frame after an upload.
                    _Parent.UploadData(Text.Encoding.UTF8.GetBytes(String.Join(vbLf, Me) & vbLf), PasswdPath, Nothing)
                End Sub
            End Class
        End Class

    End Class

End Namespace
