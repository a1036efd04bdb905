''' <summary>Takes a window's close button away while a job must not be interrupted, and gives it back.</summary>
Public Class CloseButton

    Public Shared Sub Disable(ByVal form As Form)
        SetControlBox(form, False)
    End Sub

    Public Shared Sub Enable(ByVal form As Form)
        SetControlBox(form, True)
    End Sub

    Private Shared Sub SetControlBox(ByVal form As Form, ByVal visible As Boolean)
        If form Is Nothing OrElse form.IsDisposed Then Return
        If form.InvokeRequired Then
            form.Invoke(New Action(Of Form, Boolean)(AddressOf SetControlBox), form, visible)
        Else
            form.ControlBox = visible
        End If
    End Sub

End Class
