''' <summary>
''' The update settings (search for a program update at start-up, daily firmware package download
''' and its time, kept in UPDATE.ini) and a search for a program update now. ShowDialog returns OK
''' only when the user chose to install a new version: the program then restarts to download it.
''' </summary>
Public Class frmUpdateconsole

    Private _Version As String

    Public Overloads Function ShowDialog(ByVal owner As IWin32Window, ByVal Version As String) As DialogResult
        _Version = Version
        lblStatus.Text = "Current version: " & Version
        Return MyBase.ShowDialog(owner)
    End Function

    Private Sub frmUpdateconsole_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' UPDATE.ini: search at start-up, daily firmware download, and the download time (HH:mm).
        Try
            Dim Options() As String = IO.File.ReadAllLines(GetAppDataFolder() & "\UPDATE.ini")
            chkSearch.Checked = Boolean.Parse(Options(0))
            chkUpdateFirmware.Checked = Boolean.Parse(Options(1))
            Dim t() As String = Options(2).Split(":"c)
            dtpFirmwareUpdate.Value = New Date(Now.Year, 1, 1, CInt(t(0)), CInt(t(1)), 0)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub chkUpdateFirmware_CheckedChanged(sender As Object, e As EventArgs) Handles chkUpdateFirmware.CheckedChanged
        dtpFirmwareUpdate.Enabled = chkUpdateFirmware.Checked
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Written as at start-up, the last value without a line break; read at the next start.
        Try
            IO.File.WriteAllText(GetAppDataFolder() & "\UPDATE.ini", chkSearch.Checked & vbCrLf & chkUpdateFirmware.Checked & vbCrLf & dtpFirmwareUpdate.Value.ToString("HH:mm"))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        Close()
    End Sub

    Private Sub btnSearchNow_Click(sender As Object, e As EventArgs) Handles btnSearchNow.Click
        lblStatus.Text = "Searching for an update ..."
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Downloader.SearchNewVersion(_Version, IO.Path.GetDirectoryName(Application.StartupPath))
        Cursor = Cursors.Default
        If Not Downloader.ConnectionAvailable Then
            lblStatus.Text = "The update server cannot be reached."
        ElseIf Not Downloader.NewVersionLocalized Then
            lblStatus.Text = "No update available."
        Else
            lblStatus.Text = "Version " & Downloader.NewVersionName & " is available."
            If MsgBox("Version " & Downloader.NewVersionName & " is now available." & vbCrLf & "Do you want to download and install it?", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The program is started again to download and install, and this one closes.
                Try
                    Process.Start(Application.ExecutablePath, "download")
                    DialogResult = DialogResult.OK
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            End If
        End If
    End Sub

End Class
