' Shows a start dialog that ends with one of three results the caller must tell apart: OK once the
' typed IP address passes validation, Yes from the Open button, and No from the Advanced button.
' OK starts disabled and is re-enabled on each text change from txtIP.Verify(False), but the click
' handler checks the text against the pattern again before returning OK.
Imports System.Text.RegularExpressions

Public Class dlgStartDialog
    ''' <summary>
    ''' Each octet accepts 0-9, 00-199 with an optional leading 0 or 1 (so "010" passes), 200-249 or
    ''' 250-255, and the anchors reject any text outside the four octets.
    ''' </summary>
    Dim pattern As String = "^(\d|[01]?\d\d|2[0-4]\d|25[0-5])\.(\d|[01]?\d\d|2[0-4]\d|25[0-5])\.(\d|[01]?\d\d|2[0-4]\d|25[0-5])\.(\d|[01]?\d\d|2[0-4]\d|25[0-5])$" 'Original pattern, validate all combination e.g. 192.168.5.258 returns a false'
    Dim mc As Match

    Private Sub dlgStartDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnOK.Enabled = False
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A dialog result of OK therefore always means the text matched the pattern, whatever
        ' Verify allowed.
        mc = Regex.Match(txtIP.Text, pattern)
        If mc.Success = False Then
            MsgBox("Error: the format of IP address is not correct!", MsgBoxStyle.Exclamation)
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
    Private Sub btnAdvanced_Click(sender As Object, e As EventArgs) Handles btnAdvanced.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub
    Private Sub txtIP_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtIP.TextChanged
        btnOK.Enabled = txtIP.Verify(False)
    End Sub
End Class
