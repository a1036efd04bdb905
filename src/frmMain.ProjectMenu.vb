' Runs the main form's Project menu and toolbar commands and the mouse handling on the project
' panel. New third-party SNMP equipment is built from a dialog and attached to a new or existing
' site, its handlers are wired, and Save is enabled. The Scheduler, Email Alert and Acoustic Alert
' commands first need a saved project file. The email and acoustic dialogs are filled from form
' fields, and their ApplyClick events copy the values back and call SaveProject. The mouse
' handlers share MouseLocation, MouseOverConnectionIndex and the connecting flag, and timers delay
' link redrawing and open or close the remove-connection menu.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Net.Mail
Imports System.Security.Authentication
Imports MyClasses.CommunicationProtocols
Imports ZedGraph
Imports Core = MyClasses.CommunicationProtocols.Snmp.Core
Imports Manager = MyClasses.CommunicationProtocols.SnmpManager.Manager
Imports Utilities = MyClasses.CommunicationProtocols.Snmp.Utilities
Imports System.Runtime.InteropServices

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Nethood"
#End Region

#Region "Read Only"
#End Region

#Region "Email Alert"

#End Region

#Region "Acuustic Alert"
#End Region

#Region "Project"
    Private Sub tsbNewThirdPartsEquipment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiNewThirdPartsEquipment.Click, tsbNewThirdPartsEquipment.Click
        ' An unset image index (-1) falls back to the first image, so the constructor below never
        ' gets -1 from a freshly opened dialog.
        If dlgNewThirdPartsEquipment.dudImageIndex.SelectedIndex = -1 Then
            dlgNewThirdPartsEquipment.dudImageIndex.SelectedIndex = 0
        End If
        ' The offline-as-alarm and failed-request limits are reset to the project defaults each
        ' time, not kept from the dialog's previous use.
        dlgNewThirdPartsEquipment.chkOfflineAsAlarm.Checked = DefaultOfflineAsAlarm
        dlgNewThirdPartsEquipment.nudAllowedFailedRequestes.Value = DefaultAllowedFailedRequestes

        dlgNewThirdPartsEquipment.Text = "New Third Parts Equipment"

        ' With no sites yet, there is no site list to offer. Site 1 is created, and the equipment
        ' goes into Sites(0), the only site.
        If Sites.Count = 0 Then
            Dim Index As Byte = 1
            If dlgNewThirdPartsEquipment.ShowDialog(False) = DialogResult.OK Then
                ' The site is added only after OK, so a cancelled dialog leaves the project empty.
                Sites.Add(Index, SiteWidth)
                Dim SiteIndex As Byte = 0

                Dim ApplianceAddress As New NetAddress(dlgNewThirdPartsEquipment.txtIpAddress.Text)
                Dim ApplianceSnmpVersion As Manager.SnmpVersion

                ' The combo order maps to SNMP versions: 0 is v1, 1 is v2c and 2 is v3. Any other
                ' index leaves the variable at its default enum value.
                Select Case dlgNewThirdPartsEquipment.cmbSnmpVersion.SelectedIndex
                    Case 0
                        ApplianceSnmpVersion = Manager.SnmpVersion.Version1
                    Case 1
                        ApplianceSnmpVersion = Manager.SnmpVersion.Version2c
                    Case 2
                        ApplianceSnmpVersion = Manager.SnmpVersion.Version3
                End Select

                Dim GThirdPartsEquipment As New GraphicThirdPartsEquipment(Sites(SiteIndex), ApplianceAddress, dlgNewThirdPartsEquipment.dudImageIndex.SelectedIndex, ApplianceSnmpVersion, dlgNewThirdPartsEquipment.SnmpSecFields, dlgNewThirdPartsEquipment.AlarmFields.ToArray, dlgNewThirdPartsEquipment.chkOfflineAsAlarm.Checked, _
                                                                               CInt(dlgNewThirdPartsEquipment.nudAllowedFailedRequestes.Value), False)

                GThirdPartsEquipment.Equipment.SnmpPort = CInt(dlgNewThirdPartsEquipment.ntbSnmpPort.Text)
                GThirdPartsEquipment.ManagingApplicationPath = IIf(dlgNewThirdPartsEquipment.chkUseDefaultWebBrowser.Checked, Nothing, dlgNewThirdPartsEquipment.txtApplicationPath.Text)
                ' IIf treats a nonzero TextLength as True. An empty parameters box stores Nothing
                ' rather than an empty string, and both IIf branches are evaluated either way.
                GThirdPartsEquipment.ManagingApplicationArguments = IIf(dlgNewThirdPartsEquipment.txtParameters.TextLength, dlgNewThirdPartsEquipment.txtParameters.Text, Nothing)
                ' Both handler sets are attached before the equipment joins the site's list, so it
                ' raises events to the form from the start.
                AddGraphicEquipmentHandlers(GThirdPartsEquipment)
                AddGraphicThirdPartsEqipmentHandlers(GThirdPartsEquipment)
                Sites(SiteIndex).GraphicEquipments.Add(GThirdPartsEquipment)
                ' Adding equipment marks the project as changed. Security and Options are enabled
                ' only when the project is not read-only, but Save is enabled regardless.
                tsmiSave.Enabled = True
                tsmiSaveAs.Enabled = True
                tsbSave.Enabled = True

                tsmiProjectSecurity.Enabled = Not _ReadOnly
                tsbProjectSecurity.Enabled = Not _ReadOnly
                tsmiOptions.Enabled = Not _ReadOnly

            End If
        Else
