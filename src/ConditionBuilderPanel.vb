' Edits a list of condition rules for one frame and moves them between the frame, local files and
' this panel. Each ConfigurationItem holds a target board and parameter plus its ConditionItems,
' and the first ConditionItem of every item is a hidden force entry created by tsbNewItem_Click.
' Download and tsbOpen_Click parse either the bracketed legacy format (OpenFile) or the m2 format
' (OpenFilem2), and they rebuild items by simulating toolbar clicks. GetFileContents and
' GetFilem2Contents turn the items back into text, and btnApply_Click validates them and then
' uploads either through UploadData or through FTP, a Telnet copy and an MD5 check. The module
' flag Enable_Delay_CbAlarm_Visible, decided in the constructor, picks the format that is read
' from the frame.
Imports System.Security.Cryptography
Imports System.ComponentModel

Public Class ConditionBuilderPanel

#Region "Declarations"

    ''' <summary>
    ''' Owning manager window. It supplies the frame (ParentMainframe.AssociatedFrame), the position
    ''' used to center dialogs, the Refreshing flag that Download waits on, and the menu that Apply
    ''' disables and restores.
    ''' </summary>
    Private _ParentManager As frmManager
    ''' <summary>
    ''' Items in display order. The new-item placement and ItemHeightChanged stack Panel1 in this
    ''' order, and both serializers walk it in this order.
    ''' </summary>
    Private _Conditions As New List(Of ConfigurationItem)
    ''' <summary>
    ''' Set True only when Download reaches its end, even when the frame has no file; Clear resets
    ''' it. While it is False, adding items does not mark the panel as changed.
    ''' </summary>
    Private _ConditionsLoaded As Boolean
    ''' <summary>
    ''' Set by tsbNewItem_Click once the panel is loaded and by tsbClearAll_Click. Cleared only
    ''' after a fully successful Apply.
    ''' </summary>
    Private _ConditionsChanged As Boolean = False
    Private _ReadOnly As Boolean = False

    ''' <summary>
    ''' Needs a manager whose ParentMainframe.AssociatedFrame is already set, because the format
    ''' flag is decided here from that frame.
    ''' </summary>
    Public Sub New(ByVal parent As frmManager)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _ParentManager = parent

        Dim f = _ParentManager.ParentMainframe.AssociatedFrame
        ' A module field: another frame's panel may have set it.
        Enable_Delay_CbAlarm_Visible = False

        ' A non-EMP frame gets the m2 format only if it reports a software revision, its main
        ' board has a "CB Info" variable, and the revision is at least 1.98. Any other non-EMP
        ' frame keeps the legacy format, and EMP frames always use m2. Example: a non-EMP frame at
        ' revision 1.97 that has "CB Info" stays on the legacy format.
        If Not f.UseEmp AndAlso Not f.SwRev.IsEmpty AndAlso
           Not f.MainBoard.Variables("CB Info") Is Nothing Then
            If f.SwRev.IsGreaterOrEqualsTo("1.98") Then Enable_Delay_CbAlarm_Visible = True
        ElseIf f.UseEmp Then
            Enable_Delay_CbAlarm_Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Locks only creating, clearing and applying. Save and Open stay usable, and items that
    ''' already exist are not disabled by this property.
    ''' </summary>
    Public Property [ReadOnly] As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(value As Boolean)
            _ReadOnly = value

            tsbNewItem.Enabled = Not value
            tsbClearAll.Enabled = Not value
            btnApply.Enabled = Not value
        End Set
    End Property

    Public ReadOnly Property ParentManager As frmManager
        Get
            Return _ParentManager
        End Get
    End Property

    ''' <summary>
    ''' Returns the list itself rather than a copy, so callers that add or remove entries bypass
    ''' Panel1 and the change flag.
    ''' </summary>
    Public ReadOnly Property Conditions As List(Of ConfigurationItem)
        Get
            Return _Conditions
        End Get
    End Property

    Public ReadOnly Property ConditionsLoaded As Boolean
        Get
            Return _ConditionsLoaded
        End Get
    End Property

    Public ReadOnly Property ConditionsChanged As Boolean
        Get
            Return _ConditionsChanged
        End Get
    End Property

#End Region

#Region "Private Functions"

    ''' <summary>
    ''' Rebuilds the panel from the file stored on the frame. The steps run in this order: empty the
    ''' panel, wait until the manager stops refreshing, check whether the file exists, download it,
    ''' and pass its lines to the parser that matches the format flag. A missing file is not an
    ''' error: the panel stays empty and still counts as loaded. An exception from the check, the
    ''' download or the parsing closes the wait dialog and leaves _ConditionsLoaded unchanged, and
    ''' items built before the failure stay in the panel.
    ''' </summary>
    Public Sub Download()
        _Conditions.Clear()

        Panel1.Controls.Clear()

        Cursor = Cursors.WaitCursor

        Dim frmConnecting As New dlgConnecting
        ' Centers the wait dialog over the manager window: left = manager left + (manager width −
        ' dialog width) / 2. Example: 100 + (800 − 300) / 2 = 350.
        frmConnecting.Left = _ParentManager.Left + (_ParentManager.Width - frmConnecting.Width) / 2
        frmConnecting.Top = _ParentManager.Top + (_ParentManager.Height - frmConnecting.Height) / 2
        frmConnecting.PictureBox1.Image = My.Resources.download
        frmConnecting.lbl.Text = "Downloading current configuration ..."
        frmConnecting.Show(_ParentManager)

        ' Pumps messages so the dialog paints, then keeps pumping until the manager's refresh
        ' ends, so the download starts only after that. The UI keeps handling input during the
        ' wait.
        Application.DoEvents()
        Do
            Application.DoEvents()
        Loop While _ParentManager.Refreshing

        Dim FrameManager As MyClasses.Mainframe = _ParentManager.ParentMainframe.AssociatedFrame
        Dim FilePath As String = ""
        ' The path follows the constructor's format flag, so the file read here is the one the
        ' parser chosen below expects.
        If Enable_Delay_CbAlarm_Visible Then
            FilePath = "/user_flash/SnmpDataBase/SnmpEkDataBase_m2.txt"
        Else
            FilePath = "/user_flash/SnmpDataBase/SnmpEkDataBase.txt"
        End If
        Dim mfr2Exists As Boolean
        Try
            mfr2Exists = FrameManager.FileExists(FilePath)
        Catch ex As Exception
            frmConnecting.Close()
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        If mfr2Exists Then
            Dim data As Byte()
            Try
                data = FrameManager.DownloadFile(FilePath)
            Catch ex As Exception
                frmConnecting.Close()
                Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            Try
                ' The bytes are read as ASCII and split on LF. The serializers end every row with
                ' LF, which leaves an empty last element that is then dropped. Example: "a\nb\n"
                ' gives {"a","b",""} and then {"a","b"}. An empty file gives {""}, which becomes
                ' an empty array and produces no items.
                Dim rows() As String = System.Text.Encoding.ASCII.GetString(data).Split(Chr(10))
                If rows(rows.Length - 1).Length = 0 Then Array.Resize(rows, rows.Length - 1)
                If Enable_Delay_CbAlarm_Visible Then
                    OpenFilem2(rows, frmConnecting)
                Else
                    OpenFile(rows, frmConnecting)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                frmConnecting.Close()
                Cursor = Cursors.Default
                Exit Sub
            End Try
        End If

        ' Only the legacy layout moves Panel1 to 26 px from the top and sizes it to Panel's height
        ' minus 27. The m2 layout keeps the designer's placement.
        If Not Enable_Delay_CbAlarm_Visible Then
            Panel1.Top = 26
            Panel1.Height = Panel.Height - 27
        End If

        frmConnecting.Close()
        Cursor = Cursors.Default

        ' Also reached when the file does not exist, so an empty panel still counts as loaded and
        ' later additions mark it as changed.
        _ConditionsLoaded = True
    End Sub

    ''' <summary>
    ''' Empties the panel without marking it changed and marks it as not loaded, so items added
    ''' before the next Download do not set the changed flag.
    ''' </summary>
    Public Sub Clear()
        _Conditions.Clear()
        Panel1.Controls.Clear()
        _ConditionsLoaded = False
    End Sub

    ''' <summary>
    ''' Unchecking disables the whole item list and the delay inputs but keeps their contents.
    ''' GetFilem2Contents still writes those contents along with Enable=no.
    ''' </summary>
    Private Sub chkEnable_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkEnable.CheckedChanged
        Panel1.Enabled = chkEnable.Checked
        lblDelay.Enabled = chkEnable.Checked
        nudDelay.Enabled = chkEnable.Checked
    End Sub

    ''' <summary>
    ''' Restacks all items from the top after an item changes height or is removed. The first item
    ''' sits at Top 1, and each next one sits 10 px below the bottom of the one before it. Example:
    ''' heights 50 and 80 give tops 1 and 61, and a third item would start at 61 + 80 + 10 = 151.
    ''' Does nothing when the list is empty.
    ''' </summary>
    Private Sub ItemHeightChanged()
        If _Conditions.Count > 0 Then
            _Conditions(0).Top = 1
            For iItem = 1 To _Conditions.Count - 1
                _Conditions(iItem).Top = _Conditions(iItem - 1).Top + _Conditions(iItem - 1).Height + 10
            Next
            Panel1.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Adds an empty item at the bottom. The parsers also call this through PerformClick, so the
    ''' handlers, hidden force condition and position set up here are what every loaded item starts
    ''' from.
    ''' </summary>
    Private Sub tsbNewItem_Click(sender As Object, e As EventArgs) Handles tsbNewItem.Click
        Dim newItem As New ConfigurationItem(_ParentManager.ParentMainframe.AssociatedFrame)
        AddHandler newItem.HeightChanged, AddressOf Me.ItemHeightChanged
        AddHandler newItem.RemoveItem, AddressOf Me.RemoveItem

        '#Create Common Condition
        Dim cn As New ConditionItem
        cn.Index = 0
        cn.IsForceItem = True
        cn.Visible = False

        ' The force condition gets the same slot list as the item, so its source slot combo
        ' matches the item's target slot combo entry by entry.
        For Each slot As String In newItem.cmbSlot.Items
            cn.cmbSrcSlot.Items.Add(slot)
        Next
        cn.tsmiRemove.Enabled = False '-- disable removal of first condition

        newItem.AddCondition(cn)

        ' Uses the same spacing rule as ItemHeightChanged: 10 px below the current last item, or
        ' Top 1 when the list is empty.
        Dim Y As Integer = 1
        If _Conditions.Count > 0 Then Y = _Conditions(_Conditions.Count - 1).Top +
           _Conditions(_Conditions.Count - 1).Height + 10

        newItem.Location = New Point(0, Y)

        Panel1.Controls.Add(newItem)
        _Conditions.Add(newItem)

        ' Items created while nothing is loaded yet, including those the parsers build during a
        ' first Download, do not count as changes.
        If _ConditionsLoaded Then _ConditionsChanged = True
    End Sub

    ''' <summary>
    ''' Validates every condition, then writes the configuration to the frame. EMP frames receive
    ''' only the m2 file through UploadData. Other frames receive the legacy file and then the m2
    ''' file; each goes through an FTP upload to /tmp, a Telnet cp into flash, an md5sum check and
    ''' removal of the temp copy, followed by an empty New… file. On a failure, Retry loops back to
    ''' that step's label, and otherwise the UI is restored and the method exits. _ConditionsChanged
    ''' is cleared only when all steps pass.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click

        ' Validation stops at the first problem and shows a message. Unforced force entries are
        ' skipped, so an item holding only its hidden condition is never checked. Source fields
        ' are checked only while the source panel is visible, and the target checks run once for
        ' each remaining condition.
        For Each condition In _Conditions
            For Each anyItem In condition._ConditionItems
                If anyItem.IsForceItem AndAlso Not anyItem.IsForced Then Continue For

                If anyItem.pnlSource.Visible = True AndAlso anyItem.cmbSrcSlot.SelectedItem Is Nothing Then
                    MyControls.CMessageBox.Show("Please select a source board.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                If anyItem.pnlSource.Visible = True AndAlso anyItem.cmbSrcVariable.SelectedItem Is Nothing Then
                    MyControls.CMessageBox.Show("Please select a source parameter.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                If condition.cmbSlot.SelectedIndex = -1 Then
                    MyControls.CMessageBox.Show("Please select a target board.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                If condition.cmbVariable.SelectedItem Is Nothing Then
                    MyControls.CMessageBox.Show("Please select a target parameter.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Next
        Next

        ' From here on the panel and the manager's menu are disabled. Every exit path below closes
        ' frmStatus, re-enables the panel and calls EnableMenu and Activate so the UI is unlocked
        ' again.
        Dim frmStatus As New dlgStatus
        frmStatus.Left = _ParentManager.Left + (_ParentManager.Width - frmStatus.Width) / 2
        frmStatus.Top = _ParentManager.Top + (_ParentManager.Height - frmStatus.Height) / 2
        frmStatus.pct.Visible = True
        frmStatus.pBar.Visible = True
        frmStatus.pBar.Value = 0
        frmStatus.pct.Image = My.Resources.upload
        frmStatus.lbl.Text = "Applying configuration ..."
        frmStatus.Show(Me)

        Me.Enabled = False
        _ParentManager.DisableMenu()

        Application.DoEvents()
        Dim FrameManager As MyClasses.Mainframe = _ParentManager.ParentMainframe.AssociatedFrame
        ' One MD5 instance serves both hash checks on the non-EMP path.
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim fData As Byte() = Array.CreateInstance(GetType(Byte), 0)
        ' Converts the legacy text to bytes, one per character through Asc, so the array length
        ' equals the string length. This is the buffer the non-EMP path uploads and hashes first.
        Dim FileContents As String = Me.GetFileContents
        Array.Resize(fData, FileContents.Length)
        For iByte = 0 To FileContents.Length - 1
            fData(iByte) = Asc(FileContents(iByte))
        Next
        ' EMP frames skip the legacy file entirely: the buffer is refilled with the m2 text before
        ' uploading.
        If FrameManager.UseEmp Then

            FileContents = Me.GetFilem2Contents
            Array.Resize(fData, FileContents.Length)
            For iByte = 0 To FileContents.Length - 1
                fData(iByte) = Asc(FileContents(iByte))
            Next

' Retry jumps back here and uploads the same buffer again. Cancel restores the UI and exits before
' the empty sync file is written.
TryUploadFile_mfr2_EMP:
            Try
                FrameManager.UploadData(fData, "/user_flash/SnmpDataBase/SnmpEkDataBase_m2.txt", Nothing)
            Catch ex As Exception
                If MyControls.CMessageBox.Show(ex.Message, "",
                                   MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then
                    GoTo TryUploadFile_mfr2_EMP
                End If
                frmStatus.Close()
                Me.Enabled = True

                _ParentManager.EnableMenu()
                _ParentManager.Activate()
                Exit Sub
            End Try

            frmStatus.pBar.Value = 50
            Application.DoEvents()

            Try
                ' The empty NewSnmpEkDataBase_m2.txt is written only after the data file upload
                ' has returned without an exception.
                FrameManager.UploadData(New Byte() {}, "/user_flash/SnmpDataBase/NewSnmpEkDataBase_m2.txt", Nothing)
            Catch ex As Exception
                MyControls.CMessageBox.Show("Error uploading sync file: " & ex.Message, "",
                                   MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning)
                frmStatus.Close()
                Me.Enabled = True

                _ParentManager.EnableMenu()
                _ParentManager.Activate()
                Exit Sub
            End Try

        Else

' Starts the FTP upload of the buffer to /tmp and pumps messages until progress reaches 100 or the
' session records an exception. The exception check after the loop decides between going on and
' showing the Retry/Cancel prompt.
TryFTP:
            FrameManager.Mfr2Compatibility.FTP.PrimarySession.UploadStreamAsync(fData, "/tmp/SnmpEkDataBase.txt")
            Do
                Application.DoEvents()
            Loop While FrameManager.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage <> 100 AndAlso
               FrameManager.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing
            If FrameManager.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing Then '-- check if any error
                If MyControls.CMessageBox.Show(FrameManager.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message, "",
                                   MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then
                    GoTo TryFTP
                End If
                frmStatus.Close()
                Me.Enabled = True
                _ParentManager.EnableMenu()
                _ParentManager.Activate()
                Exit Sub
            End If

            frmStatus.pBar.Value = 10
            Application.DoEvents()

' Opens the Telnet session only if it is not already open. The cp, md5sum and rm commands below
' all use it; it stays open across both files and is closed after the m2 temp file is removed.
TryTelnet:
            If Not FrameManager.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
                Try
                    FrameManager.Mfr2Compatibility.Telnet.PrimarySession.Connect(Common.SyremexUsername, Common.Mfr2SyremexPassword)
                Catch ex As Exception
                    If MyControls.CMessageBox.Show("Error opening session:" & ex.Message, "",
                                   MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then
                        GoTo TryTelnet
                    End If
                    frmStatus.Close()
                    Me.Enabled = True
                    _ParentManager.EnableMenu()
                    _ParentManager.Activate()
                    Exit Sub
                End Try
            End If

TryCp:
            ' Copies the uploaded temp file into flash, passing 30000 with the command, and polls
            ' AsyncComplete. A non-empty AsyncErrorMessage counts as a failure. The exception is
            ' an IsMfr1 frame whose message contains "Timeout": that message is handed to
            ' WaitCommand, which either returns and lets the flow continue or throws and ends
            ' Apply.
            FrameManager.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("cp /tmp/SnmpEkDataBase.txt /user_flash/SnmpDataBase/SnmpEkDataBase.txt", 30000)
            Do
                Application.DoEvents()
            Loop While FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete = False
            If FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If FrameManager.IsMfr1 AndAlso FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                    Try
                        _ParentManager.ParentMainframe.WaitCommand("cp", FrameManager, frmStatus)
                    Catch ex As Exception
                        MyControls.CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        frmStatus.Close()
                        Me.Enabled = True
                        _ParentManager.EnableMenu()
                        _ParentManager.Activate()
                        FrameManager.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                        Exit Sub
                    End Try
                Else
                    If MyControls.CMessageBox.Show("Error copying SnmpEkDataBase.txt file to flash: " &
                                       FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, "",
                                       MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then GoTo TryCp
                    frmStatus.Close()
                    Me.Enabled = True
                    _ParentManager.EnableMenu()
                    _ParentManager.Activate()
                    FrameManager.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Exit Sub
                End If
            End If

            frmStatus.pBar.Value = 20
            Application.DoEvents()

TryGetHash:
            ' Builds the expected digest. BitConverter gives upper-case pairs joined by dashes, so
            ' "AB-CD-EF…" becomes "abcdef…", 32 hex characters for MD5. That is the same form
            ' md5sum prints at the start of its output line.
            Dim hashChk As String = System.BitConverter.ToString(md5.ComputeHash(fData)).Replace("-", "").ToLower
            FrameManager.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum /user_flash/SnmpDataBase/SnmpEkDataBase.txt", 30000)
            Do
                Application.DoEvents()
            Loop While FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete = False
            If FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If FrameManager.IsMfr1 AndAlso FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                    Try
                        _ParentManager.ParentMainframe.WaitCommand("md5sum", FrameManager, frmStatus)
                    Catch ex As Exception
                        MyControls.CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        frmStatus.Close()
                        Me.Enabled = True
                        _ParentManager.EnableMenu()
                        _ParentManager.Activate()
                        FrameManager.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                        Exit Sub
                    End Try
                Else
                    If MyControls.CMessageBox.Show("Error requesting MD5SUM of SnmpEkDataBase.txt file: " &
                                       FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, "",
                                       MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then GoTo TryGetHash
                    frmStatus.Close()
                    Me.Enabled = True
                    _ParentManager.EnableMenu()
                    _ParentManager.Activate()
                    FrameManager.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Exit Sub
                End If
            End If
            ' Checks the frame's answer. An empty response reissues md5sum. If the first 32
            ' characters differ from the local digest, the upload restarts at TryFTP with the same
            ' buffer, so the cycle repeats until the copies match or the user cancels a step.
            Dim rhash As String = FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse
            If rhash.Length = 0 Then GoTo TryGetHash
            If Not rhash.Substring(0, 32) = hashChk Then GoTo TryFTP

            frmStatus.pBar.Value = 30
            Application.DoEvents()
TryRm1:
            ' The temp copy is deleted only after the flash copy has been verified.
            FrameManager.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("rm /tmp/SnmpEkDataBase.txt", 30000)
            Do
                Application.DoEvents()
            Loop While FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete = False
            If FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If MyControls.CMessageBox.Show("Error removing SnmpEkDataBase.txt from RAM: " &
                                   FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, "",
                                   MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then GoTo TryRm1
                frmStatus.Close()
                Me.Enabled = True
                _ParentManager.EnableMenu()
                _ParentManager.Activate()
                FrameManager.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                Exit Sub
            End If

            frmStatus.pBar.Value = 40
            Application.DoEvents()
            ' Writes an empty NewSnmpEkDataBase.txt through the blocking UploadStream, only after
            ' the legacy file is in flash, verified, and its temp copy removed.
            Try
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStream(New Byte() {}, "/user_flash/SnmpDataBase/NewSnmpEkDataBase.txt", True)
            Catch ex As Exception
                MyControls.CMessageBox.Show("Error uploading NewSnmpEkDataBase.txt file (sync file): " & ex.Message, "",
                               MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning)
                frmStatus.Close()
                Me.Enabled = True
                _ParentManager.EnableMenu()
                _ParentManager.Activate()
                Exit Sub
            End Try
            frmStatus.pBar.Value = 50
            Application.DoEvents()

            ' Refills the shared buffer with the m2 text. From here on fData and hashChk refer to
            ' the m2 file, and a later mismatch loops back to TryFTP_m2, not to the legacy steps.
            FileContents = Me.GetFilem2Contents
            Array.Resize(fData, FileContents.Length)
            For iByte = 0 To FileContents.Length - 1
                fData(iByte) = Asc(FileContents(iByte))
            Next

TryFTP_m2:
            ' Runs the same FTP, cp, md5sum and rm sequence as for the legacy file, using the _m2
            ' names, with progress moving from 60 to 80 over these steps.
            FrameManager.Mfr2Compatibility.FTP.PrimarySession.UploadStreamAsync(fData, "/tmp/SnmpEkDataBase_m2.txt")
            Do
                Application.DoEvents()
            Loop While FrameManager.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage <> 100 AndAlso
               FrameManager.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing
            If FrameManager.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing Then '-- check if any error
                If MyControls.CMessageBox.Show(FrameManager.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message, "",
                                   MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then
                    GoTo TryFTP_m2
                End If
                frmStatus.Close()
                Me.Enabled = True
                _ParentManager.EnableMenu()
                _ParentManager.Activate()
                Exit Sub
            End If

            frmStatus.pBar.Value = 60
            Application.DoEvents()

TryCp_m2:
            FrameManager.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("cp /tmp/SnmpEkDataBase_m2.txt /user_flash/SnmpDataBase/SnmpEkDataBase_m2.txt", 30000)
            Do
                Application.DoEvents()
            Loop While FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete = False
            If FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If FrameManager.IsMfr1 AndAlso FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                    Try
                        _ParentManager.ParentMainframe.WaitCommand("cp", FrameManager, frmStatus)
                    Catch ex As Exception
                        MyControls.CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        frmStatus.Close()
                        Me.Enabled = True
                        _ParentManager.EnableMenu()
                        _ParentManager.Activate()
                        FrameManager.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                        Exit Sub
                    End Try
                Else
                    If MyControls.CMessageBox.Show("Error copying SnmpEkDataBase_m2.txt file to flash: " &
                                       FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, "",
                                       MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then GoTo TryCp_m2
                    frmStatus.Close()
                    Me.Enabled = True
                    _ParentManager.EnableMenu()
                    _ParentManager.Activate()
                    Exit Sub
                End If
            End If

            frmStatus.pBar.Value = 70
            Application.DoEvents()

TryGetHash_m2:
            hashChk = System.BitConverter.ToString(md5.ComputeHash(fData)).Replace("-", "").ToLower
            FrameManager.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum /user_flash/SnmpDataBase/SnmpEkDataBase_m2.txt", 30000)
            Do
                Application.DoEvents()
            Loop While FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete = False
            If FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If FrameManager.IsMfr1 AndAlso FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Contains("Timeout") Then
                    Try
                        _ParentManager.ParentMainframe.WaitCommand("md5sum", FrameManager, frmStatus)
                    Catch ex As Exception
                        MyControls.CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        frmStatus.Close()
                        Me.Enabled = True
                        _ParentManager.EnableMenu()
                        _ParentManager.Activate()
                        Exit Sub
                    End Try
                Else
                    If MyControls.CMessageBox.Show("Error requesting MD5SUM of SnmpEkDataBase_m2.txt file: " &
                                       FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, "",
                                       MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then GoTo TryGetHash_m2
                    frmStatus.Close()
                    Me.Enabled = True
                    _ParentManager.EnableMenu()
                    _ParentManager.Activate()
                    Exit Sub
                End If
            End If

            ' Same check as for the legacy file: an empty answer asks again, and a different
            ' digest uploads the m2 buffer again.
            rhash = FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse
            If rhash.Length = 0 Then GoTo TryGetHash_m2
            If Not rhash.Substring(0, 32) = hashChk Then GoTo TryFTP_m2


            frmStatus.pBar.Value = 80
            Application.DoEvents()

TryRm2:
            FrameManager.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("rm /tmp/SnmpEkDataBase_m2.txt", 30000)
            Do
                Application.DoEvents()
            Loop While FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete = False
            If FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If MyControls.CMessageBox.Show("Error removing SnmpEkDataBase_m2.txt from RAM: " &
                                   FrameManager.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, "",
                                   MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then GoTo TryRm2
                frmStatus.Close()
                Me.Enabled = True
                _ParentManager.EnableMenu()
                _ParentManager.Activate()
                FrameManager.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                Exit Sub
            End If
            ' The Telnet session is closed here, before the final sync file, which goes over FTP.
            FrameManager.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()

            frmStatus.pBar.Value = 90
            Application.DoEvents()
            Try
                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStream(New Byte() {}, "/user_flash/SnmpDataBase/NewSnmpEkDataBase_m2.txt", True)
            Catch ex As Exception
                MyControls.CMessageBox.Show("Error uploading NewSnmpEkDataBase_m2.txt file (sync file): " & ex.Message, "",
                               MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning)
                frmStatus.Close()
                Me.Enabled = True
                _ParentManager.EnableMenu()
                _ParentManager.Activate()
                Exit Sub
            End Try

        End If


        ' Success path: restores the UI, and only here, after every step has returned, is the
        ' changed flag cleared.
        frmStatus.pBar.Value = 100
        Application.DoEvents()

        frmStatus.Close()
        Me.Enabled = True
        _ParentManager.EnableMenu()
        _ParentManager.Activate()

        MsgBox("Configuration successfully applied.")
        _ConditionsChanged = False

    End Sub

    ''' <summary>
    ''' Removes all items at once without restacking, and marks the panel changed even when nothing
    ''' was loaded.
    ''' </summary>
    Private Sub tsbClearAll_Click(sender As Object, e As EventArgs) Handles tsbClearAll.Click
        _Conditions.Clear()
        Panel1.Controls.Clear()
        Panel1.Invalidate()
        _ConditionsChanged = True
    End Sub

    ''' <summary>
    ''' Saves always use the m2 format, whichever format the frame uses. The success message appears
    ''' only when SaveFilem2 returns True.
    ''' </summary>
    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles tsbSave.Click

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Cursor = Cursors.WaitCursor
            If SaveFilem2(SaveFileDialog1.FileName) Then MsgBox("The configuration has been successfully saved.")

            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Replaces the panel with items read from a local file. Panel1 is shrunk to 1 px high while
    ''' the items are created, then resized afterwards to fill Panel below its Top. The format is
    ''' chosen from the first line, so either format can be opened on any frame.
    ''' </summary>
    Private Sub tsbOpen_Click(sender As Object, e As EventArgs) Handles tsbOpen.Click

        If OpenFileDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub

        Cursor = Cursors.WaitCursor


        Dim frmConnecting As New dlgConnecting
        frmConnecting.Top = Me.Top + (Me.Height - frmConnecting.Height) / 2
        frmConnecting.Left = Me.Left + (Me.Width - frmConnecting.Width) / 2
        frmConnecting.PictureBox1.Image = My.Resources.download
        frmConnecting.lbl.Text = "Import configuration ..."
        frmConnecting.Show(Me)
        _Conditions.Clear()
        Panel1.Controls.Clear()
        Panel1.Height = 1

        Application.DoEvents()

        Try
            Dim rows() As String = System.IO.File.ReadAllLines(OpenFileDialog1.FileName)
            ' A first line starting with "Enable=" marks the m2 format, since GetFilem2Contents
            ' writes that line first. Legacy files carry no enable flag, so the checkbox is forced
            ' on for them. An empty file makes rows(0) throw, which the Catch reports, and items
            ' built before any exception stay in the panel.
            If rows(0).StartsWith("Enable=") Then
                OpenFilem2(rows, frmConnecting)
            Else
                chkEnable.Checked = True
                OpenFile(rows, frmConnecting)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
        End Try

        frmConnecting.Close()
        Panel1.Height = Panel.Height - Panel1.Top - 1
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Parses legacy rows into items. Each row is split on "[" and each field is the text up to its
    ''' "]", so the tabs between fields are ignored. vals(1) is the source IP, vals(2) the source
    ''' OID, vals(3) the fixed value, vals(4) the range, vals(5) the target OID, vals(6) the target
    ''' value and vals(8) the description; vals(7), the data type, is not read. Consecutive rows
    ''' with the same target OID become conditions of one item, tracked in IP. A row with fewer than
    ''' nine bracketed fields makes the indexing throw and ends the parse.
    ''' </summary>
    Private Sub OpenFile(rows() As String, dlgConnecting As dlgConnecting)

        ' Holds the target OID of the last item completed. Each row is compared with it to decide
        ' between a new item and another condition.
        Dim IP As String = ""

        For Each row In rows
            If row.StartsWith("#") Then Continue For

            Dim vals() As String = row.Split("[")
            Dim IPADD As String = vals(1).Split("]")(0)
            Dim OID As String = vals(2).Split("]")(0)
            Dim FORCE As String = vals(3).Split("]")(0)
            Dim UPPER_VALUE As String = vals(4).Split("]")(0)
            Dim NAME_DEST As String = vals(5).Split("]")(0)
            Dim ValueDest As String = vals(6).Split("]")(0)
            Dim DescDest As String = vals(8).Split("]")(0)

            Dim cf As ConfigurationItem
            If Not NAME_DEST = IP Then
                tsbNewItem.PerformClick()
                cf = _Conditions.Item(_Conditions.Count - 1)

                ' The OID is expected to hold the slot between a 20-character prefix and the last
                ' dot, stored as slot + 2. Example: the prefix followed by "5.12" gives slot 5 − 2
                ' = 3 and variable number 12. A slot field of 1 gives −1, the main board.
                Dim TargetSlot As Integer = CInt(NAME_DEST.Substring(20, NAME_DEST.LastIndexOf(".") - 20)) - 2
                Dim ListIndexer As Integer = 0
                If Not TargetSlot = -1 Then
                    ' Index 0 of the slot combo is the main board, so the search starts at 1 and
                    ' compares the single digit at position 5 of each entry's text with the slot.
                    ' ListIndexer left at 0 therefore means "not found" for a real slot, and "main
                    ' board" when TargetSlot is −1.
                    For ItemSlot = 1 To cf.cmbSlot.Items.Count - 1
                        If CInt(cf.cmbSlot.Items(ItemSlot).Substring(5, 1)) = TargetSlot Then
                            ListIndexer = ItemSlot
                            Exit For
                        End If
                    Next

                    ' An empty slot skips the row after a warning. The item just created stays in
                    ' the panel without a target, and IP is not updated, so the next row for this
                    ' target starts yet another item.
                    If ListIndexer = 0 Then
                        dlgConnecting.Hide()
                        MsgBox("The current configuration contains a condition about Slot " & TargetSlot.ToString & Chr(13) & Chr(10) & "but the slot is Empty.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                        dlgConnecting.Show(Me)
                        Continue For
                    End If
                End If

                IP = NAME_DEST
                cf.cmbSlot.SelectedIndex = ListIndexer

                Dim varIndx As Integer = CInt(NAME_DEST.Substring(NAME_DEST.LastIndexOf(".") + 1))
                Dim TargetVariable As String
                ' The target name is looked up by the OID's last number on the selected board,
                ' then matched by text in the variable combo. If no entry matches, the selection
                ' is left as it was.
                If cf.cmbSlot.SelectedIndex = 0 Then
                    TargetVariable = cf.Mainframe.MainBoard.Variables.GetItemByOIDPart(varIndx).Name
                Else
                    TargetVariable = cf.Mainframe.Slots.Board(CByte(cf.Slot)).Variables.GetItemByOIDPart(varIndx).Name
                End If
                For Item = 0 To cf.cmbVariable.Items.Count - 1
                    If cf.cmbVariable.Items(Item) = TargetVariable Then
                        cf.cmbVariable.SelectedIndex = Item
                        Exit For
                    End If
                Next
            Else
                ' Same target as the previous row, so another condition is added to the last item.
                cf = _Conditions.Item(_Conditions.Count - 1)
                cf.btnAddCondition.PerformClick()
            End If


            Dim ci As ConditionItem = cf._ConditionItems(cf._ConditionItems.Count - 1)

            ' Rows marked FORCE in either the fixed or the range field only fill in the target
            ' value and description below. Any other row must not land on the hidden force
            ' condition, so when the last condition is index 0 it is marked unforced and a new
            ' visible condition is added to receive the source.
            If Not (FORCE = "FORCE" Or UPPER_VALUE = "FORCE") Then
                If ci.Index = 0 Then
                    ci.IsForced = False
                    cf.btnAddCondition.PerformClick()
                    ci = cf._ConditionItems(cf._ConditionItems.Count - 1)
                End If

                Dim TargetSlot As Integer = CInt(OID.Substring(20, OID.LastIndexOf(".") - 20)) - 2
                Dim ListIndexer As Integer = 0
                If Not TargetSlot = -1 Then

                    For ItemSlot = 1 To ci.cmbSrcSlot.Items.Count - 1
                        If CInt(ci.cmbSrcSlot.Items(ItemSlot).Substring(5, 1)) = TargetSlot Then
                            ListIndexer = ItemSlot
                            Exit For
                        End If
                    Next

                    If ListIndexer = 0 Then
                        dlgConnecting.Hide()
                        MsgBox("The current configuration contains a condition about Slot " & TargetSlot.ToString & Chr(13) & Chr(10) & "but the slot is Empty.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                        dlgConnecting.Show(Me)
                        Continue For
                    End If
                End If

                ci.cmbSrcSlot.SelectedIndex = ListIndexer

                ' A source variable found by its OID number is selected by its Index. The handler
                ' is called directly because setting SelectedIndex to its current value raises no
                ' SelectedIndexChanged event. Number 1 with no match selects the last combo entry,
                ' mirroring GetFileContents, which writes 1 for that entry or for no selection.
                Dim indxVar As Integer = CInt(OID.Substring(OID.LastIndexOf(".") + 1))
                Dim TargetMenu As MyClasses.Mainframe.Board
                If TargetSlot = -1 Then
                    TargetMenu = _ParentManager.ParentMainframe.AssociatedFrame.MainBoard
                Else
                    TargetMenu = _ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(TargetSlot))
                End If

                Dim TargetVariable As MyClasses.Mainframe.Board.MenuVariable = TargetMenu.Variables.GetItemByOIDPart(indxVar)

                If Not TargetVariable Is Nothing Then
                    ci.cmbSrcVariable.SelectedIndex = TargetVariable.Index
                    ci.cmbSrcVariable_SelectedIndexChanged(Me, EventArgs.Empty)
                Else
                    If indxVar = 1 Then
                        ci.cmbSrcVariable.SelectedIndex = ci.cmbSrcVariable.Items.Count - 1
                        ci.cmbSrcVariable_SelectedIndexChanged(Me, EventArgs.Empty)
                    Else
                        dlgConnecting.Hide()
                        MsgBox("The OID " & indxVar & " does not exists on '" & ci.cmbSrcSlot.SelectedItem & "'.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                        dlgConnecting.Show(Me)
                        Continue For
                    End If
                End If


                ' A fixed value other than NULL makes the condition discrete or text. NULL means
                ' the range field holds numeric bounds.
                If Not FORCE = "NULL" Then

                    '-- check if value type is discrete
                    Dim targetVar As MyClasses.Mainframe.Board.MenuVariable
                    If TargetSlot = -1 Then
                        targetVar = cf.Mainframe.MainBoard.Variables.GetItemByOIDPart(CInt(OID.Substring(OID.LastIndexOf(".") + 1)))
                    Else
                        targetVar = cf.Mainframe.Slots.Board(TargetSlot).Variables.GetItemByOIDPart(CInt(OID.Substring(OID.LastIndexOf(".") + 1)))
                    End If

                    ' The source type comes from the variable. An unknown variable is treated as
                    ' discrete. Text variables, and discrete variables whose value list is exactly
                    ' {"!","!"}, are treated as text; all others are discrete. A leading "!" sets
                    ' the matching button to "If Not" and is removed, so "!On" becomes On with If
                    ' Not.
                    If targetVar Is Nothing Then

                        If FORCE.StartsWith("!") Then
                            ci.btnIfD.Text = "If Not"
                            FORCE = FORCE.Substring(1)
                        End If

                        ci.SourceType = MyClasses.Mainframe.Board.VariableType.Discrete
                        ci.cmbSrcValue.Text = FORCE
                    Else


                        If targetVar.Type = MyClasses.Mainframe.TextFile.TextFileVariable.TextFileVariableType.Text OrElse targetVar.DiscreteProperties.ValuesList.Length = 2 AndAlso targetVar.DiscreteProperties.ValuesList(0) = "!" AndAlso
                           targetVar.DiscreteProperties.ValuesList(1) = "!" Then
                            ci.SourceType = MyClasses.Mainframe.Board.VariableType.String
                            If FORCE.StartsWith("!") Then
                                ci.btnIfT.Text = "If Not" '-- CHECK IF NOT
                                FORCE = FORCE.Substring(1)
                            End If

                            ci.txtSrcValue.Text = FORCE
                        Else
                            ci.SourceType = MyClasses.Mainframe.Board.VariableType.Discrete
                            If FORCE.StartsWith("!") Then
                                ci.btnIfD.Text = "If Not"
                                FORCE = FORCE.Remove(0, 1)
                            End If

                            ci.cmbSrcValue.Text = FORCE
                        End If
                    End If
                Else
                    ' The range field is "from,to" with a dot as decimal separator, read with
                    ' en-US culture so the local number format does not change it. Example:
                    ' "!1.5,3.0" sets If Not, From 1.5 and To 3. A value outside a NumericUpDown's
                    ' bounds throws and ends the parse.
                    ci.SourceType = MyClasses.Mainframe.Board.VariableType.Numeric
                    If UPPER_VALUE.StartsWith("!") Then
                        ci.btnIfC.Text = "If Not" '-- CHECK IF NOT
                        UPPER_VALUE = UPPER_VALUE.Remove(0, 1)
                    End If

                    Dim FromVal As Decimal = Convert.ToDecimal(UPPER_VALUE.Split(",")(0), New System.Globalization.CultureInfo("En-US"))
                    Dim ToVal As Decimal = Convert.ToDecimal(UPPER_VALUE.Split(",")(1), New System.Globalization.CultureInfo("En-US"))
                    ci.nudFrom.Value = FromVal
                    ci.nudTo.Value = ToVal

                End If

            End If

            ' Discrete targets select the matching combo entry by text, and all others are read as
            ' an en-US decimal, since this format has no text target. The target panel is then
            ' shown for every condition, the force condition included.
            If ci.TargetType = MyClasses.Mainframe.Board.VariableType.Discrete Then
                ci.cmbValue.SelectedItem = ValueDest
            Else
                ci.nudValue.Value = Convert.ToDecimal(ValueDest, New System.Globalization.CultureInfo("En-US"))
            End If
            ci.pnlTarget.Visible = True
            ci.txtDescription.Text = DescDest
        Next

    End Sub

    ''' <summary>
    ''' Parses m2 rows. The "Enable=" and "Init delay=" lines set the checkbox and the delay. Every
    ''' other non-comment line holds eight bracketed fields that name boards and variables instead
    ''' of OIDs: source slot, source variable, fixed value, range, target slot, target variable,
    ''' target value and description. Slots read "Main" or "Slot" followed by the number, so "Slot3"
    ''' is slot 3. Source typing and the If Not handling follow the same rules as in OpenFile.
    ''' </summary>
    Private Sub OpenFilem2(rows() As String, dlgConnecting As dlgConnecting)

        For Each row In rows
            If row.StartsWith("#") Then Continue For

            If row.StartsWith("Enable") Then
                ' Any text after "=" other than exactly "yes" unchecks Enable.
                If row.Split("=")(1) = "yes" Then chkEnable.Checked = True Else chkEnable.Checked = False
                Continue For
            End If

            If row.StartsWith("Init delay") Then
                ' A value that is not a number makes CInt throw and ends the parse.
                nudDelay.Value = CInt(row.Split("=")(1))
                Continue For
            End If


            ' The padding GetFilem2Contents adds sits outside the brackets, so splitting on "["
            ' and cutting at "]" recovers each value without padding.
            Dim vals() As String = row.Split("[")
            Dim SOURCE_SLOT As String = vals(1).Split("]")(0)
            Dim SOURCE_VARIABLE As String = vals(2).Split("]")(0)
            Dim FORCE As String = vals(3).Split("]")(0)
            Dim UPPER_VALUE As String = vals(4).Split("]")(0)
            Dim NAME_DEST As String = vals(5).Split("]")(0)
            Dim NAME_VAR_DEST As String = vals(6).Split("]")(0)
            Dim ValueDest As String = vals(7).Split("]")(0)
            Dim DescDest As String = vals(8).Split("]")(0)

            Dim cf As ConfigurationItem = If(_Conditions.Count > 0, _Conditions(_Conditions.Count - 1), Nothing)
            ' The forced condition (source slot NULL) is written first for each item, so it starts
            ' a new item, as does a row with another target; other rows join the last item.
            If SOURCE_SLOT = "NULL" OrElse cf Is Nothing OrElse cf.cmbVariable.Text <> NAME_VAR_DEST OrElse
               cf.Slot <> If(NAME_DEST = "Main", -1, CInt(NAME_DEST.Substring(4))) Then
                tsbNewItem.PerformClick()
                cf = _Conditions.Item(_Conditions.Count - 1)

                Dim TargetSlot As Integer
                If NAME_DEST = "Main" Then
                    TargetSlot = -1
                Else
                    TargetSlot = CInt(NAME_DEST.Substring(4))
                End If

                Dim ListIndexer As Integer = 0
                If Not TargetSlot = -1 Then
                    ' Unlike OpenFile, the search starts at 0, skips any entry whose text contains
                    ' "Main", then compares the digit at position 5. ListIndexer left at 0 still
                    ' means not found for a real slot.
                    For ItemSlot = 0 To cf.cmbSlot.Items.Count - 1
                        If Not cf.cmbSlot.Items(ItemSlot).ToString.Contains("Main") Then
                            If CInt(cf.cmbSlot.Items(ItemSlot).Substring(5, 1)) = TargetSlot Then
                                ListIndexer = ItemSlot
                                Exit For
                            End If
                        End If
                    Next

                    If ListIndexer = 0 Then
                        dlgConnecting.Hide()
                        MsgBox("The current configuration contains a condition about Slot " & TargetSlot.ToString & Chr(13) & Chr(10) & "but the slot is Empty.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                        dlgConnecting.Show(Me)
                        Continue For
                    End If
                End If

                cf.cmbSlot.SelectedIndex = ListIndexer


                ' The target variable is matched by its name in the combo; if no entry matches,
                ' the selection is left unchanged.
                For Item = 0 To cf.cmbVariable.Items.Count - 1
                    If cf.cmbVariable.Items(Item) = NAME_VAR_DEST Then
                        cf.cmbVariable.SelectedIndex = Item
                        Exit For
                    End If
                Next

            Else
                ' The row continues the last item, so AddCondition is called directly, where
                ' OpenFile clicks btnAddCondition.
                cf = _Conditions.Item(_Conditions.Count - 1)
                cf.AddCondition()
            End If


            Dim ci As ConditionItem = cf._ConditionItems(cf._ConditionItems.Count - 1)

            ' As in OpenFile, a source row never fills the hidden force condition at index 0.
            If Not (FORCE = "FORCE" Or UPPER_VALUE = "FORCE") Then
                If ci.Index = 0 Then
                    ci.IsForced = False
                    cf.btnAddCondition.PerformClick()
                    ci = cf._ConditionItems(cf._ConditionItems.Count - 1)
                End If

                Dim TargetSlot As Integer
                If SOURCE_SLOT = "Main" Then
                    TargetSlot = -1
                Else
                    TargetSlot = CInt(SOURCE_SLOT.Substring(4))
                End If
                Dim ListIndexer As Integer = 0
                If Not TargetSlot = -1 Then
                    For ItemSlot = 1 To ci.cmbSrcSlot.Items.Count - 1
                        If CInt(ci.cmbSrcSlot.Items(ItemSlot).Substring(5, 1)) = TargetSlot Then
                            ListIndexer = ItemSlot
                            Exit For
                        End If
                    Next

                    If ListIndexer = 0 Then
                        dlgConnecting.Hide()
                        MsgBox("The current configuration contains a condition about Slot " & TargetSlot.ToString & Chr(13) & Chr(10) & "but the slot is Empty.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                        dlgConnecting.Show(Me)
                        Continue For
                    End If
                End If

                ci.cmbSrcSlot.SelectedIndex = ListIndexer

                ' Source variables are matched by name. A name missing on the selected board warns
                ' and skips the row, leaving the new empty condition in place.
                Dim SrcVariableFound As Boolean = False
                For Item = 0 To ci.cmbSrcVariable.Items.Count - 1
                    If ci.cmbSrcVariable.Items(Item) = SOURCE_VARIABLE Then
                        ci.cmbSrcVariable.SelectedIndex = Item
                        SrcVariableFound = True
                        Exit For
                    End If
                Next

                If Not SrcVariableFound Then
                    dlgConnecting.Hide()
                    MsgBox("The variable " & SOURCE_VARIABLE & " does not exists on '" & ci.cmbSrcSlot.SelectedItem & "'.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                    dlgConnecting.Show(Me)
                    Continue For
                End If

                ' The type lookup uses the variable name on the source board, where OpenFile uses
                ' the OID number.
                If Not FORCE = "NULL" Then

                    '-- check if value type is discrete
                    Dim targetVar As MyClasses.Mainframe.Board.MenuVariable
                    If TargetSlot = -1 Then
                        targetVar = cf.Mainframe.MainBoard.Variables(SOURCE_VARIABLE)
                    Else
                        targetVar = cf.Mainframe.Slots.Board(TargetSlot).Variables(SOURCE_VARIABLE)
                    End If

                    If targetVar Is Nothing Then

                        If FORCE.StartsWith("!") Then
                            ci.btnIfD.Text = "If Not"
                            FORCE = FORCE.Substring(1)
                        End If

                        ci.SourceType = MyClasses.Mainframe.Board.VariableType.Discrete
                        ci.cmbSrcValue.Text = FORCE
                    Else

                        If targetVar.Type = MyClasses.Mainframe.TextFile.TextFileVariable.TextFileVariableType.Text OrElse targetVar.DiscreteProperties.ValuesList.Length = 2 AndAlso targetVar.DiscreteProperties.ValuesList(0) = "!" AndAlso
                           targetVar.DiscreteProperties.ValuesList(1) = "!" Then
                            ci.SourceType = MyClasses.Mainframe.Board.VariableType.String
                            If FORCE.StartsWith("!") Then
                                ci.btnIfT.Text = "If Not" '-- CHECK IF NOT
                                FORCE = FORCE.Substring(1)
                            End If

                            ci.txtSrcValue.Text = FORCE
                        Else
                            ci.SourceType = MyClasses.Mainframe.Board.VariableType.Discrete
                            If FORCE.StartsWith("!") Then
                                ci.btnIfD.Text = "If Not"
                                FORCE = FORCE.Remove(0, 1)
                            End If

                            ci.cmbSrcValue.Text = FORCE
                        End If
                    End If
                Else
                    ci.SourceType = MyClasses.Mainframe.Board.VariableType.Numeric
                    If UPPER_VALUE.StartsWith("!") Then
                        ci.btnIfC.Text = "If Not" '-- CHECK IF NOT
                        UPPER_VALUE = UPPER_VALUE.Remove(0, 1)
                    End If

                    Dim FromVal As Decimal = Convert.ToDecimal(UPPER_VALUE.Split(",")(0), New System.Globalization.CultureInfo("En-US"))
                    Dim ToVal As Decimal = Convert.ToDecimal(UPPER_VALUE.Split(",")(1), New System.Globalization.CultureInfo("En-US"))
                    ci.nudFrom.Value = FromVal
                    ci.nudTo.Value = ToVal

                End If

            End If

            ' All three target types are handled here: discrete by combo text, numeric as an en-US
            ' decimal, and any other type as plain text.
            If ci.TargetType = MyClasses.Mainframe.Board.VariableType.Discrete Then
                ci.cmbValue.SelectedItem = ValueDest
            ElseIf ci.TargetType = MyClasses.Mainframe.Board.VariableType.Numeric Then
                ci.nudValue.Value = Convert.ToDecimal(ValueDest, New System.Globalization.CultureInfo("En-US"))
            Else
                ci.txtValue.Text = ValueDest
            End If
            ci.pnlTarget.Visible = True
            ci.txtDescription.Text = DescDest
        Next
    End Sub

    ''' <summary>
    ''' Removes the one item that raised its RemoveItem event, then restacks the rest. The loop
    ''' casts every control in Panel1 to ConfigurationItem, so Panel1 must hold only those items.
    ''' The loop exits right after the removal, because changing Panel1.Controls during the For Each
    ''' would break the enumeration.
    ''' </summary>
    Private Sub RemoveItem(sender As ConfigurationItem)
        For Each ci As ConfigurationItem In Panel1.Controls
            If ci Is sender Then
                sender.Dispose()
                Panel1.Controls.Remove(sender)
                _Conditions.Remove(sender)

                Exit For
            End If
        Next

        ItemHeightChanged()
    End Sub

    ''' <summary>
    ''' Builds the legacy text: a header row, then one row for each condition, with fields bracketed
    ''' and separated by tabs and every row ending in LF. Items are written in list order and their
    ''' conditions in order, with unforced force entries left out.
    ''' </summary>
    Private Function GetFileContents() As String
        Dim rows() As String = {"#IP SRC" & vbTab & vbTab & "OID SRC" & vbTab & vbTab & "        " & vbTab & "FIX" & vbTab & vbTab & "RANGE" & vbTab & "       " & vbTab & "OID DEST" & vbTab & vbTab & " " & vbTab & "VALUE" &
                    vbTab & vbTab & "DATA TYPE     " & vbTab & "DESCRIPTION"}

        For Each ci In _Conditions
            For Each conditionItem In ci._ConditionItems

                If conditionItem.IsForceItem AndAlso Not conditionItem.IsForced Then Continue For

                Dim IP_File As String = _ParentManager.ParentMainframe.AssociatedFrame.IpAddress
                Dim SlotSrc As String
                ' The source slot field is the board position + 2. No selection gives 2, an MFR or
                ' CTR entry gives 1, and any other entry gives the digit at position 5 plus 2, so
                ' digit 3 gives 5. OpenFile reverses this by subtracting 2.
                If conditionItem.cmbSrcSlot.SelectedIndex = -1 Then
                    SlotSrc = "2"
                ElseIf conditionItem.cmbSrcSlot.SelectedItem.ToString.Contains("MFR") OrElse
                       conditionItem.cmbSrcSlot.SelectedItem.ToString.Contains("CTR") Then
                    SlotSrc = "1"
                Else
                    SlotSrc = CStr(CInt(conditionItem.cmbSrcSlot.SelectedItem.ToString.Substring(5, 1)) + 2)
                End If

                Dim VariableSrc As String
                ' The source variable field is the last dot-separated part of the variable's OID.
                ' No selection and the last combo entry both write 1, which OpenFile maps back to
                ' the last entry.
                If conditionItem.cmbSrcVariable.SelectedIndex = -1 Then
                    VariableSrc = "1"
                ElseIf conditionItem.cmbSrcVariable.SelectedIndex = conditionItem.cmbSrcVariable.Items.Count - 1 Then
                    VariableSrc = "1"
                Else
                    ' Turns the field back into a board: 1 − 2 = −1 means the main board, and any
                    ' other result is a slot number.
                    Dim SrcSlot As SByte = CDbl(SlotSrc) - 2
                    Dim SrcTarget As MyClasses.Mainframe.Board
                    If SrcSlot = -1 Then
                        SrcTarget = _ParentManager.ParentMainframe.AssociatedFrame.MainBoard
                    Else
                        SrcTarget = _ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(SrcSlot))
                    End If

                    VariableSrc = SrcTarget.Variables.Item(conditionItem.cmbSrcVariable.SelectedItem).OID.Split(".") _
                        (SrcTarget.Variables.Item(conditionItem.cmbSrcVariable.SelectedItem).OID.Split(".").Length - 1)

                End If

                ' The source OID is the fixed prefix, then the slot field, then the variable
                ' number, e.g. the prefix plus "5.12" for variable 12 on slot 3.
                Dim OID_SRC = "1.3.6.1.4.1.19222.1." & SlotSrc & "." & VariableSrc

                Dim FORCE As String = "NULL"
                Dim RANGE As String = "NULL"
                Dim Desc As String = conditionItem.txtDescription.Text
                ' A forced entry writes FORCE in both value fields. Other entries fill the fixed
                ' field for discrete or text sources and the range field for numeric ones, leaving
                ' the other field as NULL.
                If conditionItem.IsForceItem AndAlso conditionItem.IsForced Then
                    FORCE = "FORCE"
                    RANGE = "FORCE"

                    SlotSrc = "2"
                    VariableSrc = "1"
                Else

                    Select Case conditionItem.SourceType
                        Case MyClasses.Mainframe.Board.VariableType.Discrete
                            FORCE = ""
                            If conditionItem.btnIfD.Text = "If Not" Then FORCE = "!"
                            FORCE = FORCE & conditionItem.cmbSrcValue.Text
                        Case MyClasses.Mainframe.Board.VariableType.Numeric
                            ' Numeric bounds use a pattern with as many decimals as the control
                            ' shows, and en-US culture, so 2 decimal places and 1.5 give "1.50". A
                            ' leading "!" marks If Not.
                            RANGE = ""
                            If conditionItem.btnIfC.Text = "If Not" Then RANGE = "!"
                            Dim FromVal As String = (conditionItem.nudFrom.Value).ToString("0." & StrDup(conditionItem.nudFrom.DecimalPlaces, "0"), New System.Globalization.CultureInfo("En-US"))
                            Dim ToVal As String = (conditionItem.nudTo.Value).ToString("0." & StrDup(conditionItem.nudTo.DecimalPlaces, "0"), New System.Globalization.CultureInfo("En-US"))

                            RANGE = RANGE & FromVal & "," & ToVal
                        Case MyClasses.Mainframe.Board.VariableType.String
                            FORCE = ""
                            If conditionItem.btnIfT.Text = "If Not" Then FORCE = "!"
                            FORCE = FORCE & conditionItem.txtSrcValue.Text
                    End Select
                End If

                SlotSrc = (ci.Slot + 2).ToString

                Dim OID_DST As String
                If ci.cmbSlot.SelectedIndex = 0 Then
                    ' "CB Info" names no variable on a main board without it (an EMP frame's, which
                    ' is sent the m2 file instead): its row then names no OID.
                    OID_DST = ci.Mainframe.MainBoard.Variables.Item(ci.cmbVariable.SelectedItem.ToString)?.OID
                Else
                    OID_DST = ci.Mainframe.Slots.Board(ci.Slot).Variables.Item(ci.cmbVariable.SelectedItem.ToString).OID
                End If

                Dim VALUE_DST As String
                ' The target value is the combo text for discrete targets; every other type is
                ' written as a number with the control's decimal places.
                If conditionItem.TargetType = MyClasses.Mainframe.Board.VariableType.Discrete Then
                    VALUE_DST = conditionItem.cmbValue.Text
                Else
                    VALUE_DST = (conditionItem.nudValue.Value).ToString("0." & StrDup(conditionItem.nudValue.DecimalPlaces, "0"), New System.Globalization.CultureInfo("En-US"))
                End If

                ' Values shorter than 6 characters get one extra tab after them to keep the
                ' columns lined up, and the data type field is always STRING. Example: a
                ' 4-character fixed value such as NULL is followed by two tabs.
                Array.Resize(rows, rows.Length + 1)
                rows(rows.Length - 1) = "[" & IP_File & "]" & vbTab & "[" & OID_SRC & "]" & vbTab & "[" & FORCE & "]" & vbTab

                If FORCE.Length < 6 Then rows(rows.Length - 1) &= vbTab
                rows(rows.Length - 1) &= "[" & RANGE & "]" & vbTab
                If RANGE.Length < 6 Then rows(rows.Length - 1) &= vbTab

                rows(rows.Length - 1) &= "[" & OID_DST & "]" & vbTab & "[" & VALUE_DST & "]" & vbTab

                If VALUE_DST.Length < 6 Then rows(rows.Length - 1) &= vbTab

                rows(rows.Length - 1) &= "[STRING]" & vbTab & "[" & Desc & "]"
            Next
        Next

        ' Every row, the last one included, ends with LF, which is why Download drops an empty
        ' final line.
        Dim contents As String = ""
        For Each val As String In rows
            contents &= val & Chr(10)
        Next

        Return contents
    End Function

    ''' <summary>
    ''' Writes the legacy text and returns True. Errors from the write are not caught here and reach
    ''' the caller.
    ''' </summary>
    Private Function SaveFile(file As String) As Boolean
        Dim contents = GetFileContents()
        System.IO.File.WriteAllText(file, contents)

        Return True
    End Function

    ''' <summary>
    ''' Builds the m2 text: the Enable and Init delay lines first, then a header, then one row for
    ''' each condition, with every bracketed field padded on the right to 10 or 16 characters. Slots
    ''' are written by name ("Main" or "Slot" plus number) and variables by combo text, which is
    ''' what OpenFilem2 matches on.
    ''' </summary>
    Private Function GetFilem2Contents() As String
        Dim rows() As String = {"Enable=" & IIf(chkEnable.Checked, "yes", "no"),
                                "Init delay=" & nudDelay.Value,
                    "#SLOT_SRC" & " " & "VAR_SRC" & "         " & "FIX_VALUE_SRC" & "   " & "RANGE_VALUE_SRC" & " " & "SLOT_DEST" & " " & "VAR_DEST" & "        " & "VALUE_DEST" & "      " & "DESCRIPTION"}



        For Each ci In _Conditions
            For Each conditionItem In ci._ConditionItems

                If conditionItem.IsForceItem AndAlso Not conditionItem.IsForced Then Continue For

                Dim SlotDst As String
                ' Target slot −1 is the main board. Slot 3 is written as "Slot3", which OpenFilem2
                ' reads back with Substring(4).
                If ci.Slot = -1 Then
                    SlotDst = "Main"
                Else
                    SlotDst = "Slot" & ci.Slot
                End If

                Dim varDst As String = ci.cmbVariable.SelectedItem

                Dim SlotSrc As String
                Dim varSrc As String
                Dim FORCE_VALUE_SRC As String = "NULL"
                Dim RANGE_VALUE_SRC As String = "NULL"
                Dim Desc As String = conditionItem.txtDescription.Text
                ' A forced entry writes NULL for source slot and variable and FORCE in both value
                ' fields. OpenFilem2 treats a NULL source slot as the start of a new item.
                If conditionItem.IsForceItem AndAlso conditionItem.IsForced Then
                    SlotSrc = "NULL"
                    varSrc = "NULL"
                    FORCE_VALUE_SRC = "FORCE"
                    RANGE_VALUE_SRC = "FORCE"

                Else
                    ' Source combo index 0 is the main board; any other entry is written as "Slot"
                    ' plus the digit at position 5 of its text.
                    If conditionItem.cmbSrcSlot.SelectedIndex = 0 Then
                        SlotSrc = "Main"
                    Else
                        SlotSrc = "Slot" & conditionItem.cmbSrcSlot.SelectedItem.ToString.Substring(5, 1)
                    End If
                    varSrc = conditionItem.cmbSrcVariable.SelectedItem

                    Select Case conditionItem.SourceType
                        Case MyClasses.Mainframe.Board.VariableType.Discrete
                            FORCE_VALUE_SRC = ""
                            If conditionItem.btnIfD.Text = "If Not" Then FORCE_VALUE_SRC = "!"
                            FORCE_VALUE_SRC = FORCE_VALUE_SRC & conditionItem.cmbSrcValue.Text
                        Case MyClasses.Mainframe.Board.VariableType.Numeric
                            RANGE_VALUE_SRC = ""
                            If conditionItem.btnIfC.Text = "If Not" Then RANGE_VALUE_SRC = "!"
                            Dim FromVal As String = (conditionItem.nudFrom.Value).ToString("0." & StrDup(conditionItem.nudFrom.DecimalPlaces, "0"), New System.Globalization.CultureInfo("En-US"))
                            Dim ToVal As String = (conditionItem.nudTo.Value).ToString("0." & StrDup(conditionItem.nudTo.DecimalPlaces, "0"), New System.Globalization.CultureInfo("En-US"))

                            RANGE_VALUE_SRC = RANGE_VALUE_SRC & FromVal & "," & ToVal
                        Case MyClasses.Mainframe.Board.VariableType.String
                            FORCE_VALUE_SRC = ""
                            If conditionItem.btnIfT.Text = "If Not" Then FORCE_VALUE_SRC = "!"
                            FORCE_VALUE_SRC = FORCE_VALUE_SRC & conditionItem.txtSrcValue.Text
                    End Select
                End If

                Dim VALUE_DEST As String
                If conditionItem.TargetType = MyClasses.Mainframe.Board.VariableType.Discrete Then
                    VALUE_DEST = conditionItem.cmbValue.Text
                ElseIf conditionItem.TargetType = MyClasses.Mainframe.Board.VariableType.Numeric Then
                    VALUE_DEST = (conditionItem.nudValue.Value).ToString("0." & StrDup(conditionItem.nudValue.DecimalPlaces, "0"), New System.Globalization.CultureInfo("En-US"))
                Else
                    VALUE_DEST = conditionItem.txtValue.Text
                End If

                Array.Resize(rows, rows.Length + 1)

                ' PadRight only adds spaces, so a field longer than its width is written whole;
                ' the columns may shift, but the brackets still separate the fields. Example:
                ' "[Main]" becomes "[Main]" plus 4 spaces for width 10.
                rows(rows.Length - 1) = ("[" & SlotSrc & "]").PadRight(10) & ("[" & varSrc & "]").PadRight(16) & ("[" & FORCE_VALUE_SRC & "]").PadRight(16) &
                                         ("[" & RANGE_VALUE_SRC & "]").PadRight(16) & ("[" & SlotDst & "]").PadRight(10) & ("[" & varDst & "]").PadRight(16) &
                                         ("[" & VALUE_DEST & "]").PadRight(16) & ("[" & Desc & "]").PadRight(16)
            Next
        Next


        ' As in the legacy text, every row ends with LF, and Download drops the resulting empty
        ' last line.
        Dim contents As String = ""
        For Each val As String In rows
            contents &= val & Chr(10)
        Next

        Return contents
    End Function

    ''' <summary>
    ''' Shows the error building or writing the file and returns False, so no success message follows.
    ''' </summary>
    Private Function SaveFilem2(file As String) As Boolean
        Try
            Dim contents As String = GetFilem2Contents()
            System.IO.File.WriteAllText(file, contents)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
            Return False
        End Try
        Return True
    End Function

#End Region

End Class
