''' <summary>
''' Asks whether to open the terminal over SSH or Telnet while the frame type is not known yet.
''' </summary>
Public Class dlgShellTerminal

End Class