#Region "Populate Site Names"
            ' The location combo is rebuilt from the current sites each time, so removed or
            ' renamed sites do not linger from an earlier use.
            dlgNewThirdPartsEquipment.cmbLocSite.Items.Clear()
            For Each Site As Site In Sites
                dlgNewThirdPartsEquipment.cmbLocSite.Items.Add(Site.SiteName)
            Next
#End Region

#Region "Retrieve New Index"
            ' Each slot in IndexList marks a number already used by a site named "SITE n". The
            ' first free number from 1 up becomes the new site's index. For example, sites "SITE
            ' 1" and "SITE 3" mark slots 1 and 3, so Index is 2.
            Dim IndexList(255) As Boolean
            For i As Byte = 0 To Sites.Count - 1
                If Sites(i).SiteName.StartsWith("SITE ") And Sites(i).SiteName.Length > 5 Then
                    Dim temp As Integer
                    ' A name whose suffix does not parse leaves temp at 0. The Nothing test then
                    ' treats it like "SITE 0" and marks no slot.
                    Integer.TryParse(Sites(i).SiteName.Substring(5, Sites(i).SiteName.Length - 5), temp)
                    If temp <> Nothing Then
                        IndexList(temp) = True
                    End If
                End If
            Next

            Dim Index As Byte
            ' If every number from 1 to 255 is marked, no assignment happens and Index keeps its
            ' default of 0.
            For i As Byte = 1 To 255
                If IndexList(i) = False Then
                    Index = i
                    Exit For
                End If
            Next
