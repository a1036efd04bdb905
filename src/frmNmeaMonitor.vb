''' <summary>
''' Shows the NMEA sentences received over IP; the caller appends to txtData.
''' </summary>
Public Class frmNmeaMonitor

End Class
