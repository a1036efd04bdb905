' Connects the manager form to its mainframe, then reacts to log, alarm and firmware panel events.
' Connect logs in, either with the stored user or through the login dialog, and checks the
' credentials over EMP or over the FTP session. It then downloads the main board, users, file
' list, alarm list, PSU and slot text files and user labels, building one SlotPanel per tab as it
' goes. A shared status dialog shows progress, and _Connecting stays True until every return path
' resets it. DownloadMatrix fills the signal routing panel and restarts remote menu acquisition.
Imports System.ComponentModel
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices
Imports System.Threading
Imports EGIS.Controls
Imports EGIS.ShapeFileLib
Imports Microsoft.Win32
Imports MyClasses
Imports MyClasses.CommunicationProtocols.FtpClient
Imports MyClasses.CommunicationProtocols.SnmpManager
Imports MyClasses.Mainframe.Board
Imports MyClasses.MySerialization.XmlSerializer
Imports MyClasses.ToolsConfiguration
Imports MyControls


Partial Public Class frmManager
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Memory use is shown only for this form's own mainframe when it does not use EMP. The full
    ''' count is &amp;H3FFE (16382) on MFR/1 and &amp;H7FFE (32766) on MFR/2 or CTR/5.
    ''' </summary>
    Private Sub _LogPanel_AfterLogAdd(mfr As GraphicMainframe, EventCount As Integer) Handles _LogPanel.AfterLogAdd
        If mfr Is _ParentMainframe Then
            If Not _ParentMainframe.AssociatedFrame.UseEmp Then
                Dim eventMax As Integer
                If _ParentMainframe.AssociatedFrame.MainBoard.BoardName.Contains("MFR/1") Then
                    ' Example: 8191 events on an MFR/1 give 8191 / 16382 * 100 = 50 percent on the
                    ' bar.
                    eventMax = &H3FFE
                ElseIf _ParentMainframe.AssociatedFrame.MainBoard.BoardName.Contains("MFR/2") OrElse
                        _ParentMainframe.AssociatedFrame.MainBoard.BoardName.Contains("CTR/5") Then
                    eventMax = &H7FFE
                End If
                ' The warning appears only when the count hits the maximum exactly, not when it
                ' goes past it.
                If EventCount = eventMax Then CMessageBox.Show("Log data memory is full!" & vbNewLine & "Please clear it.", _ParentMainframe.GraphProperties.Label, MessageBoxButtons.OK)
                vbarMemoryState.Value = EventCount / eventMax * 100
                lblMemoryState.Visible = True
                vbarMemoryState.Visible = True
            End If
            ' Erasing the log is offered only to users who are not read-only.
            tsmiEraseLog.Enabled = Not _ReadOnly
        End If
        ' The menu is re-enabled and the form activated whichever mainframe raised the event.
        EnableMenu()
        Activate()
    End Sub

    ''' <summary>
    ''' When a log download is aborted, clicking OldPanelChecked goes back to the previous view.
    ''' Nothing happens while the form is closing.
    ''' </summary>
    Private Sub _LogPanel_LogAddAbort() Handles _LogPanel.LogAddAbort
        If Not ClosingForm Then
            EnableMenu()
            OldPanelChecked.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' After an erase there is nothing left to erase, so the menu item is disabled and the bar is
    ''' emptied.
    ''' </summary>
    Private Sub _LogPanel_LogErased() Handles _LogPanel.LogErased
        tsmiEraseLog.Enabled = False
        vbarMemoryState.Value = 0
        Activate()
    End Sub

    ''' <summary>
    ''' Clicking the main part of the split button opens its drop-down, just as the arrow does.
    ''' </summary>
    Private Sub tsspAlarms_ButtonClick(sender As Object, e As EventArgs) Handles tsspAlarms.ButtonClick
        tsspAlarms.ShowDropDown()
    End Sub

    ''' <summary>
    ''' Passes the update request on as this form's own DoUpdate event, with the form as sender.
    ''' </summary>
    Private Sub _FirmwareManagerPanel_DoUpdate(UpdatePkgPath As Object) Handles _FirmwareManagerPanel.DoUpdate
        RaiseEvent DoUpdate(Me, UpdatePkgPath)
    End Sub

    ''' <summary>
    ''' Returns True once all boards are loaded. Every failure closes the status dialog, resets
    ''' _Connecting and returns False, and a cancelled login does the same.
    ''' </summary>
    Private Function Connect() As Boolean
        _Connecting = True

        ' Shrinks the panel array to its first entry and removes every visible tab except tab 0,
        ' working from the last tab down so the earlier indexes do not shift.
        _ParentMainframe.AssociatedFrame.ClearSlots()
        ReDim Preserve _SlotPanels(0)
        Dim i As Integer
        For i = TabControl.Items.VisibleCount - 1 To 1 Step -1
            RemoveTabItem(TabControl.Items(i))
        Next

        Dim statusDialogBox As New dlgStatus
        ' Centres the status dialog over the form, and falls back to the IP address when the
        ' mainframe has no label.
        statusDialogBox.Left = Me.Left + (Width - statusDialogBox.Width) / 2
        statusDialogBox.Top = Me.Top + (Height - statusDialogBox.Height) / 2
        If _ParentMainframe.GraphProperties.Label.Length Then
            statusDialogBox.Message_FirstLine = "Connetting to " & _ParentMainframe.GraphProperties.Label
        Else
            statusDialogBox.Message_FirstLine = "Connetting to " & _ParentMainframe.AssociatedFrame.IpAddress
        End If
        statusDialogBox.Message_SecondLine = ""
        statusDialogBox.pct.Image = My.Resources.connect
        statusDialogBox.pct.Visible = True
        statusDialogBox.pBar.Value = 0
        ShowModal(statusDialogBox, Me)
        Application.DoEvents()
        SetText(Me, _ParentMainframe.GetFormText())
        SetText(lblIpAddress, _ParentMainframe.AssociatedFrame.IpAddress)
        Dim loginPrompted As Boolean = False

        ' A user who is already logged in is reused without a prompt. For SyremexUsername on a
        ' non-EMP frame, Mfr2SyremexPassword replaces the stored password.
        If LoggedUser IsNot Nothing AndAlso LoggedUser.Username IsNot Nothing Then
            Username = LoggedUser.Username
            Password = LoggedUser.Password
            If LoggedUser.Username = SyremexUsername Then
                If _ParentMainframe.AssociatedFrame.UseEmp Then
                    Password = LoggedUser.Password
                Else
                    Password = Mfr2SyremexPassword
                End If
            End If
            ' A password equal to this literal skips the user check and goes straight to the root
            ' FTP login.
            If Password <> "<magic-password>" Then
                GoTo ConnectMfr2
            End If
            GoTo ConnectMfr2Syremex
        End If