#End Region

            If dlgNewThirdPartsEquipment.ShowDialog(True) = DialogResult.OK Then
                Dim SnmpVersion As MyClasses.CommunicationProtocols.SnmpManager.Manager.SnmpVersion
                Select Case dlgNewThirdPartsEquipment.cmbSnmpVersion.SelectedIndex
                    Case 0
                        SnmpVersion = MyClasses.CommunicationProtocols.SnmpManager.Manager.SnmpVersion.Version1
                    Case 1
                        SnmpVersion = MyClasses.CommunicationProtocols.SnmpManager.Manager.SnmpVersion.Version2c
                    Case 2
                        SnmpVersion = MyClasses.CommunicationProtocols.SnmpManager.Manager.SnmpVersion.Version3
                End Select

                Dim GThirdPartsEquipment As GraphicThirdPartsEquipment
                ' For a new site, the equipment's site is found by the name "SITE " & Index, which
                ' relies on Sites.Add naming the site that way.
                If dlgNewThirdPartsEquipment.chkNewSite.Checked = True Then
                    Sites.Add(Index, SiteWidth)
                    GThirdPartsEquipment = New GraphicThirdPartsEquipment(Sites(Sites.GetIndexOf("SITE " & Index)), New NetAddress(dlgNewThirdPartsEquipment.txtIpAddress.Text), _
                                               dlgNewThirdPartsEquipment.dudImageIndex.SelectedIndex, SnmpVersion, dlgNewThirdPartsEquipment.SnmpSecFields, dlgNewThirdPartsEquipment.AlarmFields.ToArray, dlgNewThirdPartsEquipment.chkOfflineAsAlarm.Checked, _
                                               dlgNewThirdPartsEquipment.nudAllowedFailedRequestes.Value, False)

                    ' The equipment is added to the last site in the list, which the code takes to
                    ' be the site just created.
                    Sites(Sites.Count - 1).GraphicEquipments.Add(GThirdPartsEquipment)
                Else
                    ' An existing site is found by the name chosen in the combo box, so site names
                    ' must be unique for this lookup to find the right one.
                    Dim SiteIndex As Byte = Sites.GetIndexOf(dlgNewThirdPartsEquipment.cmbLocSite.Text)
                    GThirdPartsEquipment = New GraphicThirdPartsEquipment(Sites(SiteIndex), _
                                               New NetAddress(dlgNewThirdPartsEquipment.txtIpAddress.Text), _
                                               dlgNewThirdPartsEquipment.dudImageIndex.SelectedIndex, SnmpVersion, _
                                               dlgNewThirdPartsEquipment.SnmpSecFields, dlgNewThirdPartsEquipment.AlarmFields.ToArray, _
                                                 dlgNewThirdPartsEquipment.chkOfflineAsAlarm.Checked, dlgNewThirdPartsEquipment.nudAllowedFailedRequestes.Value, False)

                    Sites(SiteIndex).GraphicEquipments.Add(GThirdPartsEquipment)
                End If
                ' This branch repeats the post-creation setup of the first branch: port, managing
                ' application, handlers and Save state.
                GThirdPartsEquipment.Equipment.SnmpPort = CInt(dlgNewThirdPartsEquipment.ntbSnmpPort.Text)
                GThirdPartsEquipment.ManagingApplicationPath = IIf(dlgNewThirdPartsEquipment.chkUseDefaultWebBrowser.Checked, Nothing, dlgNewThirdPartsEquipment.txtApplicationPath.Text)
                GThirdPartsEquipment.ManagingApplicationArguments = IIf(dlgNewThirdPartsEquipment.txtParameters.TextLength, dlgNewThirdPartsEquipment.txtParameters.Text, Nothing)
                AddGraphicEquipmentHandlers(GThirdPartsEquipment)
                AddGraphicThirdPartsEqipmentHandlers(GThirdPartsEquipment)
                tsmiSave.Enabled = True
                tsmiSaveAs.Enabled = True
                tsbSave.Enabled = True

                tsmiProjectSecurity.Enabled = Not _ReadOnly
                tsbProjectSecurity.Enabled = Not _ReadOnly
                tsmiOptions.Enabled = Not _ReadOnly

            End If
        End If
        pnlProject.Invalidate()
    End Sub
    Private Sub tsmiAcousticWarn_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Private Sub tsbProjectSecurity_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiProjectSecurity.Click, tsbProjectSecurity.Click
        ' An existing password is shown in both boxes, which the dialog presumably compares.
        ' Without one, Save is triggered first so the project has a file for the password to go
        ' into.
        If Not ProjectPassword Is Nothing AndAlso ProjectPassword.Length <> 0 Then
            dlgProjectSecurity.txtPassword1.Text = ProjectPassword
            dlgProjectSecurity.txtPassword2.Text = ProjectPassword
        Else
            tsmiSave.PerformClick()
        End If
        ' With no project file (a cancelled Save dialog), there is nowhere to write the password.
        If CurrentProjectFilePath Is Nothing Then Exit Sub

        ' Any result other than Cancel stores the first box's text and saves at once. Save is then
        ' disabled because the file on disk now matches.
        If dlgProjectSecurity.ShowDialog() <> DialogResult.Cancel Then
            ProjectPassword = dlgProjectSecurity.txtPassword1.Text
            SaveProject(CurrentProjectFilePath)
            tsmiSave.Enabled = False
            tsbSave.Enabled = False
        End If
    End Sub

    Private Sub tsmiScheduler_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiScheduler.Click
        Dim GMainframeFound As Boolean

        ' The search looks for any GraphicMainframe that is online. The GoTo leaves both loops as
        ' soon as one is found.
        If Me.Sites.Count > 0 Then
            For SiteIndex As Byte = 0 To Me.Sites.Count - 1
                If Me.Sites(SiteIndex).GraphicEquipments.Count > 0 Then
                    For GenericEquipmentIndex As Byte = 0 To Me.Sites(SiteIndex).GraphicEquipments.Count - 1
                        If TypeOf Me.Sites(SiteIndex).GraphicEquipments(GenericEquipmentIndex) Is GraphicMainframe Then
                            If Me.Sites(SiteIndex).GraphicEquipments(GenericEquipmentIndex).GraphProperties.IsOnline = True Then
                                GMainframeFound = True
                                GoTo VerifyGMainframe
                            End If
                        End If
                    Next
                End If
            Next
        End If
