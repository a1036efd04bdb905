''' <summary>
''' The program options: the defaults new equipment takes (offline as alarm, failed requests) and
''' the managers' refresh interval. The caller applies and saves them after OK.
''' </summary>
Public Class dlgMstOptions

End Class
