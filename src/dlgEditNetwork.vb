''' <summary>
''' Edits a board's IP address, netmask and gateway together. The caller fills and reads the three
''' boxes; OK closes only when all three are valid.
''' </summary>
Public Class dlgEditNetwork

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Not txtIpAddress.Verify(True) OrElse Not txtNetmask.Verify(True) OrElse Not txtGw.Verify(True) Then
            Me.DialogResult = DialogResult.None
        ElseIf Not IsNetmask(txtNetmask.Text) Then
            MyControls.CMessageBox.Show("""" & txtNetmask.Text & """ is not a valid netmask.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = DialogResult.None
        End If
    End Sub

    ''' <summary>
    ''' A netmask is a run of 1 bits followed only by 0 bits (255.255.255.0, not 255.0.255.0).
    ''' </summary>
    Friend Shared Function IsNetmask(ByVal mask As String) As Boolean
        Dim value As UInteger = 0
        For Each part As String In mask.Split("."c)
            value = (value << 8) Or CUInt(part)
        Next
        Dim inverted As UInteger = Not value
        Return (inverted And (inverted + 1UI)) = 0
    End Function

End Class
