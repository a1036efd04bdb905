''' <summary>
''' Form class whose body here declares no members or handlers.
''' </summary>
Public Class Form1

End Class
