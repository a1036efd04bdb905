''' <summary>
''' Asks to clear a slot (frames without EMP). The caller sets Label1.Text to the question and goes on
''' only when ShowDialog returns OK.
''' </summary>
Public Class dlgClearSlotMessage

End Class
