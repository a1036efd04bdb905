Namespace Global.MyClasses.CommunicationProtocols

    ''' <summary>A Telnet session opened and closed in one place (the frame dialog's connection test).</summary>
    Public Class Telnet
        Inherits Global.Telnet.TelnetClient
        Implements IDisposable

        ''' <summary>Connects to host:port and logs in.</summary>
        Public Sub Open(ByVal user As String, ByVal password As String, ByVal host As String, ByVal port As UShort)
            Me.Host = host
            Me.Port = port
            Connect(user, password)
        End Sub

        Public Sub Close()
            Disconnect()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Disconnect()
        End Sub

    End Class

End Namespace
