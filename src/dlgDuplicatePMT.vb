''' <summary>
''' Service name and LCN of a duplicated service; the caller shows only the fields the source
''' service has, and checks the LCN itself.
''' </summary>
Public Class dlgDuplicatePMT

End Class
