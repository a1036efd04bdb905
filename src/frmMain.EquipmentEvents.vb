' Event handlers and helpers for the main form's project view, where equipment items sit inside
' sites drawn on pnlProject. The equipment handlers react to serial-number requests, link
' creation, removal, label, port and address edits, alarm tooltips, LED changes, fault and ok
' alerts, e-mail requests and monitoring-field editing, and most of them mark the project dirty by
' enabling the Save controls. E-mail alerts are only queued here, under EmailAlertQueueLock, for
' the worker thread that StartEmailAlertThread launches. The remaining helpers persist options to
' ini files in the application data folder, recount LED states for the summary area, scroll a site
' into view and lay out the site browser.
Imports System.IO
Imports System.Threading
Imports MyControls
Imports MyClasses.Mainframe.Board
Imports MyClasses.Mainframe.TextFile

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Page 4 declarations"

#End Region

#Region "Page 4 code"

    ''' <summary>
    ''' Shows the equipment's serial number in a message box, with a modeless status dialog open
    ''' meanwhile. When UseEmp is set it reads the serial-number file in one download. Otherwise it
    ''' goes through telnet and FTP, and the progress bar steps 0, 25, 50, 90, 100 as it connects,
    ''' dumps the boot area and downloads it. Every failure closes the dialog, reactivates this form
    ''' and reports the error before exiting.
    ''' </summary>
    Private Sub mfr_ReadSerialNumber(sender As GraphicMainframe)

        Dim statusDialog As New dlgStatus
        Dim sn As String

        ' Centres the dialog over this form.
        statusDialog.Left = Left + (Width - statusDialog.Width) / 2
        statusDialog.Top = Top + (Height - statusDialog.Height) / 2
        statusDialog.Text = sender.GraphProperties.Label
        If sender.AssociatedFrame.UseEmp Then
            statusDialog.Message_FirstLine = "Reading Serial Number"
            statusDialog.pct.Image = My.Resources.wait
            statusDialog.pct.Visible = True
            statusDialog.pBar.Value = 0
            statusDialog.Show(Me)
            Application.DoEvents()
            Dim rawData As Byte()
            Try
                rawData = sender.AssociatedFrame.DownloadFile("/.config/.boot/sn")
            Catch ex As Exception
                statusDialog.Close()
                Activate()
                ' An error text carrying "[550]" is taken to mean the serial-number file does not
                ' exist on the equipment.
                If ex.Message.Contains("[550]") Then
                    CMessageBox.Show("Serial number unknown.", , , MessageBoxIcon.Exclamation)
                Else
                    CMessageBox.Show(ex.Message, , , MessageBoxIcon.Exclamation)
                End If
                Exit Sub
            End Try
            sn = System.Text.Encoding.UTF8.GetString(rawData)
        Else
            statusDialog.Message_FirstLine = "Connetting to " & sender.GraphProperties.Label
            statusDialog.Message_SecondLine = ""
            statusDialog.pct.Image = My.Resources.connect
            statusDialog.pct.Visible = True
            statusDialog.pBar.Value = 0
            statusDialog.Show(Me)
            Application.DoEvents()
            ' Each session is opened only if it is not already connected, so a live session is
            ' reused.
            If Not sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
                Try
                    sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect(SyremexUsername, Mfr2SyremexPassword)
                Catch ex As Exception
                    statusDialog.Close()
                    Activate()
                    CMessageBox.Show(ex.Message, , , MessageBoxIcon.Exclamation)
                    Exit Sub
                End Try
            End If

            statusDialog.pBar.Value = 25
            Application.DoEvents()
            If Not sender.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.IsConnected Then
                Try
                    sender.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Connect()
                Catch ex As Exception
                    statusDialog.Close()
                    Activate()
                    CMessageBox.Show(ex.Message, , , MessageBoxIcon.Exclamation)
                    ' The telnet session opened just above is closed again when the FTP connection
                    ' fails.
                    sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Exit Sub
                End Try
            End If


            statusDialog.pBar.Value = 50
            statusDialog.pct.Image = My.Resources.wait
            statusDialog.Message_FirstLine = "Reading Serial Number"
            Application.DoEvents()
            ' Copies the contents of the /dev/mtd0 device into /tmp/boot on the equipment, with a
            ' 15000 timeout, so that FTP can then fetch it as an ordinary file.
            sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("cat /dev/mtd0 > /tmp/boot", 15000)
            ' Busy-waits while pumping messages so the UI stays responsive. It exits when the
            ' command completes or an error message appears, whichever comes first.
            Do
                Application.DoEvents()
            Loop While Not sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete AndAlso sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length = 0
            If sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length <> 0 Then
                statusDialog.Close()
                Activate()
                CMessageBox.Show(sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, , , MessageBoxIcon.Exclamation)
                sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                Exit Sub
            End If
            sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()

            statusDialog.pBar.Value = 90
            Application.DoEvents()
            sender.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStreamAsync("/tmp/boot")
            ' Waits the same way for the download, ending at 100 percent progress or on an async
            ' exception.
            Do
                Application.DoEvents()
            Loop While sender.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage <> 100 AndAlso sender.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing
            If sender.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing Then
                statusDialog.Close()
                Activate()
                CMessageBox.Show(sender.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message, , , MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            statusDialog.pBar.Value = 100
            Wait(100)

            ' Scans the downloaded bytes from the end backwards through a sliding window of at
            ' most 20 characters, so the last "serial_number=" in the dump is found. Once the
            ' window is full, each new character is prepended and the window's last character is
            ' dropped. For a tail "...serial_number=AB12", s grows "2", "12", ... until it reads
            ' "serial_number=AB12" and sn becomes "AB12". Because the 14-character prefix must
            ' begin the window, at most 6 characters after "=" are taken.
            Dim s As String = ""
            For i = sender.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.StreamAsync.Length - 1 To 0 Step -1
                If s.Length < 20 Then
                    s = Chr(sender.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.StreamAsync(i)) & s
                Else
                    s = Chr(sender.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.StreamAsync(i)) & s.Substring(0, 19)
                End If
                If s.StartsWith("serial_number=") Then
                    sn = s.Split(New Char() {"="c})(1)
                    GoTo Res
                End If
            Next
            statusDialog.Close()
            Activate()
            CMessageBox.Show("Error parsing response.", sender.GraphProperties.Label, , MessageBoxIcon.Exclamation)
            Exit Sub
' Jump target reached only when a serial number was parsed.
Res:
        End If
        statusDialog.Close()
        Activate()
        CMessageBox.Show("Serial Number of " & sender.GraphProperties.Label & " is " & sn, sender.GraphProperties.Label)
    End Sub

    ''' <summary>
    ''' Completes a drag-to-connect gesture. The starting equipment is looked up from
    ''' StartConnectionSite and StartConnectionMainframeIndex, and sender is the drop target.
    ''' </summary>
    Private Sub mfr_EndingConnection(sender As GraphicEquipment)
        If StartConnectionSite IsNot Nothing Then
            Dim mfr1 As GraphicEquipment = sender
            Dim mfr2 As GraphicEquipment = StartConnectionSite.GraphicEquipments(StartConnectionMainframeIndex)
            ' Rejects links between equipment in the same site and links that already exist in
            ' either direction, so the lists never hold duplicates.
            If mfr2.GraphProperties.ParentSite IsNot mfr1.GraphProperties.ParentSite AndAlso
                    Not mfr1.GraphProperties.ConnectedTo.Contains(mfr2) AndAlso
                    Not mfr1.GraphProperties.ConnectionFrom.Contains(mfr2) Then
                'Connection established.
                bConnecting = False
                ' The target records the source in ConnectionFrom, and the source records the
                ' target in ConnectedTo. With DuplexConnection set, the mirrored pair is added as
                ' well, so each side ends up in both lists of the other.
                mfr1.GraphProperties.ConnectionFrom.Add(mfr2)
                mfr2.GraphProperties.ConnectedTo.Add(mfr1)
                If DuplexConnection Then
                    mfr1.GraphProperties.ConnectedTo.Add(mfr2)
                    mfr2.GraphProperties.ConnectionFrom.Add(mfr1)
                End If
                ' Every site gets its arrows re-enabled after a new link.
                For i As Byte = 0 To Sites.Count - 1
                    Sites(i).EnableArrow()
                Next
                tsmiSave.Enabled = True
                tsbSave.Enabled = True
                pnlProject.Invalidate()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes an equipment after confirmation, unlinking it from its neighbours first so no list
    ''' keeps a reference to the disposed item.
    ''' </summary>
    Private Sub gEquipment_Removing(sender As GraphicEquipment)
        ' Removal is refused if any scheduler event names this label. Only FrameLabel is compared,
        ' not the site, so an event for a same-named equipment on another site also blocks it.
        If Scheduler IsNot Nothing AndAlso Scheduler.Events IsNot Nothing AndAlso Scheduler.Events.Count > 0 Then
            For i As Byte = 0 To Scheduler.Events.Count - 1
                If sender.GraphProperties.Label = Scheduler.Events(i).FrameLabel Then
                    MsgBox("Impossible to remove: The Scheduler has one or more events" & vbCrLf & "pertaining this Mainframe.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Next
        End If
        If MsgBox("Eqipment with IP address " & sender.Equipment.IpAddress & " will be removed." & vbCrLf & "Continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation) = MsgBoxResult.Yes Then
            ' Each neighbour drops sender from the list that mirrors the one sender holds it in.
            If sender.GraphProperties.ConnectedTo IsNot Nothing Then
                For Each m As GraphicEquipment In sender.GraphProperties.ConnectedTo
                    m.GraphProperties.ConnectionFrom.Remove(sender)
                Next
            End If
            If sender.GraphProperties.ConnectionFrom IsNot Nothing Then
                For Each m As GraphicEquipment In sender.GraphProperties.ConnectionFrom
                    m.GraphProperties.ConnectedTo.Remove(sender)
                Next
            End If
            If TypeOf sender Is GraphicMainframe Then
                Dim m As GraphicMainframe = DirectCast(sender, GraphicMainframe)
                ' A mainframe's child manager window is closed and unregistered before the
                ' equipment goes away.
                If m.ChildManager IsNot Nothing Then
                    m.ChildManager.Close()
                    ManagerForms.Remove(m.ChildManager)
                End If
            End If
            sender.GraphProperties.ParentSite.GraphicEquipments.Remove(sender)
            If TypeOf sender Is GraphicMainframe Then
                DirectCast(sender, GraphicMainframe).Equipment = Nothing
            End If
            sender.Dispose()
            sender = Nothing
            ' Save stays enabled only while at least one site still holds equipment. With nothing
            ' left, both Save controls are disabled.
            For i As Byte = 0 To Sites.Count - 1
                If Sites(i).GraphicEquipments.Count > 0 Then
                    tsmiSave.Enabled = True
                    tsbSave.Enabled = True
                    GoTo Res
                End If
            Next
            tsmiSave.Enabled = False
            tsbSave.Enabled = False
Res:
        End If
        ' Repaints in every case, including when the user answered No.
        pnlProject.Invalidate()
    End Sub

    ''' <summary>
    ''' Keeps the scheduler in step with a rename. Only the first event whose site name and old
    ''' label both match is updated. The project is saved straight away when it already has a file
    ''' path.
    ''' </summary>
    Private Sub gEquipment_LabelChanged(gEquipment As GraphicEquipment, oldLabel As String)
        tsmiSave.Enabled = True
        tsbSave.Enabled = True
        If Scheduler IsNot Nothing AndAlso Scheduler.Events.Count > 0 Then
            For i As Byte = 0 To Scheduler.Events.Count - 1
                If Scheduler.Events(i).SiteName = gEquipment.GraphProperties.ParentSite.SiteName AndAlso Scheduler.Events(i).FrameLabel = oldLabel Then
                    Scheduler.Events(i).FrameLabel = gEquipment.GraphProperties.Label
                    Exit For
                End If
            Next
            If CurrentProjectFilePath IsNot Nothing Then
                SaveProject(CurrentProjectFilePath)
            End If
        End If
    End Sub

    Private Sub gEquipment_PortChanged(sender As GraphicEquipment)
        tsmiSave.Enabled = True
        tsbSave.Enabled = True
        sender.ForceRefresh()
    End Sub

    ''' <summary>
    ''' SetEnable is used here instead of setting Enabled directly as the other handlers do.
    ''' </summary>
    Private Sub gEquipment_IpAddressChanged(sender As GraphicEquipment, oldAddress As String)
        SetEnable(tsmiSave, True)
        SetEnable(tsbSave, True)
    End Sub

    ''' <summary>
    ''' Places the alarm tooltip just right of the site, level with the equipment's row. For
    ''' example, at index 2 with an equipment height of 30, the y offset from the site top is
    ''' SiteNameBarHeight + 20 + 60 + 2. The tooltip hides itself after 15000 ms unless
    ''' CloseAlarmTooltip hides it sooner.
    ''' </summary>
    Private Sub gEquipment_RequireAlarmTooltip(sender As GraphicEquipment, message As String)
        ToolTip1.ToolTipTitle = "Actual alarms"
        ToolTip1.ToolTipIcon = ToolTipIcon.Warning
        ToolTip1.Show(message, pnlProject, sender.GraphProperties.ParentSite.Location + New Point(sender.GraphProperties.ParentSite.Width + 1, sender.GraphProperties.ParentSite.SiteNameBarHeight + 20 + sender.GraphProperties.ParentSite.GraphicEquipments.IndexOf(sender) * sender.Height + 2), 15000)
    End Sub

    Private Sub gEquipment_CloseAlarmTooltip(sender As GraphicEquipment)
        ToolTip1.Hide(pnlProject)
    End Sub

    ''' <summary>
    ''' LED changes only refresh the summary counts.
    ''' </summary>
    Private Sub gEquipment_LedStateChanged(sender As GraphicEquipment)
        CalcEquipmentCount()
    End Sub

    ''' <summary>
    ''' Fault and Ok start and stop the acoustic alert, and only while AcousticAlertEnable is set.
    ''' </summary>
    Private Sub gEquipment_Fault(sender As GraphicEquipment)
        If AcousticAlertEnable Then
            StartAcousticAlert()
        End If
    End Sub

    Private Sub gEquipment_Ok(sender As GraphicEquipment)
        If AcousticAlertEnable Then
            StopAcousticAlert()
        End If
    End Sub

    ''' <summary>
    ''' Producer side of the e-mail queue. The lock is needed because the worker thread dequeues
    ''' from the same queue.
    ''' </summary>
    Private Sub gEquipment_SendEmail(sender As GraphicEquipment, message As String)
        If EmailAlertGeneralEnable Then
            SyncLock EmailAlertQueueLock
                EmailAlertQueue.Enqueue(New EmailAlertObj(sender, message))
            End SyncLock
        End If
    End Sub

    Private Sub gEquipment_MenuClosed(sender As GraphicEquipment)
        pnlProject.Invalidate()
    End Sub

    ''' <summary>
    ''' Lets the user pick monitoring fields, behind a password unless Internal is set.
    ''' </summary>
    Private Sub gEquipment_MonitorinfFieldsClick(sender As GraphicEquipment)
        If Not Internal Then
            ' dlgPassword is reused, so once the correct text has been entered the prompt is
            ' skipped on later clicks.
            If dlgPassword.txtPassword.Text <> "PASSWORD_PLACEHOLDER" Then
                If dlgPassword.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                Else
                    If dlgPassword.txtPassword.Text <> "PASSWORD_PLACEHOLDER" Then
                        MsgBox("Wrong password.", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                End If
            End If
        End If
        ' On any result other than Cancel, both lists are rebuilt from scratch from the dialog's
        ' top-level tree nodes.
        If dlgMonitoringFields.ShowDialog(Me, sender) <> Windows.Forms.DialogResult.Cancel Then
            sender.MonitoringItems.Clear()
            sender.AlarmFields.Clear()
            For Each n As TreeNode In dlgMonitoringFields.trvMonitoringFields.Nodes
                ' Menu variables become SNMP monitoring items. Plot variables are read as Integer
                ' and keep their decimal places, and every other variable type is read as
                ' OctetString with 0 decimal places. Any other tag is cast to TpeNodeTag and
                ' contributes its alarm item, so an unexpected tag type throws here.
                If TypeOf n.Tag Is MenuVariable Then
                    Dim var As MenuVariable = DirectCast(n.Tag, MenuVariable)
                    Dim t As MyClasses.CommunicationProtocols.SnmpManager.Manager.SnmpValueType
                    Dim dp As Integer = 0
                    If var.Type = TextFileVariable.TextFileVariableType.PlotVariable Then
                        t = MyClasses.CommunicationProtocols.SnmpManager.Manager.SnmpValueType.Integer
                        dp = var.ContinuousProperties.DecimalPlaces
                    Else
                        t = MyClasses.CommunicationProtocols.SnmpManager.Manager.SnmpValueType.OctetString
                    End If
                    sender.MonitoringItems.Add(New MonitoringItem(var.OID, t, var.Name, dp, var.Unit))
                Else
                    Dim TpeNode As LoggerPanel.TpeNodeTag = CType(n.Tag, LoggerPanel.TpeNodeTag)
                    sender.AlarmFields.Add(TpeNode.AlarmItem)
                End If
            Next

            ' The equipment's and the site's heights both change with the number of fields, so
            ' both are recalculated.
            sender.ReCalcHeight()
            sender.GraphProperties.ParentSite.ReCalcHeight()
            tsmiSave.Enabled = True
            tsmiSaveAs.Enabled = True
            tsbSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Recursively copies a directory tree, creating destination folders as needed and overwriting
    ''' existing files of the same name.
    ''' </summary>
    Public Sub CopyDirectory(sourceDirPath As String, destinationDirPath As String)
        Dim sourceDir As New DirectoryInfo(sourceDirPath)
        If Not Directory.Exists(destinationDirPath) Then
            Directory.CreateDirectory(destinationDirPath)
        End If
        For Each fi As FileSystemInfo In sourceDir.GetFileSystemInfos()
            Dim destFilePath As String = Path.Combine(destinationDirPath, fi.Name)
            If TypeOf fi Is System.IO.FileInfo Then
                File.Copy(fi.FullName, destFilePath, True)
            Else
                CopyDirectory(fi.FullName, destFilePath)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Starts the e-mail worker with an empty queue and the exit flag cleared. The flag must be
    ''' reset before Start, or the new worker could see a stale exit request.
    ''' </summary>
    Private Sub StartEmailAlertThread()

        If EmailAlertQueue Is Nothing Then
            EmailAlertQueue = New Queue(Of EmailAlertObj)
        End If
        EmailAlertQueue.Clear()
        EmailAlertWorkerExit = False
        EmailAlertThread = New Thread(AddressOf EmailAlertWorker)
        EmailAlertThread.Start()

    End Sub

    ''' <summary>
    ''' Writes the default UPDATE.ini as two "True" lines followed by "08:00", with no trailing
    ''' newline.
    ''' </summary>
    Private Sub CreateDefaultIniFile()
        Dim sw As New StreamWriter(GetAppDataFolder() & "\UPDATE.ini")
        sw.WriteLine("True")
        sw.WriteLine("True")
        sw.Write("08:00")
        sw.Close()
    End Sub

    ''' <summary>
    ''' Stores options as key=value lines joined by CRLF. The final CRLF is trimmed so the file ends
    ''' on the last value.
    ''' </summary>
    Private Sub SaveOptions()
        Dim options As String = ""
        options &= "OfflineAsAlarm=" & DefaultOfflineAsAlarm.ToString & vbCrLf
        options &= "AllowedFailedRequestes=" & DefaultAllowedFailedRequestes & vbCrLf
        options &= "RefreshInterval=" & RefreshInterval & vbCrLf
        options = options.TrimEnd(New Char() {vbLf, vbCr})
        IO.File.WriteAllText(GetAppDataFolder() & "\OPTIONS.ini", options)
    End Sub

    ''' <summary>
    ''' Reads OPTIONS.ini if it exists and applies each recognised key, taking the text after the
    ''' first "=". Unknown lines are ignored. CBool and CInt throw on malformed values. Only the
    ''' offline-alarm and failed-request settings are pushed into dlgMstOptions.
    ''' </summary>
    Private Sub GetOptions()
        Dim OptionsIniFile As String = Nothing
        If File.Exists(GetAppDataFolder() & "\OPTIONS.ini") Then
            OptionsIniFile = GetAppDataFolder() & "\OPTIONS.ini"
        End If
        If Not String.IsNullOrEmpty(OptionsIniFile) Then
            For Each s In File.ReadAllLines(OptionsIniFile)
                If s.StartsWith("OfflineAsAlarm=") Then
                    DefaultOfflineAsAlarm = CBool(s.Split(New Char() {"="c})(1))
                ElseIf s.StartsWith("AllowedFailedRequestes=") Then
                    DefaultAllowedFailedRequestes = CInt(s.Split(New Char() {"="c})(1))
                ElseIf s.StartsWith("RefreshInterval=") Then
                    RefreshInterval = s.Split(New Char() {"="c})(1)
                End If
            Next
            dlgMstOptions.chkOfflineStateAsAlarm.Checked = DefaultOfflineAsAlarm
            dlgMstOptions.nudAllowedFailedRequestes.Value = DefaultAllowedFailedRequestes

        End If
    End Sub

    Private Sub CalcEquipmentCount()
        ' A non-zero Count converts to True, so nothing is recounted when there are no sites.
        If Sites.Count Then
            Dim ec As Integer = 0
            Dim al As Integer = 0
            Dim ok As Integer = 0
            For Each s As Site In Sites
                ec += s.GraphicEquipments.Count
                For Each g As GraphicEquipment In s.GraphicEquipments
                    ' Red counts as alarmed and green as ok. Other LED colours add only to the
                    ' total, so the total can exceed alarmed plus ok.
                    If g.GraphProperties.LedState = LedColor.red Then
                        al += 1
                    ElseIf g.GraphProperties.LedState = LedColor.green Then
                        ok += 1
                    End If
                Next
            Next
            EquipmentCount = ec
            AlarmedCount = al
            OkCount = ok
            ' Only the summary rectangle is repainted.
            Invalidate(SummaryRect)
        End If
    End Sub

    ''' <summary>
    ''' Scrolls pnlProject to bring a site into view with a 6-pixel margin. An axis on which the
    ''' site is neither before the origin nor past LargeChange keeps offset 0.
    ''' </summary>
    Private Sub ScrollProjectPanel(Site As Site)
        Dim dx, dy As Integer
        If Site.Left <= 0 Then
            dx = Site.Left - 6
        ElseIf pnlProject.HorizontalScroll.Visible AndAlso Site.Right >= pnlProject.HorizontalScroll.LargeChange Then
            dx = Site.Right + 6
        End If
        If Site.Top <= 0 Then
            dy = Site.Top - 6
        ElseIf pnlProject.VerticalScroll.Visible AndAlso Site.Bottom >= pnlProject.VerticalScroll.LargeChange Then
            dy = Site.Bottom + 6
        End If
        ' A temporary 1x1 control placed at the target point gives ScrollControlIntoView something
        ' to scroll to. Using disposes it right after the scroll.
        Using c As New Control With {.Parent = pnlProject, .Height = 1, .Width = 1, .Top = dy, .Left = dx}
            pnlProject.ScrollControlIntoView(c)
        End Using
    End Sub

    ''' <summary>
    ''' Lays out one browser entry per site in name order, stacked from y=2 with a 2-pixel gap. Two
    ''' sites with 20-pixel name bars get rectangles at y=2 and y=24. Existing items keep their
    ''' identity and only receive the new rectangle.
    ''' </summary>
    Private Sub CalcSiteBrowserItems()
        Dim l As List(Of String) = Sites.NameList
        l.Sort()
        pnlSiteBrowser.Items.Clear()
        Dim top As Integer = 2
        Dim rect As Rectangle
        Dim width As Integer = SiteWidth
        Dim height As Integer
        For Each n As String In l
            height = Sites(n).SiteNameBarHeight
            rect = New Rectangle(2, top, width, height)
            Dim item As SiteBrowserPanel.SiteBrowserItem = pnlSiteBrowser.Items(n)
            If item Is Nothing Then
                item = New SiteBrowserPanel.SiteBrowserItem(rect, Sites(n))
                pnlSiteBrowser.Items.Add(item)
            Else
                item.Rect = rect
            End If
            top += rect.Height + 2
        Next
        ' The splitter is set to the item width plus 2 pixels on each side, plus the scrollbar
        ' width when the scrollbar is visible.
        SplitContainer1.SplitterDistance = CInt(IIf(pnlSiteBrowser.VScroll.Visible, 2 + width + 2 + pnlSiteBrowser.VScroll.Width, 2 + width + 2))
    End Sub

    ''' <summary>
    ''' Showing the browser hides the side toolstrip and gives pnlProject the whole right panel.
    ''' Hiding it restores the toolstrip and shifts the panel right of it.
    ''' </summary>
    Private Sub ShowSiteBrowser()
        SplitContainer1.Panel1Collapsed = False
        MyToolStrip1.Visible = False
        pnlProject.Left = 0
        pnlProject.Width = SplitContainer1.Panel2.Width
    End Sub

    Private Sub HideSiteBrowser()
        SplitContainer1.Panel1Collapsed = True
        MyToolStrip1.Visible = True
        pnlProject.Left = MyToolStrip1.Right
        pnlProject.Width = SplitContainer1.Panel2.Width - MyToolStrip1.Width
    End Sub

#End Region

End Class
