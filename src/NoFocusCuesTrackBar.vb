''' <summary>
''' A trackbar that, after the base focus handling runs, sends its own window a fixed message built
''' from two packed words whenever it gains focus.
''' </summary>
Public Class NoFocusCuesTrackBar
    Inherits System.Windows.Forms.TrackBar
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SendMessage", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
    Public Overloads Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal msg As UInt32, ByVal wParam As Int32, ByVal lParam As Int32) As System.IntPtr
    End Function

    ''' <summary>
    ''' Puts hiWord in the upper 16 bits and keeps only loWord's low 16 bits, so (1, 1) gives
    ''' &amp;H10001.
    ''' </summary>
    Private Function MakeParam(ByVal loWord As Integer, ByVal hiWord As Integer) As Integer
        Return (hiWord << 16) Or (loWord And &HFFFF)
    End Function

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        ' Sent after MyBase.OnGotFocus, so base handling and GotFocus handlers run first.
        SendMessage(Me.Handle, &H128, MakeParam(1, 1), 0)
    End Sub
End Class
