' Polls one mainframe and turns its reachability and "Alarm Status" value into a LED state string;
' the rest of the class handles the context-menu items, background workers and dialogs around it.
' OnRefresh probes an offline frame with IsAlive, downloads board text files, resolves monitoring
' items and reads the alarm status with retries. It then maps the value to a colour and triggers
' side effects: mails, alarm-list collection through tmrWaitRefresh_Tick and bgwGetAlarms, and
' RootUpdate. bgwGetAlarms hands its result to two busy-wait loops through bgwComplete and
' bgwResult, which the worker's completion handler sets. CheckForEmp, SuspendRefresh,
' ManageFormOpening and _RootUpdateWorking are flags shared between the poll and the menu
' handlers.
Imports System.ComponentModel
Imports System.Threading
Imports EMP.Manager.EmpRoModule
Imports MiveTro.Common
Imports MiveTro.MonitoringFields
Imports MyClasses
Imports MyClasses.CommunicationProtocols
Imports MyClasses.CommunicationProtocols.EMPCepManager
Imports MyClasses.CommunicationProtocols.Ftp
Imports MyClasses.CommunicationProtocols.SnmpManager
Imports MyClasses.CommunicationProtocols.TelnetClient
Imports MyClasses.Mainframe

Partial Public Class GraphicMainframe
    Inherits GraphicEquipment

    ''' <summary>
    ''' Each stage below sets returnedValue and clears ContinueRefresh once a state is known. The
    ''' strings assigned are "Nothing", "Black", "Red Offline", "Red", "Green", "Yellow" and
    ''' "NeedRootUpdate". The final Select Case adds side effects on top of the chosen state.
    ''' </summary>
    Friend Overrides Function OnRefresh() As String
        Dim returnedValue As String
        ' The address is captured before the liveness probe, which can be slow, so that a change
        ' made meanwhile through the settings dialog can be detected afterwards.
        Dim SaveIpAddress As String = AssociatedFrame.IpAddress
        ' Date test
        Dim TestDate As Date = Now
        Try
            Dim ContinueRefresh As Boolean = True

            ' If main board name is empty, mainframe is off
            If AssociatedFrame.MainBoard Is Nothing OrElse
               String.IsNullOrEmpty(AssociatedFrame.MainBoard.BoardName) OrElse
               Not Me.GraphProperties.IsOnline Then
                ' This branch runs only when the main board is unknown, its name is empty, or the
                ' last poll left the frame offline. An online frame with a named board goes
                ' straight to the alarm-status read.
                Dim IsAliveResult As Boolean
                Try
                    ' Any exception from the probe counts as "not alive".
                    IsAliveResult = AssociatedFrame.IsAlive(CheckForEmp)
                Catch ex As Exception
                    IsAliveResult = False
                End Try
                If Not IsAliveResult Then
                    ' After a failed probe the next probe looks for EMP again. A successful probe
                    ' clears the flag below.
                    CheckForEmp = True
                    ' If the mainframe address has changed meanwhile, abort
                    If AssociatedFrame IsNot Nothing AndAlso SaveIpAddress <> AssociatedFrame.IpAddress Then
                        ' The answer belongs to the old address, so "Nothing" is returned instead
                        ' of a colour.
                        returnedValue = "Nothing"
                    ElseIf _OfflineAsAlarm Then
                        returnedValue = "Red Offline"
                    Else
                        returnedValue = "Black"
                    End If
                    ContinueRefresh = False
                Else
                    CheckForEmp = False

                    ' Board files are downloaded again when the last successful read is over 30 s
                    ' old. For example, LastOnlineDate 10:00:00 and TestDate 10:00:31 gives 31 s,
                    ' which is more than 30, so the files are downloaded.
                    If TestDate - LastOnlineDate > TimeSpan.FromSeconds(30) OrElse AssociatedFrame.MainBoard.BoardName Is Nothing Then
                        Try
                            AssociatedFrame.MainBoard.DownloadTextFile()

                            ' An empty board name after the download is treated like an
                            ' unreachable frame.
                            If String.IsNullOrEmpty(AssociatedFrame.MainBoard.BoardName) Then
                                If _OfflineAsAlarm Then
                                    returnedValue = "Red Offline"
                                Else
                                    returnedValue = "Black"
                                End If
                                ContinueRefresh = False
                            Else
                                ' Image 102 is used for board names containing "CTR" and 101 for
                                ' all others. Index -1, set by the settings dialog, marks a frame
                                ' whose type is not known yet; tsmiShellTerminal_Click checks for
                                ' it.
                                If AssociatedFrame.MainBoard.BoardName.Contains("CTR") Then
                                    Me._GraphProperties.ImageIndex = 102
                                Else
                                    Me._GraphProperties.ImageIndex = 101
                                End If
                                ' The Read SN item is shown only for frames where IsMfr1 is False.
                                SetVisible(tsmiReadSN, Not AssociatedFrame.IsMfr1)
                            End If
                        Catch ex As Exception
                            ' A "[530]" login refusal leads to the root-update proposal. This
                            ' happens only when RootUpdate is not already running and the password
                            ' comparison also holds; any other failure gives an offline state.
                            If ex.Message.Contains("[530]") AndAlso
                                Not _RootUpdateWorking AndAlso
                                Mfr2SyremexPassword <> "<root-password>" Then
                                'cannot download text file, propose root update
                                returnedValue = "NeedRootUpdate"
                            ElseIf _OfflineAsAlarm Then
                                returnedValue = "Red Offline"
                            Else
                                returnedValue = "Black"
                            End If
                            ContinueRefresh = False
                        End Try

                        ' Monitoring items are resolved only after the main board file has
                        ' downloaded successfully.
                        If ContinueRefresh Then
                            ' Download required boards' files
                            For Each Item As MonitoringItem In _MonitoringItems
                                ' The ninth dot-separated OID component, minus 2, is the board
                                ' location. For example, an OID whose ninth field is 5 maps to
                                ' location 3. An OID with fewer than nine components throws here,
                                ' and the outer Catch then returns "Nothing" if no state was set.
                                Dim BoardIndex As Mainframe.Board.BoardLocation = CType(CInt(Item.OID.Split("."c)(8)) - 2,
                                                                   Mainframe.Board.BoardLocation)
                                ' The main board's file was already downloaded above. If another
                                ' board's download fails, its item is skipped and keeps its
                                ' current OID and type.
                                If BoardIndex <> Mainframe.Board.BoardLocation.card_Main Then
                                    Try
                                        AssociatedFrame.GetBoard(BoardIndex).DownloadTextFile()
                                    Catch ex As Exception
                                        Continue For
                                    End Try
                                End If

                                ' A Variable item carries only a name. Once it is found on the
                                ' board, its type becomes Double or Integer, so the lookup never
                                ' runs again for that item.
                                If Item.Type = SnmpManager.Manager.SnmpValueType.Variable Then
                                    ' Try to find variable's OID
                                    Dim V As Mainframe.Board.MenuVariable = AssociatedFrame.GetBoard(BoardIndex).Variables.Item(Item.Name)
                                    If V IsNot Nothing Then
                                        Item.OID = V.OID
                                        ' Continuous variables become Double and take their
                                        ' decimal places and unit. Every other variable type
                                        ' becomes Integer.
                                        If V.Type = Mainframe.TextFile.TextFileVariable.TextFileVariableType.Continuous Then
                                            Item.Type = SnmpManager.Manager.SnmpValueType.Double
                                            Item.DecimalPlaces = V.ContinuousProperties.DecimalPlaces
                                            Item.Unit = V.Unit
                                        Else
                                            Item.Type = SnmpManager.Manager.SnmpValueType.Integer
                                        End If
                                    End If
                                End If
                            Next
                            Try
                                ' The FTP session used by the downloads is closed; a failure to
                                ' disconnect is ignored.
                                AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Disconnect()
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                End If
            End If

            ' The alarm-status read runs both for frames already online and for frames that passed
            ' the offline path above.
            If ContinueRefresh Then
                Dim AlarmStatusVariable As Mainframe.Board.MenuVariable = Nothing
                Try
                    AlarmStatusVariable = AssociatedFrame.MainBoard.Variables("Alarm Status")
                Catch ex As Exception
                    'this try catch is to handle the case where the usage file is not found.
                    returnedValue = "Nothing"
                    ContinueRefresh = False
                End Try

                If ContinueRefresh Then
                    ' If alarm status variable returns Nothing, show the unknown state
                    If AlarmStatusVariable Is Nothing Then
                        ' Yellow means the frame answers but has no "Alarm Status" variable.
                        returnedValue = "Yellow"
                    Else
                        ' Get the present alarm status
                        Dim AlarmStatusValue As String = ""
                        ' Each failed Get adds one to SnmpFaultCount until it reaches
                        ' _AllowedSnmpFault. With 3 allowed, up to three attempts are made; if all
                        ' fail, the value stays "" and an offline state follows. With 0 allowed,
                        ' no attempt is made at all.
                        While SnmpFaultCount < _AllowedSnmpFault
                            Try
                                AlarmStatusValue = AlarmStatusVariable.Get(False)
                                ' LastOnlineDate moves only on a successful read, and that date
                                ' drives the 30-second re-download check above.
                                LastOnlineDate = TestDate
                                Exit While
                            Catch ex As Exception
                                SnmpFaultCount += 1
                            End Try
                        End While
                        ' The counter is reset, so every poll gets the full retry budget.
                        SnmpFaultCount = 0

                        ' Depending on which alarms are set, display the correct led color
                        Select Case AlarmStatusValue.TrimStart("!"c)
                            Case "None", "Stored"
                                returnedValue = "Green"
                            Case "Actual"
                                returnedValue = "Red"
                            Case ""
                                If _OfflineAsAlarm Then
                                    returnedValue = "Red Offline"
                                Else
                                    returnedValue = "Black"
                                End If
                        End Select
                    End If
                End If
            End If

            ' Side effects depend on the final state and on flags such as IsWentDown and
            ' _IsAlarmed.
            Select Case returnedValue
                Case "Black"
                    ' Black is reported as "Nothing" while the manager form is still connecting.
                    If _ChildManager IsNot Nothing AndAlso _ChildManager.Connecting Then
                        returnedValue = "Nothing"
                    End If
                Case "Green"
                    ' A frame coming back from alarms or from being down triggers a mail. While an
                    ' alarm collection is running, the "returned from alarms" mail is deferred
                    ' through ReturnedFromAlarms, and tmrWaitRefresh_Tick sends it after the alarm
                    ' list.
                    If _IsAlarmed OrElse IsWentDown Then
                        If _EmailAlertEnable Then
                            If CollectingAlarms Then
                                ReturnedFromAlarms = True
                            Else
                                If IsWentDown Then
                                    OnSendMail("is up again.")
                                Else
                                    OnSendMail("is returned from alarms.")
                                End If
                            End If
                        End If
                    End If
                Case "Red", "Red Offline"
                    If _EmailAlertEnable Then
                        ' "Red" on a frame that was down reports it up again. "Red Offline"
                        ' reports it went down, except on the first refresh or when it is already
                        ' down.
                        If IsWentDown AndAlso returnedValue = "Red" Then
                            OnSendMail("is up again.")
                        End If
                        If Not IsFirstRefresh AndAlso Not IsWentDown AndAlso returnedValue = "Red Offline" Then
                            OnSendMail("went down.")
                        End If
                    End If
                    ' A new alarm on an online frame, with mail alerts on, pauses the manager's
                    ' remote menu acquisition and collects the alarm list. This happens at once,
                    ' or through the timer while the manager is still refreshing.
                    If Not _IsAlarmed AndAlso returnedValue = "Red" _
                    AndAlso Me.GraphProperties.IsOnline Then
                        If _EmailAlertEnable Then
                            If _ChildManager IsNot Nothing Then
                                _ChildManager.StopRemoteMenuAcquisition()
                                If _ChildManager.Refreshing Then
                                    ' The timer ticks only when started on the UI thread.
                                    BeginInvoke(New MethodInvoker(AddressOf tmrWaitRefresh.Start))
                                Else
                                    ' The handler ignores its sender and event arguments, so it
                                    ' can be called directly.
                                    tmrWaitRefresh_Tick(Nothing, Nothing)
                                End If
                            Else
                                tmrWaitRefresh_Tick(Nothing, Nothing)
                            End If
                        End If
                    End If
                Case "NeedRootUpdate"
                    ' RootUpdate runs here, on the polling path, and shows message and input boxes
                    ' before the poll returns.
                    RootUpdateToDo = True
                    RootUpdateResult = RootUpdate()
            End Select

            ' The current-alarm-list item is enabled only for "Red" on a frame that is not down.
            SetToolStripMenuItemEnable(tsmiCurrentAlarmList, Not IsWentDown AndAlso returnedValue = "Red")
            ' IsOnline holds the last poll's state, which the first poll has not set yet.
            If Not IsFirstRefresh AndAlso Me.GraphProperties.IsOnline = False AndAlso Not Me.ChildManager Is Nothing Then
                ' The manager form is closed when the frame is offline. It stays open while an
                ' update, reboot, restore, license dialog, IP change or anti-theft operation is in
                ' progress.
                If Not Me.ChildManager.ParentMainframe.Updating AndAlso Not Me.ChildManager.ParentMainframe.Rebooting AndAlso Not Me.ChildManager.KeyLicenseManagerOpen AndAlso Not Me.ChildManager.ChangingIpAddress AndAlso Not Me.ChildManager.ManagingAntiTheft AndAlso Not Me.ChildManager.ParentMainframe.Restoring Then
                    Try
                        CloseForm(ChildManager)
                    Catch ex As Exception

                    End Try
                End If
            End If
            ' The first-refresh flag is cleared after one complete poll. The Catch below clears it
            ' too, so a failing first poll does not keep it set.
            If IsFirstRefresh Then IsFirstRefresh = False

        Catch ex As Exception
            ' A state already decided before the exception is kept; otherwise "Nothing" is
            ' returned.
            If returnedValue Is Nothing Then returnedValue = "Nothing"
            IsFirstRefresh = False
        End Try
        Return returnedValue
    End Function

    Friend Overrides Sub OnManage()
        ' Managing is refused while the main board is unknown, unless EnableManagingWhenDown
        ' allows it.
        If AssociatedFrame.MainBoard Is Nothing AndAlso Not EnableManagingWhenDown Then
            MsgBox(_Equipment.IpAddress & " not ready.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not ManageFormOpening AndAlso Not bConnecting Then
            ' cancel alarm acquisition if it's running
            If bgwGetAlarms.IsBusy Then
                Try
                    ' Cancellation is only requested. Any exception, such as one from a worker
                    ' that does not support cancellation, is ignored.
                    bgwGetAlarms.CancelAsync()
                Catch ex As Exception
                End Try
            End If
            ' ManageFormOpening is held True while OnManageClick runs, so repeated clicks and
            ' tsmiCurrentAlarmList_Click are ignored meanwhile.
            ManageFormOpening = True
            OnManageClick(Me)
            ManageFormOpening = False
        End If
    End Sub

    Friend Overrides Sub OnDisableMenu()
        MyBase.OnDisableMenu()

        ' Manage stays enabled on a disabled menu when EnableManagingWhenDown is set.
        If Not EnableManagingWhenDown Then SetToolStripMenuItemEnable(tsmiManage, False)
        SetToolStripMenuItemEnable(tsmiReadSN, False)
        SetToolStripMenuItemEnable(tsmiMonitoringFields, False)
    End Sub

    Friend Overrides Sub OnEnableMenu()
        MyBase.OnEnableMenu()

        ' The same three items that OnDisableMenu turns off are turned back on here.
        SetToolStripMenuItemEnable(tsmiManage, True)
        SetToolStripMenuItemEnable(tsmiReadSN, True)
        SetToolStripMenuItemEnable(tsmiMonitoringFields, True)
    End Sub


    Private Sub _GraphProperties_RemoveEnableChanged() Handles _GraphProperties.RemoveEnableChanged
        ' The Remove item follows RemoveEnabled whenever it changes.
        tsmiRemove.Enabled = _GraphProperties.RemoveEnabled
    End Sub
    Private Sub tsmiManage_Click(sender As Object, e As EventArgs) Handles tsmiManage.Click
        OnManage()
    End Sub
    Private Sub tsmiCurrentAlarmList_Click(sender As Object, e As EventArgs) Handles tsmiCurrentAlarmList.Click
        ' Any open list is closed first, so the dialog is rebuilt and repositioned on every click.
        If dlgCurrentAlarmList.Visible Then
            dlgCurrentAlarmList.Close()
        End If
        Dim Left As Integer
        Dim Top As Integer

        ' The dialog goes right of the control if it fits the working area, otherwise left of it.
        ' Example: control right edge at x=1800, dialog width 300, area right 1920. Then 2100 >
        ' 1920, so Left = 1500 − Width, and the dialog's right edge meets the control's left edge.
        Dim ScreenPointHoriz As Integer = Me.PointToScreen(New Point(Me.Width, 0)).X + dlgCurrentAlarmList.Width
        If ScreenPointHoriz <= My.Computer.Screen.WorkingArea.Right Then
            Left = ScreenPointHoriz - dlgCurrentAlarmList.Width
        Else
            Left = ScreenPointHoriz - dlgCurrentAlarmList.Width - (Me.Width) - dlgCurrentAlarmList.Width
        End If

        ' The dialog's top is aligned with the control's top if it fits; otherwise its bottom is
        ' placed at the control's top plus ParentSite.Height.
        Dim ScreenPointVertical As Integer = Me.PointToScreen(New Point(0, 0)).Y + dlgCurrentAlarmList.Height
        If ScreenPointVertical <= My.Computer.Screen.WorkingArea.Bottom Then
            Top = ScreenPointVertical - dlgCurrentAlarmList.Height
        Else
            Top = ScreenPointVertical - dlgCurrentAlarmList.Height + Me._GraphProperties.ParentSite.Height - dlgCurrentAlarmList.Height
        End If

        ' No alarm list is read while the manager is connecting or shown unminimized, while a
        ' manage form is opening, or while the alarm worker is busy.
        If _ChildManager IsNot Nothing AndAlso (_ChildManager.Connecting OrElse _ChildManager.WindowState <> FormWindowState.Minimized) Then
            Exit Sub
        End If
        If ManageFormOpening Then Exit Sub
        If bgwGetAlarms.IsBusy Then Exit Sub
        Dim dlgConnecting As New dlgConnecting With {
            .StartPosition = FormStartPosition.Manual,
            .Location = New Point(Left, Top)
        }
        dlgConnecting.lbl.Text = "Reading current alarm list ..."
        dlgConnecting.PictureBox1.Image = My.Resources.wait
        dlgConnecting.Show()
        ' Messages are pumped only on the UI thread. This lets the worker's RunWorkerCompleted run
        ' there and set bgwComplete, which ends the wait loop below.
        If Not InvokeRequired Then Application.DoEvents()
        bgwComplete = False
        ' False asks GetAlarms for a full, not quick, collection.
        bgwGetAlarms.RunWorkerAsync(False)
        Do
            If Not InvokeRequired Then Application.DoEvents()
        Loop Until bgwComplete
        dlgConnecting.Close()
        ' An empty result, whether from an error, a cancellation or no alarms, shows nothing.
        If bgwResult.ToString.Length = 0 Then Return
        Dim Result As String = bgwResult
        Dim AlarmDataTable As New DataTable
        AlarmDataTable.Columns.Add("Slot")
        AlarmDataTable.Columns.Add("Board")
        AlarmDataTable.Columns.Add("Field")
        AlarmDataTable.Columns.Add("Value")
        ' Each line must hold exactly four tab-separated fields: slot, board, field and value. For
        ' example, "3\tX\tTemp\tHigh" becomes one row; lines with any other field count are
        ' skipped.
        For Each Line As String In Result.Split(New Char() {ControlChars.Lf})
            Dim LineSubStrings As String() = Line.Split(New Char() {ControlChars.Tab})
            If LineSubStrings.Length <> AlarmDataTable.Columns.Count Then Continue For
            Dim newRow As DataRow = AlarmDataTable.NewRow()
            For Column As Integer = 0 To LineSubStrings.Length - 1
                newRow(Column) = LineSubStrings(Column)
            Next
            AlarmDataTable.Rows.Add(newRow)
        Next

        dlgCurrentAlarmList.DataGridView1.DataSource = AlarmDataTable

        dlgCurrentAlarmList.Location = New Point(Left, Top)
        ' The list is shown modeless and owned by this control.
        dlgCurrentAlarmList.Show(Me)
    End Sub
    Private Sub tsmiReadSN_Click(sender As Object, e As EventArgs) Handles tsmiReadSN.Click
        RaiseEvent ReadSerialNumber(Me)
    End Sub
    Private Sub tsmiConnectToDuplex_Click(sender As Object, e As EventArgs) Handles tsmiConnectToDuplex.Click
        ' True selects duplex and the simplex handler below passes False.
        RaiseEvent ConnectingTo(Me, True)
    End Sub
    Private Sub tsmitemConnectToSimplex_Click(sender As Object, e As EventArgs) Handles tsmiConnectToSimplex.Click
        RaiseEvent ConnectingTo(Me, False)
    End Sub
    Private Sub tsmitemRemove_Click(sender As Object, e As EventArgs) Handles tsmiRemove.Click
        OnRemoving(Me)
    End Sub
    Private Sub tsmiRename_Click(sender As Object, e As EventArgs) Handles tsmiRename.Click
        dlgEditMfrLabel.Text = "Edit " & _GraphProperties.Label & " label"
        dlgEditMfrLabel.TextBox1.Text = _GraphProperties.Label
        If dlgEditMfrLabel.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The old label is kept so that OnLabelChanged receives both the old label and, through
        ' Me, the new one.
        Dim OldLabel As String = _GraphProperties.Label
        _GraphProperties.Label = dlgEditMfrLabel.TextBox1.Text
        Invalidate()
        OnLabelChanged(Me, OldLabel)
    End Sub
    Private Sub tsmitemEditNewConfigs_Click(sender As Object, e As EventArgs)
        OnEditNewConfigs(Me)
    End Sub
    Private Sub Menu_Closed(ByVal sender As Object, ByVal e As ToolStripDropDownClosedEventArgs) Handles cmsMenu.Closed
        ' The arrow's hover highlight is cleared when the menu closes, and only ArrowRect is
        ' repainted.
        If MouseOverArrow Then
            MouseOverArrow = False
            Invalidate(ArrowRect)
        End If
        OnMenuClosed(Me)
    End Sub
    Private Sub tsmiSettings_Click(sender As Object, e As EventArgs) Handles tsmiSettings.Click
        ' Polling is suspended for the whole dialog, and each return path shown sets
        ' SuspendRefresh back to False.
        SuspendRefresh = True

        If dlgNewMainframe.Visible Then SuspendRefresh = False : Exit Sub
        ' The new-mainframe dialog is reused with a small layout and a "Settings" title; both are
        ' restored on every exit.
        ShowSmall = True
        dlgNewMainframe.Text = "Settings"
        dlgNewMainframe.chkOfflineAsAlarm.Checked = _OfflineAsAlarm
        dlgNewMainframe.nudAllowedFailedRequestes.Value = _AllowedSnmpFault
        dlgNewMainframe.TabControl1.SelectedIndex = 0
        If dlgNewMainframe.ShowDialog(_Equipment.IpAddress,
                                      AssociatedFrame.UseEmp,
                                      AssociatedFrame.EmpPort,
                                      AssociatedFrame.SshPort,
                                      AssociatedFrame.Mfr2Compatibility.FTP.Port,
                                      AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort,
                                      AssociatedFrame.Mfr2Compatibility.Telnet.Port,
                                      AssociatedFrame.Mfr2Compatibility.SNMP.Port,
                                      _OfflineAsAlarm,
                                      _AllowedSnmpFault) <> DialogResult.OK Then
            ' Restore text
            ShowSmall = False
            dlgNewMainframe.Text = "New Mainframe"
            SuspendRefresh = False
            Exit Sub
        End If
        ' The old values are read before anything is applied, so changes can be detected and the
        ' old IP passed on.
        Dim OldIp As String = AssociatedFrame.IpAddress
        Dim OldFtpControlPort As UShort = AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort
        Dim OldFtpDataPort As UShort = AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort
        Dim OldSnmpPort As UShort = AssociatedFrame.Mfr2Compatibility.SNMP.Port
        Dim OldTelnetPort As UShort = AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Port
        Dim OldFtpPassive As Boolean = AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UsePassive
        Dim ipChanged As Boolean = OldIp <> dlgNewMainframe.txtIP.Text
        ' A change to any port is handled exactly like an IP change.
        Dim PortChanged As Boolean = AssociatedFrame.EmpPort <> CInt(dlgNewMainframe.ntbEmpPort.Text) OrElse AssociatedFrame.SshPort <> CInt(dlgNewMainframe.ntbSshPort.Text) OrElse OldFtpControlPort <> dlgNewMainframe.txtFtpControlPort.Text OrElse OldFtpDataPort <> CUShort(dlgNewMainframe.txtFtpDataPort.Text) OrElse OldTelnetPort <> CType(dlgNewMainframe.txtTelnetPort.Text, UShort) OrElse OldSnmpPort <> CType(dlgNewMainframe.txtSnmpPort.Text, UShort)

        _OfflineAsAlarm = dlgNewMainframe.chkOfflineAsAlarm.Checked
        _AllowedSnmpFault = dlgNewMainframe.nudAllowedFailedRequestes.Value
        ' The LED of an offline frame is re-coloured at once to match the new offline-as-alarm
        ' choice.
        If _OfflineAsAlarm AndAlso Not _GraphProperties.IsOnline Then _GraphProperties.LedState = LedColor.red
        If Not _OfflineAsAlarm AndAlso Not _GraphProperties.IsOnline Then _GraphProperties.LedState = LedColor.black
        If ipChanged Or PortChanged Then
            ' A new equipment object replaces the old one, so the ports, credentials and FTP mode
            ' are written onto it afterwards.
            _Equipment = New MainframeEquipment(dlgNewMainframe.txtIP.Text)
            AssociatedFrame.EmpPort = CInt(dlgNewMainframe.ntbEmpPort.Text)
            AssociatedFrame.SshPort = CInt(dlgNewMainframe.ntbSshPort.Text)
            ' The new equipment does not know its generation yet: the next refresh looks for EMP.
            CheckForEmp = True
            AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Credentials = New Net.NetworkCredential(SyremexUsername, Mfr2SyremexPassword)
            AssociatedFrame.Mfr2Compatibility.FTP.Port = CType(dlgNewMainframe.txtFtpControlPort.Text, UInt16)
            AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UsePassive = dlgNewMainframe.chkFtpPassive.Checked
            ' The FTP data port is set only in active mode; passive mode leaves it unchanged.
            If Not dlgNewMainframe.chkFtpPassive.Checked Then
                AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = CInt(dlgNewMainframe.txtFtpDataPort.Text)
            End If
            AssociatedFrame.Mfr2Compatibility.SNMP.Port = CType(dlgNewMainframe.txtSnmpPort.Text, UInt16)
            AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Port = CType(dlgNewMainframe.txtTelnetPort.Text, UInt16)
            ' Clearing IsOnline sends the next OnRefresh through the liveness probe, and image -1
            ' marks the frame's type as unknown.
            Me._GraphProperties.ImageIndex = -1
            Me._GraphProperties.LedState = LedColor.black
            Me._GraphProperties.IsOnline = False
        End If

        cmsMenu.Close()
        Invalidate()
        ' OnIpAddressChanged is raised after every confirmed dialog, even when nothing changed.
        OnIpAddressChanged(Me, OldIp)
        ' Restore text
        dlgNewMainframe.Text = "New Mainframe"
        ShowSmall = False
        SuspendRefresh = False
    End Sub
    Private Sub tsmiMonitoringFields_Click(sender As Object, e As EventArgs) Handles tsmiMonitoringFields.Click
        OnMonitorinfFieldsClick(Me)
    End Sub
    Private Sub tsmiRefreshDebug_Click(sender As Object, e As EventArgs) Handles tsmiRefreshDebug.Click
        MsgBox("Last refresh time: " & LastRefreshTime.ToString & vbCrLf &
               "Refresh suspended: " & SuspendRefresh.ToString)
    End Sub
    Private Sub tsmiShellTerminal_Click(sender As Object, e As EventArgs) Handles tsmiShellTerminal.Click
        ' With image -1 the user chooses SSH or Telnet. Otherwise UseEmp selects SSH on SshPort,
        ' and Telnet on the Telnet port is used when it is False.
        If _GraphProperties.ImageIndex = -1 Then
            dlgShellTerminal.Text = AssociatedFrame.IpAddress
            If dlgShellTerminal.ShowDialog() <> DialogResult.Cancel Then
                If dlgShellTerminal.rdbSSH.Checked Then
                    ' The terminal program is started from the Terminal folder under the
                    ' application's startup path, with the protocol switch, host and port as
                    ' arguments.
                    Process.Start(Application.StartupPath + "\Terminal\putty.exe", "-ssh " & AssociatedFrame.IpAddress & " " & AssociatedFrame.SshPort)
                Else
                    Process.Start(Application.StartupPath + "\Terminal\putty.exe", "-telnet " & AssociatedFrame.IpAddress & " " & AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Port)
                End If
            End If
        Else
            If AssociatedFrame.UseEmp Then
                Process.Start(Application.StartupPath + "\Terminal\putty.exe", "-ssh " & AssociatedFrame.IpAddress & " " & AssociatedFrame.SshPort)
            Else
                Process.Start(Application.StartupPath + "\Terminal\putty.exe", "-telnet " & AssociatedFrame.IpAddress & " " & AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Port)
            End If
        End If
    End Sub
    Private Sub tsmiPing_Click(sender As Object, e As EventArgs) Handles tsmiPing.Click
        If dlgPing.Visible Then
            dlgPing.Close()
        End If
        Dim Left As Integer
        Dim Top As Integer

        ' The ping dialog uses the same left/right and up/down placement as the alarm list.
        Dim ScreenPointHoriz As Integer = Me.PointToScreen(New Point(Me.Width, 0)).X + dlgPing.Width
        If ScreenPointHoriz <= My.Computer.Screen.WorkingArea.Right Then
            Left = ScreenPointHoriz - dlgPing.Width
        Else
            Left = ScreenPointHoriz - dlgPing.Width - (Me.Width) - dlgPing.Width
        End If

        Dim ScreenPointVertical As Integer = Me.PointToScreen(New Point(0, 0)).Y + dlgPing.Height
        If ScreenPointVertical <= My.Computer.Screen.WorkingArea.Bottom Then
            Top = ScreenPointVertical - dlgPing.Height
        Else
            Top = ScreenPointVertical - dlgPing.Height + Me._GraphProperties.ParentSite.Height - dlgPing.Height
        End If
        dlgPing.Location = New Point(Left, Top)
        dlgPing.Show(Me, _Equipment.IpAddress)
    End Sub
    Private Sub tmrWaitRefresh_Tick(sender As Object, e As EventArgs) Handles tmrWaitRefresh.Tick
        ' Collection runs only once the manager is not refreshing; until then the timer keeps
        ' ticking. Stopping the timer first gives one collection per alarm.
        If _ChildManager Is Nothing OrElse Not _ChildManager.Refreshing Then
            tmrWaitRefresh.Stop()
            ' CollectingAlarms tells OnRefresh to defer the "returned from alarms" mail until the
            ' list has been sent.
            CollectingAlarms = True
            ' The loop waits for any earlier run, because RunWorkerAsync throws while the worker
            ' is busy.
            While bgwGetAlarms.IsBusy
                If Not InvokeRequired Then Application.DoEvents()
            End While
            bgwComplete = False
            ' True requests a quick collection.
            bgwGetAlarms.RunWorkerAsync(True)
            Do
                If Not InvokeRequired Then Application.DoEvents()
            Loop Until bgwComplete
            If _ChildManager IsNot Nothing Then
                ' The remote menu acquisition paused in OnRefresh resumes once the list has been
                ' read.
                _ChildManager.StartRemoteMenuAcquisition()
            End If
            ' A non-empty list is mailed before any pending "returned from alarms" mail.
            If bgwResult.Length Then
                OnSendEmail(Me, bgwResult)
            End If
            If ReturnedFromAlarms Then
                ReturnedFromAlarms = False
                OnSendEmail(Me, "is returned from alarms.")
            End If
            CollectingAlarms = False
        End If
    End Sub

    Private Sub bgwReboot_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwReboot.DoWork
        ' The argument is a two-element array: the form first, then the working text.
        Dim ChildForm As Form = CType(e.Argument(0), Form)
        Dim WorkingText As String = CStr(e.Argument(1))
        DoReboot(ChildForm, WorkingText)
    End Sub

    Private Sub bgwReboot_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwReboot.RunWorkerCompleted
        ' The reboot flag is cleared whether DoReboot finished or failed.
        _Rebooting = False
    End Sub

    Private Sub bgwGetAlarms_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwGetAlarms.RunWorkerCompleted
        ' The waiting loops read the result once bgwComplete is set.
        bgwResult = If(e.Error Is Nothing AndAlso Not e.Cancelled, e.Result, "")
        ' bgwResult is set before this flag, so a waiting loop never reads a stale result.
        bgwComplete = True
    End Sub

    Private Sub bgwWaitBooting_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwWaitBooting.DoWork
        WaitBooting(CType(e.Argument, MyClasses.Mainframe))
    End Sub

    Private Sub bgwWaitBooting_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwWaitBooting.RunWorkerCompleted
        ' bWaitBooting is set once WaitBooting returns, whatever the outcome.
        bWaitBooting = True
    End Sub

    Private Sub bgwGetAlarms_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwGetAlarms.DoWork
        ' QuickRefresh is True from tmrWaitRefresh_Tick and False from the alarm-list menu item.
        Dim QuickRefresh As Boolean = CBool(e.Argument)

        ' Get present alarms
        Dim AlarmList As String() = GetAlarms(QuickRefresh)

        Dim Result As String = ""
        ' The alarms are joined with LF and the trailing LF is removed. For example, {"a","b"}
        ' becomes "a\nb", which tsmiCurrentAlarmList_Click splits on LF.
        For Each Alarm As String In AlarmList
            Result &= Alarm & ControlChars.Lf
        Next
        If Result.Length Then
            Result = Result.Substring(0, Result.Length - 1)
        End If
        e.Result = Result
    End Sub

    ''' <summary>
    ''' Called when the frame refuses the program's device login ("[530]"). Asks whether the frame's
    ''' password of the device user should become the program's device password; if so, logs in
    ''' with the frame's current password (asked from the user), writes that user's line of
    ''' /etc/passwd with the new crypt and logs in again with the program's credentials.
    ''' Returns True when the frame's password was updated.
    ''' </summary>
    Private Function RootUpdate() As Boolean
        ' A declined update is not proposed again for this frame.
        Static Declined As Boolean
        ' A Static local keeps its value across calls on the same instance, so after one "No"
        ' every later call returns False at once.
        If Declined Then Return False
        ' _RootUpdateWorking stops OnRefresh from proposing another update while these dialogs are
        ' open.
        _RootUpdateWorking = True
        Dim Ftp As MyClasses.CommunicationProtocols.FtpClient.FtpClient = AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession
        Try
            If MsgBox(GetFormText() & " refuses the login of user '" & SyremexUsername & "'." & vbNewLine &
                      "Update the frame's password of '" & SyremexUsername & "' to the one set in this program?",
                      MsgBoxStyle.Question Or MsgBoxStyle.YesNo, GraphProperties.Label) <> MsgBoxResult.Yes Then
                Declined = True
                Return False
            End If
            Dim OldPassword As String = InputBox("Present password of '" & SyremexUsername & "' on " & AssociatedFrame.IpAddress & ":", GraphProperties.Label)
            ' An empty entry, which is also what Cancel returns, aborts without marking the update
            ' as declined, so it can be proposed again.
            If OldPassword.Length = 0 Then Return False

            ' The session logs in with the frame's present password for the download and upload of
            ' the user list.
            Ftp.Credentials = New Net.NetworkCredential(SyremexUsername, OldPassword)
            With AssociatedFrame.Mfr2Compatibility.Users
                .Download()
                ' Only that user's crypted password is replaced, with the crypt of the program's
                ' password.
                .User(SyremexUsername).CryptedPassword = UnixCrypt.Crypt(Mfr2SyremexPassword)
                .Upload()
            End With
            MsgBox(GraphProperties.Label & ": password of '" & SyremexUsername & "' updated.", MsgBoxStyle.Information)
            Return True
        Catch ex As Exception
            MsgBox(GraphProperties.Label & ": password update failed: " & ex.Message, MsgBoxStyle.Exclamation)
            Return False
        Finally
            ' Disconnecting, restoring the program's credentials and clearing the working flag
            ' happen on every path inside the Try, including decline and failure.
            Try
                Ftp.Disconnect()
            Catch ex As Exception
            End Try
            Ftp.Credentials = New Net.NetworkCredential(SyremexUsername, Mfr2SyremexPassword)
            _RootUpdateWorking = False
        End Try
    End Function

End Class
