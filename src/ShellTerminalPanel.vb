' Copies host, port and credentials onto the terminal control, tries to connect, shows any failure
' in a message box, then focuses the terminal.
Imports WalburySoftware

Public Class ShellTerminalPanel

    Public Sub Connect(ByVal IpAddress As String, ByVal Port As UInt16, ByVal Username As String, ByVal Password As String)
        TerminalControl1.Host = IpAddress
        TerminalControl1.Port = Port
        TerminalControl1.UserName = Username
        TerminalControl1.Password = Password

        Try
            TerminalControl1.Connect()
        Catch ex As Exception
            MyControls.CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        ' Runs even after a failed connection, because the exception is caught above rather than
        ' rethrown.
        TerminalControl1.Focus()
    End Sub
End Class
