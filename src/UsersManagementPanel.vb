' Lists the device's users in a grid and lets an operator add, modify and delete them through one
' shared dialog (dlgNewUser). Each handler picks a back end from UseEmp: the frame's Users
' collection, or the Compatibility user list, whose edits are sent with Upload(). On the
' Compatibility path, and on boards whose name lacks "MFR/1", the change is also copied into the
' lighttpd.conf require line and the lighttpd.names file over FTP. Each handler shows a progress
' dialog and disables the parent's menu first, then closes the dialog and re-enables the menu
' before it leaves. Most remote failures offer Retry/Cancel loops.
Imports MyClasses
Imports MyControls

Public Class UsersManagementPanel

    ''' <summary>
    ''' Owning manager form, set once in the constructor; every remote call reaches the device
    ''' through its ParentMainframe.AssociatedFrame chain, and it is also the owner and centring
    ''' reference for the dialogs.
    ''' </summary>
    Private _ParentManager As frmManager
    ''' <summary>
    ''' Backing field for ReadOnly; only the Add button reacts to it, so Modify and Delete stay
    ''' governed by the grid selection.
    ''' </summary>
    Private _ReadOnly As Boolean = False

    ''' <summary>
    ''' Number of full-access users found when the grid is filled, root included. It is computed
    ''' once, in the constructor, and read by the selection handler to decide whether a full-access
    ''' user may be deleted.
    ''' </summary>
    Private FullAccessUserCount As Integer

    ''' <summary>
    ''' Fills the grid from the active user store and counts full-access users in the same pass, so
    ''' the panel needs the parent manager before any handler runs.
    ''' </summary>
    Public Sub New(parent As frmManager)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _ParentManager = parent

        ' Declared outside the branches so each loop below can reuse its own typed variable.
        Dim u As Mainframe.User
        Dim oldUser As Mainframe.Compatibility.User
        ' UseEmp chooses the store here and in every handler; the two stores describe access
        ' differently, by a ReadOnlyUser flag in one and by group id in the other.
        If _ParentManager.ParentMainframe.AssociatedFrame.UseEmp Then
            For Each u In _ParentManager.ParentMainframe.AssociatedFrame.Users
                ' root is never shown, so it can't be selected, modified or deleted from this
                ' panel, but it still counts toward FullAccessUserCount below.
                If u.Username <> "root" Then
                    dgvUsers.Rows.Add(New String() {u.Username, IIf(u.ReadOnlyUser, "Restricted", "Full")})
                End If
                ' Counted whether or not the row was shown, so a writable root adds one to the
                ' full-access total.
                If u.ReadOnlyUser = False Then
                    FullAccessUserCount += 1
                End If
            Next
        Else
            ' Compatibility store: access comes from the numeric group id rather than a flag.
            For Each oldUser In _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users
                If oldUser.Username <> "root" Then
                    ' Only gid 200 is shown as Restricted; any other gid, including ones other
                    ' than 100, shows as Full.
                    dgvUsers.Rows.Add(New String() {oldUser.Username, IIf(oldUser.Gid = 200, "Restricted", "Full")})
                End If
                ' Only gid 100 is counted, so a user with a gid that is neither 100 nor 200 is
                ' shown as Full but not counted. For example, gids 100, 100 and 300 give three
                ' Full rows but a count of 2.
                If oldUser.Gid = 100 Then
                    FullAccessUserCount += 1
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Exposes read-only mode to the parent; setting it only toggles the Add button, and the getter
    ''' just returns the stored value.
    ''' </summary>
    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
            ' Modify and Delete are not touched here; their state comes only from the selection
            ' handler.
            btnAdd.Enabled = (Not _ReadOnly)
        End Set
    End Property


    ''' <summary>
    ''' Recomputes Modify and Delete availability whenever the grid selection changes; the click
    ''' handlers rely on this to guarantee that SelectedRows(0) exists when they run.
    ''' </summary>
    Private Sub dgvUsers_SelectionChanged(sender As Object, e As System.EventArgs) Handles dgvUsers.SelectionChanged

        ' Modify needs only a selection.
        btnModify.Enabled = (dgvUsers.SelectedRows.Count > 0)

        ' With nothing selected, the cell reads below would fail, so Delete is disabled and the
        ' method returns early.
        If dgvUsers.SelectedRows.Count = 0 Then
            btnDelete.Enabled = False
            Exit Sub
        End If

        ' Column names "Username" and "AccessType" must match the designer's grid columns; every
        ' handler reads cells by these names.
        Dim selectedUsername As String = CStr(dgvUsers.SelectedRows(0).Cells("Username").Value)
        Dim selectedAccess As String = CStr(dgvUsers.SelectedRows(0).Cells("AccessType").Value)

        ' Delete is allowed only when the row is not the logged-in user (or nobody is logged in),
        ' and either the user is Restricted or another full-access user remains. For example, with
        ' FullAccessUserCount = 1 and a Full row selected, the button stays disabled, so the last
        ' full-access account can't be removed.
        btnDelete.Enabled = ((dgvUsers.SelectedRows.Count > 0) AndAlso (LoggedUser Is Nothing OrElse selectedUsername <> LoggedUser.Username) AndAlso _
            (selectedAccess = "Restricted" OrElse FullAccessUserCount > 1))

    End Sub

    ''' <summary>
    ''' Creates a user. The dialog is shown in a loop so a duplicate name reopens it with the
    ''' entries kept; any successful or abandoned attempt leaves through Exit Do or Exit Sub.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        ' The dialog is shared with Modify, so its title and fields are reset here; the access
        ' radio buttons keep whatever the last use left.
        dlgNewUser.Text = "New User"
        dlgNewUser.txtUsername.Clear()
        dlgNewUser.txtPassword1.Clear()
        dlgNewUser.txtPassword2.Clear()
        ' The loop ends when the user cancels; every other exit is an explicit Exit Do or Exit Sub
        ' below.
        Do While dlgNewUser.ShowDialog(_ParentManager) <> DialogResult.Cancel

            Dim dlg As New dlgConnecting
            ' Centres the progress dialog on the manager: with Left 100, Width 800 and a dialog
            ' 300 wide, Left = 100 + (800 - 300) / 2 = 350.
            dlg.Left = _ParentManager.Left + (_ParentManager.Width - dlg.Width) / 2
            dlg.Top = _ParentManager.Top + (_ParentManager.Height - dlg.Height) / 2
            dlg.lbl.Text = "Creating new user ..."
            dlg.PictureBox1.Image = My.Resources.MfrWorking
            ' Shown modeless so the work below runs on the UI thread while it is visible;
            ' DisableMenu keeps the operator from starting another action meanwhile.
            dlg.Show(_ParentManager)
            _ParentManager.DisableMenu()
            ' Lets the progress dialog paint before the blocking remote calls start.
            Application.DoEvents()

            If _ParentManager.ParentMainframe.AssociatedFrame.UseEmp Then
                ' A lookup that returns Nothing means the name is free; an existing name skips
                ' creation and reopens the dialog.
                If _ParentManager.ParentMainframe.AssociatedFrame.Users.User(dlgNewUser.txtUsername.Text) IsNot Nothing Then
                    dlg.Close()
                    _ParentManager.EnableMenu()
                    CMessageBox.Show("User " & dlgNewUser.txtUsername.Text & " already exists.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' Continue Do shows the dialog again without clearing it, so the operator can
                    ' change just the name.
                    Continue Do
                Else
                    Try
                        ' The third argument is the Restricted radio state, matching the
                        ' ReadOnlyUser flag the constructor reads.
                        _ParentManager.ParentMainframe.AssociatedFrame.Users.Add(dlgNewUser.txtUsername.Text, dlgNewUser.txtPassword1.Text, dlgNewUser.rdbRestricted.Checked)
                    Catch ex As Exception
                        dlg.Close()
                        _ParentManager.EnableMenu()
                        CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ' On failure the loop ends without adding a grid row; the progress dialog
                        ' was already closed and the menu re-enabled above.
                        Exit Do
                    End Try
                End If
            Else
                ' Same duplicate check against the Compatibility user list.
                If _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.User(dlgNewUser.txtUsername.Text) IsNot Nothing Then
                    dlg.Close()
                    _ParentManager.EnableMenu()
                    CMessageBox.Show("User " & dlgNewUser.txtUsername.Text & " already exists.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Continue Do
                Else

                    'controllo e modifica su /etc/group
                    If _ParentManager.ParentMainframe.AssociatedFrame.IsMfr1 OrElse _
                       (_ParentManager.ParentMainframe.AssociatedFrame.MainBoard.BoardName.Contains("MFR") AndAlso _
                        _ParentManager.ParentMainframe.AssociatedFrame.SwRev.IsLowerThen("1.138")) Then

                        ' The group file is patched only when IsMfr1 is set, or when the board
                        ' name contains "MFR" and its software revision is lower than the one
                        ' compared here; the gid-200 group must exist before a restricted user is
                        ' written.
                        Dim data() As Byte
                        Try
                            ' The second argument is passed the same way for every FTP call in
                            ' this file.
                            data = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/etc/group", True)
                        Catch ex As Exception
                            dlg.Close()
                            _ParentManager.EnableMenu()
                            CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End Try

                        ' Bytes are turned into characters one by one with Chr, and turned back
                        ' with Asc later, so each byte maps to exactly one character.
                        Dim infoGroup As String = ""
                        For Each b As Byte In data
                            infoGroup = infoGroup & Chr(b)
                        Next

                        ' The group line is inserted only if no ":200:" entry exists, so running
                        ' this again leaves the file unchanged.
                        If infoGroup.Contains(":200:") = False Then
                            ' The new line is placed after the line holding ":100:"; the code
                            ' expects that entry to exist.
                            Dim i As Integer = infoGroup.IndexOf(":100:")
                            ' Finds the line feed that ends the ":100:" line, which is where the
                            ' insertion goes.
                            i = infoGroup.IndexOf(vbLf, i)
                            ' Inserting at the line feed puts the new group on its own line right
                            ' after the gid-100 line: "users:x:100:\nx" becomes
                            ' "users:x:100:\nro_users:*:200:\nx".
                            infoGroup = infoGroup.Insert(i, vbLf & "ro_users:*:200:")

                            'riassegnazione informazioni a data
                            Array.Resize(data, 0)
                            ' Rebuilds the byte array from the edited text, one Asc byte per
                            ' character, growing the array each time.
                            For Each c As Char In infoGroup
                                Array.Resize(data, data.Length + 1)
                                data(data.Length - 1) = Asc(c)
                            Next

                            ' Upload retry loop: Retry repeats the upload, Cancel abandons the
                            ' whole add, and success falls through to Exit Do.
                            Do
                                Try
                                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStream(data, "/etc/group", True)
                                Catch ex As Exception
                                    If CMessageBox.Show("Error uploading group file: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                                        Continue Do
                                    Else
                                        dlg.Close()
                                        _ParentManager.EnableMenu()
                                        Exit Sub
                                    End If
                                End Try
                                ' Reached only after a successful upload, since the Catch always
                                ' leaves with Continue Do or Exit Sub.
                                Exit Do
                            Loop

                        End If
                    End If

                    'cripta password
                    Dim cryptedPassword As String = UnixCrypt.Crypt(dlgNewUser.txtPassword1.Text)

                    ' Full access maps to gid 100 and Restricted to 200, matching how the
                    ' constructor reads them back.
                    Dim gid As Integer = 100
                    If dlgNewUser.rdbRestricted.Checked Then gid = 200

                    ' The uid is chosen from the free ids for the selected gid, so it depends on
                    ' the gid chosen just above.
                    Dim uid As Integer = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.GetFirstFreeUid(gid)

                    ' The username is passed a second time, along with "/" and "/bin/sh",
                    ' alongside the crypted password and the computed uid and gid; the user exists
                    ' only locally until Upload below.
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.Add(New Mainframe.Compatibility.User(dlgNewUser.txtUsername.Text, cryptedPassword, uid, gid, dlgNewUser.txtUsername.Text, "/", "/bin/sh"))
                    'salvataggio
                    Try
                        ' Sends the whole user list to the device; if it fails, the add stops here
                        ' and no grid row or web configuration is written.
                        _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.Upload()
                    Catch ex As Exception
                        dlg.Close()
                        _ParentManager.EnableMenu()
                        CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End Try

                    'controllo e modifica su /etc/lighttpd.conf e /etc/lighttpd.names (tranne MFR1)
                    If _ParentManager.ParentMainframe.AssociatedFrame.MainBoard.BoardName.Contains("MFR/1") = False Then

                        ' The web server files are edited on every board whose name lacks "MFR/1".
                        ' The outer Do is a block that runs once, and Exit Do skips the rest of
                        ' the web configuration while still adding the grid row.
                        Dim data() As Byte
                        Do
                            Try
                                ' If the download is cancelled, Exit Do leaves this block and the
                                ' method goes on to add the grid row without web access for the
                                ' user.
                                data = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/etc/lighttpd.conf", True)
                            Catch ex As Exception
                                If CMessageBox.Show("Error downloading lighttpd.conf: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                                    Continue Do
                                Else
                                    Exit Do
                                End If
                            End Try
                            'se riesce ad elaborare il file procede col salvataggio altrimenti termina questo blocco da qui
                            Dim infoLighttpdConf As String = ""
                            For Each b As Byte In data
                                infoLighttpdConf = infoLighttpdConf & Chr(b)
                            Next

                            ' Splitting on line feeds alone keeps any carriage returns inside the
                            ' lines, and the rebuild below writes them back unchanged.
                            Dim contentArray() As String = infoLighttpdConf.Split(vbLf)

                            'parte modificabile riga 'auth.require...'
                            Dim passedRequireLine As Boolean = False
                            ' The user list is edited only on the first line containing "require"
                            ' => that appears after a line starting with auth.require; earlier
                            ' matches are ignored.
                            For i As Integer = 0 To contentArray.Length - 1
                                If contentArray(i).StartsWith("auth.require") Then
                                    passedRequireLine = True
                                ElseIf passedRequireLine AndAlso contentArray(i).Contains("""require"" =>") Then
                                    ' Splitting on '>' assumes the line has a single '>' (the one
                                    ' in =>); element 0 keeps the key part and element 1 the
                                    ' quoted user list.
                                    Dim splittedString() As String = contentArray(i).Split(">")
                                    ' Example: the value part ` "user=a|user=b",` is trimmed,
                                    ' loses its trailing comma and quotes, and splits on '|' into
                                    ' user=a and user=b, with empty pieces dropped.
                                    Dim userNames() As String = splittedString(1).Trim.TrimEnd(","c).Trim(""""c).Split(New Char() {"|"c}, StringSplitOptions.RemoveEmptyEntries)
                                    ' The key part is rebuilt with "> \"", which restores the "=>
                                    ' \"" text that the split removed.
                                    contentArray(i) = splittedString(0) & "> """
                                    For Each value As String In userNames
                                        ' Each entry must contain '=' so index 1 exists. Entries
                                        ' naming super_user or the new user are dropped, so the
                                        ' new name is never listed twice.
                                        If value.Split("="c)(1) <> "super_user" AndAlso value.Split("="c)(1) <> dlgNewUser.txtUsername.Text Then
                                            contentArray(i) &= value & "|"
                                        End If
                                    Next
                                    ' The new user always ends the list, so the kept entries, each
                                    ' followed by '|', join cleanly. For example, user=a plus new
                                    ' user c gives "require" => "user=a|user=c",.
                                    contentArray(i) &= "user=" & dlgNewUser.txtUsername.Text & ""","
                                    Exit For
                                End If
                            Next

                            'aggiunta informazioni ad array
                            Array.Resize(data, 0)
                            ' Each line gets a line feed appended, and the final byte is trimmed
                            ' below, so the original line endings come back: "a\nb\n" splits into
                            ' a, b and an empty string and is rebuilt as "a\nb\n".
                            For Each line As String In contentArray
                                For Each ch As Char In line
                                    Array.Resize(data, data.Length + 1)
                                    data(data.Length - 1) = Asc(ch)
                                Next
                                Array.Resize(data, data.Length + 1)
                                data(data.Length - 1) = 10
                            Next
                            ' This trim assumes at least one byte was written, which holds because
                            ' the split always returns at least one element.
                            Array.Resize(data, data.Length - 1)

                            ' The new configuration reaches /etc only through UploadLighttpdConf;
                            ' if the operator cancels there, lighttpd.names is left untouched.
                            If UploadLighttpdConf(data) = False Then
                                Exit Do
                            End If

                            Array.Resize(data, 0)
                            Do
                                Try
                                    ' Unlike the lighttpd.conf download, cancelling here ends the
                                    ' whole add, so no grid row is added.
                                    data = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/etc/lighttpd.names", True)
                                Catch ex As Exception
                                    If CMessageBox.Show("Error downloading lighttpd.names: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                                        Continue Do
                                    Else
                                        dlg.Close()
                                        _ParentManager.EnableMenu()
                                        Exit Sub
                                    End If
                                End Try
                                Exit Do
                            Loop

                            Dim fileContent As String = ""
                            For Each b As Byte In data
                                fileContent = fileContent & Chr(b)
                            Next

                            ' A file ending in a line feed splits with an empty last element,
                            ' which is reused as the slot for the new entry.
                            contentArray = fileContent.Split(vbLf)
                            ' When the file has no final line feed, the array grows by one so the
                            ' last existing line is not overwritten.
                            If contentArray(contentArray.Length - 1).Length <> 0 Then
                                Array.Resize(contentArray, contentArray.Length + 1)
                            End If
                            ' The names file stores the user as name:password using the typed
                            ' password, not the crypted one. For example, "x:p\n" becomes x:p
                            ' followed by new:pw.
                            contentArray(contentArray.Length - 1) = dlgNewUser.txtUsername.Text & ":" & dlgNewUser.txtPassword1.Text

                            'caricamento array
                            Array.Resize(data, 0)
                            ' Every line, the last included, gets a line feed, so the uploaded
                            ' file always ends with one.
                            For Each line As String In contentArray
                                For Each c As Char In line
                                    Array.Resize(data, data.Length + 1)
                                    data(data.Length - 1) = Asc(c)
                                Next
                                Array.Resize(data, data.Length + 1)
                                data(data.Length - 1) = 10
                            Next
                            'upload file modificato lighttpd.namres
                            Do
                                Try
                                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStream(data, "/etc/lighttpd.names", True)
                                Catch ex As Exception
                                    If CMessageBox.Show("Error uploading lighttpd.names: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                                        Continue Do
                                    Else
                                        Exit Do
                                    End If
                                End Try
                                Exit Do
                            Loop

                            ' Ends the one-pass block after the names upload, whether it succeeded
                            ' or was cancelled.
                            Exit Do
                        Loop

                    End If

                End If
            End If

            ' The row is added on every path that reaches here, including the web configuration
            ' steps being cancelled; access is taken from the Full radio button.
            dgvUsers.Rows.Add(New String() {dlgNewUser.txtUsername.Text, IIf(dlgNewUser.rdbFull.Checked, "Full", "Restricted")})

            dlg.Close()
            _ParentManager.EnableMenu()

            ' A single successful pass ends the dialog loop.
            Exit Do

        Loop

    End Sub
    ''' <summary>
    ''' Applies the dialog's name, password and access to the selected user. The selection handler
    ''' enables this button only when a row is selected, so SelectedRows(0) exists.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        Dim row As DataGridViewRow = dgvUsers.SelectedRows(0)

        dlgNewUser.Text = "Modify User"
        ' The dialog is prefilled from the row; Full is checked unless the cell reads
        ' "Restricted", and the password boxes start empty.
        dlgNewUser.rdbRestricted.Checked = (row.Cells("AccessType").Value = "Restricted")
        dlgNewUser.rdbFull.Checked = Not (row.Cells("AccessType").Value = "Restricted")
        dlgNewUser.txtUsername.Text = CStr(row.Cells("Username").Value)
        dlgNewUser.txtPassword1.Clear()
        dlgNewUser.txtPassword2.Clear()

        ' A single attempt: unlike Add, this method does not loop, so a failed step simply
        ' returns.
        If dlgNewUser.ShowDialog(_ParentManager) <> DialogResult.Cancel Then

            Dim dlg As New dlgConnecting
            dlg.Left = _ParentManager.Left + (_ParentManager.Width - dlg.Width) / 2
            dlg.Top = _ParentManager.Top + (_ParentManager.Height - dlg.Height) / 2
            dlg.lbl.Text = "Applying changes ..."
            dlg.PictureBox1.Image = My.Resources.MfrWorking
            dlg.Show(_ParentManager)
            _ParentManager.DisableMenu()
            Application.DoEvents()

            ' Compatibility store: the user record is updated in memory and uploaded before any
            ' web server file is touched.
            If _ParentManager.ParentMainframe.AssociatedFrame.UseEmp = False Then
                Dim cryptedPassword As String = UnixCrypt.Crypt(dlgNewUser.txtPassword1.Text)

                Dim gid As Integer = 100
                If dlgNewUser.rdbRestricted.Checked Then gid = 200

                ' The password is replaced on every modify, even when the name alone changes.
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.User(row.Cells("Username").Value.ToString).CryptedPassword = cryptedPassword
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.User(row.Cells("Username").Value.ToString).Username = dlgNewUser.txtUsername.Text
                ' The earlier line renames the user, so from here on the lookups must use the new
                ' name; reversing these lines would look up a name that no longer matches.
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.User(dlgNewUser.txtUsername.Text).Gecos = dlgNewUser.txtUsername.Text
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.User(dlgNewUser.txtUsername.Text).Gid = gid
                Try
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.Upload()
                Catch ex As Exception
                    dlg.Close()
                    _ParentManager.EnableMenu()
                    CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End Try
            End If

            ' The web server step is skipped on boards whose name contains "MFR/1", and so is the
            ' Users-store call below, since it sits inside this check.
            If _ParentManager.ParentMainframe.AssociatedFrame.MainBoard.BoardName.Contains("MFR/1") = False Then
                If _ParentManager.ParentMainframe.AssociatedFrame.UseEmp Then
                    'modifica user
                    Dim oldUsername As String
                    Dim oldUser As Mainframe.User

                    oldUsername = CStr(dgvUsers.SelectedRows(0).Cells("Username").Value)
                    ' The user is looked up by its old name, taken from the still-unchanged grid
                    ' row.
                    oldUser = _ParentManager.ParentMainframe.AssociatedFrame.Users.User(oldUsername)

                    Try
                        ' The last argument is True for Restricted, the same meaning as the Add
                        ' call's flag.
                        oldUser.Modify(dlgNewUser.txtUsername.Text, dlgNewUser.txtPassword1.Text, IIf(dlgNewUser.rdbFull.Checked, False, True))
                    Catch ex As Exception
                        dlg.Close()
                        _ParentManager.EnableMenu()
                        CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End Try
                Else
                    'modifica su file di lighttpd eon le nuove informazioni
                    Dim data() As Byte
                    Do
                        Try
                            ' Cancelling here leaves the user file already uploaded, which is why
                            ' the message below says the user has been modified.
                            data = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/etc/lighttpd.conf", True)
                        Catch ex As Exception
                            If CMessageBox.Show("Error downloading lighttpd.conf: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                                Continue Do
                            Else
                                dlg.Close()
                                _ParentManager.EnableMenu()
                                CMessageBox.Show("User has been modified but an error prevent the web server configuration." & vbCrLf & _
                                                 "Access by web service is not possible by modified user.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Exit Sub
                            End If
                        End Try
                        'se riesce ad elaborare il file procede col salvataggio altrimenti termina questo blocco da qui
                        Dim infoLighttpdConf As String = ""
                        For Each b As Byte In data
                            infoLighttpdConf = infoLighttpdConf & Chr(b)
                        Next

                        ' From here to the rebuild, the same parse and rebuild steps as in the add
                        ' path are applied to the require line.
                        Dim contentArray() As String = infoLighttpdConf.Split(vbLf)

                        'parte modificabile riga 'auth.require...'
                        Dim passedRequireLine As Boolean = False
                        For i As Integer = 0 To contentArray.Length - 1
                            If contentArray(i).StartsWith("auth.require") Then
                                passedRequireLine = True
                            ElseIf passedRequireLine AndAlso contentArray(i).Contains("""require"" =>") Then
                                Dim splittedString() As String = contentArray(i).Split(">")
                                Dim userNames() As String = splittedString(1).Trim.TrimEnd(","c).Trim(""""c).Split(New Char() {"|"c}, StringSplitOptions.RemoveEmptyEntries)
                                contentArray(i) = splittedString(0) & "> """
                                For Each value As String In userNames
                                    ' Drops super_user, the old name and the new name before the
                                    ' new name is appended, so a rename or an unchanged name ends
                                    ' up listed exactly once.
                                    If value.Split("="c)(1) <> "super_user" AndAlso value.Split("="c)(1) <> row.Cells("Username").Value AndAlso value.Split("="c)(1) <> dlgNewUser.txtUsername.Text Then
                                        contentArray(i) &= value & "|"
                                    End If
                                Next
                                ' The renamed user is always the last entry, so the kept entries'
                                ' trailing '|' joins it.
                                contentArray(i) &= "user=" & dlgNewUser.txtUsername.Text & ""","
                                Exit For
                            End If
                        Next

                        'aggiunta informazioni ad array
                        Array.Resize(data, 0)
                        For Each line As String In contentArray
                            For Each ch As Char In line
                                Array.Resize(data, data.Length + 1)
                                data(data.Length - 1) = Asc(ch)
                            Next
                            Array.Resize(data, data.Length + 1)
                            data(data.Length - 1) = 10
                        Next
                        ' Dropping the last byte removes the line feed added after the last split
                        ' element, restoring the file's original ending.
                        Array.Resize(data, data.Length - 1)

                        ' If this fails or is cancelled, the names file is left unchanged and the
                        ' grid keeps the old values.
                        If UploadLighttpdConf(data) = False Then
                            dlg.Close()
                            _ParentManager.EnableMenu()
                            Exit Sub
                        End If

                        Array.Resize(data, 0)
                        Do
                            Try
                                data = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/etc/lighttpd.names", True)
                            Catch ex As Exception
                                If CMessageBox.Show("Error downloading lighttpd.names: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                                    Continue Do
                                Else
                                    dlg.Close()
                                    _ParentManager.EnableMenu()
                                    CMessageBox.Show("User has been modified but an error prevent the web server configuration." & vbCrLf & _
                                                     "Access by web service is not possible by modified user.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Exit Sub
                                End If
                            End Try
                            Exit Do
                        Loop

                        Dim fileContent As String = ""
                        For Each b As Byte In data
                            fileContent = fileContent & Chr(b)
                        Next

                        ' Unlike Add, the names file is rebuilt as a filtered list, so blank lines
                        ' disappear and stale entries are removed.
                        contentArray = fileContent.Split(vbLf)
                        Dim finallist As New List(Of String)
                        For Each line As String In contentArray
                            Dim lineUsername As String = line.Split(":")(0)
                            ' The name is the text before the first ':'; empty lines, super_user
                            ' and both the old and new names are dropped before the updated entry
                            ' is appended.
                            If lineUsername.Length <> 0 AndAlso lineUsername <> "super_user" AndAlso lineUsername <> row.Cells("Username").Value AndAlso lineUsername <> dlgNewUser.txtUsername.Text Then
                                finallist.Add(line)
                            End If
                        Next
                        ' The updated entry always goes last, with the typed password in clear
                        ' text, the same format Add writes.
                        finallist.Add(dlgNewUser.txtUsername.Text & ":" & dlgNewUser.txtPassword1.Text)

                        Array.Resize(data, 0)
                        For Each line As String In finallist
                            For Each c As Char In line
                                Array.Resize(data, data.Length + 1)
                                data(data.Length - 1) = Asc(c)
                            Next
                            Array.Resize(data, data.Length + 1)
                            data(data.Length - 1) = 10
                        Next
                        'upload file modificato lighttpd.namres
                        Do
                            Try
                                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStream(data, "/etc/lighttpd.names", True)
                            Catch ex As Exception
                                If CMessageBox.Show("Error uploading lighttpd.names: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                                    Continue Do
                                Else
                                    dlg.Close()
                                    _ParentManager.EnableMenu()
                                    CMessageBox.Show("User has been modified but an error prevent the web server configuration." & vbCrLf & _
                                                     "Access by web service is not possible by modified user.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Exit Sub
                                End If
                            End Try
                            Exit Do
                        Loop

                        Exit Do
                    Loop
                End If
            End If

            ' The grid is updated only after every remote step has succeeded, so an early Exit Sub
            ' leaves the row showing the old values.
            dgvUsers.SelectedRows(0).Cells("Username").Value = dlgNewUser.txtUsername.Text
            dgvUsers.SelectedRows(0).Cells("AccessType").Value = IIf(dlgNewUser.rdbFull.Checked, "Full", "Restricted")

            dlg.Close()
            _ParentManager.EnableMenu()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected user after confirmation. The web server files are updated before the
    ''' user store so that the user's name is still known while they are edited.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Only an explicit Yes proceeds; No and Cancel both do nothing.
        If CMessageBox.Show("User " & dgvUsers.SelectedRows(0).Cells("Username").Value & " will be deleted" & vbCrLf & "Continue?", _ParentManager.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim dlg As New dlgConnecting
            dlg.Left = _ParentManager.Left + (_ParentManager.Width - dlg.Width) / 2
            dlg.Top = _ParentManager.Top + (_ParentManager.Height - dlg.Height) / 2
            dlg.lbl.Text = "Removing user ..."
            dlg.PictureBox1.Image = My.Resources.MfrWorking
            dlg.Show(_ParentManager)
            _ParentManager.DisableMenu()
            Application.DoEvents()

            ' Filled only in the Compatibility branch, where its Username drives both file edits
            ' and the final removal.
            Dim userToRemove As Mainframe.Compatibility.User
            If _ParentManager.ParentMainframe.AssociatedFrame.MainBoard.BoardName.Contains("MFR/1") = False Then
                If _ParentManager.ParentMainframe.AssociatedFrame.UseEmp Then
                    Try
                        _ParentManager.ParentMainframe.AssociatedFrame.Users.Remove(CStr(dgvUsers.SelectedRows(0).Cells("Username").Value))
                    Catch ex As Exception
                        dlg.Close()
                        _ParentManager.EnableMenu()
                        CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End Try
                Else
                    ' Looked up before any change, so the name stays available even after the user
                    ' is removed from the list.
                    userToRemove = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.User(dgvUsers.SelectedRows(0).Cells("Username").Value)
                    'die modifiche del lighttpd.conf nella directory /tmp
                    Dim data() As Byte
                    Do
                        Try
                            ' Cancelling any download or upload in this block ends the method
                            ' before the user is removed from the Compatibility list.
                            data = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/etc/lighttpd.conf", True)
                        Catch ex As Exception
                            If CMessageBox.Show("Error downloading lighttpd.conf: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                                Continue Do
                            Else
                                dlg.Close()
                                _ParentManager.EnableMenu()
                                Exit Sub
                            End If
                        End Try
                        Dim infoLighttpdConf As String = ""
                        For Each b As Byte In data
                            infoLighttpdConf = infoLighttpdConf & Chr(b)
                        Next

                        Dim contentArray() As String = infoLighttpdConf.Split(vbLf)
                        'parte modificabile riga 'auth.require...'
                        Dim passedRequireLine As Boolean = False
                        For i As Integer = 0 To contentArray.Length - 1
                            If contentArray(i).StartsWith("auth.require") Then
                                passedRequireLine = True
                            ElseIf passedRequireLine AndAlso contentArray(i).Contains("""require"" =>") Then
                                Dim splittedString() As String = contentArray(i).Split(">")
                                Dim userNames() As String = splittedString(1).Trim.TrimEnd(","c).Trim(""""c).Split(New Char() {"|"c}, StringSplitOptions.RemoveEmptyEntries)
                                contentArray(i) = splittedString(0) & "> """
                                For Each value As String In userNames
                                    ' Keeps every entry with a non-empty name other than the
                                    ' removed user; each entry must contain '=' for index 1 to
                                    ' exist.
                                    If value.Split("="c)(1).Length <> 0 AndAlso value.Split("="c)(1) <> userToRemove.Username Then
                                        contentArray(i) &= value & "|"
                                    End If
                                Next
                                ' Removes the trailing '|' left after the last kept entry. For
                                ' example, removing b from user=a|user=b gives "require" =>
                                ' "user=a|", which becomes "require" => "user=a",.
                                contentArray(i) = contentArray(i).TrimEnd("|"c)
                                contentArray(i) &= ""","
                                Exit For
                            End If
                        Next

                        'aggiunta informazioni ad array
                        Array.Resize(data, 0)
                        For Each line As String In contentArray
                            For Each ch As Char In line
                                Array.Resize(data, data.Length + 1)
                                data(data.Length - 1) = Asc(ch)
                            Next
                            Array.Resize(data, data.Length + 1)
                            data(data.Length - 1) = 10
                        Next
                        ' Restores the file's original ending, as in the other handlers.
                        Array.Resize(data, data.Length - 1)

                        If UploadLighttpdConf(data) = False Then
                            dlg.Close()
                            _ParentManager.EnableMenu()
                            Exit Sub
                        End If

                        Array.Resize(data, 0)
                        Do
                            Try
                                data = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/etc/lighttpd.names", True)
                            Catch ex As Exception
                                If CMessageBox.Show("Error downloading lighttpd.names: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                                    Continue Do
                                Else
                                    dlg.Close()
                                    _ParentManager.EnableMenu()
                                    Exit Sub
                                End If
                            End Try
                            Exit Do
                        Loop

                        Dim fileContent As String = ""
                        For Each b As Byte In data
                            fileContent = fileContent & Chr(b)
                        Next

                        ' The names file is filtered the same way as in Modify, but nothing is
                        ' appended afterwards.
                        contentArray = fileContent.Split(vbLf)
                        Dim finallist As New List(Of String)
                        For Each line As String In contentArray
                            Dim lineUsername As String = line.Split(":")(0)
                            ' Drops empty lines and the removed user's name:password line; every
                            ' other entry is kept in its original order.
                            If lineUsername.Length <> 0 AndAlso lineUsername <> userToRemove.Username Then
                                finallist.Add(line)
                            End If
                        Next

                        Array.Resize(data, 0)
                        For Each line As String In finallist
                            For Each c As Char In line
                                Array.Resize(data, data.Length + 1)
                                data(data.Length - 1) = Asc(c)
                            Next
                            Array.Resize(data, data.Length + 1)
                            data(data.Length - 1) = 10
                        Next

                        Do
                            Try
                                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStream(data, "/etc/lighttpd.names", True)
                            Catch ex As Exception
                                If CMessageBox.Show("Error uploading lighttpd.names: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                                    Continue Do
                                Else
                                    dlg.Close()
                                    _ParentManager.EnableMenu()
                                    Exit Sub
                                End If
                            End Try
                            Exit Do
                        Loop

                        ' The user leaves the Compatibility list only after both web files were
                        ' uploaded, and the change becomes permanent only when Upload succeeds.
                        _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.Remove(userToRemove.Username)
                        Try
                            _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.Upload()
                        Catch ex As Exception
                            dlg.Close()
                            _ParentManager.EnableMenu()
                            CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End Try

                        Exit Do
                    Loop
                End If
            Else
                ' Boards whose name contains "MFR/1" skip the web files and remove the user from
                ' the Compatibility list directly, whatever UseEmp is set to.
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.Remove(CStr(dgvUsers.SelectedRows(0).Cells("Username").Value))
                Try
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.Upload()
                Catch ex As Exception
                    dlg.Close()
                    _ParentManager.EnableMenu()
                    CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End Try
            End If

            ' Removes the row by matching it against the selected row object rather than by index,
            ' then stops at the first match.
            For i As Integer = 0 To dgvUsers.Rows.Count - 1
                If dgvUsers.Rows(i) Is dgvUsers.SelectedRows(0) Then
                    dgvUsers.Rows.RemoveAt(i)
                    Exit For
                End If
            Next

            dlg.Close()
            _ParentManager.EnableMenu()
        End If

    End Sub
    ''' <summary>
    ''' Moves a new lighttpd.conf into place in three steps: upload it to /tmp, make sure a Telnet
    ''' session is open, then run mv over Telnet. Returns False as soon as the operator cancels any
    ''' step, so callers can stop without touching lighttpd.names.
    ''' </summary>
    Private Function UploadLighttpdConf(ByVal stream As Byte()) As Boolean
        'upload directory /tmp
        Do
            Try
                ' The file goes to /tmp first, so /etc/lighttpd.conf is replaced only by the mv
                ' below.
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStream(stream, "/tmp/lighttpd.conf", True)
            Catch ex As Exception
                If CMessageBox.Show("Error uploading lighttpd.conf: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                    Continue Do
                Else
                    Return False
                End If
            End Try
            Exit Do
        Loop

        ' Connects only when no session is open; a session that is already connected is reused.
        If (_ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected = False) Then
            Do
                Try
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect(SyremexUsername, Mfr2SyremexPassword)
                Catch ex As Exception
                    If CMessageBox.Show("Error opening session: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                        Continue Do
                    Else
                        Return False
                    End If
                End Try
                Exit Do
            Loop
        End If

        'sposto i file modificati dalla directory /tmp alla directory /etc pre farli diventare effettivi
        Do
            Try
                ' The session is closed right after the move, so the next call opens a new one; a
                ' failure in either call retries both.
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("mv /tmp/lighttpd.conf /etc/lighttpd.conf", 5000)
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
            Catch ex As Exception
                If CMessageBox.Show("Error moving lighttpd.conf to final location: " & ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                    Continue Do
                Else
                    Return False
                End If
            End Try
            Exit Do
        Loop

        ' Reached only after all three steps have succeeded.
        Return True

    End Function

End Class