VerifyGMainframe:
        ' The scheduler is refused when no online mainframe exists anywhere in the project.
        If GMainframeFound = False Then
            MsgBox("The Scheduler is available if your project" & vbNewLine & "contains at least one on-line Mainframe", vbInformation)
            Exit Sub
        End If

        ' An unsaved project triggers Save. If the Save dialog is cancelled, the path stays
        ' Nothing and the command stops.
        If String.IsNullOrEmpty(CurrentProjectFilePath) Then
            MsgBox("The scheduler functionality is not available on ""Unsaved Project""." & vbNewLine & "Please save your project.", vbInformation)
            tsmiSave.PerformClick()
            If CurrentProjectFilePath Is Nothing Then Exit Sub
        End If

        ' The scheduler form is centred over the main form by offsetting Me.Location by half the
        ' size difference in each direction.
        frmScheduler.Location = Me.Location + New Point((Me.Width - frmScheduler.Width) / 2, (Me.Height - frmScheduler.Height) / 2)

        Try
            ' SiteList is rebuilt to hold each site that has at least one online mainframe. The
            ' GoTo NextSite jump adds every such site only once, however many online mainframes it
            ' has.
            frmScheduler.SiteList.Clear()
            For Each Site As Site In Sites
                For Each GMainframe As GraphicEquipment In Site.GraphicEquipments
                    If TypeOf GMainframe Is GraphicMainframe Then
                        If GMainframe.GraphProperties.IsOnline = True Then
                            frmScheduler.SiteList.Add(Site.SiteName)
                            GoTo NextSite
                        End If
                    End If
                Next
