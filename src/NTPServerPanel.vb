' Reads a unit's NTP client settings and DNS server address, shows them in this panel's controls,
' and writes edited values back to the unit. Download fetches ntpdate.conf and resolv.conf through
' the parent manager's frame, keeps their lines in ntpdate and resolv, and fills the controls from
' them. btnApply_Click edits those same line arrays in place, turns them back into bytes and
' uploads both files. Download must have run first, because Apply refuses to continue while either
' array is Nothing. Both operations show a progress dialog centred on the parent and disable its
' menu while they run.
Imports MyControls

Public Class NTPServerPanel

#Region "Fields"

    ''' <summary>
    ''' Owning manager form: used to position dialogs, to disable and enable its menu, as the
    ''' message box caption, and as the route to the frame that transfers files.
    ''' </summary>
    Private _ParentManager As frmManager
    ''' <summary>
    ''' Lines of ntpdate.conf split at LF by Download. Apply rewrites only the keys it recognises,
    ''' so other lines go back to the unit unchanged.
    ''' </summary>
    Private ntpdate() As String
    Private resolv() As String
    Private _ReadOnly As Boolean = False

#End Region

#Region "Constructors"

    Public Sub New(ByVal parent As frmManager)

        InitializeComponent()
        _ParentManager = parent

    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Setting this disables every input control and hides Apply, so the panel can show values
    ''' without allowing edits.
    ''' </summary>
    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
            chkEnable.Enabled = Not value
            txtServerHost.Enabled = Not value
            ntbHours.Enabled = Not value
            ntbMinutes.Enabled = Not value
            ntbSeconds.Enabled = Not value
            txtDNSAddress.Enabled = Not value
            btnApply.Visible = Not value
        End Set
    End Property

#End Region

#Region "Methods"

    Public Sub Download()

        Me.Cursor = Cursors.WaitCursor
        Dim dlgConnecting As New dlgConnecting
        ' Centres the dialog over the parent. For example, a parent with Left 100 and Width 800
        ' and a dialog of width 300 gives Left = 100 + 250 = 350.
        dlgConnecting.Left = _ParentManager.Left + (_ParentManager.Width - dlgConnecting.Width) / 2
        dlgConnecting.Top = _ParentManager.Top + (_ParentManager.Height - dlgConnecting.Height) / 2
        dlgConnecting.lbl.Text = "Reading configuration ..."
        dlgConnecting.PictureBox1.Image = My.Resources.download
        dlgConnecting.Show(_ParentManager)
        _ParentManager.DisableMenu()
        Try

        ' Keeps pumping messages until the parent's refresh finishes, so this download does not
        ' overlap it.
        Application.DoEvents()
        Do
            Application.DoEvents()
        Loop While _ParentManager.Refreshing

        Dim output() As Byte
        Dim str As String = ""

        ' Retry repeats the download. Cancel jumps to Ex, which lies inside the Try, so Finally
        ' still restores the cursor, the menu and the dialog.
        Do
            Try
                output = _ParentManager.ParentMainframe.AssociatedFrame.DownloadFile("/user_flash/user_etc/ntpdate.conf")
            Catch ex As Exception
                If CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then Continue Do Else GoTo Ex
            End Try
            Exit Do
        Loop

        ' Each byte becomes one character. The text is split on LF only.
        For Each b In output
            str &= Chr(b)
        Next
        ntpdate = str.Split(vbLf)

        For Each line In ntpdate

            If line.StartsWith("ntpdate_enable") Then
                ' The text after '=' is converted implicitly to Boolean. Apply writes 1 or 0 here,
                ' and a nonzero numeric string converts to True.
                chkEnable.Checked = line.Split("=")(1)
            ElseIf line.StartsWith("ntpserver") Then
                txtServerHost.Text = line.Split("=")(1)
            ElseIf line.StartsWith("ntpdate_refresh") Then
                Dim interval As Integer = line.Split("=")(1)
                ' Splits the interval in seconds into fields. For example, 3725 gives hours 1,
                ' then floor(125 / 60) = 2 minutes, leaving 5 seconds.
                Dim hours As Integer = Math.Floor(interval / 3600)
                Dim minutes As Integer = Math.Floor((interval - (hours * 3600)) / 60)
                Dim seconds As Integer = interval - (hours * 3600) - (minutes * 60)
                ntbHours.Text = hours
                ntbMinutes.Text = minutes
                ntbSeconds.Text = seconds
            End If

        Next

        ' Cleared because str still holds the first file and &= would append to it.
        str = ""

        Do
            Try
                output = _ParentManager.ParentMainframe.AssociatedFrame.DownloadFile("/etc/resolv.conf")
            Catch ex As Exception
                If CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then Continue Do Else GoTo Ex
            End Try
            Exit Do
        Loop

        For Each b In output
            str &= Chr(b)
        Next
        resolv = str.Split(vbLf)

        ' If several nameserver lines exist, the last one ends up in the box.
        For Each line In resolv
            If line.StartsWith("nameserver") Then
                ' The address is taken as the second token after splitting on a single space.
                txtDNSAddress.Text = line.Split(" ")(1)
            End If
        Next


' Target of the Cancel jump. It skips the rest of the parsing and falls through to Finally.
Ex:
        Finally
        Me.Cursor = Cursors.Default
        _ParentManager.EnableMenu()
        dlgConnecting.Close()
        End Try
        Return

    End Sub
#End Region

