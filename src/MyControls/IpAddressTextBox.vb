Namespace Global.MyControls

    ''' <summary>
    ''' Text box for an IPv4 address in dotted form.
    ''' </summary>
    Public Class IpAddressTextBox
        Inherits TextBox

        Private Shared ReadOnly Pattern As New Text.RegularExpressions.Regex("^((\d|[01]?\d\d|2[0-4]\d|25[0-5])\.){3}(\d|[01]?\d\d|2[0-4]\d|25[0-5])$")

        ''' <summary>
        ''' Checks the address (and says so to the user) whenever the box loses the focus.
        ''' </summary>
        Public Property VerifyOnLostFocus As Boolean = True

        ''' <summary>
        ''' True when the text is four dotted numbers from 0 to 255, with nothing around them.
        ''' ShowMessage tells the user of a bad address and selects it.
        ''' </summary>
        Public Function Verify(ByVal ShowMessage As Boolean) As Boolean
            Dim ok As Boolean = Pattern.IsMatch(Text)
            If Not ok AndAlso ShowMessage Then
                MsgBox("""" & Text & """ is not a valid IP address.", MsgBoxStyle.Exclamation)
                SelectAll()
            End If
            Return ok
        End Function

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            ' Only digits, dots and control keys (backspace, copy, paste) are typed in.
            If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> "."c AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            ' An empty box is left alone, so the user can tab through it.
            If VerifyOnLostFocus AndAlso Text.Length > 0 Then Verify(True)
        End Sub

    End Class

End Namespace
