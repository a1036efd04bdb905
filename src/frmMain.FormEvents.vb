' Handles the main window's events: it paints a status strip, hides to the tray when launched with
' the "manager" argument, asks for confirmation before closing, and passes firmware-package
' download progress to every open manager window. It also creates, opens and saves projects and
' adds equipment to sites. The handlers share the Sites collection, Common.CurrentProjectFilePath
' and the Save menu item's Enabled flag, which serves as the "unsaved changes" marker. Cancelling
' a save dialog leaves that flag on, and the new-project and close handlers read it to decide
' whether to keep going. The scheduler timer starts once a project is opened or gets its first
' mainframe.
Imports MyClasses.MySnmpClasses, MyClasses.CommunicationProtocols.SnmpManager.Manager
Imports EmailUtilities, FormUtilities, MySnmpClasses.Mib, Utility
Imports System.Deployment.Application
Imports MyControls

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Project handling data members ------------------------------------------------------------------------------------------------ Project handling data members
    'Project handling methods ----------------------------------------------------------------------------Project handling methods
    Private Sub frmMain_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ' Running horizontal pen position along the strip; each drawn piece moves it to the right.
        Dim xOffset As Integer = 1
        Dim y As Integer = SummaryRect.Top  'This is retained so that the same variable can be used for all details on the Y axis

        Using text_brush As New SolidBrush(Color.White)
            ' The plural "s" is added only for counts above 1. For example, 3 units on 1 site
            ' gives "3 Units on 1 Site", and zero gives "0 Unit on 0 Site".
            Dim str As String = EquipmentCount & " Unit"
            If EquipmentCount > 1 Then str &= "s"
            str &= " on " & Sites.Count & " Site"
            If Sites.Count > 1 Then str &= "s"

            ' Centres the text vertically in the strip's height; horizontal placement comes from
            ' bounds.X.
            Dim sf As New StringFormat
            sf.LineAlignment = StringAlignment.Center

            Dim bounds As New Rectangle(SummaryRect.X + xOffset, SummaryRect.Y, SummaryRect.Width, SummaryRect.Height)
            e.Graphics.DrawString(str, Font, text_brush, bounds, sf)
            ' The next item starts after the measured text width plus a 6-pixel gap; MeasureString
            ' returns a Single, which is rounded into the Integer.
            xOffset = e.Graphics.MeasureString(str, Font).Width + 6
            bounds.X = xOffset

            ' The alarmed group (icon plus count) is drawn only when the count is non-zero. The
            ' 11x11 icon is centred vertically: for a strip 21 pixels high its top is y + 5.
            If AlarmedCount <> 0 Then
                e.Graphics.DrawImage(My.Resources.red11, New Rectangle(xOffset, y + CInt((SummaryRect.Height - 11) / 2), 11, 11))
                xOffset += 11
                bounds.X = xOffset

                str = AlarmedCount & " Unit"
                If AlarmedCount > 1 Then str &= "s"
                e.Graphics.DrawString(str, Font, text_brush, bounds, sf)
                xOffset += e.Graphics.MeasureString(str, Font).Width + 6
                bounds.X = xOffset
            End If
            ' Same layout as the alarmed group. As the last item, it does not advance the offset
            ' afterwards.
            If OkCount <> 0 Then
                e.Graphics.DrawImage(My.Resources.green11, New Rectangle(xOffset, y + CInt((SummaryRect.Height - 11) / 2), 11, 11))
                xOffset += 11
                bounds.X = xOffset

                str = OkCount & " Unit"
                If OkCount > 1 Then str &= "s"
                e.Graphics.DrawString(str, Font, text_brush, bounds, sf)
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Only when the first argument is exactly "manager" does the window hide and leave the
    ''' taskbar, leaving just the tray icon visible. With no arguments, or any other first argument,
    ''' it stays as shown.
    ''' </summary>
    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If My.Application.CommandLineArgs.Count > 0 Then
            If My.Application.CommandLineArgs(0) = "manager" Then
                NotifyIcon1.Text = "eNMS"
                Me.ShowInTaskbar = False
                Me.Hide()
                NotifyIcon1.Visible = True
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Records the last non-minimized state (normal or maximized); minimizing never overwrites it.
    ''' </summary>
    Private Sub frmMain_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        If (Me.WindowState <> FormWindowState.Minimized) Then PrevWindowState = Me.WindowState
    End Sub
    ''' <summary>
    ''' The checks run in a fixed order: close lock, scheduler, email alert, logger, unsaved
    ''' project. Any refusal sets Cancel and returns before the cleanup loop, so refresh threads and
    ''' sessions are stopped only when the close goes ahead.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' While this flag is set, closing is refused silently with no prompt.
        If bCloseButtonDisable Then
            e.Cancel = True
            Exit Sub
        End If
        If Common.tmrScheduler.Enabled Then
            ' Only Yes continues; No and Cancel both keep the window open. The second button (No)
            ' is the default.
            If MsgBox("Scheduler is active!" & vbNewLine _
                    & "The functionalities of the scheduler are available when the application is running." & vbNewLine _
                    & "Close the application anyway?", vbExclamation + vbYesNoCancel + vbDefaultButton2) <> MsgBoxResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' The visibility of the email alert icon is what tells the code that email alerting is
        ' active.
        If pctEmailAlert.Visible Then
            If MsgBox("Email Alert is enabled." & vbNewLine _
                    & "Close anyway?", vbYesNoCancel + vbInformation) <> MsgBoxResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        If My.Forms.frmLogger.Visible = True Then
            If MsgBox("Logger is active." & vbNewLine _
                    & "Close the application anyway?", vbExclamation + vbYesNoCancel + vbDefaultButton2) <> MsgBoxResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        If Me.tsmiSave.Enabled = True Then
            ' The MsgBoxResult is converted through CInt into a DialogResult; both enumerations
            ' use the same numbers for Yes, No and Cancel, so the comparisons below hold.
            Dim response As DialogResult = CInt(MsgBox("Current project has not been saved." & vbNewLine _
                            & "Do you want to save it?", vbExclamation + vbYesNoCancel))
            If response = DialogResult.Yes Then
                ' With no file path yet, the Save As dialog is used; cancelling it keeps the window
                ' open with the project unsaved. Answering No closes without saving.
                If Common.CurrentProjectFilePath Is Nothing Then
                    ' Save As adopts the chosen file as the current path only when none existed,
                    ' so a path that is still Nothing afterwards means the dialog was cancelled.
                    tsmiSaveAs_Click(Me, Nothing)
                    If Common.CurrentProjectFilePath Is Nothing Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' The Save As handler does not clear the Save buttons itself, so they are
                    ' cleared here to mark the project saved.
                    tsmiSave.Enabled = False
                    tsbSave.Enabled = False
                Else
                    ' With a known path the project is written in place without a dialog.
                    SaveProject(Common.CurrentProjectFilePath)
                End If
            ElseIf response = DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' Cleanup for every equipment item on every site: its refresh thread is stopped.
        ' Mainframes also have their primary Telnet session disconnected, with errors ignored, and
        ' their manager window closed.
        For Each Site As Site In Sites
            For Each mgmt As GraphicEquipment In Site.GraphicEquipments
                mgmt.StopRefreshThread()
                If TypeOf mgmt Is GraphicMainframe Then
                    Dim gmfr As GraphicMainframe = mgmt
                    If gmfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
                        Try
                            gmfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                        Catch ex As Exception

                        End Try
                    End If
                    Dim ManagerForm As frmManager = gmfr.ChildManager
                    If Not ManagerForm Is Nothing Then ManagerForm.Close()
                End If
            Next
        Next
        ' Tells the email alert worker to finish; set last, after all units have stopped
        ' refreshing.
        EmailAlertWorkerExit = True
    End Sub
    ''' <summary>
    ''' A progress value of 0 is reported as the connection phase; any other value is shown as a
    ''' percentage, for example 40 gives "Downloading data (40%)". DoEvents lets the label repaint
    ''' during the download. Errors from a manager panel are swallowed, so one failing window does
    ''' not stop the others from updating.
    ''' </summary>
    Private Sub CompiledPackageDownloader_DownloadingStateChanged(ProgressPercentage As Integer) Handles CompiledPackageDownloader.DownloadingStateChanged
        Dim sMessage As String
        If ProgressPercentage = 0 Then
            sMessage = "Connecting to server"
        Else
            sMessage = "Downloading data (" & ProgressPercentage & "%)"
        End If
        lblUpdatePkgDownload.Text = sMessage
        Application.DoEvents()
        For Each ManagerForm As frmManager In ManagerForms
            If Not ManagerForm.FirmwareManagerPanel Is Nothing Then
                Try
                    ManagerForm.FirmwareManagerPanel.SetMessage(sMessage, "")
                Catch ex As Exception
                End Try
            End If
        Next

    End Sub
    ''' <summary>
    ''' The package date is shown only when a folder path came back and the primary error message is
    ''' empty. It is formatted dd/MM/yyyy and indented by five spaces.
    ''' </summary>
    Private Sub CompiledPackageDownloader_Done(PackageFolderPath As String, CreationDate As Date) Handles CompiledPackageDownloader.Done
        lblUpdatePkgDownload.Visible = False
        Application.DoEvents()
        If PackageFolderPath IsNot Nothing Then
            If CompiledPackageDownloader.PrimaryErrorMessage.Length = 0 Then
                lblUpdatePkgDate.Text = StrDup(5, " ") & Format(CreationDate, "dd/MM/yyyy")
                lblUpdatePkgDate.Visible = True
            End If
        End If
        ' Every open firmware panel is refreshed. When the download reported an error, both the
        ' primary and secondary messages are then pushed to it.
        For Each ManagerForm As frmManager In ManagerForms
            If Not ManagerForm.FirmwareManagerPanel Is Nothing Then
                Try
                    ManagerForm.FirmwareManagerPanel.SetPanel()
                Catch ex As Exception

                End Try
                If CompiledPackageDownloader.PrimaryErrorMessage.Length <> 0 Then ManagerForm.FirmwareManagerPanel.SetMessage(CompiledPackageDownloader.PrimaryErrorMessage, CompiledPackageDownloader.SecondaryErrorMessage)
            End If
        Next
    End Sub
    Private Sub tsmiNewProject_Click(sender As Object, e As EventArgs) Handles tsmiNewProject.Click, tsbNewProject.Click
        If tsmiSave.Enabled Then
            ' The Save item's Enabled state serves as the unsaved-changes flag. Cancel aborts; Yes
            ' runs the Save handler through PerformClick.
            Dim response As DialogResult = CMessageBox.Show("Current project has not been saved." & vbNewLine & "Do you want to save it?", "eNMS", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
            If response = DialogResult.Cancel Then Exit Sub
            If response = DialogResult.Yes Then tsmiSave.PerformClick()
            ' Save still on: its dialog was cancelled, so the unsaved project is kept.
            If response = DialogResult.Yes AndAlso tsmiSave.Enabled Then Exit Sub
        End If
        ' A project that already has a file path is written back before it is discarded, unless
        ' the user chose not to save its changes (Save still on).
        If Common.CurrentProjectFilePath IsNot Nothing AndAlso Not tsmiSave.Enabled Then SaveProject(Common.CurrentProjectFilePath)
        ' Clearing the path means the next Save asks for a file, and the title shows the project
        ' as unsaved.
        Common.CurrentProjectFilePath = Nothing
        Me.Text = "eNMS - Unsaved Project"
        ' Clearing Sites empties the project; the panel repaint then shows the empty layout, and
        ' the add-equipment buttons are enabled again.
        Sites.Clear()

        pnlProject.Invalidate()
        tsbNewMfr.Enabled = True
        tsmiNewMainframe.Enabled = True
        tsbNewThirdPartsEquipment.Enabled = True
        tsmiNewThirdPartsEquipment.Enabled = True
    End Sub
    'Project handling methods ----------------------------------------------------------------------------------------------Project handling methods
    'Project managing methods ------------------------------------------------------------------------------------------------ Project managing methods
    Private Sub tsbClimChamber_Click(sender As Object, e As EventArgs) Handles tsbClimChamber.Click
        ' Chooses the lowest number n from 1 to 255 that no site named "SITE n" already uses. For
        ' example, with sites "SITE 1", "SITE 3" and "LAB", numbers 1 and 3 are marked and 2 is
        ' chosen. An empty list gives 1; if all 255 are taken, the value stays 0.
        Dim iInsertionIndex As Byte
        If Sites.Count = 0 Then
            iInsertionIndex = 1
        Else
            Dim iSiteIndex(255) As Boolean
            Dim iSqncNum As Integer
            For i As Byte = 0 To Sites.Count - 1
                If Sites(i).SiteName.StartsWith("SITE ") And Sites(i).SiteName.Length > 5 Then
                    ' TryParse writes 0 when parsing fails, so names like "SITE A" mark nothing;
                    ' iSqncNum never carries over a value from a previous site.
                    Integer.TryParse(Sites(i).SiteName.Substring(5, Sites(i).SiteName.Length - 5), iSqncNum)
                    If iSqncNum <> 0 Then
                        iSiteIndex(iSqncNum) = True  'Only for the site in the form: "SITE XXX" extract the number and put it to the correct index inside the array
                    End If
                End If
            Next
            For i As Byte = 1 To 255
                If iSiteIndex(i) = False Then
                    iInsertionIndex = i
                    Exit For
                End If
            Next
        End If
        Dim tpeq As ThirdPartsAlarmField
        ' The new site is appended, so Sites.Count - 1 addresses it; it is then renamed, so it
        ' does not take a "SITE n" slot in later searches.
        Sites.Add(iInsertionIndex, SiteWidth)
        Sites(Sites.Count - 1).SiteName = "CAMERE CLIMATICHE"
        'Add the graphic Climatic chamber
        tpeq = New ThirdPartsAlarmField("1.3.6.1.4.1.19222.100.1", ThirdPartsAlarmFieldType.OctetString)
        ' Alarm condition for the OctetString field; the single field object is shared by both
        ' units added below.
        tpeq.OctetStringAlarmConditions.Add("50")
        Dim f As New SnmpSecurityFields
        f.ReadCommunity = "public"
        ' Both units use SNMPv1/v2 with the read community set in f. The same f and tpeq objects
        ' are passed to each unit rather than separate copies.
        Dim ClimChamber As New GraphicThirdPartsEquipment(Sites(Sites.Count - 1), New NetAddress("192.168.1.90"), 0, SnmpVersion.SNMPv1_v2, f, New ThirdPartsAlarmField() {tpeq}, True, 3, False)
        ClimChamber.GraphProperties.Label = "Heraeus"
        AddGraphicEquipmentHandlers(ClimChamber)
        Sites(Sites.Count - 1).GraphicEquipments.Add(ClimChamber)

        ClimChamber = New GraphicThirdPartsEquipment(Sites(Sites.Count - 1), New NetAddress("192.168.1.91"), 0, SnmpVersion.SNMPv1_v2, f, New ThirdPartsAlarmField() {tpeq}, True, 3, False)
        ClimChamber.GraphProperties.Label = "Tenney"
        AddGraphicEquipmentHandlers(ClimChamber)
        Sites(Sites.Count - 1).GraphicEquipments.Add(ClimChamber)
    End Sub
    'Project managing methods ----------------------------------------------------------------------------------------------Project managing methods
    'Project settings methods -----------------------------------------------------------------------------------------------Project settings methods
    Private Sub tsmiOpen_Click(sender As Object, e As EventArgs) Handles tsmiOpen.Click, tsbOpen.Click
        ' The prompt offers only Yes and No, so the open cannot be cancelled here. With no file
        ' path yet, saving goes through the Save handler, which asks for a file.
        If Me.tsmiSave.Enabled = True Then
            If MsgBox("Current project has not been saved." & vbNewLine _
                            & "Do you want to save it?", vbYesNo + vbQuestion) = MsgBoxResult.Yes Then
                If Not String.IsNullOrEmpty(Common.CurrentProjectFilePath) Then
                    SaveProject(Common.CurrentProjectFilePath)
                Else
                    tsmiSave_Click(Nothing, EventArgs.Empty)
                End If
            End If
        End If
        If ofdProject.ShowDialog() <> DialogResult.Cancel Then
            ' The scheduler is stopped and Sites cleared before loading. If OpenProject fails, the
            ' window is left with an empty project and the timer stopped.
            tmrScheduler.Stop()
            Sites.Clear()
            If OpenProject(ofdProject.FileName) Then
                Common.CurrentProjectFilePath = ofdProject.FileName
                ' One scheduler tick runs immediately, so scheduled work does not wait a full
                ' interval; then the timer and the project scheduler start.
                tmrScheduler_Tick(Me, Nothing)
                tmrScheduler.Start()
                Common.StartProjectScheduler()
                tsmiCloseProject.Enabled = True
                ' Project security and options are enabled only when _ReadOnly is false.
                tsmiProjectSecurity.Enabled = Not _ReadOnly
                tsbProjectSecurity.Enabled = Not _ReadOnly
                tsmiOptions.Enabled = Not _ReadOnly
                tsmiSaveAs.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Without a current path a Save dialog is shown. The window title is the file name without its
    ''' last four characters, so "Lab1.abc" gives "Lab1".
    ''' </summary>
    Private Sub tsmiSave_Click(sender As Object, e As EventArgs) Handles tsmiSave.Click, tsbSave.Click
        If Common.CurrentProjectFilePath Is Nothing Then
            sfdProject.Title = "Save ..."
            If sfdProject.ShowDialog() = Windows.Forms.DialogResult.OK Then
                SaveProject(sfdProject.FileName)
                Dim tmpFile As New IO.FileInfo(sfdProject.FileName)
                Me.Text = "eNMS - " & tmpFile.Name.Substring(0, tmpFile.Name.Length - 4)
                Common.CurrentProjectFilePath = sfdProject.FileName
                tsmiScheduler.Enabled = Not _ReadOnly
                tsmiEmailAlert.Enabled = Not _ReadOnly
                tsmiAcousticAlert.Enabled = Not _ReadOnly
            Else
                ' A cancelled dialog saved nothing: Save stays on.
                Exit Sub
            End If
        Else
            SaveProject(Common.CurrentProjectFilePath)
        End If
        ' Turning Save off marks the project as saved; the close and new-project handlers rely on
        ' this.
        tsmiSave.Enabled = False
        tsbSave.Enabled = False
        tsmiProjectSecurity.Enabled = Not _ReadOnly
        tsmiOptions.Enabled = True
        tsmiCloseProject.Enabled = True
    End Sub
    ''' <summary>
    ''' The project is always written to the chosen file. The file becomes the current path only
    ''' when none existed, and only then is the path written to last.svd in the application data
    ''' folder. Otherwise the project stays bound to its earlier file.
    ''' </summary>
    Private Sub tsmiSaveAs_Click(sender As Object, e As EventArgs) Handles tsmiSaveAs.Click
        sfdProject.Title = "Save As ..."
        If sfdProject.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SaveProject(sfdProject.FileName)
            If String.IsNullOrEmpty(Common.CurrentProjectFilePath) Then
                Dim tmpFile As New IO.FileInfo(sfdProject.FileName)
                Me.Text = "eNMS - " & tmpFile.Name.Substring(0, tmpFile.Name.Length - 4)
                Common.CurrentProjectFilePath = sfdProject.FileName
                IO.File.WriteAllText(Common.GetAppDataFolder() & "\last.svd", Common.CurrentProjectFilePath)
                tsmiCloseProject.Enabled = True
                tsmiOptions.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Both change tests are computed before the new values are stored, because they compare
    ''' against the old settings. CDec matches the Decimal Value of the numeric control.
    ''' </summary>
    Private Sub tsmiMstOptions_Click(sender As Object, e As EventArgs) Handles tsmiMstOptions.Click
        If dlgMstOptions.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Dim FailedRequestesChanged As Boolean = CDec(Common.DefaultAllowedFailedRequestes) <> dlgMstOptions.nudAllowedFailedRequestes.Value
            Dim bRefreshIntervalChanged As Boolean = Common.RefreshInterval <> dlgMstOptions.nudRefreshInterval.Value
            Common.DefaultOfflineAsAlarm = dlgMstOptions.chkOfflineStateAsAlarm.Checked
            Common.DefaultAllowedFailedRequestes = dlgMstOptions.nudAllowedFailedRequestes.Value
            Common.RefreshInterval = dlgMstOptions.nudRefreshInterval.Value

            ' If the user agrees, the new failed-request limit is pushed to existing equipment,
            ' and the project is marked unsaved because its units changed.
            If FailedRequestesChanged Then
                If MsgBox("Default number of failed requestes before consider the unit as offline has changed." & vbNewLine & "Change that parameter with new value for all the equipments in the current project?", vbYesNo + vbQuestion) = MsgBoxResult.Yes Then
                    For Each Site As Site In Sites
                        ' Every equipment in each site, third-party units too, takes the new
                        ' count.
                        For Each mfr As GraphicEquipment In Site.GraphicEquipments
                            mfr.AllowedSnmpFault = Common.DefaultAllowedFailedRequestes

                        Next
                    Next
                    tsbSave.Enabled = True
                    tsmiSave.Enabled = True
                End If
            End If
            ' A new refresh interval is applied to the menu timer of every open manager window.
            ' SaveOptions runs whenever the dialog was not cancelled.
            If bRefreshIntervalChanged Then
                For Each ManagerForm As frmManager In ManagerForms
                    ManagerForm.tmrMenu.Interval = Common.RefreshInterval
                Next
            End If
            SaveOptions()
        End If
    End Sub
    'Project settings methods -----------------------------------------------------------------------------------------------Project settings methods
    'Help methods -------------------------------------------------------------------------------------------------------------Help methods
    Private Sub tsmiHelp_Click(sender As Object, e As EventArgs) Handles tsmiHelp.Click
        Try
            ' The help file is expected beside the executable; a failure to open it is shown to
            ' the user in a message box.
            Process.Start(Application.StartupPath & "\6243.pdf")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Private Sub tsmiRevisionHistory_Click(sender As Object, e As EventArgs) Handles tsmiRevisionHistory.Click
        RevisionHistory.ShowDialog()
    End Sub
    Private Sub tsmiAbout_Click(sender As Object, e As EventArgs) Handles tsmiAbout.Click
        AboutBox.ShowDialog()
    End Sub
    'Help methods --------------------------------------------------------------------------------------------------------------Help methods
    'Mainframe management methods (new mainframe) --------------------------------------------------------------------------------Mainframe management methods (new mainframe)
    Private Sub tsmiNewMainframe_Click(sender As Object, e As EventArgs) Handles tsmiNewMainframe.Click, tsbNewMfr.Click
        ' The dialog is preset with the default offline-as-alarm setting and failed-request limit.
        ' With no sites, the unit goes into a new site 1 at index 0. Otherwise the first free
        ' "SITE n" number is found the same way as for climatic chambers.
        dlgNewMainframe.chkOfflineAsAlarm.Checked = Common.DefaultOfflineAsAlarm
        dlgNewMainframe.nudAllowedFailedRequestes.Value = Common.DefaultAllowedFailedRequestes
        Dim iInsertionIndex As Byte
        If Sites.Count = 0 Then
            iInsertionIndex = 1
            If Not dlgNewMainframe.ShowDialog(False) = Windows.Forms.DialogResult.Cancel Then
                Sites.Add(iInsertionIndex, SiteWidth)
                Dim iUnitIndex As Byte = 0
                Dim IP As New NetAddress(dlgNewMainframe.txtIP.Text)
                ' The port values are passed as text from the dialog; the constructor takes them
                ' in this order: EMP, SSH, FTP control, FTP data, Telnet, SNMP.
                Dim TempMainFrame As New GraphicMainframe(Sites(iUnitIndex), IP, dlgNewMainframe.ntbEmpPort.Text, dlgNewMainframe.ntbSshPort.Text, dlgNewMainframe.txtFtpControlPort.Text, dlgNewMainframe.txtFtpDataPort.Text, dlgNewMainframe.txtTelnetPort.Text, dlgNewMainframe.txtSnmpPort.Text, dlgNewMainframe.chkOfflineAsAlarm.Checked, dlgNewMainframe.nudAllowedFailedRequestes.Value, False)
                AddGraphicEquipmentHandlers(TempMainFrame)
                AddGraphicMainframeHandlers(TempMainFrame)
                Sites(iUnitIndex).GraphicEquipments.Add(TempMainFrame)
                ' The scheduler timer starts once the project has its first unit, and the Save
                ' buttons mark the project as unsaved.
                tmrScheduler.Start()
                tsmiSave.Enabled = True
                tsmiSaveAs.Enabled = True
                tsbSave.Enabled = True
                tsmiProjectSecurity.Enabled = Not _ReadOnly
                tsbProjectSecurity.Enabled = Not _ReadOnly
                tsmiOptions.Enabled = Not _ReadOnly
            End If
        Else
            Dim iSiteIndex(255) As Boolean
            Dim iSqncNum As Integer
            For i As Byte = 0 To Sites.Count - 1
                If Sites(i).SiteName.StartsWith("SITE ") And Sites(i).SiteName.Length > 5 Then
                    Integer.TryParse(Sites(i).SiteName.Substring(5, Sites(i).SiteName.Length - 5), iSqncNum)
                    If iSqncNum <> 0 Then
                        iSiteIndex(iSqncNum) = True  'Only for the site in the form: "SITE XXX" extract the number and put it to the correct index inside the array
                    End If
                End If
            Next
            For i As Byte = 1 To 255
                If iSiteIndex(i) = False Then
                    iInsertionIndex = i
                    Exit For
                End If
            Next
            Dim TempMainFrame As GraphicMainframe
            Dim iUnitIndex As Byte
            If Not dlgNewMainframe.ShowDialog(False) = Windows.Forms.DialogResult.Cancel Then

                ' When a new site is requested, the constructor gets the site found by the name
                ' "SITE n", while the unit is added to the last site in the list. Both refer to
                ' the new site only while Sites.Add appends it and names it that way.
                If dlgNewMainframe.chkNewSite.Checked = True Then
                    Sites.Add(iInsertionIndex, SiteWidth)
                    TempMainFrame = New GraphicMainframe(Sites(Sites.GetIndexOf("SITE " & iInsertionIndex)), New NetAddress(dlgNewMainframe.txtIP.Text), dlgNewMainframe.ntbEmpPort.Text, dlgNewMainframe.ntbSshPort.Text, dlgNewMainframe.txtFtpControlPort.Text, dlgNewMainframe.txtFtpDataPort.Text, dlgNewMainframe.txtTelnetPort.Text, dlgNewMainframe.txtSnmpPort.Text, dlgNewMainframe.chkOfflineAsAlarm.Checked, dlgNewMainframe.nudAllowedFailedRequestes.Value, False)
                    AddGraphicEquipmentHandlers(TempMainFrame)
                    AddGraphicMainframeHandlers(TempMainFrame)
                    Sites(Sites.Count - 1).GraphicEquipments.Add(TempMainFrame)
                Else  'equipments are located on existing site
                    ' The unit goes into the existing site whose name matches the text chosen in
                    ' the combo box.
                    iUnitIndex = Sites.GetIndexOf(dlgNewMainframe.cmbLocSite.Text)
                    TempMainFrame = New GraphicMainframe(Sites(iUnitIndex), New NetAddress(dlgNewMainframe.txtIP.Text), dlgNewMainframe.ntbEmpPort.Text, dlgNewMainframe.ntbSshPort.Text, dlgNewMainframe.txtFtpControlPort.Text, dlgNewMainframe.txtFtpDataPort.Text, dlgNewMainframe.txtTelnetPort.Text, dlgNewMainframe.txtSnmpPort.Text, dlgNewMainframe.chkOfflineAsAlarm.Checked, dlgNewMainframe.nudAllowedFailedRequestes.Value, False)
                    AddGraphicEquipmentHandlers(TempMainFrame)
                    AddGraphicMainframeHandlers(TempMainFrame)
                    Sites(iUnitIndex).GraphicEquipments.Add(TempMainFrame)
                End If
                tsmiSave.Enabled = True
                tsmiSaveAs.Enabled = True
                tsbSave.Enabled = True
                tsmiProjectSecurity.Enabled = Not _ReadOnly
                tsbProjectSecurity.Enabled = Not _ReadOnly
                tsmiOptions.Enabled = Not _ReadOnly
                tmrScheduler.Start()
            End If
        End If
        ' The panel is repainted in every case, including when the dialog was cancelled.
        pnlProject.Invalidate()
    End Sub

End Class
