''' <summary>
''' A form whose Load handler is empty, so loading does nothing.
''' </summary>
Public Class MatrixManagerConversion

    Private Sub MatrixManagerConversion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
