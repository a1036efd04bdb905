''' <summary>
''' The e-mail alert settings: SMTP server, sender, recipients and the equipment that sends alerts.
''' The caller fills the controls, and its ApplyClick handler reads them back and saves them.
''' </summary>
Public Class dlgEmailAlert

    ''' <summary>
    ''' No arguments; handlers read the controls directly.
    ''' </summary>
    Public Event ApplyClick()

    Private Sub chkEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnable.CheckedChanged
        pnlSettings.Enabled = chkEnable.Checked
    End Sub

    Private Sub chkServerAuthentication_CheckedChanged(sender As Object, e As EventArgs) Handles chkServerAuthentication.CheckedChanged
        txtUsername.Enabled = chkServerAuthentication.Checked
        txtPassword.Enabled = chkServerAuthentication.Checked
    End Sub

    Private Sub btnAddRecipient_Click(sender As Object, e As EventArgs) Handles btnAddRecipient.Click
        Dim Address As String = txtRecipient.Text.Trim
        If Not IsMailAddress(Address) Then
            MsgBox("""" & Address & """ is not an e-mail address.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Not lstRecipients.Items.Contains(Address) Then lstRecipients.Items.Add(Address)
        txtRecipient.Clear()
    End Sub

    Private Sub btnRemoveRecipient_Click(sender As Object, e As EventArgs) Handles btnRemoveRecipient.Click
        If lstRecipients.SelectedIndex <> -1 Then lstRecipients.Items.RemoveAt(lstRecipients.SelectedIndex)
    End Sub

    Private Sub trvFrames_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles trvFrames.AfterCheck
        ' A site node checks or clears all its equipment.
        If e.Action <> TreeViewAction.Unknown Then
            For Each n As TreeNode In e.Node.Nodes
                n.Checked = e.Node.Checked
            Next
        End If
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        ' The handler converts the port to a UInt16 and sends from the sender address to every
        ' recipient, so these must be valid before it runs.
        Dim Problem As String = Nothing
        If Not ntbServerPort.IsTextValid Then
            Problem = "The server port must be a number from 1 to 65535."
        ElseIf chkEnable.Checked AndAlso txtServerHost.Text.Trim.Length = 0 Then
            Problem = "Enter the SMTP server."
        ElseIf chkEnable.Checked AndAlso Not IsMailAddress(txtSenderAddress.Text) Then
            Problem = "Enter a valid sender address."
        ElseIf chkEnable.Checked AndAlso lstRecipients.Items.Count = 0 Then
            Problem = "Add at least one recipient."
        End If
        If Problem IsNot Nothing Then
            MsgBox(Problem, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        RaiseEvent ApplyClick()
    End Sub

    Private Sub dlgEmailAlert_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' The dialog is kept and shown again, so this runs at every opening.
        If Visible Then btnViewLog.Enabled = IO.File.Exists(LogPath)
    End Sub

    Private Sub btnViewLog_Click(sender As Object, e As EventArgs) Handles btnViewLog.Click
        ' The log of failed sends that the alert worker writes.
        Try
            Process.Start(LogPath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Function LogPath() As String
        Return GetAppDataFolder() & "\EmailAlertLog.txt"
    End Function

    Private Function IsMailAddress(ByVal Address As String) As Boolean
        Try
            Return New Net.Mail.MailAddress(Address).Address = Address.Trim
        Catch ex As FormatException
            Return False
        Catch ex As ArgumentException
            Return False
        End Try
    End Function

End Class
