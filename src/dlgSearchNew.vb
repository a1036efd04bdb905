''' <summary>
''' Picks the slots to search for boards; the caller reads chkSlot0 to chkSlot5 after OK.
''' </summary>
Public Class dlgSearchNew

End Class
