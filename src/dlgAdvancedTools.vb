''' <summary>
''' Advanced options behind the Tools password; the caller reads the two check boxes after OK.
''' </summary>
Public Class dlgAdvancedTools

End Class
