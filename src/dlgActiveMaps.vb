''' <summary>
''' The map countries to show; the caller fills ListView1 with the country folders and reads the
''' check marks after OK.
''' </summary>
Public Class dlgActiveMaps

End Class
