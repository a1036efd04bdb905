Imports System.Runtime.InteropServices

''' <summary>
''' Passes a text from a second copy of the program to the running one: PostString sends it to
''' the running window one character per message, then a 0; the window hands each message's
''' LParam to AddChar, which raises StringOK with the whole text at the 0.
''' </summary>
Public Class BuildString

    Public Event StringOK(ByVal Result As String)

    Private _Buffer As New Text.StringBuilder

    <DllImport("user32.dll")> _
    Private Shared Function PostMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Boolean
    End Function

    Public Sub PostString(ByVal hWnd As Integer, ByVal msg As Integer, ByVal wParam As Integer, ByVal text As String)
        Try
            For Each c As Char In text & ChrW(0)
                PostMessage(New IntPtr(hWnd), msg, New IntPtr(wParam), New IntPtr(AscW(c)))
            Next
        Catch ex As EntryPointNotFoundException
            ' No user32 messages here (Mono): hWnd is the running copy's loopback port (FindListener).
            Using c As New Net.Sockets.TcpClient("127.0.0.1", hWnd), w As New IO.StreamWriter(c.GetStream)
                w.Write(text)
            End Using
        End Try
    End Sub

    ''' <summary>Where user32 has no window search (Mono), the running copy takes the text on a
    ''' loopback port, written to this file of the application-data folder.</summary>
    Private Shared ReadOnly PortFile As String = IO.Path.Combine(GetAppDataFolder(), "eNMS.port")

    ''' <summary>The loopback port of a running copy that listens, or 0 when none answers.</summary>
    Public Shared Function FindListener() As Integer
        Try
            Dim port As Integer = CInt(IO.File.ReadAllText(PortFile))
            Using c As New Net.Sockets.TcpClient("127.0.0.1", port)
            End Using
            Return port
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>Takes each text sent to a new loopback port and raises StringOK with it on owner's thread.</summary>
    Public Sub Listen(ByVal owner As Control)
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        IO.File.WriteAllText(PortFile, CType(l.LocalEndpoint, Net.IPEndPoint).Port.ToString)
        Dim t As New Threading.Thread(Sub()
                                          Do
                                              Using c = l.AcceptTcpClient(), r As New IO.StreamReader(c.GetStream)
                                                  Dim text As String = r.ReadToEnd
                                                  If text <> "" Then owner.BeginInvoke(Sub() RaiseEvent StringOK(text))
                                              End Using
                                          Loop
                                      End Sub) With {.IsBackground = True}
        t.Start()
    End Sub

    ''' <summary>Takes one character (a message's LParam); a 0 ends the text.</summary>
    Public Sub AddChar(ByVal lParam As IntPtr)
        Dim c As Integer = lParam.ToInt32
        If c = 0 Then
            Dim result As String = _Buffer.ToString
            _Buffer.Clear()
            RaiseEvent StringOK(result)
        Else
            _Buffer.Append(ChrW(c))
        End If
    End Sub

End Class
