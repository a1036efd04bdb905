''' <summary>
''' Short name, source id and channel numbers of a duplicated ATSC service.
''' </summary>
Public Class dlgDuplicatePMTforATSC

End Class
