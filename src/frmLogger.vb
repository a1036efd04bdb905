''' <summary>
''' Window of the logger, which captures equipment values over time; the caller initialises
''' LoggerPanel1 with the project's sites before showing it.
''' </summary>
Public Class frmLogger

End Class