#Region "Event Handlers"

    Private Sub chkEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnable.CheckedChanged
        pnlSettings.Enabled = chkEnable.Checked
    End Sub

    ''' <summary>
    ''' When one field is edited, any empty sibling is filled with 0. Setting that text fires the
    ''' sibling handlers, but they only touch fields that are still empty, so the chain stops.
    ''' </summary>
    Private Sub ntbHours_TextChanged(sender As Object, e As EventArgs) Handles ntbHours.TextChanged
        If ntbMinutes.TextLength = 0 Then ntbMinutes.Text = "0"
        If ntbSeconds.TextLength = 0 Then ntbSeconds.Text = "0"
    End Sub

    Private Sub ntbMinutes_TextChanged(sender As Object, e As EventArgs) Handles ntbMinutes.TextChanged
        If ntbHours.TextLength = 0 Then ntbHours.Text = "0"
        If ntbSeconds.TextLength = 0 Then ntbSeconds.Text = "0"
    End Sub

    Private Sub ntbSeconds_TextChanged(sender As Object, e As EventArgs) Handles ntbSeconds.TextChanged
        If ntbHours.TextLength = 0 Then ntbHours.Text = "0"
        If ntbMinutes.TextLength = 0 Then ntbMinutes.Text = "0"
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click

        If txtServerHost.TextLength = 0 Then
            CMessageBox.Show("Enter an NTP server host.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        ElseIf ntbHours.TextLength = 0 And ntbMinutes.TextLength = 0 And ntbSeconds.TextLength = 0 Then
            CMessageBox.Show("Enter a refresh interval.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        ElseIf ntpdate Is Nothing OrElse resolv Is Nothing Then
            CMessageBox.Show("Read the configuration from the unit first.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        Else

            ' Val reads the leading number and gives 0 for empty text. For example, fields 1, 2
            ' and 5 give 3600 + 120 + 5 = 3725.
            Dim refreshInterval As Integer = Conversion.Val(ntbHours.Text) * 3600 + Conversion.Val(ntbMinutes.Text) * 60 + Conversion.Val(ntbSeconds.Text)

            If refreshInterval = 0 Then
                CMessageBox.Show("Enter a valid refresh interval.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If

            Dim dlgConnecting As New dlgConnecting
            dlgConnecting.Left = _ParentManager.Left + (_ParentManager.Width - dlgConnecting.Width) / 2
            dlgConnecting.Top = _ParentManager.Top + (_ParentManager.Height - dlgConnecting.Height) / 2
            dlgConnecting.lbl.Text = "Applying configuration ..."
            dlgConnecting.PictureBox1.Image = My.Resources.upload
            dlgConnecting.Show(_ParentManager)
            _ParentManager.DisableMenu()

            Application.DoEvents()

            ' An empty buffer that grows one byte at a time as lines are written out.
            Dim val() As Byte = Array.CreateInstance(GetType(Byte), 0)
            Try
            For i = 0 To ntpdate.Length - 1

                If ntpdate(i).StartsWith("ntpdate_enable") Then
                    ntpdate(i) = "ntpdate_enable=" & IIf(chkEnable.Checked, "1", "0")
                ElseIf ntpdate(i).StartsWith("ntpserver") Then
                    ntpdate(i) = "ntpserver=" & txtServerHost.Text
                ElseIf ntpdate(i).StartsWith("ntpdate_refresh") Then
                    ntpdate(i) = "ntpdate_refresh=" & refreshInterval
                End If

            Next

            ' With more than one line, every nameserver line gets the entered address. Otherwise
            ' resolv, for example the single empty string from an empty file, is replaced by two
            ' lines: a nameserver line and a timeout option.
            If resolv.Length > 1 Then
                For i = 0 To resolv.Length - 1
                    If resolv(i).StartsWith("nameserver") Then
                        resolv(i) = "nameserver " & txtDNSAddress.Text
                    End If
                Next
            Else
                Array.Resize(resolv, 2)
                resolv(0) = "nameserver " & txtDNSAddress.Text
                resolv(1) = "options timeout:1"
            End If

            ' Serialises each non-empty line as its character codes followed by LF (10). Blank
            ' lines are therefore dropped from the rewritten file.
            For i = 0 To ntpdate.Length - 1
                If ntpdate(i).Length <> 0 Then
                    For Each c As Char In ntpdate(i)
                        Array.Resize(val, val.Length + 1)
                        val(val.Length - 1) = Asc(c)
                    Next
                    Array.Resize(val, val.Length + 1)
                    val(val.Length - 1) = 10
                End If
            Next
            Catch
                dlgConnecting.Close()
                _ParentManager.EnableMenu()
                Throw
            End Try

            ' If this upload fails, the method returns after the message and resolv.conf is not
            ' written.
            Try
                _ParentManager.ParentMainframe.AssociatedFrame.UploadData(val, "/user_flash/user_etc/ntpdate.conf", Nothing)
            Catch ex As Exception
                dlgConnecting.Close()
                CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                _ParentManager.EnableMenu()
                Return
            End Try

            ' Empties the buffer so it can be reused for resolv.conf.
            Array.Resize(val, 0)

            For i = 0 To resolv.Length - 1
                If resolv(i).Length <> 0 Then
                    For Each c As Char In resolv(i)
                        Array.Resize(val, val.Length + 1)
                        val(val.Length - 1) = Asc(c)
                    Next
                    Array.Resize(val, val.Length + 1)
                    val(val.Length - 1) = 10
                End If
            Next

            Try
                _ParentManager.ParentMainframe.AssociatedFrame.UploadData(val, "/user_flash/user_etc/resolv.conf", Nothing)
            Catch ex As Exception
                dlgConnecting.Close()
                CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                _ParentManager.EnableMenu()
                Return
            End Try

            ' Reached only when both uploads succeed.
            dlgConnecting.Close()
            _ParentManager.EnableMenu()

        End If

    End Sub

#End Region

End Class
