' Handles the main window's reactions to events raised by sites, by the equipment on them, by
' manager windows and by several menu items and timers. Site collection events keep pnlProject's
' controls and the site browser in step, and most edits re-enable the Save buttons to mark the
' project as changed. Some shared flags, such as bConnecting, bSiteMoving and SiteEditingName, are
' set by one handler and cleared by another, so those pairs must stay matched. Managing a
' mainframe opens at most one frmManager per frame, tracked in ManagerForms, and that window's
' close and update events come back here. An update runs on its own thread and reports through
' UpdateCallbackFunc, which clears the shared UpdatingFrame when it finishes or fails.
Imports System.IO
Imports System.IO.Ports
Imports System.Net
Imports System.Net.Mail
Imports System.Runtime.CompilerServices
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Threading
Imports CompiledPackageDownloader
Imports ControlLibrary2005
Imports EGIS.Controls
Imports EGIS.ShapeFileLib
Imports EKSecurity
Imports EMP
Imports FirmwareRevision
Imports Mainframe
Imports MyClasses
Imports MyClasses.SyremexUtilities
Imports MyControls
Imports Renci.SshNet
Imports SnmpManager
Imports Telnet

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sender is typed Object, so ParentMainframe and dispose are resolved late at run time. The
    ''' manager is dropped from ManagerForms before it is disposed, so later lookups in
    ''' gEquipment_Manage never find a dead form.
    ''' </summary>
    Private Sub manager_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        ManagerForms.Remove(sender)
        ' A lone manager's frame (ManagerFrame) lies on no site, so frmMain's closing never stops its polling:
        ' it stops with its manager, and a pass still under way (a rebooting frame) no longer holds the program open.
        ' Its polling may have ended already: a manager its poll closed behind the Login comes here a second time.
        Dim frame As GraphicMainframe = sender.ParentMainframe
        If frame.Parent Is Nothing AndAlso frame.RefreshThread.IsAlive Then
            frame.RefreshThread.IsBackground = True
            frame.StopRefreshThread()
        End If
        sender.dispose()
        VerifyUserObjects()

        ' When the program is started with "manager" as its first argument, the main window closes
        ' as soon as the last open manager closes. Any other start leaves it open.
        If My.Application.CommandLineArgs.Count > 0 Then
            If My.Application.CommandLineArgs(0) = "manager" AndAlso ManagerForms.Count = 0 Then
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each manager's BeforeUpdate is wired here in gEquipment_Manage. The handler leaves cancel
    ''' untouched, so no update is vetoed at this level.
    ''' </summary>
    Private Sub manager_BeforeUpdate(ByVal sender As frmManager, ByRef cancel As Boolean)

    End Sub


    ''' <summary>
    ''' Remember the frame before the manager closes, because UpdateCallbackFunc clears its Updating
    ''' flag later. The update itself runs on a separate thread and gets the package path (or the
    ''' package already read) as its argument.
    ''' </summary>
    Private Sub manager_DoUpdate(ByVal sender As frmManager, ByVal UpdatePkgPath As Object)
        UpdatingFrame = sender.ParentMainframe
        sender.Close()

        ' The thread is not marked as a background thread, so a running update keeps the process
        ' alive. Thread.Start passes the package argument through as Object, which is why DoUpdate
        ' must take an Object parameter.
        Dim th As Thread
        th = New Thread(AddressOf DoUpdate)
        th.Start(UpdatePkgPath)
    End Sub

    ''' <summary>
    ''' The fixed full-access account is left out of the grid and re-added first after OK, so the
    ''' dialog can neither edit nor delete it. Cancel leaves eNMSUsers exactly as it was.
    ''' </summary>
    Private Sub tsmiSecurityManagement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSecurityManagement.Click, tsbSecurityManagement.Click
        dlgSecurityManagement.dgvUsers.Rows.Clear()

        For Each u As EKSecurity.User In eNMSUsers
            If u.Username = SyremexUsername AndAlso u.Username = SyremexUsername Then
                Continue For
            End If

            dlgSecurityManagement.dgvUsers.Rows.Add(New String() {u.Username, u.AccessType.ToString, u.Password})
        Next

        If dlgSecurityManagement.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Return
        End If

        ' The list is rebuilt only after OK, so every grid row becomes the whole new user set, in
        ' grid order, after the fixed account.
        eNMSUsers.Clear()

        Dim AdminUser As New EKSecurity.User
        AdminUser.Username = SyremexUsername
        AdminUser.Password = SyremexPassword
        AdminUser.AccessType = EKSecurity.User.UserType.Full

        eNMSUsers.Add(AdminUser)

        For Each row As DataGridViewRow In dlgSecurityManagement.dgvUsers.Rows
            Dim u As New EKSecurity.User
            u.Username = row.Cells("Username").Value
            ' Any cell value other than "Full", including an empty one, gives Read access.
            If row.Cells("AccessType").Value = "Full" Then
                u.AccessType = EKSecurity.User.UserType.Full
            Else
                u.AccessType = EKSecurity.User.UserType.Read
            End If
            u.Password = row.Cells("Password").Value
            eNMSUsers.Add(u)
        Next

        ' Each pass opens a fresh stream with FileMode.Create, which truncates the USERS file. The
        ' user can retry until it saves or choose Cancel. Finally closes the stream on every pass,
        ' including the passes that leave through Exit While.
        While True
            Dim fs As FileStream = File.Open(GetAppDataFolder() + "\USERS", FileMode.Create)
            Dim bf As New BinaryFormatter()
            Try
                bf.Serialize(fs, eNMSUsers)
                Exit While
            Catch exc As Exception
                If CMessageBox.Show(exc.Message, Me.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                    Continue While
                Else
                    Exit While
                End If
            Finally
                fs.Close()
            End Try
        End While
    End Sub

    Private Sub tssmiBoardManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiBoardManager.Click
        ' Board management opens only when the typed text equals the stored password. Cancel
        ' closes the dialog and does nothing else.
        If Not dlgPassword.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            If Not dlgPassword.txtPassword.Text = SyremexPassword Then
                MsgBox("Wrong password.", MsgBoxStyle.Exclamation)
                Return
            End If

            frmBoardManager.ShowDialog(Me)
        End If
    End Sub

    Private Sub tsmiAdvancedTools_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAdvanced.Click
        ' Once unlocked, the advanced items stay visible for the rest of the session, so later
        ' clicks skip the password and the menu opens normally.
        If tsmiAdvancedOptions.Visible Then Exit Sub

        If Not dlgPassword.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            If Not dlgPassword.txtPassword.Text = Mfr2SyremexPassword Then
                MsgBox("Wrong password.", MsgBoxStyle.Exclamation)
                Return
            End If

            tsmiAdvancedOptions.Visible = True
            tsmiAdvancedSnmpSet.Visible = True
            tsmiAdvancedSnmpGet.Visible = True
            ' The password dialog has closed the menus, so both drop-downs are reopened to show
            ' the newly visible items at once.
            mnuTools.ShowDropDown()
            tsmiAdvanced.ShowDropDown()
        End If
    End Sub

    Private Sub tsmiAdvancedOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAdvancedOptions.Click
        If dlgAdvancedTools.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' gEquipment_Manage reads this flag to allow managing offline or not-ready equipment.
        ' Unchecking the option here does not disable menus that were enabled earlier.
        EnableManagingWhenDown = dlgAdvancedTools.chkNotCloseManagerOnDown.Checked

        For Each p As Site In Sites
            ' m is typed Object, so EnableMenu and tsmiRefreshDebug are resolved late on each
            ' equipment control.
            For Each m As Object In p.GraphicEquipments
                If EnableManagingWhenDown Then m.EnableMenu()
                m.tsmiRefreshDebug.Visible = dlgAdvancedTools.chkRefreshDebug.Checked
            Next
        Next
    End Sub

    Private Sub tsmiAdvancedSnmpSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAdvancedSnmpSet.Click
        frmAdvancedSnmpSet.Show(Sites)
    End Sub

    Private Sub tsmiAdvancedSnmpGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAdvancedSnmpGet.Click
        frmAdvancedSnmpGet.Show(Sites)
    End Sub

    Private Sub tmrFirmwareUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFirmwareUpdate.Tick
        'Check if we have reached the update hour
        Dim h As Integer = Now.Hour
        Dim m As Integer = Now.Minute

        ' UpdateTimeTriggered latches the start so it happens once per matching minute. For
        ' example, with UpdateHour 3 and UpdateMinute 0, ticks at 03:00:10 and 03:00:40 start the
        ' download only once, and a tick at 03:01 resets the latch for the next time.
        If h = UpdateHour AndAlso m = UpdateMinute Then
            If UpdateTimeTriggered = False Then
                CompiledPackageDownloader.Start()
                lblUpdatePkgDownload.Visible = True
                UpdateTimeTriggered = True
            End If
        Else
            UpdateTimeTriggered = False
        End If
    End Sub

    Private Sub tsbCaptureList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCaptureList.Click
        ShowSiteBrowser()
    End Sub

    Private Sub btnHideSiteBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHideSiteBrowser.Click
        HideSiteBrowser()
    End Sub

    ''' <summary>
    ''' Clicking a browser entry scrolls the project panel to that site and flashes its bar so it is
    ''' easy to spot.
    ''' </summary>
    Private Sub pnlSiteBrowser_ItemClick(ByVal Site As Site) Handles pnlSiteBrowser.ItemClick
        ScrollProjectPanel(Site)
        Site.FlashBar()
    End Sub




    ''' <summary>
    ''' State is the dlgUpdate2 that the updater was given. Percentage -1 means failure, 100 means
    ''' done, and any other value is progress. In both end cases Updating is cleared and
    ''' UpdatingFrame is released, so that frame can be updated again.
    ''' </summary>
    Private Sub UpdateCallbackFunc(ByVal Percentage As Integer, ByVal ItemPercentage As Integer, ByVal Title As String, ByVal Message As String, ByVal State As Object)
        Dim dlg As dlgUpdate2 = State

        If Percentage <> -1 Then
            ' While the title starts with "Extracting", the overall bar shows a marquee because no
            ' real percentage is shown for that step.
            If Title.StartsWith("Extracting") Then
                dlg.pbrPercentage.Style = ProgressBarStyle.Marquee
            Else
                dlg.pbrPercentage.Style = ProgressBarStyle.Blocks
            End If

            dlg.pbrPercentage.Value = Percentage

            If ItemPercentage >= 0 Then
                dlg.pbrItem.Value = ItemPercentage
            End If

            ' ItemPercentage decides how the item bar looks. Zero or more gives a normal bar. -1
            ' gives a marquee that shows only when Message is not empty. Anything below -1 hides
            ' the bar. For example, -1 with Message "file.bin" shows a marquee, while -2 hides the
            ' bar.
            dlg.pbrItem.Style = IIf(ItemPercentage >= 0, ProgressBarStyle.Blocks, ProgressBarStyle.Marquee)
            dlg.pbrItem.Visible = (ItemPercentage >= -1 AndAlso Message.Length <> 0)

            dlg.lbl1.Text = Title
            dlg.lbl2.Text = Message

            If Percentage = 100 Then
                dlg.pbrItem.Visible = False
                dlg.btnClose.Enabled = True
                UpdatingFrame.Updating = False
                UpdatingFrame = Nothing
            End If
        Else    'Percentage=-1 signals an error
            UpdatingFrame.Updating = False
            UpdatingFrame = Nothing
            dlg.Close()
            MsgBox(Message, MsgBoxStyle.Exclamation)
        End If
    End Sub

#Region "SITE COLLECTION INVOKED FUNCTIONS"
    Private Sub Sites_SiteAdded(ByVal newSite As Site) Handles Sites.SiteAdded
        pnlProject.Controls.Add(newSite)
        AddSiteHandlers(newSite)
        ' The new site is the last control added, so BringToFront draws it above the sites already
        ' on the panel.
        pnlProject.Controls(pnlProject.Controls.Count - 1).BringToFront()
        tsmiSaveAs.Enabled = True

        ' The capture configuration button is changed only when no capture is running, so an
        ' active capture keeps whatever state it set.
        If Not frmLogger.LoggerPanel1.IsCaptureActive Then
            frmLogger.LoggerPanel1.tsbCaptureConfig.Enabled = True
        End If

        CalcSiteBrowserItems()
        pnlSiteBrowser.Invalidate()
    End Sub

    Private Sub Sites_SiteRemoved(ByVal removedSite As Site) Handles Sites.SiteRemoved
        pnlProject.Controls.Remove(removedSite)

        If Not frmLogger.LoggerPanel1.IsCaptureActive Then
            ' With no sites left, there is nothing to configure for capture, so the button is
            ' disabled.
            frmLogger.LoggerPanel1.tsbCaptureConfig.Enabled = (Sites.Count <> 0)
        End If

        CalcSiteBrowserItems()
        pnlSiteBrowser.Invalidate()
    End Sub

    Private Sub Sites_Cleared() Handles Sites.Cleared
        ' The loop runs backwards because RemoveAt shifts the later indices. Only Site controls
        ' are removed, and any other controls on the panel stay.
        For i As Integer = pnlProject.Controls.Count - 1 To 0 Step -1
            If TypeOf pnlProject.Controls(i) Is Site Then
                pnlProject.Controls.RemoveAt(i)
            End If
        Next

        CalcSiteBrowserItems()
        pnlSiteBrowser.Invalidate()
    End Sub
#End Region

#Region "SITE INVOKED FUNCTIONS"
    Private Sub site_BeginSiteNameEdit(ByVal sender As Site)
        ' SiteEditingName holds the site being renamed until site_SiteNameChanged clears it.
        SiteEditingName = sender
    End Sub

    Private Sub site_EndSiteNameEdit(ByVal newName As String, ByRef cancel As Boolean)
        ' Setting cancel through ByRef rejects the rename when any site already has the new name.
        ' site_NewMainframeClick finds sites by name, so names must stay unique.
        If Sites.NameList.Contains(newName) Then
            MsgBox("A site with " + newName + " already exists.", MsgBoxStyle.Exclamation)
            cancel = True
        End If
    End Sub

    Private Sub site_SiteNameChanged(ByVal sender As Site)
        SiteEditingName = Nothing
        tsmiSave.Enabled = True
        tsmiSaveAs.Enabled = True
        tsbSave.Enabled = True

        CalcSiteBrowserItems()
        pnlSiteBrowser.Invalidate()
    End Sub

    Private Sub site_MouseDown(ByVal sender As Site, ByVal e As MouseEventArgs)
        ' A click on a site while a connection is being drawn (started in mfr_BeginConnection)
        ' aborts it. The manager arrows that were disabled when it started are then re-enabled.
        If bConnecting Then
            bConnecting = False
            pnlProject.Invalidate()
            'Enable the Manager button for all mainframes.
            For i As Byte = 0 To Sites.Count - 1
                Sites(i).EnableArrow()
            Next
        End If
    End Sub


    Private Sub site_Move(ByVal sender As Site)
        ' bSiteMoving stays True from the first move until site_EndMove. The panel is repainted on
        ' each move.
        bSiteMoving = True
        pnlProject.Invalidate()
    End Sub
    Private Sub site_EndMove(ByVal sender As Site)
        ' Dropping a site is clamped to the panel's top-left corner. For example, a site dropped
        ' at Left -15 and Top 8 ends at Left 0 and Top 8.
        If sender.Left < 0 Then sender.Left = 0
        If sender.Top < 0 Then sender.Top = 0

        bSiteMoving = False
        pnlProject.Invalidate()
        tsmiSave.Enabled = True
        tsmiSaveAs.Enabled = True
        tsbSave.Enabled = True
    End Sub

    Private Sub site_RemovingSite(ByVal sender As Site)
        ' Check if this site is involved in any scheduling
        If Common.Scheduler IsNot Nothing AndAlso Common.Scheduler.Events IsNot Nothing AndAlso Common.Scheduler.Events.Count > 0 Then
            For j As Byte = 0 To Common.Scheduler.Events.Count - 1
                If sender.GraphicEquipments.Count > 0 Then
                    For k As Byte = 0 To sender.GraphicEquipments.Count - 1
                        If Common.Scheduler.Events(j).FrameLabel IsNot Nothing AndAlso sender.GraphicEquipments(k).GraphProperties.Label = Common.Scheduler.Events(j).FrameLabel Then
                            MsgBox("Impossible to remove: The Scheduler has one or more events" + vbCrLf + "pertaining one Mainframe of this Site.", MsgBoxStyle.Exclamation)
                            Return
                        End If
                    Next
                End If
            Next
        End If

        If MsgBox("The Site """ + sender.SiteName + """ and all its content will be removed." + vbCrLf + "Continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' First, remove all connections to and from mainframes of this site 
            For Each s As Site In Sites
                ' Links from equipment on other sites to this site's equipment are removed first,
                ' so no remaining equipment keeps a reference to disposed controls.
                If s IsNot sender Then
                    For Each gef As GraphicEquipment In sender.GraphicEquipments
                        For Each meTo As GraphicEquipment In s.GraphicEquipments
                            If meTo.GraphProperties.ConnectedTo.Contains(gef) Then meTo.GraphProperties.ConnectedTo.Remove(gef)
                            If meTo.GraphProperties.ConnectionFrom.Contains(gef) Then meTo.GraphProperties.ConnectionFrom.Remove(gef)
                        Next
                    Next
                End If
            Next

            ' Dispose the contents of the site to free up resources
            For Each ge As GraphicEquipment In sender.GraphicEquipments
                ' An open manager for a mainframe on this site is closed and dropped from
                ' ManagerForms before its equipment is disposed.
                If TypeOf ge Is GraphicMainframe Then
                    Dim gm As GraphicMainframe = DirectCast(ge, GraphicMainframe)
                    If gm.ChildManager IsNot Nothing Then
                        gm.ChildManager.Close()
                        ManagerForms.Remove(gm.ChildManager)
                    End If
                End If
                ge.Equipment = Nothing
                ge.Dispose()
                ge = Nothing
            Next

            sender.GraphicEquipments.Clear()

            ' Removing the site from Sites raises SiteRemoved, which takes the control off
            ' pnlProject and refreshes the site browser.
            Sites.Remove(sender)

            If Sites.Count > 0 Then
                tsmiSave.Enabled = True
                tsbSave.Enabled = True
            Else
                ' With no sites left there is nothing to save, and the scheduler timer stops.
                ' site_NewMainframeClick starts it again.
                tsmiSave.Enabled = False
                tsbSave.Enabled = False
                tmrScheduler.Stop()
            End If

            sender.Dispose()
            sender = Nothing
            pnlProject.Invalidate()
        End If
    End Sub

    Private Sub site_SelectedMainframeChanged(ByVal sender As Site)

    End Sub

    Private Sub site_NewMainframeClick(ByVal sender As Site)
        ' ShowSmall stays True only while the new-mainframe dialog is open, and it is reset at the
        ' end on both OK and Cancel.
        ShowSmall = True

        'New mainframe selected
        Dim siteIndex As Integer = Sites.GetIndexOf(sender.SiteName)

        'Take a look if there is a last mainframe (to take its last IP)
        Dim IpAddress As NetAddress = Sites(siteIndex).GetNextIpAddress()

        ' The IP box is filled with the address GetNextIpAddress gives for this site. When it
        ' returns Nothing, the box is cleared instead of keeping an earlier entry.
        If IpAddress IsNot Nothing Then
            dlgNewMainframe.txtIP.Text = IpAddress.ToString
        Else
            dlgNewMainframe.txtIP.Clear()
        End If

        dlgNewMainframe.chkOfflineAsAlarm.Checked = DefaultOfflineAsAlarm
        dlgNewMainframe.nudAllowedFailedRequestes.Value = DefaultAllowedFailedRequestes

        If dlgNewMainframe.ShowDialog(False) = DialogResult.OK Then
            ' The port boxes are passed as typed text, and the new frame is built with False as
            ' its last argument.
            Dim newMainframe As New GraphicMainframe(Sites(siteIndex), New NetAddress(dlgNewMainframe.txtIP.Text), dlgNewMainframe.ntbEmpPort.Text, dlgNewMainframe.ntbSshPort.Text, dlgNewMainframe.txtFtpControlPort.Text, dlgNewMainframe.txtFtpDataPort.Text, dlgNewMainframe.txtTelnetPort.Text, dlgNewMainframe.txtSnmpPort.Text, dlgNewMainframe.chkOfflineAsAlarm.Checked, dlgNewMainframe.nudAllowedFailedRequestes.Value, False)
            ' Handlers are attached before the frame joins the site's list, so events raised once
            ' it is on the site reach this form.
            AddGraphicEquipmentHandlers(newMainframe)
            AddGraphicMainframeHandlers(newMainframe)
            Sites(siteIndex).GraphicEquipments.Add(newMainframe)

            tsmiSave.Enabled = True
            tsmiSaveAs.Enabled = True
            tsbSave.Enabled = True

            tmrScheduler.Start()
        End If

        ShowSmall = False
    End Sub

    Private Sub site_ContextmenuClosed(ByVal sender As Site)
        pnlProject.Invalidate()
    End Sub

    Private Sub site_LedStateChanged(ByVal sender As Site)
        ' Only this site's entry in the browser is repainted, not the whole panel.
        pnlSiteBrowser.Invalidate(sender.SiteName)
    End Sub

    Private Sub site_EquipmentCountChanged(ByVal sender As Site)
        pnlSiteBrowser.Invalidate(sender.SiteName)
        CalcEquipmentCount()
    End Sub
#End Region

#Region "GRAPHIC EQUIPMENT INVOKED FUNCTIONS"
    Private Sub gEquipment_EndMove(ByVal sender As GraphicEquipment)
        tsmiSave.Enabled = True
        tsmiSaveAs.Enabled = True
        tsbSave.Enabled = True
    End Sub

    Private Sub gEquipment_MouseOver(ByVal sender As GraphicEquipment)
        ' MouseOverMfr records a target only while a connection is being drawn. Leaving an
        ' equipment always clears it.
        If bConnecting Then MouseOverMfr = sender
    End Sub
    Private Sub gEquipment_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        MouseOverMfr = Nothing
    End Sub
#End Region

#Region "MAINFRAME INVIKED FUNCTIONS"
    Private Sub mfr_BeginConnection(ByVal sender As GraphicEquipment, ByVal Duplex As Boolean)
        bConnecting = True
        Dim pnt As Site = sender.GraphProperties.ParentSite
        ' The anchors sit on the site's left and right edges, level with the equipment's row. The
        ' y offset is SiteNameBarHeight + 30 + index × height. For example, a bar of 20, index 2
        ' and height 40 give 130 below the site's top.
        LeftPoint = pnt.Location + New Size(0, pnt.SiteNameBarHeight + 30 + (sender.GraphProperties.ParentSite.GraphicEquipments.IndexOf(sender) * sender.Height))
        RightPoint = pnt.Location + New Size(pnt.Width, pnt.SiteNameBarHeight + 30 + (sender.GraphProperties.ParentSite.GraphicEquipments.IndexOf(sender) * sender.Height))

        'Disable the Manager button for all mainframes.
        For i As Byte = 0 To Sites.Count - 1
            Sites(i).DisableArrow()
        Next

        'Set public members to current site and mainframe indexes
        StartConnectionSite = pnt
        ' The start site and index are kept so the connection can be finished later.
        ' DuplexConnection records which kind of connection was requested.
        StartConnectionMainframeIndex = pnt.GraphicEquipments.IndexOf(sender)
        DuplexConnection = Duplex
    End Sub

    Private Sub gEquipment_Manage(ByVal sender As GraphicEquipment)
        ' Offline equipment can be managed only when EnableManagingWhenDown is set. Otherwise the
        ' request is ignored with no message.
        If Not sender.GraphProperties.IsOnline AndAlso Not EnableManagingWhenDown Then
            Exit Sub
        End If

        If TypeOf sender Is GraphicMainframe Then
            'This is a mainframe, see if we already have an active form for this mainframe
            For Each f As frmManager In ManagerForms
                ' Each mainframe has at most one manager. An existing one is restored from
                ' minimized to its earlier state and brought to the front instead of opening a
                ' second one.
                If f.ParentMainframe Is sender Then
                    If f.WindowState = FormWindowState.Minimized Then
                        f.WindowState = f.NoMinimazedWindowState
                    End If
                    f.Activate()
                    Return
                End If
            Next

            Dim senderGm As GraphicMainframe = sender
            ' A frame whose main board has no name yet is reported as not ready, unless managing
            ' when down is enabled.
            If senderGm.AssociatedFrame.MainBoard.BoardName Is Nothing AndAlso Not EnableManagingWhenDown Then
                MsgBox(sender.GraphProperties.Label + " not ready.", MsgBoxStyle.Information)
                Return
            End If

            Dim isRead As Boolean = False
            ' Only a logged user with Read access opens the manager read-only. When no user is
            ' logged in, the manager gets full access.
            If LoggedUser IsNot Nothing Then
                If LoggedUser.AccessType = EKSecurity.User.UserType.Read Then
                    isRead = True
                End If
            End If

            Dim mfrManager As New frmManager(Me, DirectCast(sender, GraphicMainframe), isRead)
            AddHandler mfrManager.FormClosed, AddressOf manager_Closed
            AddHandler mfrManager.BeforeUpdate, AddressOf manager_BeforeUpdate
            AddHandler mfrManager.DoUpdate, AddressOf manager_DoUpdate
            senderGm.ChildManager = mfrManager
            mfrManager.tsbDebugMode.Checked = tsmiDebugMode.Checked
            ManagerForms.Add(mfrManager)
            ' The manager is registered before Show. When Show returns False, the registration and
            ' ChildManager link are undone and the equipment is refreshed.
            If Not mfrManager.Show() Then
                ManagerForms.Remove(mfrManager)
                senderGm.ChildManager = Nothing
                sender.ForceRefresh()
            End If
        Else
            Try

                If String.IsNullOrEmpty(sender.ManagingApplicationPath) Then
                    Process.Start("http://" + sender.Equipment.IpAddress)
                Else
                    If sender.ManagingApplicationArguments IsNot Nothing Then
                        Process.Start(sender.ManagingApplicationPath, sender.ManagingApplicationArguments)

                    Else
                        Process.Start(sender.ManagingApplicationPath)

                    End If
                End If
            Catch exc As Exception
                MsgBox(exc.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub
#End Region

End Class