NextSite:
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

        ' Show is modeless, so the main form stays usable while the scheduler is open.
        frmScheduler.Show()
    End Sub

    Private Sub tsmiEmailAlert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiEmailAlert.Click
        If String.IsNullOrEmpty(CurrentProjectFilePath) Then
            MsgBox("The Email Alert functionality is not available on ""Unsaved Project""." & vbNewLine & "Please save your project.", vbInformation)
            tsmiSave.PerformClick()
            If CurrentProjectFilePath Is Nothing Then Exit Sub
        End If

        ' The tree and recipient list are cleared so that reopening the dialog does not duplicate
        ' entries.
        dlgEmailAlert.trvFrames.Nodes.Clear()
        dlgEmailAlert.lstRecipients.Items.Clear()

        For Each Site As Site In Sites
            dlgEmailAlert.trvFrames.Nodes.Add(Site.SiteName)
            For Each GEquipment As GraphicEquipment In Site.GraphicEquipments
                ' Each equipment node gets the key "SiteName\Label" and the text Label. Its check
                ' box mirrors that equipment's EmailAlertEnable flag. For example, label "Rack2"
                ' in "SITE 1" gets the key "SITE 1\Rack2".
                dlgEmailAlert.trvFrames.Nodes(dlgEmailAlert.trvFrames.Nodes.Count - 1).Nodes.Add(Site.SiteName & "\" & GEquipment.GraphProperties.Label, GEquipment.GraphProperties.Label)
                dlgEmailAlert.trvFrames.Nodes(dlgEmailAlert.trvFrames.Nodes.Count - 1).Nodes(dlgEmailAlert.trvFrames.Nodes(dlgEmailAlert.trvFrames.Nodes.Count - 1).Nodes.Count - 1).Checked = GEquipment.EmailAlertEnable
            Next
        Next

        dlgEmailAlert.txtServerHost.Text = EmailAlert_ServerHost
        ' The port box is filled only when a nonzero port is stored, so an unset port leaves the
        ' box as it was.
        If EmailAlert_ServerPort <> Nothing Then
            dlgEmailAlert.ntbServerPort.Text = EmailAlert_ServerPort
        End If
        ' Authentication shows as on whenever a username is stored. ApplyClick clears the username
        ' when authentication is off, which keeps the two consistent.
        dlgEmailAlert.chkServerAuthentication.Checked = (EmailAlert_Username.Length <> 0)
        dlgEmailAlert.txtUsername.Text = EmailAlert_Username
        dlgEmailAlert.txtPassword.Text = EmailAlert_Password
        dlgEmailAlert.chkUseSSL.Checked = EmailAlert_UseSSL

        dlgEmailAlert.txtSenderAddress.Text = EmailAlert_SenderAddress
        dlgEmailAlert.chkEnable.Checked = EmailAlertGeneralEnable

        dlgEmailAlert.lstRecipients.Items.AddRange(EmailAlert_Recipients.ToArray)

        ' The dialog is modal, and its values reach the form only through the ApplyClick event
        ' below.
        dlgEmailAlert.ShowDialog(Me)
    End Sub

    Private Sub dlgEmailAlert_ApplyClick() Handles dlgEmailAlert.ApplyClick
        EmailAlertGeneralEnable = dlgEmailAlert.chkEnable.Checked
        EmailAlert_ServerHost = dlgEmailAlert.txtServerHost.Text
        ' The port text is assigned to EmailAlert_ServerPort directly, relying on VB's implicit
        ' conversion.
        EmailAlert_ServerPort = dlgEmailAlert.ntbServerPort.Text
        EmailAlert_UseSSL = dlgEmailAlert.chkUseSSL.Checked

        ' With authentication off, both credentials are blanked so they are neither kept nor
        ' saved.
        If dlgEmailAlert.chkServerAuthentication.Checked Then
            EmailAlert_Username = dlgEmailAlert.txtUsername.Text
            EmailAlert_Password = dlgEmailAlert.txtPassword.Text
        Else
            EmailAlert_Username = ""
            EmailAlert_Password = ""
        End If

        EmailAlert_SenderAddress = dlgEmailAlert.txtSenderAddress.Text

        ' The recipient list is replaced wholesale by the dialog's list, so removals in the dialog
        ' take effect.
        EmailAlert_Recipients.Clear()
        For Each Recipient As String In dlgEmailAlert.lstRecipients.Items
            EmailAlert_Recipients.Add(Recipient)
        Next

        For Each SiteNode As TreeNode In dlgEmailAlert.trvFrames.Nodes
            For Each EquipmentNode As TreeNode In SiteNode.Nodes
                ' Sites and GraphicEquipments are indexed by name here: the site node's text and
                ' the equipment label. Nodes for which the lookup yields Nothing are skipped.
                Dim Equipment = Sites(SiteNode.Text).GraphicEquipments(EquipmentNode.Text)
                If Not Equipment Is Nothing Then
                    Equipment.EmailAlertEnable = EquipmentNode.Checked
                End If
            Next
        Next

        pctEmailAlert.Visible = EmailAlertGeneralEnable

        ' A failed save is reported, but the alert settings stay applied in memory.
        Try
            SaveProject(CurrentProjectFilePath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try


        ' Enabling starts the email alert worker. Disabling only sets EmailAlertWorkerExit, which
        ' the worker is expected to poll before it stops.
        If EmailAlertGeneralEnable = True Then
            StartEmailAlertThread()
        Else
            EmailAlertWorkerExit = True
        End If

    End Sub
#End Region

#Region "Acoustic Alert"
    Private Sub tsmiAcousticAlert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiAcousticAlert.Click
        If String.IsNullOrEmpty(CurrentProjectFilePath) Then
            MsgBox("The Acoustic Alert functionality is not available on ""Unsaved Project""." & vbNewLine & "Please save your project.", vbInformation)
            tsmiSave.PerformClick()
            If CurrentProjectFilePath Is Nothing Then Exit Sub
        End If

        ' The dialog always has one output selected: the PC buzzer when that flag is set,
        ' otherwise the sound card.
        dlgAcousticAlert.chkEnable.Checked = AcousticAlertEnable
        If AcousticAlert_UsePcBuzzer Then
            dlgAcousticAlert.rdbUsePcBuzzer.Checked = True
        Else
            dlgAcousticAlert.rdbUseSoundCard.Checked = True
        End If

        dlgAcousticAlert.ShowDialog(Me)
    End Sub

    Private Sub dlgAcousticAlert_ApplyClick() Handles dlgAcousticAlert.ApplyClick
        ' A sound already playing under the old settings is stopped first. It restarts below only
        ' if alerts stay enabled and an alarmed mainframe is found.
        If AcousticAlertEnable = True AndAlso AcousticAlertActive = True Then
            StopAcousticAlert()
        End If

        AcousticAlertEnable = dlgAcousticAlert.chkEnable.Checked
        AcousticAlert_UsePcBuzzer = dlgAcousticAlert.rdbUsePcBuzzer.Checked
        pctAcousticAlert.Visible = AcousticAlertEnable

        If AcousticAlertEnable = True Then
            For Each Site As Site In Sites
                For Each GEquipment As GraphicEquipment In Site.GraphicEquipments
                    ' Only mainframes are checked for alarms. The first alarm restarts the sound
                    ' and goes on to the SaveProject call at the end.
                    If TypeOf GEquipment Is GraphicMainframe AndAlso DirectCast(GEquipment, GraphicMainframe).IsAlarmed = True Then
                        StartAcousticAlert()
                        GoTo SaveSettings
                    End If
                Next
            Next
        ElseIf AcousticAlertEnable = False AndAlso AcousticAlertActive = True Then
            StopAcousticAlert()

        End If

' Every path through this handler, including the early jump from the alarm search, ends by saving
' the project.
SaveSettings:
        SaveProject(CurrentProjectFilePath)
    End Sub
#End Region

    Private Sub tsmiCloseProject_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiCloseProject.Click
        ' The scheduler timer is stopped before the sites are cleared, so it does not act on a
        ' project that is being torn down.
        tmrScheduler.Stop()
        Sites.Clear()
        tsmiCloseProject.Enabled = False
        tsmiProjectSecurity.Enabled = False
        tsbProjectSecurity.Enabled = False
        tsmiOptions.Enabled = False
        tsmiSave.Enabled = False
        tsmiSaveAs.Enabled = False
        tsbSave.Enabled = False

        ' Clearing the path makes the alert and scheduler commands ask for a save again, and the
        ' title drops the project name.
        CurrentProjectFilePath = Nothing
        Text = "eNMS"

        ' The manager forms are closed from the last one to the first, which keeps the remaining
        ' indices valid if closing a form removes it from ManagerForms.
        For i As Integer = ManagerForms.Count - 1 To 0 Step -1
            ManagerForms(i).Close()
        Next
    End Sub

#Region "Connection"
    Private Sub pnlProject_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlProject.MouseDown
        ' A mouse press starts a rubber-band selection from this point. MouseMove extends it until
        ' MouseUp clears the flag.
        bStartSel = True
        SelStartPoint = e.Location
    End Sub

    Private Sub pnlProject_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlProject.MouseUp
        bStartSel = False
    End Sub

    Private Sub pnlProject_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlProject.MouseMove
        ' While a connection is being drawn, every move repaints the panel so the line follows
        ' MouseLocation. Hover tests are skipped during this.
        If Common.bConnecting = True Then
            MouseLocation = e.Location
            pnlProject.Invalidate()
            Exit Sub

        ElseIf Not Gpath Is Nothing AndAlso Gpath.Length > 0 Then
            MouseLocation = e.Location
            For i As Byte = 0 To Gpath.Length - 1
                ' The hit test is against the outline of each link path, drawn with Gpen's width,
                ' and fires only when the mouse has actually moved since the last event. The last
                ' matching path wins, and its index selects the link the remove menu acts on.
                If Gpath(i).IsOutlineVisible(e.Location, Gpen) = True And MouseLocBackup <> e.Location Then
                    tmrRemoveShow.Start()
                    MouseOverConnectionIndex = i
                End If
            Next
            MouseLocBackup = e.Location

        End If

        If bStartSel = True Then
            MouseLocation = e.Location
            pnlProject.Invalidate()
        End If

    End Sub

    Private Sub pnlProject_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pnlProject.Click
        ' A click on empty panel cancels connection drawing and re-enables each site's arrows.
        If Common.bConnecting = True Then
            Common.bConnecting = False
            pnlProject.Invalidate()
            For SiteIndex As Byte = 0 To Sites.Count - 1
                Sites(SiteIndex).EnableArrow()
            Next
        End If
    End Sub

#End Region

    Private Sub pnlProject_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pnlProject.Paint
        ' Panel painting is skipped entirely when the program's first command-line argument is
        ' "manager".
        If My.Application.CommandLineArgs.Count > 0 AndAlso My.Application.CommandLineArgs(0) = "manager" Then
            Exit Sub
        End If

        If bCloseButtonDisable Then
            DisableCloseButton(Me)
        End If
        ' Restarting the timer on every paint delays DrawLinks until painting has paused for one
        ' timer interval. A burst of paints then draws the links only once.
        tmrReDrawLinks.Stop()
        tmrReDrawLinks.Start()
    End Sub
    Private Sub tmrReDrawLinks_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrReDrawLinks.Tick
        tmrReDrawLinks.Stop()
        DrawLinks()
    End Sub

    Private Sub cmsConnection_Closed(ByVal sender As Object, ByVal e As ToolStripDropDownClosedEventArgs) Handles cmsConnection.Closed
        pnlProject.Invalidate()
    End Sub

    Private Sub tsmitemRemoveConnection_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles tsmitemRemoveConnection.MouseEnter
        ' While the pointer is over the menu item, the close timer is held off so the menu stays
        ' open.
        tmrRemoveClose.Stop()
    End Sub
    Private Sub tsmitemRemoveConnection_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles tsmitemRemoveConnection.MouseLeave
        tmrRemoveClose.Start()
    End Sub
    Private Sub tsmitemRemoveConnection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmitemRemoveConnection.Click
        If MsgBox("Are you sure?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.Yes Then
            Dim EquipmentFrom As GraphicEquipment
            ' Both ends come from the link last hovered in MouseMove.
            EquipmentFrom = ConnectionInfo(MouseOverConnectionIndex).ConnectionFrom
            Dim EquipmentTo As GraphicEquipment
            EquipmentTo = ConnectionInfo(MouseOverConnectionIndex).ConnectionTo
            For Each Site As Site In Sites
                For Each CurrEq As GraphicEquipment In Site.GraphicEquipments
                    ' A simplex link is stored as From.ConnectedTo and To.ConnectionFrom. A duplex
                    ' link is also stored in the reverse lists, so both pairs are removed.
                    If CurrEq Is EquipmentFrom Then
                        CurrEq.GraphProperties.ConnectedTo.Remove(EquipmentTo)
                        If ConnectionInfo(MouseOverConnectionIndex).IsDuplex = True Then
                            CurrEq.GraphProperties.ConnectionFrom.Remove(EquipmentTo)
                        End If

                    End If

                    If CurrEq Is EquipmentTo Then
                        CurrEq.GraphProperties.ConnectionFrom.Remove(EquipmentFrom)
                        If ConnectionInfo(MouseOverConnectionIndex).IsDuplex = True Then
                            CurrEq.GraphProperties.ConnectedTo.Remove(EquipmentFrom)
                        End If

                    End If
                Next
            Next
            pnlProject.Invalidate()

            ' Removing a link marks the project as changed.
            tsmiSave.Enabled = True
            tsmiSaveAs.Enabled = True
            tsbSave.Enabled = True
        End If
    End Sub

    Private Sub tmrRemoveConnectionShow_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrRemoveShow.Tick
        tmrRemoveShow.Stop()
        ' The menu opens 8 pixels to the right of the hovered point and one menu-strip height
        ' lower, converted from panel to screen coordinates.
        cmsConnection.Show(pnlProject.PointToScreen(MouseLocation + New Point(8, MenuStrip.Height)))
        ' The close timer starts at once, so the menu disappears unless the pointer enters the
        ' remove item before the timer fires.
        tmrRemoveClose.Start()
    End Sub
    Private Sub tmrRemoveConnectionClose_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrRemoveClose.Tick
        tmrRemoveClose.Stop()
        cmsConnection.Close()
    End Sub

End Class
