Imports System.Runtime.InteropServices

''' <summary>
''' Passes a text from a second copy of the program to the running one: PostString sends it to
''' the running window one character per message, then a 0; the window hands each message's
''' LParam to s, which raises StringOK with the whole text at the 0.
''' </summary>
Public Class BuildString

    Public Event StringOK(ByVal Result As String)

    Private _Buffer As New Text.StringBuilder

    <DllImport("user32.dll")> _
    Private Shared Function PostMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Boolean
    End Function

    Public Sub PostString(ByVal hWnd As Integer, ByVal msg As Integer, ByVal wParam As Integer, ByVal text As String)
        For Each c As Char In text & ChrW(0)
            PostMessage(New IntPtr(hWnd), msg, New IntPtr(wParam), New IntPtr(AscW(c)))
        Next
    End Sub

    ''' <summary>Takes one character (a message's LParam); a 0 ends the text.</summary>
    Public Sub s(ByVal lParam As IntPtr)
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
