' A settings panel that reads and writes a device's PPP dial-in configuration over FTP and Telnet.
' Download fetches the startup script and ppp_2way.conf, splits each into line arrays kept in
' fields, and fills the checkbox, address box and slot combo from them. btnApply_Click edits those
' same arrays and writes them back. For each file it uploads to /tmp over FTP and copies it into
' place with a Telnet cp. It checks only the script with md5sum and then removes the script's
' temporary copy. Apply refuses to run until Download has filled the arrays. Every remote step is
' polled with Application.DoEvents and offers Retry or Cancel on failure.
Imports MyClasses
Imports MyControls

Public Class PPPConfigPanel
    Private _ParentManager As frmManager
    ''' <summary>
    ''' Lines of the startup script split on LF, kept from Download so Apply can rewrite them in
    ''' place.
    ''' </summary>
    Dim slotsh() As String
    ''' <summary>
    ''' Lines of ppp_2way.conf: element 0 is a space-separated line whose third token (index 2) is
    ''' the modem slot number, and element 1 is the address followed by a colon.
    ''' </summary>
    Dim ppp2way() As String
    Dim _ReadOnly As Boolean = False

    Public Sub New(parent As frmManager)

        Me.InitializeComponent()
        _ParentManager = parent

        ' Only slots whose board has a name are offered, as "Slot n"; Apply recovers n with
        ' Substring(5), so this text format must stay as it is.
        For i = 0 To _ParentManager.ParentMainframe.AssociatedFrame.Slots.Count - 1 Step 1
            If _ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(i)).BoardName IsNot Nothing Then
                cmbModemSlot.Items.Add("Slot " & i)
            End If
        Next

    End Sub

    ''' <summary>
    ''' When True, the editing controls are disabled and Apply is hidden, so the panel can only show
    ''' what Download read.
    ''' </summary>
    Public Property [ReadOnly] As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(value As Boolean)
            _ReadOnly = value
            Me.chkEnable.Enabled = Not value
            Me.txtAddress.Enabled = Not value
            Me.cmbModemSlot.Enabled = Not value
            Me.btnApply.Visible = Not value
        End Set
    End Property

    ''' <summary>
    ''' Reads both remote files and sets the controls from them; a Cancel on either download skips
    ''' straight to the cleanup at DwlErr.
    ''' </summary>
    Sub Download()

        Me.Cursor = Cursors.WaitCursor

        Dim dlg As New dlgConnecting

        ' Centres the dialog over the manager window.
        dlg.Left = _ParentManager.Left + (_ParentManager.Width - dlg.Width) / 2
        dlg.Top = _ParentManager.Top + (_ParentManager.Height - dlg.Height) / 2

        dlg.lbl.Text = "Reading configuration ..."
        dlg.PictureBox1.Image = My.Resources.download

        dlg.Show(_ParentManager)
        _ParentManager.DisableMenu()

        Application.DoEvents()

        ' Spins on DoEvents until the manager's Refreshing flag clears, so no download starts
        ' while a refresh is running; if the flag never clears, this never returns.
        Do
            Application.DoEvents()
        Loop While _ParentManager.Refreshing = True

        Dim str As String = ""
        Dim fl As Byte() = Nothing

        Dim slotshfile As String
        ' The script path is chosen from the mainboard name here, while Apply chooses the same two
        ' paths from IsMfr1.
        If _ParentManager.ParentMainframe.AssociatedFrame.MainBoard.BoardName.Contains("MFR/1") Then
            slotshfile = "/usr/etc/rc"
        Else
            slotshfile = "/etc/init.d/slot.sh"
        End If

        ' Retry repeats the download until it succeeds. Cancel leaves fl and slotsh untouched for
        ' this pass.
        Do
            Try
                fl = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream(slotshfile, True)
                Exit Do
            Catch ex As Exception
                If CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then

                Else
                    GoTo DwlErr
                End If
            End Try
        Loop

        ' Each byte becomes one character through Chr; Apply reverses this with Asc.
        For Each bt As Byte In fl
            str = str & Chr(bt)
        Next
        ' Splitting on LF alone leaves any CR at the end of each line.
        slotsh = str.Split(Chr(10))
        For Each s As String In slotsh
            ' The first line mentioning ppp_2way_start decides the checkbox: a leading '#' means
            ' the start command is commented out, so PPP is disabled. Such a line is never empty,
            ' so Substring(0, 1) cannot fail.
            If s.Contains("ppp_2way_start") Then
                chkEnable.Checked = If(s.Substring(0, 1) = "#", False, True)
                Exit For
            End If
        Next


        ' If this second download is cancelled, slotsh is already set but ppp2way is not, so Apply
        ' with the box checked still reports the configuration as unread.
        str = ""
        Do
            Try
                fl = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/usr/etc/ppp_2way.conf", True)
                Exit Do
            Catch ex As Exception
                If CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then

                Else
                    GoTo DwlErr
                End If
            End Try
        Loop
        For Each bt As Byte In fl
            str = str & Chr(bt)
        Next
        ppp2way = str.Split(Chr(10))
        Try
        ' Trailing or leading colons are stripped, so "X:" shows as "X"; Apply adds the colon
        ' back.
        txtAddress.Text = ppp2way(1).Trim(":"c)

        ' For "a b 3 c" the third token gives slot 3. A short or non-numeric line throws into the
        ' Catch below, and controls already set stay set.
        Dim s2 As Integer = CInt(ppp2way(0).Split(" "c)(2))
        Dim sindex As Integer = cmbModemSlot.Items.IndexOf("Slot " & s2)

        ' A slot that is absent from the combo because its board has no name is still added and
        ' selected, so the file's value is always shown.
        If sindex <> -1 Then
            cmbModemSlot.SelectedIndex = sindex
        Else
            cmbModemSlot.Items.Add("Slot " & s2)
            cmbModemSlot.SelectedIndex = cmbModemSlot.Items.Count - 1
        End If
        Catch ex As Exception
            CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