' Each return here clears the dialog fields. loginPrompted makes later credential failures show a
' message before prompting again.
ShowDlgLogin:
        SetText(dlgLogin.txtUsername, "")
        SetText(dlgLogin.txtPassword, "")

        loginPrompted = True
        If dlgLogin.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            CloseForm(statusDialogBox)
            _Connecting = False
            Return False
        End If
        Username = dlgLogin.txtUsername.Text
        Password = dlgLogin.txtPassword.Text

' From here the credentials are checked by EMP ValidateUser, or else by an FTP login.
ConnectMfr2:


        Dim IsSyremex As Boolean
        Dim CanChangePassword As Boolean
        If _ParentMainframe.AssociatedFrame.UseEmp Then
            Try
                _ParentMainframe.AssociatedFrame.ValidateUser(Username, Password, IsSyremex, CanChangePassword)
            Catch ex As Exception
                CloseForm(statusDialogBox)
                CMessageBox.Show(ex.Message, Me.Text)
                _Connecting = False
                Return False
            End Try
            ' On EMP a login counts as valid only when ValidateUser reports IsSyremex. Otherwise
            ' the user is sent back to the login dialog, with a message only if the dialog was
            ' already shown.
            If Not IsSyremex Then
                If loginPrompted Then
                    CMessageBox.Show("Username or password not valid.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GoTo ShowDlgLogin
                Else
                    GoTo ShowDlgLogin
                End If
            End If
        Else
            _ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Credentials = New Net.NetworkCredential(Username, Password)
            Try
                _ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Connect()
            Catch ex As Exception
                ' An FTP reply containing [530] is treated as bad credentials, and any other error
                ' ends the connection attempt.
                If ex.Message.Contains("[530]") Then
                    If loginPrompted Then
                        CMessageBox.Show("Username or password not valid.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        GoTo ShowDlgLogin
                    Else
                        GoTo ShowDlgLogin
                    End If
                Else
                    CloseForm(statusDialogBox)
                    CMessageBox.Show(ex.Message, Me.Text)
                    _Connecting = False
                    Return False
                End If
            End Try
            ' The user's own FTP login only validates the credentials. Unless the password already
            ' is Mfr2SyremexPassword, the session is reopened as root with that password.
            If Password <> Mfr2SyremexPassword Then
                _ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Disconnect()
ConnectMfr2Syremex:
                _ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Credentials = New Net.NetworkCredential("root", Mfr2SyremexPassword)
                Try
                    _ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Connect()
                Catch ex As Exception
                    CMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    CloseForm(statusDialogBox)
                    _Connecting = False
                    Return False
                End Try
            End If
        End If

        SetStatusDialogSecondLine(statusDialogBox, "Reading main ...")
        Application.DoEvents()
        ' The main board text file is downloaded only when no board name is known yet.
        If _ParentMainframe.AssociatedFrame.MainBoard.BoardName Is Nothing Then
            Try
                _ParentMainframe.AssociatedFrame.MainBoard.DownloadTextFile()
            Catch ex As Exception
                MsgBox("Error downloading ekmfr.txt file: " & ex.Message, MsgBoxStyle.Exclamation, _ParentMainframe.GraphProperties.Label)
                CloseForm(statusDialogBox)
                _Connecting = False
                Return False
            End Try
        End If
        ' The progress bar moves in fixed steps of 10, 20, 30 and 40. The last 60 percent is
        ' shared among the PSU and slot files.
        SetProgressBarValue(statusDialogBox.pBar, 10)
        Application.DoEvents()
        Try
            If _ParentMainframe.AssociatedFrame.UseEmp Then
                _ParentMainframe.AssociatedFrame.Users.Download()
            Else
                _ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.Download()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, _ParentMainframe.GraphProperties.Label)
            CloseForm(statusDialogBox)
            _Connecting = False
            Return False
        End Try
        SetProgressBarValue(statusDialogBox.pBar, 20)
        Application.DoEvents()
        If _ParentMainframe.AssociatedFrame.UseEmp Then
            ' A valid user becomes read-only when flagged ReadOnlyUser on EMP, or has Gid 200
            ' otherwise. A form that is already read-only stays so.
            If Not _ReadOnly AndAlso Not Username = SyremexUsername AndAlso _ParentMainframe.AssociatedFrame.Users.User(Username).ReadOnlyUser Then _ReadOnly = True
        Else
            If Not _ReadOnly AndAlso _ParentMainframe.AssociatedFrame.Mfr2Compatibility.Users.User(Username).Gid = 200 Then _ReadOnly = True
        End If

        ' The tab 0 panel kept by the ReDim is given the current read-only state and connected
        ' again.
        If Not _SlotPanels(0) Is Nothing Then
            With _SlotPanels(0)
                .ReadOnly = _ReadOnly
                SetSize(_SlotPanels(0), New Size(1, 1))
                SlotPanelDoConnect(_SlotPanels(0), False)
            End With
        End If

        ' Tab 0 is tagged with location -1, so lookups of the main board tab return it.
        SetTabLed(CType(-1, BoardLocation))
        Dim mainLabel As String = "Main"
        ' Boards whose name starts with EK-CTR get the title Controller instead of Main.
        If _ParentMainframe.AssociatedFrame.MainBoard.BoardName.StartsWith("EK-CTR") Then mainLabel = "Controller"
        SetTabItemTitle(TabControl.Items(0), mainLabel & vbNewLine & _ParentMainframe.AssociatedFrame.MainBoard.BoardName)

        SetVisible(lblAcq, False)
        If _ParentMainframe.AssociatedFrame.UseEmp Then
            SetVisible(lblFtpControlPort, False)
            SetVisible(lblFtpDataPort, False)
            SetVisible(lblSnmpPort, False)
        Else
            SetText(lblFtpControlPort, "FTP: " & _ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort)
            ' The port Integer is converted to Boolean, so the data port label is hidden when the
            ' port is 0.
            SetVisible(lblFtpDataPort, _ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort)
            SetText(lblFtpDataPort, "FTP D: " & _ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort)
            SetText(lblSnmpPort, "SNMP: " & _ParentMainframe.AssociatedFrame.Mfr2Compatibility.SNMP.Port)
        End If

        TabControl.Items(0).Tag = CType(-1, BoardLocation)

        'First we validate that the list of files is correct. If not, we disconnect and try again
        Dim tryCount As Integer = 3
        Dim fileList() As String
        ' Up to three attempts are made. Before each one, a running alarm worker is asked to
        ' cancel. A failed non-EMP attempt disconnects the FTP session before the next, and the
        ' third failure ends the connect.
        Do
            If _ParentMainframe.bgwGetAlarms.IsBusy Then
                Try
                    _ParentMainframe.bgwGetAlarms.CancelAsync()
                Catch ex As Exception
                    'This is for the rare case where a new thread is created and the previous has completed before the cancel command is issued
                End Try
            End If
            Try
                tryCount -= 1
                fileList = _ParentMainframe.AssociatedFrame.ListRamConfigFiles()
                Array.Sort(fileList)
                Exit Do
            Catch ex As Exception
                If tryCount = 0 Then
                    CloseForm(statusDialogBox)
                    If Not Me.IsDisposed Then MsgBox("Error requesting file list: " & ex.Message, MsgBoxStyle.Exclamation, _ParentMainframe.GraphProperties.Label)
                    _Connecting = False
                    Return False
                Else
                    Try
                        If Not _ParentMainframe.AssociatedFrame.UseEmp Then _ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Disconnect()
                    Catch ex2 As Exception

                    End Try
                End If
            End Try
        Loop

        SetProgressBarValue(statusDialogBox.pBar, 30)
        Application.DoEvents()

        ' Only frames that have the alarm list feature download the alarm list, and a failure
        ' there ends the connect.
        If _ParentMainframe.AssociatedFrame.IsAlarmListFeaturePresent Then
            Try
                _ParentMainframe.AssociatedFrame.DownloadAlarmList()
            Catch ex As Exception
                CloseForm(statusDialogBox)
                If Not Me.IsDisposed Then MsgBox(ex.Message, MsgBoxStyle.Exclamation, _ParentMainframe.GraphProperties.Label)
                _Connecting = False
                Return False
            End Try
        End If

        SetProgressBarValue(statusDialogBox.pBar, 40)
        Application.DoEvents()

        Dim Filenames As New List(Of String)
        Dim PsuFiles As New List(Of String)
        ' Names starting with slot go to the slot list, and names containing psu go to the PSU
        ' list. A name may be in both.
        For Each Fname As String In fileList
            If Fname.StartsWith("slot") Then Filenames.Add(Fname)
            If Fname.Contains("psu") Then PsuFiles.Add(Fname)
        Next

        If PsuFiles.Count Then
            SetStatusDialogSecondLine(statusDialogBox, "Reading PSUs ...")
            Application.DoEvents()
            For Each PsuFile As String In PsuFiles
                ' TryTwice gives each PSU file one retry. A second failure shows a message and the
                ' loop goes on, unless the form is disposed, in which case the connect ends.
                Dim TryTwice As Boolean = True
TryAgain2:

                Select Case PsuFile
                    Case "hp_psu.txt"
                        Try
                            _ParentMainframe.AssociatedFrame.HpPSU.DownloadTextFile()
                        Catch ex As Exception
                            If TryTwice Then
                                TryTwice = False
                                GoTo TryAgain2
                            Else
                                If Me.IsDisposed Then
                                    CloseForm(statusDialogBox)
                                    _Connecting = False
                                    Return False
                                Else
                                    MsgBox("Error downloading hp_psu.txt file: " & ex.Message, MsgBoxStyle.Exclamation, _ParentMainframe.GraphProperties.Label)
                                End If
                            End If
                        End Try

                    Case "lp_psu.txt"
                        Try
                            _ParentMainframe.AssociatedFrame.LpPSU.DownloadTextFile()
                        Catch ex As Exception
                            If TryTwice Then
                                TryTwice = False
                                GoTo TryAgain2
                            Else
                                If Me.IsDisposed Then
                                    CloseForm(statusDialogBox)
                                    _Connecting = False
                                    Return False
                                Else
                                    MsgBox("Error downloading lp_psu.txt file: " & ex.Message, MsgBoxStyle.Exclamation, _ParentMainframe.GraphProperties.Label)
                                End If
                            End If
                        End Try

                End Select
                ' Each file adds Floor(60 / total files). Example: 2 PSU and 8 slot files give 6
                ' each, ending at 100. Seven files give 8 each, ending at 96.
                SetProgressBarValue(statusDialogBox.pBar, CInt(statusDialogBox.pBar.Value + Math.Floor(1 / (PsuFiles.Count + Filenames.Count) * 60)))
                Application.DoEvents()
            Next

            ' The HP PSU tab is added when its board name is known or the location is empty. A
            ' panel is built only when hidden slots are not being destroyed.
            If Not _ParentMainframe.AssociatedFrame.HpPSU.BoardName Is Nothing OrElse _ParentMainframe.AssociatedFrame.HpPSU.IsEmpty Then
                AddSlotTab(BoardLocation.psuHP)
                SetTabLed(BoardLocation.psuHP)
                frmMain.VerifyUserObjects()
                If Not _DestroyNotVisibleSlot Then
                    ' ReDim Preserve grows the array by one, so the new panel goes in the last
                    ' entry, whose index matches its tab.
                    ReDim Preserve _SlotPanels(_SlotPanels.Length)
                    With _SlotPanels(_SlotPanels.Length - 1)
                        _SlotPanels(_SlotPanels.Length - 1) = New SlotPanel(Me, BoardLocation.psuHP)
                        AddHandler _SlotPanels(_SlotPanels.Length - 1).EmptySlotCleared, AddressOf SlotPanel_EmptySlotCleared
                        With _SlotPanels(_SlotPanels.Length - 1)
                            .ReadOnly = _ReadOnly
                            .Font = New Font("Microsoft Sans Serif", 8.25!)
                            .Size = New Size(1, 1)
                        End With
                        AddControl(TabControl.Items(_SlotPanels.Length - 1), _SlotPanels(_SlotPanels.Length - 1))
                    End With
                    SlotPanelDoConnect(_SlotPanels(_SlotPanels.Length - 1), False)
                End If

            End If

            ' Unlike the HP branch, the LP panel is created only if that entry is still Nothing.
            ' It is sized to tab 0 and docked to fill.
            If Not _ParentMainframe.AssociatedFrame.LpPSU.BoardName Is Nothing OrElse _ParentMainframe.AssociatedFrame.LpPSU.IsEmpty Then
                AddSlotTab(BoardLocation.psuLP)
                SetTabLed(BoardLocation.psuLP)
                frmMain.VerifyUserObjects()
                If Not _DestroyNotVisibleSlot Then
                    ReDim Preserve _SlotPanels(_SlotPanels.Length)
                    With _SlotPanels(_SlotPanels.Length - 1)
                        If _SlotPanels(_SlotPanels.Length - 1) Is Nothing Then
                            _SlotPanels(_SlotPanels.Length - 1) = New SlotPanel(Me, BoardLocation.psuLP)
                            AddHandler _SlotPanels(_SlotPanels.Length - 1).EmptySlotCleared, AddressOf SlotPanel_EmptySlotCleared
                            With _SlotPanels(_SlotPanels.Length - 1)
                                .ReadOnly = _ReadOnly
                                .Font = New Font("Microsoft Sans Serif", 8.25!)
                                .Size = TabControl.Items(0).Size
                                .Dock = DockStyle.Fill
                            End With
                            AddControl(TabControl.Items(_SlotPanels.Length - 1), _SlotPanels(_SlotPanels.Length - 1))
                        End If
                        SlotPanelDoConnect(_SlotPanels(_SlotPanels.Length - 1), False)
                    End With
                End If
            End If

        End If
        For i = 0 To _ParentMainframe.AssociatedFrame.Slots.Count - 1
            ' A slot is downloaded only if its file, for example slot3.txt for i = 3, is in the
            ' list and the slot is not marked empty.
            If Filenames.Contains("slot" & i & ".txt") Then
                SetStatusDialogSecondLine(statusDialogBox, "Reading slot " & i & " ...")
                Application.DoEvents()

                If Not _ParentMainframe.AssociatedFrame.Slots.Board(i).IsEmpty Then
                    Dim TryTwice As Boolean = True
TryAgain1:
                    Try
                        _ParentMainframe.AssociatedFrame.Slots.Board(i).DownloadTextFile()
                    Catch ex As Exception
                        If TryTwice Then
                            TryTwice = False
                            GoTo TryAgain1
                        Else
                            ' After the retry, an FTP [550] reply clears the slot instead of
                            ' showing an error.
                            If Not ex.Message.Contains("[550]") Then
                                If Me.IsDisposed Then
                                    CloseForm(statusDialogBox)
                                    _Connecting = False
                                    Return False
                                Else
                                    MsgBox("Error downloading slot" & i & ".txt file: " & ex.Message, MsgBoxStyle.Exclamation, _ParentMainframe.GraphProperties.Label)
                                End If
                            Else
                                _ParentMainframe.AssociatedFrame.ClearSlot(i)
                            End If
                        End If
                    End Try
                    ' If the download left no board name, one more attempt is made, but only if
                    ' the retry was not already used.
                    If _ParentMainframe.AssociatedFrame.Slots.Board(i).BoardName Is Nothing AndAlso TryTwice Then
                        TryTwice = False
                        GoTo TryAgain1
                    End If
                    SetProgressBarValue(statusDialogBox.pBar, CInt(statusDialogBox.pBar.Value + Math.Floor(1 / (PsuFiles.Count + Filenames.Count) * 60)))
                    Application.DoEvents()

                End If
            End If
            ' A tab and panel are added for each slot with a board name or marked empty, whether
            ' or not its file was downloaded.
            If Not String.IsNullOrEmpty(_ParentMainframe.AssociatedFrame.Slots.Board(i).BoardName) OrElse _ParentMainframe.AssociatedFrame.Slots.Board(i).IsEmpty Then
                AddSlotTab(i)
                SetTabLed(i)
                frmMain.VerifyUserObjects()
                If Not _DestroyNotVisibleSlot Then
                    ReDim Preserve _SlotPanels(_SlotPanels.Length)
                    With _SlotPanels(_SlotPanels.Length - 1)
                        If _SlotPanels(_SlotPanels.Length - 1) Is Nothing Then
                            _SlotPanels(_SlotPanels.Length - 1) = New SlotPanel(Me, i)
                            AddHandler _SlotPanels(_SlotPanels.Length - 1).SlotLabelChanged, AddressOf SlotPanel_SlotLabelChanged
                            AddHandler _SlotPanels(_SlotPanels.Length - 1).EmptySlotCleared, AddressOf SlotPanel_EmptySlotCleared
                            With _SlotPanels(_SlotPanels.Length - 1)
                                .ReadOnly = _ReadOnly
                                .DebugMode = tsbDebugMode.Checked
                                .Font = New Font("Microsoft Sans Serif", 8.25!)
                                .Size = New Size(1, 1)
                            End With
                            Dim tab As MyTabControl.MyTabPage = GetTabFromBoardLocation(i)
                            If Not tab Is Nothing Then AddControl(tab, _SlotPanels(_SlotPanels.Length - 1))
                        End If
                        SlotPanelDoConnect(_SlotPanels(_SlotPanels.Length - 1), False)
                    End With
                End If
            End If
        Next

        SetStatusDialogSecondLine(statusDialogBox, "Reading user labels ...")
        Application.DoEvents()
        ' Starting from an empty array means a missing labels file leaves every label unchanged,
        ' and a download error skips label reading entirely.
        Dim fileBytes() As Byte = Array.CreateInstance(GetType(Byte), 0)
        Try
            If _ParentMainframe.AssociatedFrame.FileExists("/user_flash/user_labels.txt") Then
                fileBytes = _ParentMainframe.AssociatedFrame.DownloadFile("/user_flash/user_labels.txt")
            End If
        Catch ex As Exception
            GoTo Conclude
        End Try

        Dim fileContent As String = ""
        For Each fileByte As Byte In fileBytes
            ' Each byte becomes one character through Chr, and the text is then split into lines
            ' on line feeds.
            fileContent &= Chr(fileByte)
        Next
        If Not fileContent.Length = 0 Then
            For Each line As String In fileContent.Split(vbLf)
                ' Main and Controller lines are skipped. The sixth character is read as a single
                ' slot digit, so only slots 0 to 9 can be addressed.
                If line.Length > 7 AndAlso Not line.StartsWith("Main") AndAlso Not line.StartsWith("Controller") Then
                    Dim Slot As Integer = line.Substring(5, 1)
                    Dim tab As MyTabControl.MyTabPage = GetTabFromBoardLocation(Slot)
                    If Not tab Is Nothing Then
                        ' The text from the eighth character, before any "(", must match the tab
                        ' title from its ninth character on. The part inside the parentheses
                        ' becomes that panel's SlotLabel.
                        If line.Substring(7).Split("(")(0).Trim = tab.Title.Substring(8) Then

                            _SlotPanels(tab.TabIndex).SlotLabel = line.Substring(7).Split("(")(1).Trim(")")
                        End If
                    End If

                End If
            Next
        End If
Conclude:
        GC.Collect()
        ' MFR/1, and MFR/2 with no Sw Rev variable, hide the NTP and slot clearing tools. Other
        ' non-EMP frames with Sw Rev show NTP from revision 1.83 up, and show slot clearing when
        ' the alarm list is present. EMP frames hide only slot clearing.
        If (_ParentMainframe.AssociatedFrame.MainBoard.BoardName.Contains("MFR/1")) OrElse (_ParentMainframe.AssociatedFrame.MainBoard.BoardName.Contains("MFR/2") AndAlso _ParentMainframe.AssociatedFrame.MainBoard.Variables("Sw Rev") Is Nothing) Then
            SetToolStripButtonVisible(tsbNTPServerSetup, False)
            SetToolStripButtonVisible(tsbSlotClearingTool, False)
        ElseIf Not _ParentMainframe.AssociatedFrame.UseEmp AndAlso Not _ParentMainframe.AssociatedFrame.MainBoard.Variables("Sw Rev") Is Nothing Then
            SetToolStripButtonVisible(tsbNTPServerSetup, _ParentMainframe.AssociatedFrame.SwRev.IsGreaterOrEqualsTo("1.83"))
            SetToolStripButtonVisible(tsbSlotClearingTool, _ParentMainframe.AssociatedFrame.IsAlarmListFeaturePresent)
        ElseIf _ParentMainframe.AssociatedFrame.UseEmp Then
            SetToolStripButtonVisible(tsbSlotClearingTool, False)
        End If

        CloseForm(statusDialogBox)

        Application.DoEvents()
        Activate()
        _Connecting = False
        ' Panels were built at 1x1 during loading. They are docked to fill their tabs only once
        ' everything has loaded.
        For Each SlotPanel As SlotPanel In _SlotPanels
            If SlotPanel Is Nothing Then Continue For
            SlotPanel.Dock = DockStyle.Fill
        Next
        Return True
    End Function

    ''' <summary>
    ''' Returns False if the form is already disposed or the routing download fails. The close
    ''' button is disabled during the download and re-enabled on both later exits.
    ''' </summary>
    Private Function DownloadMatrix() As Boolean
        Try
            DisableCloseButton()
        Catch e As ObjectDisposedException
            Return False
        End Try
        Try
            _SignalRoutingPanel.Download(False, Nothing)
        Catch ex As Exception
            CMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            EnableCloseButton()
            Return False
        End Try
        ' Remote menu acquisition restarts only after a successful download.
        StartRemoteMenuAcquisition()
        EnableCloseButton()
        Return True
    End Function

End Class