' Every path through Download, whether it succeeds or is cancelled, ends here to restore the
' cursor, re-enable the menu and close the dialog.
DwlErr:

        Me.Cursor = Cursors.Default
        _ParentManager.EnableMenu()
        dlg.Close()

    End Sub

    Private Sub chkEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnable.CheckedChanged
        ' Also fires when Download sets Checked, so the settings panel follows the value read from
        ' the device.
        Me.pnlSettings.Enabled = chkEnable.Checked
    End Sub

    ''' <summary>
    ''' Writes the edited configuration back. The order is: upload, copy into place, verify by MD5,
    ''' remove the temporary file, then the same upload and copy for ppp_2way.conf only when
    ''' enabled. The progress bar steps through 17, 34, 51, 68, 85 and 100.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click

        ' ppp2way is only needed when enabling, because a disabled PPP leaves that file untouched.
        If slotsh Is Nothing OrElse (chkEnable.Checked AndAlso ppp2way Is Nothing) Then
            CMessageBox.Show("Configuration not read.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        If chkEnable.Checked Then
            If txtAddress.Verify(False) = False Then
                CMessageBox.Show("IP Address not valid.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
        End If

        Dim dlg As New dlgStatus

        dlg.Left = _ParentManager.Left + (_ParentManager.Width - dlg.Width) / 2
        dlg.Top = _ParentManager.Top + (_ParentManager.Height - dlg.Height) / 2

        dlg.lbl.Text = "Applying configuration ..."
        dlg.pBar.Visible = True
        dlg.pBar.Value = 0
        dlg.pct.Image = My.Resources.upload

        dlg.Show(_ParentManager)
        _ParentManager.DisableMenu()

        Application.DoEvents()

        Dim buff() As Byte
        ' Every line mentioning routed_start or ppp_2way_start is replaced as a whole, commented
        ' out with '#' when disabled. Any other text on those lines is lost.
        For i = 0 To slotsh.Length - 1 Step 1
            If slotsh(i).Contains("routed_start") Then
                If chkEnable.Checked Then
                    slotsh(i) = "routed_start &"
                Else
                    slotsh(i) = "#routed_start &"
                End If
            ElseIf slotsh(i).Contains("ppp_2way_start") Then
                If chkEnable.Checked Then
                    slotsh(i) = "ppp_2way_start &"
                Else
                    slotsh(i) = "#ppp_2way_start &"
                End If
            End If
        Next

        ' Rebuilds the file one byte per character, with LF after every line including the last.
        buff = Array.CreateInstance(GetType(Byte), 0)
        For Each line As String In slotsh
            For Each chr As Char In line
                Array.Resize(buff, buff.Length + 1)
                buff(buff.Length - 1) = Asc(chr)
            Next
            Array.Resize(buff, buff.Length + 1)
            buff(buff.Length - 1) = 10
        Next
        Dim mnf As Mainframe = _ParentManager.ParentMainframe.AssociatedFrame
        Dim MD5 As New System.Security.Cryptography.MD5CryptoServiceProvider

        Dim fname As String
        Dim fpath As String

        ' IsMfr1 selects the script's name and folder; fname is also used for the temporary copy
        ' in /tmp.
        If mnf.IsMfr1 Then
            fname = "rc"
            fpath = "/usr/etc/"
        Else
            fname = "slot.sh"
            fpath = "/etc/init.d/"
        End If

' Also reached from an MD5 mismatch, which re-uploads the same buffer and repeats the copy and
' check.
Tryagain:
        mnf.Mfr2Compatibility.FTP.PrimarySession.UploadStreamAsync(buff, "/tmp/" & fname)
        ' Polls until the upload reports 100 percent or records an exception.
        Do
            Application.DoEvents()
        Loop While mnf.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage <> 100 AndAlso mnf.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing
        If mnf.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing Then
            If CMessageBox.Show("Error uploading " & fname & " file: " & mnf.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                GoTo Tryagain
            Else
                dlg.Close()
                _ParentManager.EnableMenu()
                _ParentManager.Activate()
                Return
            End If
        End If

        dlg.pBar.Value = 17
        Application.DoEvents()

        ' Logs in only if no Telnet session is open yet; a failed login aborts before anything on
        ' the device is changed.
        If mnf.Mfr2Compatibility.Telnet.PrimarySession.Connected = False Then
            Try
                mnf.Mfr2Compatibility.Telnet.PrimarySession.Connect(SyremexUsername, Mfr2SyremexPassword)
            Catch ex As Exception
                CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                dlg.Close()
                _ParentManager.EnableMenu()
                _ParentManager.Activate()
                Return
            End Try
        End If

Copier:
        ' Copies the uploaded file over the live one, with 30000 passed as the timeout argument.
        mnf.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("cp /tmp/" & fname & " " & fpath & fname, 30000)
        Do
            Application.DoEvents()
        Loop Until mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete

        If mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
            ' On MFR/1 units a Timeout error is handed to WaitCommand rather than treated as
            ' failure. If WaitCommand throws, Apply aborts and disconnects.
            If mnf.IsMfr1 AndAlso mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                Try
                    _ParentManager.ParentMainframe.WaitCommand("cp", mnf, dlg)
                Catch ex As Exception
                    CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    dlg.Close()
                    _ParentManager.EnableMenu()
                    _ParentManager.Activate()
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Return
                End Try
            Else
                ' Retry reissues the cp. Cancel falls through to close the dialog and disconnect
                ' Telnet.
                If CMessageBox.Show("Error copying " & fname & " file to flash: " & mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    GoTo Copier
                End If
                dlg.Close()
                _ParentManager.EnableMenu()
                _ParentManager.Activate()
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                Return
            End If
        End If

        dlg.pBar.Value = 34
        Application.DoEvents()

MD5tagain1:
        ' Lowercase hex with the dashes removed gives the 32-character form that md5sum prints
        ' first on its output line.
        Dim lclmd5 As String = System.BitConverter.ToString(MD5.ComputeHash(buff)).Replace("-", "").ToLower

MD5tagain2:
        ' Hashes the copied file in its final location, so the check covers the copy as well as
        ' the upload.
        mnf.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum " & fpath & fname, 30000)
        Do
            Application.DoEvents()
        Loop Until mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete

        If mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
            If mnf.IsMfr1 AndAlso mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                Try
                    _ParentManager.ParentMainframe.WaitCommand("md5sum", mnf, dlg)
                Catch ex As Exception
                    CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    dlg.Close()
                    _ParentManager.EnableMenu()
                    _ParentManager.Activate()
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Return
                End Try
            Else
                If CMessageBox.Show("Error requesting MD5SUM of " & fname & " file: " & mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    GoTo MD5tagain2
                End If
                dlg.Close()
                _ParentManager.EnableMenu()
                _ParentManager.Activate()
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                Return
            End If
        End If
        ' Only the first 32 characters of the reply are compared with the local digest.
        Dim str As String = mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse

        ' On an empty or short reply or a different digest, the upload and copy can be repeated.
        If str.Length < 32 OrElse Not str.Substring(0, 32) = lclmd5 Then
            If CMessageBox.Show("MD5SUM of " & fname & " file does not match.", "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                GoTo Tryagain
            End If
            dlg.Close()
            _ParentManager.EnableMenu()
            _ParentManager.Activate()
            _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
            Return
        End If

        dlg.pBar.Value = 51
        Application.DoEvents()
RmTmp:
        ' Deletes the temporary copy once the file in place has been verified.
        mnf.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("rm /tmp/" & fname, 30000)

        Do
            Application.DoEvents()
        Loop Until mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete
        If mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
            If CMessageBox.Show("Error removing " & fname & " from RAM: " & mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                GoTo RmTmp
            End If
            dlg.Close()
            _ParentManager.EnableMenu()
            _ParentManager.Activate()
            Return
        End If

        dlg.pBar.Value = 68
        Application.DoEvents()

        If chkEnable.Checked Then
            Dim pparr() As String = ppp2way(0).Split(" "c)
            ppp2way(0) = ""
            For i = 0 To pparr.Length - 2 Step 1
                If i <> 2 Then
                    ppp2way(0) = ppp2way(0) & pparr(i) & " "
                Else
                    ppp2way(0) = ppp2way(0) & cmbModemSlot.SelectedItem.ToString().Substring(5) & " "
                End If
            Next
            ppp2way(0) = ppp2way(0) & If(pparr.Length = 3, cmbModemSlot.SelectedItem.ToString().Substring(5), pparr(pparr.Length - 1))
            ' Restores the trailing colon that Download trimmed off.
            ppp2way(1) = txtAddress.Text & ":"
            ' Reuses the buffer, emptied, for ppp_2way.conf in the same byte-per-character,
            ' LF-terminated format.
            Array.Resize(buff, 0)
            For Each line As String In ppp2way
                For Each chr As Char In line
                    Array.Resize(buff, buff.Length + 1)
                    buff(buff.Length - 1) = Asc(chr)
                Next
                Array.Resize(buff, buff.Length + 1)
                buff(buff.Length - 1) = 10
            Next
Tryagain2:
            ' This file goes through upload and copy only; no md5sum check or /tmp removal
            ' follows.
            mnf.Mfr2Compatibility.FTP.PrimarySession.UploadStreamAsync(buff, "/tmp/ppp_2way.conf")
            Do
                Application.DoEvents()
            Loop While mnf.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage <> 100 AndAlso mnf.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing
            If mnf.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing Then
                If CMessageBox.Show("Error uploading " & fname & " file: " & mnf.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    GoTo Tryagain2
                Else
                    dlg.Close()
                    _ParentManager.EnableMenu()
                    _ParentManager.Activate()
                    Return
                End If
            End If

            dlg.pBar.Value = 85
            Application.DoEvents()

CopyPPP:
            ' Same timeout handling and retry as the script copy above.
            mnf.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("cp /tmp/ppp_2way.conf /usr/etc/ppp_2way.conf", 30000)
            Do
                Application.DoEvents()
            Loop Until mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete

            If mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If mnf.IsMfr1 AndAlso mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                    Try
                        _ParentManager.ParentMainframe.WaitCommand("cp", mnf, dlg)
                    Catch ex As Exception
                        CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        dlg.Close()
                        _ParentManager.EnableMenu()
                        _ParentManager.Activate()
                        _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                        Return
                    End Try
                Else
                    If CMessageBox.Show("Error copying " & fname & " file to flash: " & mnf.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                        GoTo CopyPPP
                    End If
                    dlg.Close()
                    _ParentManager.EnableMenu()
                    _ParentManager.Activate()
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Return
                End If
            End If
        End If

        ' Closes the Telnet session opened or reused above. When PPP is disabled the progress
        ' jumps from 68 straight to 100.
        _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()

        dlg.pBar.Value = 100
        Wait(50)
        dlg.Close()
        _ParentManager.EnableMenu()
        _ParentManager.Activate()

    End Sub
End Class
