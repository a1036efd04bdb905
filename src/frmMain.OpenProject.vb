' Rebuilds the project canvas from a saved project file by trying a chain of binary formats,
' newest first: SerProject_2, then SerProject, then SerializationProject_12 down to
' SerializationProject_4. Each attempt opens a fresh FileStream and deserializes it through a
' BinaryFormatter with OwnTypesBinder. It falls through to the next older format only when
' deserializing, casting or showing the password dialog throws. An accepted format fills the
' form's Sites list in two passes, devices first and links second, then copies scheduler and, for
' most formats, alert settings into shared form fields. A refused password or a failure while
' building ends the call with False instead of trying older formats.
Imports System.IO
Imports MyClasses.CommunicationProtocols.SnmpManager

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when a project was loaded, including one with no sites. Returns False after a
    ''' reported error, a cancelled login or a wrong password. The file name must be at least four
    ''' characters long, because its last four characters are dropped to form ProjectName:
    ''' "Plant.enp" gives "Plant". A shorter name makes Substring throw here, before any Try, so the
    ''' exception reaches the caller. Sites should be empty on entry, because the link pass reads
    ''' Sites(i) as the site built from the i-th stored site.
    ''' </summary>
    Private Function OpenProject(ByVal path As String) As Boolean
        ' file is reused by every attempt below: each one assigns a new stream to it, and each
        ' catch block closes whatever stream it currently holds.
        Dim file As FileStream = Nothing
        Dim fi As New FileInfo(path)
        ' ProjectName feeds the title bar and the build error message; the empty-project notice
        ' works the same text out again from a second FileInfo on the same path.
        Dim ProjectName As String = fi.Name.Substring(0, fi.Name.Length - 4)

        Try
            ' File.Open with only a mode asks for read and write access with no sharing, so a
            ' read-only file or one already held open elsewhere fails at this point rather than at
            ' Deserialize.
            file = System.IO.File.Open(path, FileMode.Open)
        Catch ex As Exception
            ' On this first attempt file is still Nothing when Open throws, so nothing is closed.
            ' In the later copies of this block it still refers to the stream the previous attempt
            ' closed, and closing a closed FileStream again does nothing.
            If file IsNot Nothing Then
                file.Close()
            End If

            ' Not being able to open the file is final: no other format is tried. The title goes
            ' back to the bare application name and a visible connecting dialog is closed. Sites
            ' is emptied and the form is re-enabled and brought to the front before False is
            ' returned.
            Me.Text = "eNMS"

            If dlgConnecting.Visible Then
                dlgConnecting.Close()
            End If

            ' This message names the file with its extension (fi.Name), whereas the build errors
            ' further down use ProjectName, which has the last four characters removed.
            MsgBox("Error while opening """ & fi.Name & """ file: " & ex.Message, MsgBoxStyle.Critical)

            Sites.Clear()
            Me.Enabled = True
            Me.Activate()
            Return False
        End Try

        ' First attempt: the stream is read as SerProject_2. A SerializationException from
        ' Deserialize, or an InvalidCastException when the stored object is another project type,
        ' is caught by this block's outer Catch. That Catch closes the stream and lets control
        ' fall to the SerProject attempt.
        Try
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            ' Every attempt creates its own formatter, so OwnTypesBinder has to be set on each new
            ' instance before its Deserialize call; a formatter without it would bind stored types
            ' by its default rules.
            bf.Binder = New MyClasses.OwnTypesBinder
            Dim ProjectVer12 As SerProject_2 = bf.Deserialize(file)

            'Check for password protection
            If ProjectVer12.Password IsNot Nothing AndAlso ProjectVer12.Password.Length <> 0 Then
                ' Protection applies only when the stored password is neither Nothing nor empty.
                ' The text box is cleared first so that text typed for a previous project is not
                ' offered again. Once the dialog has returned, each path ends this call, so a
                ' project that deserializes here is never retried as an older format because of
                ' its password.
                dlgProjectLogin.txtPassword.Clear()
                ' Cancel closes the stream and returns False with no message; Sites is still
                ' cleared and the form re-enabled and activated, exactly as on an error.
                If dlgProjectLogin.ShowDialog = DialogResult.Cancel Then
                    file.Close()
                    Sites.Clear()
                    Me.Enabled = True
                    Me.Activate()
                    Return False
                Else
                    ' The typed text is compared with the stored string using the <> operator; on
                    ' a mismatch the stream is closed, a warning is shown and False is returned,
                    ' with no second prompt.
                    If dlgProjectLogin.txtPassword.Text <> ProjectVer12.Password Then
                        file.Close()
                        MsgBox("Password not valid.", MsgBoxStyle.Exclamation)
                        Sites.Clear()
                        Me.Enabled = True
                        Me.Activate()
                        Return False
                    End If
                End If
                ' The accepted password is kept in ProjectPassword. A project without a password
                ' never reaches this assignment, so the field keeps whatever it held before the
                ' call.
                ProjectPassword = ProjectVer12.Password
            End If

            ' From here any exception is final for the whole call: the inner Catch reports it and
            ' returns False. A file that deserialized as SerProject_2 is therefore never rebuilt
            ' from an older format, even if building it fails.
            Try
                ' Scheduler is taken over before anything is built, so it stays replaced even when
                ' the build below fails and Sites is cleared.
                Scheduler = ProjectVer12.Scheduler

                ' Each stored site record carries a SerEquipments list; its order becomes the
                ' order of the site's GraphicEquipments, which the link pass depends on.
                Dim ProjectSites As SerSite_2() = ProjectVer12.Sites

                ' Both the save menu item and the toolbar save button are disabled here, and
                ' nothing in this method enables them again on any path.
                tsmiSave.Enabled = False
                tsbSave.Enabled = False

                ' The stream is closed as soon as the object graph is in memory, and everything
                ' below reads only the deserialized object. The inner Catch closing it again has
                ' no effect.
                file.Close()

                ' For "Plant.enp" the title becomes the application name followed by " - Plant".
                ' Each later failure path puts back the bare application name.
                Me.Text = "eNMS - " & ProjectName

                ' A project with no sites still counts as opened: the user is told and True is
                ' returned at once. This skips the alert settings, the email alert thread and the
                ' Activate, cursor and repaint steps below. Those fields keep the values they had
                ' before the call.
                If ProjectSites.Length = 0 Then
                    Dim Fi2 As New FileInfo(path)
                    MsgBox("The project """ & Fi2.Name.Substring(0, Fi2.Name.Length - 4) & """ does not contains any site or mainframe", MsgBoxStyle.Information)
                    Return True
                End If

                ' After the empty check above this test is always true; it only wraps the whole
                ' build.
                If ProjectSites.Length > 0 Then
                    ' Both minima start at Integer.MaxValue so that the first site always lowers
                    ' them. X and Y are tracked separately and may come from two different sites.
                    Dim SiteMinLocX As Integer = Integer.MaxValue
                    Dim SiteMinLocY As Integer = Integer.MaxValue

                    ' The minima are found over every stored site before any Site is created,
                    ' because the shift given to each site depends on all of them.
                    For Each ProjectSite In ProjectSites
                        If ProjectSite.Location.X < SiteMinLocX Then
                            SiteMinLocX = ProjectSite.Location.X
                        End If

                        If ProjectSite.Location.Y < SiteMinLocY Then
                            SiteMinLocY = ProjectSite.Location.Y
                        End If
                    Next

                    ' SiteWidth creates a Graphics object and measures text each time it is read,
                    ' so it is read once here and the same width is passed to every site.
                    Dim SW As Integer = SiteWidth

                    ' i is a Byte, so sites are addressed by positions 0 to 255. The site and
                    ' device indexes read from SerializationConnection in the link pass are also
                    ' held in Byte variables.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        Dim NewSite As New Site(SW)
                        NewSite.SiteName = ProjectSites(i).SiteName
                        NewSite.Location = ProjectSites(i).Location
                        ' A negative smallest X moves every site right by -SiteMinLocX + 10, which
                        ' puts the leftmost site at X = 10 and keeps the spacing between sites.
                        ' For example, sites at X = -35 and X = 100 move by 45 to 10 and 145. A
                        ' smallest X of 0 or more moves nothing, even when it is below 10.
                        If SiteMinLocX < 0 Then
                            NewSite.Location += New Point(-SiteMinLocX + 10, 0)
                        End If
                        ' Y is shifted by the same rule, independently of X: sites at Y = -5 and Y
                        ' = 40 move by 15 and land at 10 and 55, while their X values stay as
                        ' computed above.
                        If SiteMinLocY < 0 Then
                            NewSite.Location += New Point(0, -SiteMinLocY + 10)
                        End If
                        ' The site is added to Sites before its devices are built, and each device
                        ' is then appended to Sites(Sites.Count - 1), which is this NewSite.
                        ' Because order is kept, device j of stored site i ends up at
                        ' Sites(i).GraphicEquipments(j) when Sites started empty, and the link
                        ' pass relies on that.
                        Sites.Add(NewSite)
                        For j As Integer = 0 To ProjectSites(i).SerEquipments.Count - 1
                            ' The stored CurrentIP is the address each new device is constructed
                            ' with, for both kinds of device.
                            Dim NewNetAdd As System.Net.IPAddress = ProjectSites(i).SerEquipments(j).CurrentIP
                            Dim NewEquipment As GraphicEquipment

                            ' Whether MainframeFields is present decides the kind: a record with
                            ' it becomes a GraphicMainframe, one without it a
                            ' GraphicThirdPartsEquipment. The same test later picks the handlers
                            ' and limits the link pass to mainframes, so a record is treated as
                            ' one kind throughout.
                            If ProjectSites(i).SerEquipments(j).MainframeFields IsNot Nothing Then
                                ' In this format mainframes are built with True as the third
                                ' constructor argument. No other branch of this method uses that
                                ' argument or copies EmpPort and SshPort.
                                NewEquipment = New GraphicMainframe(NewSite, NewNetAdd, True)
                                ' EmpPort and SshPort are written unconditionally, unlike the FTP,
                                ' SNMP and Telnet ports below, which are skipped when the stored
                                ' value is 0.
                                DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.EmpPort = ProjectSites(i).SerEquipments(j).MainframeFields.EmpPort
                                DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.SshPort = ProjectSites(i).SerEquipments(j).MainframeFields.SshPort

                                ' Comparing a port with Nothing compares it with 0. A stored 0
                                ' therefore keeps the control port the frame already had, and only
                                ' a nonzero value replaces it.
                                If ProjectSites(i).SerEquipments(j).MainframeFields.FtpControlPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort = ProjectSites(i).SerEquipments(j).MainframeFields.FtpControlPort
                                End If
                                ' The data port is written every time. A stored -1 is turned into
                                ' Nothing, which is 0 for an Integer, so -1 and 0 both give 0,
                                ' while any other value is copied unchanged.
                                Dim FtpPdp As Integer = ProjectSites(i).SerEquipments(j).MainframeFields.FtpDataPort
                                If FtpPdp = -1 Then FtpPdp = Nothing
                                DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = FtpPdp

                                ' The SNMP port is read from the record's own SnmpPort, not from
                                ' MainframeFields, and is applied only when it is nonzero.
                                If ProjectSites(i).SerEquipments(j).SnmpPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.SNMP.Port = ProjectSites(i).SerEquipments(j).SnmpPort
                                End If

                                ' The Telnet port follows the same nonzero rule as the FTP control
                                ' and SNMP ports, so a stored 0 leaves the frame's own Telnet port
                                ' in place.
                                If ProjectSites(i).SerEquipments(j).MainframeFields.TelnetPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.Telnet.Port = ProjectSites(i).SerEquipments(j).MainframeFields.TelnetPort
                                End If
                                ' Refreshing starts once the ports are set: a first probe on the default ports would take an EMP frame for an older one.
                                NewEquipment.StartRefresh()

                            Else
                                ' Third-party devices get a new SnmpSecurityFields filled from the
                                ' stored security record; community strings, pass phrases, privacy
                                ' setting and user are copied as they are.
                                Dim NewSnmpSecFields As New SnmpSecurityFields
                                NewSnmpSecFields.ReadCommunity = ProjectSites(i).SerEquipments(j).SnmpSecFields.SnmpReadCommunity
                                NewSnmpSecFields.WriteCommunity = ProjectSites(i).SerEquipments(j).SnmpSecFields.SnmpWriteCommunity
                                ' The stored Authentication value is written to the property named
                                ' Authorization.
                                NewSnmpSecFields.Authorization = ProjectSites(i).SerEquipments(j).SnmpSecFields.Authentication
                                NewSnmpSecFields.AuthPhrase = ProjectSites(i).SerEquipments(j).SnmpSecFields.AuthPhrase
                                NewSnmpSecFields.Privacy = ProjectSites(i).SerEquipments(j).SnmpSecFields.Privacy
                                NewSnmpSecFields.PrivPhrase = ProjectSites(i).SerEquipments(j).SnmpSecFields.PrivPhrase
                                NewSnmpSecFields.User = ProjectSites(i).SerEquipments(j).SnmpSecFields.User

                                ' The constructor receives the stored image index and SNMP
                                ' version, the security fields just built, and an array made from
                                ' the stored alarm field list. It also receives the
                                ' offline-as-alarm flag, the allowed SNMP fault count, and False
                                ' as its last argument.
                                NewEquipment = New GraphicThirdPartsEquipment(NewSite, NewNetAdd, _
                                                                              ProjectSites(i).SerEquipments(j).ImageIndex, _
                                                                              ProjectSites(i).SerEquipments(j).SnmpVersion, _
                                                                              NewSnmpSecFields, _
                                                                              ProjectSites(i).SerEquipments(j).AlarmFields.ToArray, _
                                                                              ProjectSites(i).SerEquipments(j).OfflineAsAlarm, _
                                                                              ProjectSites(i).SerEquipments(j).AllowedSnmpFault, _
                                                                              False)

                                ' The port and SNMP version are also written onto the inner
                                ' Equipment object after construction. The port is copied even
                                ' when it is 0, unlike the mainframe branch.
                                NewEquipment.Equipment.SnmpPort = ProjectSites(i).SerEquipments(j).SnmpPort
                                NewEquipment.Equipment.SnmpVersion = ProjectSites(i).SerEquipments(j).SnmpVersion
                                ' The managing application path and its arguments are copied as
                                ' stored. Only the formats from SerializationProject_12 upward
                                ' supply a path; older ones set arguments alone.
                                NewEquipment.ManagingApplicationPath = ProjectSites(i).SerEquipments(j).ManagingApplicationPath
                                NewEquipment.ManagingApplicationArguments = ProjectSites(i).SerEquipments(j).ManagingApplicationArguments
                            End If

                            ' These two flags are set for both kinds. For a mainframe this is the
                            ' only place they come from the file; a third-party device already
                            ' received them through its constructor and gets the same values
                            ' again.
                            NewEquipment.OfflineAsAlarm = ProjectSites(i).SerEquipments(j).OfflineAsAlarm
                            NewEquipment.AllowedSnmpFault = ProjectSites(i).SerEquipments(j).AllowedSnmpFault

                            ' The label comes from the record, and every rebuilt device starts
                            ' with LedColor.black, since no LED state is read from the file. The
                            ' per-device email alert flag is then copied.
                            NewEquipment.GraphProperties.Label = ProjectSites(i).SerEquipments(j).Label
                            NewEquipment.GraphProperties.LedState = LedColor.black
                            NewEquipment.EmailAlertEnable = ProjectSites(i).SerEquipments(j).EmailAlertEnabled

                            ' General handlers are attached first, then the kind-specific ones.
                            ' The DirectCast calls always match the created type because they use
                            ' the same MainframeFields test that chose the constructor.
                            AddGraphicEquipmentHandlers(NewEquipment)
                            If ProjectSites(i).SerEquipments(j).MainframeFields IsNot Nothing Then
                                AddGraphicMainframeHandlers(DirectCast(NewEquipment, GraphicMainframe))
                            Else
                                AddGraphicThirdPartsEqipmentHandlers(DirectCast(NewEquipment, GraphicThirdPartsEquipment))
                            End If

                            ' A stored monitoring list is assigned as a whole and replaces the
                            ' device's own list. When the record has none, the list the
                            ' constructor set up is kept.
                            If ProjectSites(i).SerEquipments(j).MonitoringItems IsNot Nothing Then
                                NewEquipment.MonitoringItems = ProjectSites(i).SerEquipments(j).MonitoringItems
                            End If

                            ' The device is appended to the newest site, so its position in that
                            ' site's GraphicEquipments equals j.
                            Sites(Sites.Count - 1).GraphicEquipments.Add(NewEquipment)
                        Next
                    Next

                    ' Links are resolved in a second pass because a link can point at a site
                    ' stored later in the file. For example, a link from site 0 device 1 to site 2
                    ' device 0 would fail during the first pass, when Sites does not yet hold site
                    ' 2. Here it is found because all sites exist.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        For j As Integer = 0 To ProjectSites(i).SerEquipments.Count - 1
                            ' In this format only mainframe records carry link lists, so
                            ' third-party devices end up with no links at all.
                            If ProjectSites(i).SerEquipments(j).MainframeFields IsNot Nothing Then

                                ' Nothing and empty lists are both skipped. Each
                                ' SerializationConnection gives a site index and a device index,
                                ' which are looked up in Sites to get the live device. An index
                                ' outside what was built throws, and the inner Catch then fails
                                ' the whole load.
                                If ProjectSites(i).SerEquipments(j).MainframeFields.ConnectedTo IsNot Nothing AndAlso ProjectSites(i).SerEquipments(j).MainframeFields.ConnectedTo.Count <> 0 Then
                                    For Each Coordinate As SerializationConnection In ProjectSites(i).SerEquipments(j).MainframeFields.ConnectedTo
                                        Dim SiteIndex As Byte = Coordinate.SiteIndex
                                        Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                        ' The object added is the live GraphicEquipment built in
                                        ' the first pass, not a copy, so both ends of the link
                                        ' refer to the same instances drawn on the panel.
                                        Sites(i).GraphicEquipments(j).GraphProperties.ConnectedTo.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                    Next
                                End If

                                ' ConnectionFrom is rebuilt into the device's reverse list in the
                                ' same way. The two lists are read independently from the file;
                                ' this pass never adds the mirror entry on the other device.
                                If ProjectSites(i).SerEquipments(j).MainframeFields.ConnectionFrom IsNot Nothing AndAlso ProjectSites(i).SerEquipments(j).MainframeFields.ConnectionFrom.Count <> 0 Then
                                    For Each Coordinate As SerializationConnection In ProjectSites(i).SerEquipments(j).MainframeFields.ConnectionFrom
                                        Dim SiteIndex As Byte = Coordinate.SiteIndex
                                        Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                        Sites(i).GraphicEquipments(j).GraphProperties.ConnectionFrom.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                    Next
                                End If

                            End If
                        Next
                    Next

                    ' The stored email alert settings, UseSSL included, overwrite the form's
                    ' fields. The email icon is shown exactly when alerts are enabled.
                    EmailAlertGeneralEnable = ProjectVer12.EmailAlert.Enabled
                    EmailAlert_ServerHost = ProjectVer12.EmailAlert.ServerHost
                    EmailAlert_ServerPort = ProjectVer12.EmailAlert.ServerPort
                    EmailAlert_UseSSL = ProjectVer12.EmailAlert.UseSSL
                    EmailAlert_Username = ProjectVer12.EmailAlert.Username
                    EmailAlert_Password = ProjectVer12.EmailAlert.Password
                    EmailAlert_SenderAddress = ProjectVer12.EmailAlert.SenderAddress
                    EmailAlert_Recipients = ProjectVer12.EmailAlert.Recipients
                    ' The icon's visibility follows the flag just read, so a project with email
                    ' alerts off hides an icon left visible by a project opened earlier.
                    pctEmailAlert.Visible = EmailAlertGeneralEnable

                    ' The acoustic alert flag and the PC buzzer choice are copied the same way,
                    ' and the acoustic icon follows the acoustic flag.
                    AcousticAlertEnable = ProjectVer12.AcousticAlert.Enabled
                    AcousticAlert_UsePcBuzzer = ProjectVer12.AcousticAlert.UserPcBuzzer
                    pctAcousticAlert.Visible = AcousticAlertEnable

                    ' Activating the form, resetting the cursor and invalidating pnlProject makes
                    ' the panel repaint with the rebuilt sites and links.
                    Me.Activate()
                    Me.Cursor = Cursors.Default
                    pnlProject.Invalidate()
                End If

                Wait(100)

                ' The email alert thread is started only after the whole project is built and
                ' Wait(100) has returned, and only when the stored settings enable it.
                If EmailAlertGeneralEnable Then
                    StartEmailAlertThread()
                End If

                ' Success leaves dlgConnecting and Me.Enabled untouched; only the failure paths
                ' close the dialog and re-enable the form.
                Return True

            Catch ex As Exception
                ' Any exception during the build ends the load. The stream is closed again, the
                ' title reset and a visible connecting dialog closed. The partly built Sites is
                ' emptied before False is returned.
                file.Close()
                Me.Text = "eNMS"
                If dlgConnecting.Visible Then
                    dlgConnecting.Close()
                End If
                ' This message uses ProjectName, the file name without its last four characters,
                ' together with the exception's own message.
                MsgBox("Error while opening """ & ProjectName & """ project: " & ex.Message, MsgBoxStyle.Critical)
                Sites.Clear()
                Me.Enabled = True
                Me.Activate()
                Return False
            End Try

        Catch ex As Exception
            ' Reached when Deserialize, the cast to SerProject_2 or the password dialog throws.
            ' The stream is closed, and the next attempt reopens the file from its start and reads
            ' it as SerProject.
            file.Close()
        End Try

        ' The file is opened again for every attempt because the previous stream was closed in its
        ' catch. A failure to reopen is reported and final, just like a failure on the first open.
        Try
            file = System.IO.File.Open(path, FileMode.Open)
        Catch ex As Exception
            If file IsNot Nothing Then
                file.Close()
            End If

            Me.Text = "eNMS"

            If dlgConnecting.Visible Then
                dlgConnecting.Close()
            End If

            MsgBox("Error while opening """ & fi.Name & """ file: " & ex.Message, MsgBoxStyle.Critical)

            Sites.Clear()
            Me.Enabled = True
            Me.Activate()
            Return False
        End Try

        ' Second attempt: the stream is read as SerProject, whose sites are SerSite records.
        ' Everything after the cast matches the SerProject_2 branch except the mainframe build.
        Try
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            bf.Binder = New MyClasses.OwnTypesBinder
            Dim ProjectVer11 As SerProject = bf.Deserialize(file)

            'Check for password protection
            If ProjectVer11.Password IsNot Nothing AndAlso ProjectVer11.Password.Length <> 0 Then
                ' Same password rule as the newest format: a Nothing or empty password shows no
                ' prompt. Once the dialog returns, this format is the last one tried.
                dlgProjectLogin.txtPassword.Clear()
                If dlgProjectLogin.ShowDialog = DialogResult.Cancel Then
                    file.Close()
                    Sites.Clear()
                    Me.Enabled = True
                    Me.Activate()
                    Return False
                Else
                    ' A wrong entry ends the whole call here; older formats are not tried even
                    ' though the password check is repeated in each of them.
                    If dlgProjectLogin.txtPassword.Text <> ProjectVer11.Password Then
                        file.Close()
                        MsgBox("Password not valid.", MsgBoxStyle.Exclamation)
                        Sites.Clear()
                        Me.Enabled = True
                        Me.Activate()
                        Return False
                    End If
                End If
                ' ProjectPassword is only overwritten after a correct entry, so a cancelled or
                ' failed login leaves the previous value.
                ProjectPassword = ProjectVer11.Password
            End If

            Try
                ' Scheduler and the save buttons change before the build, so they stay changed if
                ' the build then fails.
                Scheduler = ProjectVer11.Scheduler

                Dim ProjectSites As SerSite() = ProjectVer11.Sites

                tsmiSave.Enabled = False
                tsbSave.Enabled = False

                ' The stream is released before the devices are built; nothing below reads the
                ' file again.
                file.Close()

                Me.Text = "eNMS - " & ProjectName

                ' An empty SerSite array returns True early with a notice, leaving the alert
                ' fields, icons and email thread as they were.
                If ProjectSites.Length = 0 Then
                    Dim Fi2 As New FileInfo(path)
                    MsgBox("The project """ & Fi2.Name.Substring(0, Fi2.Name.Length - 4) & """ does not contains any site or mainframe", MsgBoxStyle.Information)
                    Return True
                End If

                If ProjectSites.Length > 0 Then
                    Dim SiteMinLocX As Integer = Integer.MaxValue
                    Dim SiteMinLocY As Integer = Integer.MaxValue

                    ' The smallest X and Y over all stored sites are found before any Site is
                    ' created.
                    For Each ProjectSite In ProjectSites
                        If ProjectSite.Location.X < SiteMinLocX Then
                            SiteMinLocX = ProjectSite.Location.X
                        End If

                        If ProjectSite.Location.Y < SiteMinLocY Then
                            SiteMinLocY = ProjectSite.Location.Y
                        End If
                    Next

                    Dim SW As Integer = SiteWidth

                    For i As Byte = 0 To ProjectSites.Length - 1
                        Dim NewSite As New Site(SW)
                        NewSite.SiteName = ProjectSites(i).SiteName
                        NewSite.Location = ProjectSites(i).Location
                        ' The shift uses the minima found above; with a smallest X of -12 every
                        ' site moves right by 22 and the leftmost lands at X = 10.
                        If SiteMinLocX < 0 Then
                            NewSite.Location += New Point(-SiteMinLocX + 10, 0)
                        End If
                        If SiteMinLocY < 0 Then
                            NewSite.Location += New Point(0, -SiteMinLocY + 10)
                        End If
                        Sites.Add(NewSite)
                        ' Devices come from SerEquipments, a list, so Count bounds the loop, while
                        ' sites are walked by array Length.
                        For j As Integer = 0 To ProjectSites(i).SerEquipments.Count - 1
                            Dim NewNetAdd As System.Net.IPAddress = ProjectSites(i).SerEquipments(j).CurrentIP
                            Dim NewEquipment As GraphicEquipment

                            ' As in the newest format, a present MainframeFields marks a
                            ' mainframe; the same test is reused for the handlers and the link
                            ' pass.
                            If ProjectSites(i).SerEquipments(j).MainframeFields IsNot Nothing Then
                                ' Mainframes here are built with False as the third argument and
                                ' copy no EmpPort or SshPort. No StartRefresh call follows the
                                ' port settings.
                                NewEquipment = New GraphicMainframe(NewSite, NewNetAdd, False)

                                ' A stored FTP control port of 0 leaves the frame's own control
                                ' port unchanged.
                                If ProjectSites(i).SerEquipments(j).MainframeFields.FtpControlPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort = ProjectSites(i).SerEquipments(j).MainframeFields.FtpControlPort
                                End If
                                ' A stored data port of -1 ends as 0, the same as a stored 0;
                                ' every other value is written as stored.
                                Dim FtpPdp As Integer = ProjectSites(i).SerEquipments(j).MainframeFields.FtpDataPort
                                If FtpPdp = -1 Then FtpPdp = Nothing
                                DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = FtpPdp

                                ' The SNMP port again comes from the record itself and is applied
                                ' only when nonzero.
                                If ProjectSites(i).SerEquipments(j).SnmpPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.SNMP.Port = ProjectSites(i).SerEquipments(j).SnmpPort
                                End If

                                If ProjectSites(i).SerEquipments(j).MainframeFields.TelnetPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.Telnet.Port = ProjectSites(i).SerEquipments(j).MainframeFields.TelnetPort
                                End If

                            Else
                                ' The security fields are copied from the stored record exactly as
                                ' in the SerProject_2 branch, with Authentication going into
                                ' Authorization.
                                Dim NewSnmpSecFields As New SnmpSecurityFields
                                NewSnmpSecFields.ReadCommunity = ProjectSites(i).SerEquipments(j).SnmpSecFields.SnmpReadCommunity
                                NewSnmpSecFields.WriteCommunity = ProjectSites(i).SerEquipments(j).SnmpSecFields.SnmpWriteCommunity
                                NewSnmpSecFields.Authorization = ProjectSites(i).SerEquipments(j).SnmpSecFields.Authentication
                                NewSnmpSecFields.AuthPhrase = ProjectSites(i).SerEquipments(j).SnmpSecFields.AuthPhrase
                                NewSnmpSecFields.Privacy = ProjectSites(i).SerEquipments(j).SnmpSecFields.Privacy
                                NewSnmpSecFields.PrivPhrase = ProjectSites(i).SerEquipments(j).SnmpSecFields.PrivPhrase
                                NewSnmpSecFields.User = ProjectSites(i).SerEquipments(j).SnmpSecFields.User

                                ' The constructor gets the stored SNMP version here, while the
                                ' formats from SerializationProject_12 down pass 0 instead.
                                NewEquipment = New GraphicThirdPartsEquipment(NewSite, NewNetAdd, _
                                                                              ProjectSites(i).SerEquipments(j).ImageIndex, _
                                                                              ProjectSites(i).SerEquipments(j).SnmpVersion, _
                                                                              NewSnmpSecFields, _
                                                                              ProjectSites(i).SerEquipments(j).AlarmFields.ToArray, _
                                                                              ProjectSites(i).SerEquipments(j).OfflineAsAlarm, _
                                                                              ProjectSites(i).SerEquipments(j).AllowedSnmpFault, _
                                                                              False)

                                ' Port and SNMP version are written again on the inner Equipment,
                                ' and the managing application path and arguments are copied.
                                NewEquipment.Equipment.SnmpPort = ProjectSites(i).SerEquipments(j).SnmpPort
                                NewEquipment.Equipment.SnmpVersion = ProjectSites(i).SerEquipments(j).SnmpVersion
                                NewEquipment.ManagingApplicationPath = ProjectSites(i).SerEquipments(j).ManagingApplicationPath
                                NewEquipment.ManagingApplicationArguments = ProjectSites(i).SerEquipments(j).ManagingApplicationArguments
                            End If

                            ' OfflineAsAlarm and AllowedSnmpFault come straight from the record
                            ' for both kinds of device.
                            NewEquipment.OfflineAsAlarm = ProjectSites(i).SerEquipments(j).OfflineAsAlarm
                            NewEquipment.AllowedSnmpFault = ProjectSites(i).SerEquipments(j).AllowedSnmpFault

                            ' Label, black LED and email flag are set the same way as in the
                            ' newest format.
                            NewEquipment.GraphProperties.Label = ProjectSites(i).SerEquipments(j).Label
                            NewEquipment.GraphProperties.LedState = LedColor.black
                            NewEquipment.EmailAlertEnable = ProjectSites(i).SerEquipments(j).EmailAlertEnabled

                            ' Handlers are attached in the same order as elsewhere: general first,
                            ' then by kind.
                            AddGraphicEquipmentHandlers(NewEquipment)
                            If ProjectSites(i).SerEquipments(j).MainframeFields IsNot Nothing Then
                                AddGraphicMainframeHandlers(DirectCast(NewEquipment, GraphicMainframe))
                            Else
                                AddGraphicThirdPartsEqipmentHandlers(DirectCast(NewEquipment, GraphicThirdPartsEquipment))
                            End If

                            ' A stored monitoring list replaces the device's list as a whole; the
                            ' older formats build the list item by item instead.
                            If ProjectSites(i).SerEquipments(j).MonitoringItems IsNot Nothing Then
                                NewEquipment.MonitoringItems = ProjectSites(i).SerEquipments(j).MonitoringItems
                            End If

                            Sites(Sites.Count - 1).GraphicEquipments.Add(NewEquipment)
                        Next
                    Next

                    ' The link pass again runs only after every site exists, and it again skips
                    ' records without MainframeFields.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        For j As Integer = 0 To ProjectSites(i).SerEquipments.Count - 1
                            If ProjectSites(i).SerEquipments(j).MainframeFields IsNot Nothing Then

                                If ProjectSites(i).SerEquipments(j).MainframeFields.ConnectedTo IsNot Nothing AndAlso ProjectSites(i).SerEquipments(j).MainframeFields.ConnectedTo.Count <> 0 Then
                                    For Each Coordinate As SerializationConnection In ProjectSites(i).SerEquipments(j).MainframeFields.ConnectedTo
                                        Dim SiteIndex As Byte = Coordinate.SiteIndex
                                        Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                        ' Sites(i) and GraphicEquipments(j) match the stored
                                        ' positions because both passes walk the same arrays in
                                        ' the same order.
                                        Sites(i).GraphicEquipments(j).GraphProperties.ConnectedTo.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                    Next
                                End If

                                ' ConnectionFrom entries are looked up the same way, and only the
                                ' entries actually stored in this list are added.
                                If ProjectSites(i).SerEquipments(j).MainframeFields.ConnectionFrom IsNot Nothing AndAlso ProjectSites(i).SerEquipments(j).MainframeFields.ConnectionFrom.Count <> 0 Then
                                    For Each Coordinate As SerializationConnection In ProjectSites(i).SerEquipments(j).MainframeFields.ConnectionFrom
                                        Dim SiteIndex As Byte = Coordinate.SiteIndex
                                        Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                        Sites(i).GraphicEquipments(j).GraphProperties.ConnectionFrom.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                    Next
                                End If

                            End If
                        Next
                    Next

                    ' Email settings, UseSSL included, are copied as in the SerProject_2 branch,
                    ' and the icon follows the enabled flag.
                    EmailAlertGeneralEnable = ProjectVer11.EmailAlert.Enabled
                    EmailAlert_ServerHost = ProjectVer11.EmailAlert.ServerHost
                    EmailAlert_ServerPort = ProjectVer11.EmailAlert.ServerPort
                    EmailAlert_UseSSL = ProjectVer11.EmailAlert.UseSSL
                    EmailAlert_Username = ProjectVer11.EmailAlert.Username
                    EmailAlert_Password = ProjectVer11.EmailAlert.Password
                    EmailAlert_SenderAddress = ProjectVer11.EmailAlert.SenderAddress
                    EmailAlert_Recipients = ProjectVer11.EmailAlert.Recipients
                    pctEmailAlert.Visible = EmailAlertGeneralEnable

                    ' Acoustic settings and their icon follow the same pattern.
                    AcousticAlertEnable = ProjectVer11.AcousticAlert.Enabled
                    AcousticAlert_UsePcBuzzer = ProjectVer11.AcousticAlert.UserPcBuzzer
                    pctAcousticAlert.Visible = AcousticAlertEnable

                    ' The panel is invalidated only after all devices and links exist, so the
                    ' repaint shows the whole project.
                    Me.Activate()
                    Me.Cursor = Cursors.Default
                    pnlProject.Invalidate()
                End If

                Wait(100)

                ' Only enabled email alerts start the thread; an empty project returned earlier
                ' and never gets here.
                If EmailAlertGeneralEnable Then
                    StartEmailAlertThread()
                End If

                Return True

            Catch ex As Exception
                ' A build failure in this format is final and does not fall through to
                ' SerializationProject_12.
                file.Close()
                Me.Text = "eNMS"
                If dlgConnecting.Visible Then
                    dlgConnecting.Close()
                End If
                MsgBox("Error while opening """ & ProjectName & """ project: " & ex.Message, MsgBoxStyle.Critical)
                Sites.Clear()
                Me.Enabled = True
                Me.Activate()
                Return False
            End Try

        Catch ex As Exception
            ' Only a failure to deserialize, cast or show the dialog gets here; the next attempt
            ' tries SerializationProject_12.
            file.Close()
        End Try

        ' The file is opened a third time for the SerializationProject_12 attempt. A failure to
        ' open is handled exactly as on the first open.
        Try
            file = System.IO.File.Open(path, FileMode.Open)
        Catch ex As Exception
            If file IsNot Nothing Then
                file.Close()
            End If

            Me.Text = "eNMS"

            If dlgConnecting.Visible Then
                dlgConnecting.Close()
            End If

            MsgBox("Error while opening """ & fi.Name & """ file: " & ex.Message, MsgBoxStyle.Critical)

            Sites.Clear()
            Me.Enabled = True
            Me.Activate()
            Return False
        End Try

        ' Third attempt: SerializationProject_12 with SerializationSite_12 records. Devices are
        ' held in a Mainframes array and their kind is given by EquipmentType rather than by a
        ' MainframeFields object.
        Try
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            bf.Binder = New MyClasses.OwnTypesBinder
            Dim ProjectVer10 As SerializationProject_12 = bf.Deserialize(file)

            'Check for password protection
            If ProjectVer10.Password IsNot Nothing AndAlso ProjectVer10.Password.Length <> 0 Then
                ' The password step is unchanged: only a non-empty stored password prompts, and
                ' any outcome of the dialog ends the call.
                dlgProjectLogin.txtPassword.Clear()
                If dlgProjectLogin.ShowDialog = DialogResult.Cancel Then
                    file.Close()
                    Sites.Clear()
                    Me.Enabled = True
                    Me.Activate()
                    Return False
                Else
                    ' As before, the comparison is made once; a mismatch closes the stream and
                    ' returns False after a warning.
                    If dlgProjectLogin.txtPassword.Text <> ProjectVer10.Password Then
                        file.Close()
                        MsgBox("Password not valid.", MsgBoxStyle.Exclamation)
                        Sites.Clear()
                        Me.Enabled = True
                        Me.Activate()
                        Return False
                    End If
                End If
                ProjectPassword = ProjectVer10.Password
            End If

            Try
                ' Scheduler is replaced before the stream is closed and before any site is built.
                Scheduler = ProjectVer10.Scheduler

                Dim ProjectSites As SerializationSite_12() = ProjectVer10.Sites

                tsmiSave.Enabled = False
                tsbSave.Enabled = False

                file.Close()

                ' The title gets the project name now, so the failure paths below have to reset
                ' it.
                Me.Text = "eNMS - " & ProjectName

                ' As before, no sites means True with a notice and no alert settings applied.
                If ProjectSites.Length = 0 Then
                    Dim Fi2 As New FileInfo(path)
                    MsgBox("The project """ & Fi2.Name.Substring(0, Fi2.Name.Length - 4) & """ does not contains any site or mainframe", MsgBoxStyle.Information)
                    Return True
                End If

                If ProjectSites.Length > 0 Then
                    Dim SiteMinLocX As Integer = Integer.MaxValue
                    Dim SiteMinLocY As Integer = Integer.MaxValue

                    For Each ProjectSite In ProjectSites
                        If ProjectSite.Location.X < SiteMinLocX Then
                            SiteMinLocX = ProjectSite.Location.X
                        End If

                        If ProjectSite.Location.Y < SiteMinLocY Then
                            SiteMinLocY = ProjectSite.Location.Y
                        End If
                    Next

                    ' One width measurement is shared by all sites of this format.
                    Dim SW As Integer = SiteWidth

                    For i As Byte = 0 To ProjectSites.Length - 1
                        Dim NewSite As New Site(SW)
                        NewSite.SiteName = ProjectSites(i).SiteName
                        NewSite.Location = ProjectSites(i).Location
                        ' Sites with a negative coordinate are moved so the smallest coordinate
                        ' becomes 10; a smallest Y of -100 gives a downward shift of 110.
                        If SiteMinLocX < 0 Then
                            NewSite.Location += New Point(-SiteMinLocX + 10, 0)
                        End If
                        If SiteMinLocY < 0 Then
                            NewSite.Location += New Point(0, -SiteMinLocY + 10)
                        End If
                        Sites.Add(NewSite)
                        ' Mainframes is an array, so its Length bounds the loop; it holds
                        ' third-party devices as well as mainframes.
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            Dim NewNetAdd As System.Net.IPAddress = ProjectSites(i).Mainframes(j).CurrentIP
                            Dim NewEquipment As GraphicEquipment

                            ' EquipmentType decides the kind; any value other than
                            ' SerializationEquipmentType.Mainframe is built as a third-party
                            ' device.
                            If ProjectSites(i).Mainframes(j).EquipmentType = SerializationEquipmentType.Mainframe Then
                                ' Mainframes are built with False as the third argument, as in the
                                ' SerProject branch.
                                NewEquipment = New GraphicMainframe(NewSite, NewNetAdd, False)

                                ' FTP control, SNMP and Telnet ports are read from fields of the
                                ' record itself, and each overrides the frame's own setting only
                                ' when nonzero.
                                If ProjectSites(i).Mainframes(j).FtpControlPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort = ProjectSites(i).Mainframes(j).FtpControlPort
                                End If
                                ' Data port: -1 becomes Nothing, that is 0, and the result is
                                ' always written.
                                Dim FtpPdp As Integer = ProjectSites(i).Mainframes(j).FtpDataPort
                                If FtpPdp = -1 Then FtpPdp = Nothing
                                DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = FtpPdp

                                If ProjectSites(i).Mainframes(j).SnmpPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.SNMP.Port = ProjectSites(i).Mainframes(j).SnmpPort
                                End If

                                If ProjectSites(i).Mainframes(j).TelnetPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.Telnet.Port = ProjectSites(i).Mainframes(j).TelnetPort
                                End If

                            Else
                                Dim ThirdPartsAlarmFields As New List(Of ThirdPartsAlarmField)
                                For Each AlarmField As ThirdPartsAlarmField In ProjectSites(i).Mainframes(j).ThirdPartsAlarmFields
                                    Dim FieldType As Manager.SnmpValueType
                                    If AlarmField.Type = ThirdPartsAlarmFieldType.Int Then FieldType = Manager.SnmpValueType.Integer32 Else FieldType = Manager.SnmpValueType.OctetString
                                    Dim NewAF As New ThirdPartsAlarmField(AlarmField.OID, FieldType)

                                    If AlarmField.IntegerAlarmConditions IsNot Nothing Then
                                        NewAF.IntegerAlarmConditions = New List(Of ThirdPartsIntegerAlarmCondition)
                                        For Each AlarmCond As ThirdPartsIntegerAlarmCondition In AlarmField.IntegerAlarmConditions
                                            Dim NewAC As New ThirdPartsIntegerAlarmCondition
                                            NewAC.AlarmOperator = AlarmCond.AlarmOperator
                                            NewAC.AlarmValue = AlarmCond.AlarmValue
                                            NewAF.IntegerAlarmConditions.Add(NewAC)
                                        Next
                                    End If

                                    If AlarmField.OctetStringAlarmConditions IsNot Nothing Then
                                        NewAF.OctetStringAlarmConditions = New List(Of String)
                                        For Each AlarmCond As String In AlarmField.OctetStringAlarmConditions
                                            NewAF.OctetStringAlarmConditions.Add(AlarmCond)
                                        Next
                                    End If

                                    ThirdPartsAlarmFields.Add(NewAF)
                                Next
                                ' Only the read and write communities are read from this format's
                                ' record; no other property of the new SnmpSecurityFields is set
                                ' here.
                                Dim ThirdPartsSecFields As New SnmpSecurityFields
                                ThirdPartsSecFields.ReadCommunity = ProjectSites(i).Mainframes(j).SnmpReadCommunity
                                ThirdPartsSecFields.WriteCommunity = ProjectSites(i).Mainframes(j).SnmpWriteCommunity

                                ' The SNMP version argument is fixed at 0. The alarm fields come
                                ' from the record's ThirdPartsAlarmFields list and the allowed
                                ' fault count from AllowedFailedRequestes.
                                NewEquipment = New GraphicThirdPartsEquipment(NewSite, _
                                                                                      NewNetAdd, _
                                                                                      ProjectSites(i).Mainframes(j).ImageIndex, _
                                                                                      0, _
                                                                                      ThirdPartsSecFields, _
                                                                                      ProjectSites(i).Mainframes(j).ThirdPartsAlarmFields.ToArray, _
                                                                                      ProjectSites(i).Mainframes(j).OfflineAsAlarm, _
                                                                                      ProjectSites(i).Mainframes(j).AllowedFailedRequestes, _
                                                                                      False)

                                ' Only the SNMP port is written on the inner Equipment; its SNMP
                                ' version is not set after construction in this format.
                                NewEquipment.Equipment.SnmpPort = ProjectSites(i).Mainframes(j).SnmpPort

                                ' The managing application path and arguments come from the
                                ' record's ThirdPartsManagingApplicationPath and
                                ' ThirdPartsManagingApplicationArguments fields.
                                NewEquipment.ManagingApplicationPath = ProjectSites(i).Mainframes(j).ThirdPartsManagingApplicationPath
                                NewEquipment.ManagingApplicationArguments = ProjectSites(i).Mainframes(j).ThirdPartsManagingApplicationArguments
                            End If

                            ' Both alarm flags are copied for both kinds, with the fault count
                            ' taken from the record's AllowedFailedRequestes.
                            NewEquipment.OfflineAsAlarm = ProjectSites(i).Mainframes(j).OfflineAsAlarm
                            NewEquipment.AllowedSnmpFault = ProjectSites(i).Mainframes(j).AllowedFailedRequestes

                            NewEquipment.GraphProperties.Label = ProjectSites(i).Mainframes(j).Label
                            NewEquipment.GraphProperties.LedState = LedColor.black
                            NewEquipment.EmailAlertEnable = ProjectSites(i).Mainframes(j).EmailAlertEnabled

                            ' The handler choice repeats the EquipmentType test, so the casts
                            ' match the objects built above.
                            AddGraphicEquipmentHandlers(NewEquipment)
                            If ProjectSites(i).Mainframes(j).EquipmentType = SerializationEquipmentType.Mainframe Then
                                AddGraphicMainframeHandlers(DirectCast(NewEquipment, GraphicMainframe))
                            Else
                                AddGraphicThirdPartsEqipmentHandlers(DirectCast(NewEquipment, GraphicThirdPartsEquipment))
                            End If

                            ' Stored MonitoringVarItem entries become MonitoringItem objects with
                            ' an OID built from the item's Location. Because + binds tighter than
                            ' &, Location + 2 is added first, so Location 5 gives
                            ' "1.3.6.1.4.1.19222.1.7.0". Each item starts with value type Null,
                            ' the stored VarName, 0 and an empty string, and is added to the
                            ' device's existing list.
                            If ProjectSites(i).Mainframes(j).MonitoringItems IsNot Nothing Then
                                For Each MonVarItem As MonitoringVarItem In ProjectSites(i).Mainframes(j).MonitoringItems
                                    NewEquipment.MonitoringItems.Add(New MonitoringItem("1.3.6.1.4.1.19222.1." & MonVarItem.Location + 2 & ".0",
                                                                                        Manager.SnmpValueType.Null,
                                                                                        MonVarItem.VarName,
                                                                                        0,
                                                                                        ""))
                                Next
                                ' ReCalcHeight runs once, after all items are added, and only when
                                ' one of the two stored lists was present.
                                NewEquipment.ReCalcHeight()
                            ElseIf ProjectSites(i).Mainframes(j).TpeMonitoringOIDs IsNot Nothing Then
                                ' The stored TpeMonitoringOIDs are used only when MonitoringItems
                                ' is Nothing, each string becoming one MonitoringItem through its
                                ' one-argument constructor. A record holding both lists gets only
                                ' the MonitoringItems.
                                For Each MonOID As String In ProjectSites(i).Mainframes(j).TpeMonitoringOIDs
                                    NewEquipment.MonitoringItems.Add(New MonitoringItem(MonOID))
                                Next
                                NewEquipment.ReCalcHeight()
                            End If

                            ' The device is appended only after its monitoring items are in place.
                            Sites(Sites.Count - 1).GraphicEquipments.Add(NewEquipment)
                        Next
                    Next

                    ' In this format the link pass has no kind test: any record, mainframe or
                    ' third-party, can carry ConnectedTo and ConnectionFrom lists.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            If ProjectSites(i).Mainframes(j).ConnectedTo IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectedTo.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectedTo
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    ' Example: a ConnectedTo entry of site 1, device 3 adds
                                    ' Sites(1).GraphicEquipments(3) to this device's ConnectedTo
                                    ' list.
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectedTo.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If

                            ' The reverse list is filled independently; a missing or empty
                            ' ConnectionFrom simply leaves it as constructed.
                            If ProjectSites(i).Mainframes(j).ConnectionFrom IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectionFrom.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectionFrom
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectionFrom.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If
                        Next
                    Next

                    ' All email settings, UseSSL included, are copied to the form fields.
                    EmailAlertGeneralEnable = ProjectVer10.EmailAlert.Enabled
                    EmailAlert_ServerHost = ProjectVer10.EmailAlert.ServerHost
                    EmailAlert_ServerPort = ProjectVer10.EmailAlert.ServerPort
                    EmailAlert_UseSSL = ProjectVer10.EmailAlert.UseSSL
                    EmailAlert_Username = ProjectVer10.EmailAlert.Username
                    EmailAlert_Password = ProjectVer10.EmailAlert.Password
                    EmailAlert_SenderAddress = ProjectVer10.EmailAlert.SenderAddress
                    EmailAlert_Recipients = ProjectVer10.EmailAlert.Recipients
                    pctEmailAlert.Visible = EmailAlertGeneralEnable

                    ' The acoustic flag and buzzer choice are copied, and the acoustic icon
                    ' follows the flag.
                    AcousticAlertEnable = ProjectVer10.AcousticAlert.Enabled
                    AcousticAlert_UsePcBuzzer = ProjectVer10.AcousticAlert.UserPcBuzzer
                    pctAcousticAlert.Visible = AcousticAlertEnable

                    Me.Activate()
                    Me.Cursor = Cursors.Default
                    pnlProject.Invalidate()
                End If

                Wait(100)

                ' This format still starts the email alert thread when alerts are enabled.
                If EmailAlertGeneralEnable Then
                    StartEmailAlertThread()
                End If

                Return True

            Catch ex As Exception
                ' A failure after the password step ends the call here; SerializationProject_11 is
                ' not tried.
                file.Close()
                Me.Text = "eNMS"
                If dlgConnecting.Visible Then
                    dlgConnecting.Close()
                End If
                ' The error text names the project without its extension and includes the
                ' exception message.
                MsgBox("Error while opening """ & ProjectName & """ project: " & ex.Message, MsgBoxStyle.Critical)
                Sites.Clear()
                Me.Enabled = True
                Me.Activate()
                Return False
            End Try

        Catch ex As Exception
            ' Closing the stream hands over to the SerializationProject_11 attempt, which opens
            ' the file again.
            file.Close()
        End Try

        ' Fourth open of the file, for SerializationProject_11, with the same final failure
        ' handling as the first.
        Try
            file = System.IO.File.Open(path, FileMode.Open)
        Catch ex As Exception
            If file IsNot Nothing Then
                file.Close()
            End If

            Me.Text = "eNMS"

            If dlgConnecting.Visible Then
                dlgConnecting.Close()
            End If

            MsgBox("Error while opening """ & fi.Name & """ file: " & ex.Message, MsgBoxStyle.Critical)

            Sites.Clear()
            Me.Enabled = True
            Me.Activate()
            Return False
        End Try

        ' Fourth attempt: SerializationProject_11. Devices are built like SerializationProject_12
        ' except for third-party devices. These get no managing application path, and their
        ' arguments are built from the record's IP and HttpPort.
        Try
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            bf.Binder = New MyClasses.OwnTypesBinder
            Dim ProjectVer9 As SerializationProject_11 = bf.Deserialize(file)

            'Check for password protection
            If ProjectVer9.Password IsNot Nothing AndAlso ProjectVer9.Password.Length <> 0 Then
                ' Same password prompt rule as every other format, starting from an empty text
                ' box.
                dlgProjectLogin.txtPassword.Clear()
                If dlgProjectLogin.ShowDialog = DialogResult.Cancel Then
                    file.Close()
                    Sites.Clear()
                    Me.Enabled = True
                    Me.Activate()
                    Return False
                Else
                    ' A mismatch shows the warning and returns False; no older format is tried.
                    If dlgProjectLogin.txtPassword.Text <> ProjectVer9.Password Then
                        file.Close()
                        MsgBox("Password not valid.", MsgBoxStyle.Exclamation)
                        Sites.Clear()
                        Me.Enabled = True
                        Me.Activate()
                        Return False
                    End If
                End If
                ProjectPassword = ProjectVer9.Password
            End If

            Try
                ' Scheduler comes from this format as well and is set before the build.
                Scheduler = ProjectVer9.Scheduler

                Dim ProjectSites As SerializationSite_11() = ProjectVer9.Sites

                tsmiSave.Enabled = False
                tsbSave.Enabled = False

                file.Close()

                ' The title is set before the empty check, so an empty project still shows its
                ' name in the title.
                Me.Text = "eNMS - " & ProjectName

                ' No sites: True is returned after a notice, and nothing else is built or copied.
                If ProjectSites.Length = 0 Then
                    Dim Fi2 As New FileInfo(path)
                    MsgBox("The project """ & Fi2.Name.Substring(0, Fi2.Name.Length - 4) & """ does not contains any site or mainframe", MsgBoxStyle.Information)
                    Return True
                End If

                If ProjectSites.Length > 0 Then
                    Dim SiteMinLocX As Integer = Integer.MaxValue
                    Dim SiteMinLocY As Integer = Integer.MaxValue

                    For Each ProjectSite In ProjectSites
                        If ProjectSite.Location.X < SiteMinLocX Then
                            SiteMinLocX = ProjectSite.Location.X
                        End If

                        If ProjectSite.Location.Y < SiteMinLocY Then
                            SiteMinLocY = ProjectSite.Location.Y
                        End If
                    Next

                    ' SiteWidth is cached in SW for all sites of this format.
                    Dim SW As Integer = SiteWidth

                    For i As Byte = 0 To ProjectSites.Length - 1
                        Dim NewSite As New Site(SW)
                        NewSite.SiteName = ProjectSites(i).SiteName
                        NewSite.Location = ProjectSites(i).Location
                        ' Site shift: a smallest X of -200 moves every site right by 210, so that
                        ' site lands at X = 10.
                        If SiteMinLocX < 0 Then
                            NewSite.Location += New Point(-SiteMinLocX + 10, 0)
                        End If
                        If SiteMinLocY < 0 Then
                            NewSite.Location += New Point(0, -SiteMinLocY + 10)
                        End If
                        Sites.Add(NewSite)
                        ' Devices come from the Mainframes array of each site, in stored order.
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            Dim NewNetAdd As System.Net.IPAddress = ProjectSites(i).Mainframes(j).CurrentIP
                            Dim NewEquipment As GraphicEquipment

                            ' The kind is chosen by EquipmentType, as in SerializationProject_12.
                            If ProjectSites(i).Mainframes(j).EquipmentType = SerializationEquipmentType.Mainframe Then
                                NewEquipment = New GraphicMainframe(NewSite, NewNetAdd, False)

                                If ProjectSites(i).Mainframes(j).FtpControlPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort = ProjectSites(i).Mainframes(j).FtpControlPort
                                End If
                                ' The -1 to 0 rule for the data port applies here too, and the
                                ' port is always written.
                                Dim FtpPdp As Integer = ProjectSites(i).Mainframes(j).FtpDataPort
                                If FtpPdp = -1 Then FtpPdp = Nothing
                                DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = FtpPdp

                                If ProjectSites(i).Mainframes(j).SnmpPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.SNMP.Port = ProjectSites(i).Mainframes(j).SnmpPort
                                End If

                                If ProjectSites(i).Mainframes(j).TelnetPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.Telnet.Port = ProjectSites(i).Mainframes(j).TelnetPort
                                End If

                            Else
                                ' Only the two community strings are filled into the security
                                ' fields.
                                Dim ThirdPartsSecFields As New SnmpSecurityFields
                                ThirdPartsSecFields.ReadCommunity = ProjectSites(i).Mainframes(j).SnmpReadCommunity
                                ThirdPartsSecFields.WriteCommunity = ProjectSites(i).Mainframes(j).SnmpWriteCommunity

                                ' The device is built with SNMP version 0, the record's alarm
                                ' fields and offline flag, and AllowedFailedRequestes as the
                                ' allowed fault count.
                                NewEquipment = New GraphicThirdPartsEquipment(NewSite, _
                                                                              NewNetAdd, _
                                                                              ProjectSites(i).Mainframes(j).ImageIndex, _
                                                                              0, _
                                                                              ThirdPartsSecFields, _
                                                                              ProjectSites(i).Mainframes(j).ThirdPartsAlarmFields.ToArray, _
                                                                              ProjectSites(i).Mainframes(j).OfflineAsAlarm, _
                                                                              ProjectSites(i).Mainframes(j).AllowedFailedRequestes, _
                                                                              False)

                                ' The stored SNMP port is written to the inner Equipment without a
                                ' nonzero test.
                                NewEquipment.Equipment.SnmpPort = ProjectSites(i).Mainframes(j).SnmpPort

                                ' No managing application path is set. The arguments become the
                                ' stored IP text, a colon and HttpPort, so a device with HttpPort
                                ' 8080 gets arguments ending in ":8080".
                                NewEquipment.ManagingApplicationArguments = ProjectSites(i).Mainframes(j).CurrentIP.ToString & ":" & ProjectSites(i).Mainframes(j).HttpPort

                            End If

                            ' The two alarm flags come from the record for both kinds.
                            NewEquipment.OfflineAsAlarm = ProjectSites(i).Mainframes(j).OfflineAsAlarm
                            NewEquipment.AllowedSnmpFault = ProjectSites(i).Mainframes(j).AllowedFailedRequestes

                            NewEquipment.GraphProperties.Label = ProjectSites(i).Mainframes(j).Label
                            NewEquipment.GraphProperties.LedState = LedColor.black
                            NewEquipment.EmailAlertEnable = ProjectSites(i).Mainframes(j).EmailAlertEnabled

                            ' Handlers are attached before the device joins its site.
                            AddGraphicEquipmentHandlers(NewEquipment)
                            If ProjectSites(i).Mainframes(j).EquipmentType = SerializationEquipmentType.Mainframe Then
                                AddGraphicMainframeHandlers(DirectCast(NewEquipment, GraphicMainframe))
                            Else
                                AddGraphicThirdPartsEqipmentHandlers(DirectCast(NewEquipment, GraphicThirdPartsEquipment))
                            End If
                            ' Here the device is added to its site before its monitoring items are
                            ' filled; the items are then added to that same object.
                            Sites(Sites.Count - 1).GraphicEquipments.Add(NewEquipment)

                            ' Monitoring items are built from MonitoringVarItem entries with the
                            ' Location + 2 OID rule; Location 0 gives an OID ending in ".1.2.0".
                            If ProjectSites(i).Mainframes(j).MonitoringItems IsNot Nothing Then
                                For Each MonVarItem As MonitoringVarItem In ProjectSites(i).Mainframes(j).MonitoringItems
                                    NewEquipment.MonitoringItems.Add(New MonitoringItem("1.3.6.1.4.1.19222.1." & MonVarItem.Location + 2 & ".0",
                                                                                        Manager.SnmpValueType.Null,
                                                                                        MonVarItem.VarName,
                                                                                        0,
                                                                                        ""))
                                Next
                                NewEquipment.ReCalcHeight()
                            ElseIf ProjectSites(i).Mainframes(j).TpeMonitoringOIDs IsNot Nothing Then
                                ' Without MonitoringItems, each stored TpeMonitoringOIDs string
                                ' becomes one MonitoringItem.
                                For Each MonOID As String In ProjectSites(i).Mainframes(j).TpeMonitoringOIDs
                                    NewEquipment.MonitoringItems.Add(New MonitoringItem(MonOID))
                                Next
                                NewEquipment.ReCalcHeight()
                            End If
                        Next
                    Next

                    ' Links for every record are resolved after all sites exist, mainframe or not.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            If ProjectSites(i).Mainframes(j).ConnectedTo IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectedTo.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectedTo
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectedTo.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If

                            ' ConnectionFrom is rebuilt the same way, from its own stored list
                            ' only.
                            If ProjectSites(i).Mainframes(j).ConnectionFrom IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectionFrom.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectionFrom
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectionFrom.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If
                        Next
                    Next

                    ' Email settings, UseSSL included, are copied to the form.
                    EmailAlertGeneralEnable = ProjectVer9.EmailAlert.Enabled
                    EmailAlert_ServerHost = ProjectVer9.EmailAlert.ServerHost
                    EmailAlert_ServerPort = ProjectVer9.EmailAlert.ServerPort
                    EmailAlert_UseSSL = ProjectVer9.EmailAlert.UseSSL
                    EmailAlert_Username = ProjectVer9.EmailAlert.Username
                    EmailAlert_Password = ProjectVer9.EmailAlert.Password
                    EmailAlert_SenderAddress = ProjectVer9.EmailAlert.SenderAddress
                    EmailAlert_Recipients = ProjectVer9.EmailAlert.Recipients
                    pctEmailAlert.Visible = EmailAlertGeneralEnable

                    AcousticAlertEnable = ProjectVer9.AcousticAlert.Enabled
                    AcousticAlert_UsePcBuzzer = ProjectVer9.AcousticAlert.UserPcBuzzer
                    pctAcousticAlert.Visible = AcousticAlertEnable

                    Me.Activate()
                    Me.Cursor = Cursors.Default
                    pnlProject.Invalidate()
                End If

                Wait(100)

                ' The email alert thread starts only when the stored settings enable it.
                If EmailAlertGeneralEnable Then
                    StartEmailAlertThread()
                End If

                Return True

            Catch ex As Exception
                ' A build failure is final: the stream is closed, the title reset, the connecting
                ' dialog closed if shown, and the partial Sites cleared.
                file.Close()
                Me.Text = "eNMS"
                If dlgConnecting.Visible Then
                    dlgConnecting.Close()
                End If
                MsgBox("Error while opening """ & ProjectName & """ project: " & ex.Message, MsgBoxStyle.Critical)
                Sites.Clear()
                Me.Enabled = True
                Me.Activate()
                Return False
            End Try

        Catch ex As Exception
            ' Falls through to the SerializationProject_10 attempt.
            file.Close()
        End Try

        ' The file is reopened for SerializationProject_10; an open failure ends the call with
        ' False.
        Try
            file = System.IO.File.Open(path, FileMode.Open)
        Catch ex As Exception
            If file IsNot Nothing Then
                file.Close()
            End If

            Me.Text = "eNMS"

            If dlgConnecting.Visible Then
                dlgConnecting.Close()
            End If

            MsgBox("Error while opening """ & fi.Name & """ file: " & ex.Message, MsgBoxStyle.Critical)

            Sites.Clear()
            Me.Enabled = True
            Me.Activate()
            Return False
        End Try

        ' Fifth attempt: SerializationProject_10. Devices are built as for
        ' SerializationProject_11, but these records carry no monitoring lists, so devices keep
        ' the monitoring items their constructors gave them.
        Try
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            bf.Binder = New MyClasses.OwnTypesBinder
            Dim ProjectVer8 As SerializationProject_10 = bf.Deserialize(file)

            'Check for password protection
            If ProjectVer8.Password IsNot Nothing AndAlso ProjectVer8.Password.Length <> 0 Then
                ' The password text box is cleared before the prompt, as in every format.
                dlgProjectLogin.txtPassword.Clear()
                If dlgProjectLogin.ShowDialog = DialogResult.Cancel Then
                    file.Close()
                    Sites.Clear()
                    Me.Enabled = True
                    Me.Activate()
                    Return False
                Else
                    ' A wrong entry ends the call; the stored password is not kept.
                    If dlgProjectLogin.txtPassword.Text <> ProjectVer8.Password Then
                        file.Close()
                        MsgBox("Password not valid.", MsgBoxStyle.Exclamation)
                        Sites.Clear()
                        Me.Enabled = True
                        Me.Activate()
                        Return False
                    End If
                End If
                ProjectPassword = ProjectVer8.Password
            End If

            Try
                ' Scheduler is taken from the stored object before the build starts.
                Scheduler = ProjectVer8.Scheduler

                Dim ProjectSites As SerializationSite_10() = ProjectVer8.Sites

                tsmiSave.Enabled = False
                tsbSave.Enabled = False

                ' The stream is closed before the title changes and before any site is created.
                file.Close()

                Me.Text = "eNMS - " & ProjectName

                ' An empty site array counts as a success and returns True straight away.
                If ProjectSites.Length = 0 Then
                    Dim Fi2 As New FileInfo(path)
                    MsgBox("The project """ & Fi2.Name.Substring(0, Fi2.Name.Length - 4) & """ does not contains any site or mainframe", MsgBoxStyle.Information)
                    Return True
                End If

                If ProjectSites.Length > 0 Then
                    Dim SiteMinLocX As Integer = Integer.MaxValue
                    Dim SiteMinLocY As Integer = Integer.MaxValue

                    For Each ProjectSite In ProjectSites
                        If ProjectSite.Location.X < SiteMinLocX Then
                            SiteMinLocX = ProjectSite.Location.X
                        End If

                        If ProjectSite.Location.Y < SiteMinLocY Then
                            SiteMinLocY = ProjectSite.Location.Y
                        End If
                    Next

                    Dim SW As Integer = SiteWidth

                    ' Each stored site becomes a Site with the cached width, shifted by the shared
                    ' rule when coordinates are negative.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        Dim NewSite As New Site(SW)
                        NewSite.SiteName = ProjectSites(i).SiteName
                        NewSite.Location = ProjectSites(i).Location
                        If SiteMinLocX < 0 Then
                            NewSite.Location += New Point(-SiteMinLocX + 10, 0)
                        End If
                        If SiteMinLocY < 0 Then
                            NewSite.Location += New Point(0, -SiteMinLocY + 10)
                        End If
                        Sites.Add(NewSite)
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            Dim NewNetAdd As System.Net.IPAddress = ProjectSites(i).Mainframes(j).CurrentIP
                            Dim NewEquipment As GraphicEquipment

                            ' The kind comes from EquipmentType; mainframes are built with False
                            ' as the third argument.
                            If ProjectSites(i).Mainframes(j).EquipmentType = SerializationEquipmentType.Mainframe Then
                                NewEquipment = New GraphicMainframe(NewSite, NewNetAdd, False)

                                If ProjectSites(i).Mainframes(j).FtpControlPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort = ProjectSites(i).Mainframes(j).FtpControlPort
                                End If
                                ' A data port of -1 or 0 ends as 0; other values are written
                                ' unchanged.
                                Dim FtpPdp As Integer = ProjectSites(i).Mainframes(j).FtpDataPort
                                If FtpPdp = -1 Then FtpPdp = Nothing
                                DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = FtpPdp

                                If ProjectSites(i).Mainframes(j).SnmpPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.SNMP.Port = ProjectSites(i).Mainframes(j).SnmpPort
                                End If

                                If ProjectSites(i).Mainframes(j).TelnetPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.Telnet.Port = ProjectSites(i).Mainframes(j).TelnetPort
                                End If

                            Else
                                ' Only the read and write communities are set on the security
                                ' fields.
                                Dim ThirdPartsSecFields As New SnmpSecurityFields
                                ThirdPartsSecFields.ReadCommunity = ProjectSites(i).Mainframes(j).SnmpReadCommunity
                                ThirdPartsSecFields.WriteCommunity = ProjectSites(i).Mainframes(j).SnmpWriteCommunity

                                NewEquipment = New GraphicThirdPartsEquipment(NewSite, _
                                                                              NewNetAdd, _
                                                                              ProjectSites(i).Mainframes(j).ImageIndex, _
                                                                              0, _
                                                                              ThirdPartsSecFields, _
                                                                              ProjectSites(i).Mainframes(j).ThirdPartsAlarmFields.ToArray, _
                                                                              ProjectSites(i).Mainframes(j).OfflineAsAlarm, _
                                                                              ProjectSites(i).Mainframes(j).AllowedFailedRequestes, _
                                                                              False)

                                NewEquipment.Equipment.SnmpPort = ProjectSites(i).Mainframes(j).SnmpPort

                                ' Arguments are the IP text, a colon and HttpPort; no managing
                                ' application path is set.
                                NewEquipment.ManagingApplicationArguments = ProjectSites(i).Mainframes(j).CurrentIP.ToString & ":" & ProjectSites(i).Mainframes(j).HttpPort

                            End If

                            ' Offline-as-alarm and the allowed fault count come from the record
                            ' for both kinds.
                            NewEquipment.OfflineAsAlarm = ProjectSites(i).Mainframes(j).OfflineAsAlarm
                            NewEquipment.AllowedSnmpFault = ProjectSites(i).Mainframes(j).AllowedFailedRequestes

                            NewEquipment.GraphProperties.Label = ProjectSites(i).Mainframes(j).Label
                            NewEquipment.GraphProperties.LedState = LedColor.black
                            NewEquipment.EmailAlertEnable = ProjectSites(i).Mainframes(j).EmailAlertEnabled

                            AddGraphicEquipmentHandlers(NewEquipment)
                            If ProjectSites(i).Mainframes(j).EquipmentType = SerializationEquipmentType.Mainframe Then
                                AddGraphicMainframeHandlers(DirectCast(NewEquipment, GraphicMainframe))
                            Else
                                AddGraphicThirdPartsEqipmentHandlers(DirectCast(NewEquipment, GraphicThirdPartsEquipment))
                            End If
                            ' No monitoring items are read; the device joins its site straight
                            ' after its handlers.
                            Sites(Sites.Count - 1).GraphicEquipments.Add(NewEquipment)
                        Next
                    Next

                    ' Links are resolved for every record once all sites exist.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            If ProjectSites(i).Mainframes(j).ConnectedTo IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectedTo.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectedTo
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectedTo.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If

                            If ProjectSites(i).Mainframes(j).ConnectionFrom IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectionFrom.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectionFrom
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectionFrom.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If
                        Next
                    Next

                    ' This is the oldest format here whose email settings include UseSSL.
                    EmailAlertGeneralEnable = ProjectVer8.EmailAlert.Enabled
                    EmailAlert_ServerHost = ProjectVer8.EmailAlert.ServerHost
                    EmailAlert_ServerPort = ProjectVer8.EmailAlert.ServerPort
                    EmailAlert_UseSSL = ProjectVer8.EmailAlert.UseSSL
                    EmailAlert_Username = ProjectVer8.EmailAlert.Username
                    EmailAlert_Password = ProjectVer8.EmailAlert.Password
                    EmailAlert_SenderAddress = ProjectVer8.EmailAlert.SenderAddress
                    EmailAlert_Recipients = ProjectVer8.EmailAlert.Recipients
                    pctEmailAlert.Visible = EmailAlertGeneralEnable

                    AcousticAlertEnable = ProjectVer8.AcousticAlert.Enabled
                    AcousticAlert_UsePcBuzzer = ProjectVer8.AcousticAlert.UserPcBuzzer
                    pctAcousticAlert.Visible = AcousticAlertEnable

                    Me.Activate()
                    Me.Cursor = Cursors.Default
                    pnlProject.Invalidate()
                End If

                Wait(100)

                ' The email alert thread is started when the stored settings enable it.
                If EmailAlertGeneralEnable Then
                    StartEmailAlertThread()
                End If

                Return True

            Catch ex As Exception
                ' A build failure clears the partial Sites and returns False without trying
                ' SerializationProject_9.
                file.Close()
                Me.Text = "eNMS"
                If dlgConnecting.Visible Then
                    dlgConnecting.Close()
                End If
                MsgBox("Error while opening """ & ProjectName & """ project: " & ex.Message, MsgBoxStyle.Critical)
                Sites.Clear()
                Me.Enabled = True
                Me.Activate()
                Return False
            End Try

        Catch ex As Exception
            ' Falls through to the SerializationProject_9 attempt.
            file.Close()
        End Try

        ' Reopen for SerializationProject_9; failing to open ends the call with False.
        Try
            file = System.IO.File.Open(path, FileMode.Open)
        Catch ex As Exception
            If file IsNot Nothing Then
                file.Close()
            End If

            Me.Text = "eNMS"

            If dlgConnecting.Visible Then
                dlgConnecting.Close()
            End If

            MsgBox("Error while opening """ & fi.Name & """ file: " & ex.Message, MsgBoxStyle.Critical)

            Sites.Clear()
            Me.Enabled = True
            Me.Activate()
            Return False
        End Try

        ' Sixth attempt: SerializationProject_9. Device building matches SerializationProject_10.
        ' The stored email settings have no UseSSL, so EmailAlert_UseSSL keeps its value from
        ' before the call.
        Try
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            bf.Binder = New MyClasses.OwnTypesBinder
            Dim ProjectVer7 As SerializationProject_9 = bf.Deserialize(file)

            'Check for password protection
            If ProjectVer7.Password IsNot Nothing AndAlso ProjectVer7.Password.Length <> 0 Then
                ' Same password prompt rule: only a non-empty stored password prompts.
                dlgProjectLogin.txtPassword.Clear()
                If dlgProjectLogin.ShowDialog = DialogResult.Cancel Then
                    file.Close()
                    Sites.Clear()
                    Me.Enabled = True
                    Me.Activate()
                    Return False
                Else
                    If dlgProjectLogin.txtPassword.Text <> ProjectVer7.Password Then
                        file.Close()
                        MsgBox("Password not valid.", MsgBoxStyle.Exclamation)
                        Sites.Clear()
                        Me.Enabled = True
                        Me.Activate()
                        Return False
                    End If
                End If
                ProjectPassword = ProjectVer7.Password
            End If

            Try
                ' Scheduler is replaced before the build, and stays replaced if the build fails.
                Scheduler = ProjectVer7.Scheduler

                Dim ProjectSites As SerializationSite_9() = ProjectVer7.Sites

                tsmiSave.Enabled = False
                tsbSave.Enabled = False

                file.Close()

                Me.Text = "eNMS - " & ProjectName

                ' No sites means True with a notice, and no alert settings are copied.
                If ProjectSites.Length = 0 Then
                    Dim Fi2 As New FileInfo(path)
                    MsgBox("The project """ & Fi2.Name.Substring(0, Fi2.Name.Length - 4) & """ does not contains any site or mainframe", MsgBoxStyle.Information)
                    Return True
                End If

                If ProjectSites.Length > 0 Then
                    Dim SiteMinLocX As Integer = Integer.MaxValue
                    Dim SiteMinLocY As Integer = Integer.MaxValue

                    For Each ProjectSite In ProjectSites
                        If ProjectSite.Location.X < SiteMinLocX Then
                            SiteMinLocX = ProjectSite.Location.X
                        End If

                        If ProjectSite.Location.Y < SiteMinLocY Then
                            SiteMinLocY = ProjectSite.Location.Y
                        End If
                    Next

                    Dim SW As Integer = SiteWidth

                    ' Sites are built with the cached width and the same negative-coordinate
                    ' shift.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        Dim NewSite As New Site(SW)
                        NewSite.SiteName = ProjectSites(i).SiteName
                        NewSite.Location = ProjectSites(i).Location
                        If SiteMinLocX < 0 Then
                            NewSite.Location += New Point(-SiteMinLocX + 10, 0)
                        End If
                        If SiteMinLocY < 0 Then
                            NewSite.Location += New Point(0, -SiteMinLocY + 10)
                        End If
                        Sites.Add(NewSite)
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            Dim NewNetAdd As System.Net.IPAddress = ProjectSites(i).Mainframes(j).CurrentIP
                            Dim NewEquipment As GraphicEquipment

                            ' EquipmentType decides between GraphicMainframe and
                            ' GraphicThirdPartsEquipment.
                            If ProjectSites(i).Mainframes(j).EquipmentType = SerializationEquipmentType.Mainframe Then
                                NewEquipment = New GraphicMainframe(NewSite, NewNetAdd, False)

                                If ProjectSites(i).Mainframes(j).FtpControlPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort = ProjectSites(i).Mainframes(j).FtpControlPort
                                End If
                                ' Data port: a stored -1 becomes 0 before it is written.
                                Dim FtpPdp As Integer = ProjectSites(i).Mainframes(j).FtpDataPort
                                If FtpPdp = -1 Then FtpPdp = Nothing
                                DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = FtpPdp

                                If ProjectSites(i).Mainframes(j).SnmpPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.SNMP.Port = ProjectSites(i).Mainframes(j).SnmpPort
                                End If

                                If ProjectSites(i).Mainframes(j).TelnetPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.Telnet.Port = ProjectSites(i).Mainframes(j).TelnetPort
                                End If

                            Else
                                ' Only the read and write communities are taken from the record.
                                Dim ThirdPartsSecFields As New SnmpSecurityFields
                                ThirdPartsSecFields.ReadCommunity = ProjectSites(i).Mainframes(j).SnmpReadCommunity
                                ThirdPartsSecFields.WriteCommunity = ProjectSites(i).Mainframes(j).SnmpWriteCommunity

                                ' SNMP version 0, stored alarm fields, offline flag and
                                ' AllowedFailedRequestes go to the constructor.
                                NewEquipment = New GraphicThirdPartsEquipment(NewSite, _
                                                                              NewNetAdd, _
                                                                              ProjectSites(i).Mainframes(j).ImageIndex, _
                                                                              0, _
                                                                              ThirdPartsSecFields, _
                                                                              ProjectSites(i).Mainframes(j).ThirdPartsAlarmFields.ToArray, _
                                                                              ProjectSites(i).Mainframes(j).OfflineAsAlarm, _
                                                                              ProjectSites(i).Mainframes(j).AllowedFailedRequestes, _
                                                                              False)

                                NewEquipment.Equipment.SnmpPort = ProjectSites(i).Mainframes(j).SnmpPort

                                ' Arguments are built as the IP text, a colon and HttpPort, for
                                ' example ending in ":80" when HttpPort is 80.
                                NewEquipment.ManagingApplicationArguments = ProjectSites(i).Mainframes(j).CurrentIP.ToString & ":" & ProjectSites(i).Mainframes(j).HttpPort

                            End If

                            ' Both alarm flags come from the record for both kinds.
                            NewEquipment.OfflineAsAlarm = ProjectSites(i).Mainframes(j).OfflineAsAlarm
                            NewEquipment.AllowedSnmpFault = ProjectSites(i).Mainframes(j).AllowedFailedRequestes

                            NewEquipment.GraphProperties.Label = ProjectSites(i).Mainframes(j).Label
                            NewEquipment.GraphProperties.LedState = LedColor.black
                            NewEquipment.EmailAlertEnable = ProjectSites(i).Mainframes(j).EmailAlertEnabled

                            AddGraphicEquipmentHandlers(NewEquipment)
                            If ProjectSites(i).Mainframes(j).EquipmentType = SerializationEquipmentType.Mainframe Then
                                AddGraphicMainframeHandlers(DirectCast(NewEquipment, GraphicMainframe))
                            Else
                                AddGraphicThirdPartsEqipmentHandlers(DirectCast(NewEquipment, GraphicThirdPartsEquipment))
                            End If
                            Sites(Sites.Count - 1).GraphicEquipments.Add(NewEquipment)
                        Next
                    Next

                    ' Links are resolved for every record after the first pass.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            If ProjectSites(i).Mainframes(j).ConnectedTo IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectedTo.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectedTo
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectedTo.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If

                            If ProjectSites(i).Mainframes(j).ConnectionFrom IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectionFrom.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectionFrom
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectionFrom.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If
                        Next
                    Next

                    ' EmailAlert_UseSSL is not among the copied fields here and keeps its earlier
                    ' value.
                    EmailAlertGeneralEnable = ProjectVer7.EmailAlert.Enabled
                    EmailAlert_ServerHost = ProjectVer7.EmailAlert.ServerHost
                    EmailAlert_ServerPort = ProjectVer7.EmailAlert.ServerPort
                    EmailAlert_Username = ProjectVer7.EmailAlert.Username
                    EmailAlert_Password = ProjectVer7.EmailAlert.Password
                    EmailAlert_SenderAddress = ProjectVer7.EmailAlert.SenderAddress
                    EmailAlert_Recipients = ProjectVer7.EmailAlert.Recipients
                    pctEmailAlert.Visible = EmailAlertGeneralEnable

                    AcousticAlertEnable = ProjectVer7.AcousticAlert.Enabled
                    AcousticAlert_UsePcBuzzer = ProjectVer7.AcousticAlert.UserPcBuzzer
                    pctAcousticAlert.Visible = AcousticAlertEnable

                    Me.Activate()
                    Me.Cursor = Cursors.Default
                    pnlProject.Invalidate()
                End If

                Wait(100)

                ' The email alert thread still starts when enabled in this format.
                If EmailAlertGeneralEnable Then
                    StartEmailAlertThread()
                End If

                Return True

            Catch ex As Exception
                ' A build failure is final and clears the partly built Sites.
                file.Close()
                Me.Text = "eNMS"
                If dlgConnecting.Visible Then
                    dlgConnecting.Close()
                End If
                MsgBox("Error while opening """ & ProjectName & """ project: " & ex.Message, MsgBoxStyle.Critical)
                Sites.Clear()
                Me.Enabled = True
                Me.Activate()
                Return False
            End Try

        Catch ex As Exception
            ' Falls through to SerializationProject_8.
            file.Close()
        End Try

        ' Reopen for SerializationProject_8 with the usual final handling of an open failure.
        Try
            file = System.IO.File.Open(path, FileMode.Open)
        Catch ex As Exception
            If file IsNot Nothing Then
                file.Close()
            End If

            Me.Text = "eNMS"

            If dlgConnecting.Visible Then
                dlgConnecting.Close()
            End If

            MsgBox("Error while opening """ & fi.Name & """ file: " & ex.Message, MsgBoxStyle.Critical)

            Sites.Clear()
            Me.Enabled = True
            Me.Activate()
            Return False
        End Try

        ' Seventh attempt: SerializationProject_8. Besides Sites its object has an MFRs array,
        ' read into SharedMainframes, and its device records carry no allowed-fault count.
        Try
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            bf.Binder = New MyClasses.OwnTypesBinder
            Dim ProjectVer6 As SerializationProject_8 = bf.Deserialize(file)

            'Check for password protection
            If ProjectVer6.Password IsNot Nothing AndAlso ProjectVer6.Password.Length <> 0 Then
                ' Password prompting is the same as in the newer formats.
                dlgProjectLogin.txtPassword.Clear()
                If dlgProjectLogin.ShowDialog = DialogResult.Cancel Then
                    file.Close()
                    Sites.Clear()
                    Me.Enabled = True
                    Me.Activate()
                    Return False
                Else
                    If dlgProjectLogin.txtPassword.Text <> ProjectVer6.Password Then
                        file.Close()
                        MsgBox("Password not valid.", MsgBoxStyle.Exclamation)
                        Sites.Clear()
                        Me.Enabled = True
                        Me.Activate()
                        Return False
                    End If
                End If
                ProjectPassword = ProjectVer6.Password
            End If

            Try
                ' Scheduler is taken from this format as well.
                Scheduler = ProjectVer6.Scheduler

                Dim ProjectSites As SerializationSite_8() = ProjectVer6.Sites
                ' SharedMainframes takes part only in the emptiness test below; no device is built
                ' from it.
                Dim SharedMainframes As SerializationMainframe_8() = ProjectVer6.MFRs

                tsmiSave.Enabled = False
                tsbSave.Enabled = False

                file.Close()

                Me.Text = "eNMS - " & ProjectName

                ' The project counts as empty only when both arrays are empty. And evaluates both
                ' sides, so a Nothing SharedMainframes would throw into the inner Catch.
                If ProjectSites.Length = 0 And SharedMainframes.Length = 0 Then
                    Dim Fi2 As New FileInfo(path)
                    MsgBox("The project """ & Fi2.Name.Substring(0, Fi2.Name.Length - 4) & """ does not contains any site or mainframe", MsgBoxStyle.Information)
                    Return True
                End If

                ' With no sites but some shared mainframes this test is false. Nothing is built
                ' and no alert settings are copied, yet True is still returned after Wait(100).
                If ProjectSites.Length > 0 Then
                    Dim SiteMinLocX As Integer = Integer.MaxValue
                    Dim SiteMinLocY As Integer = Integer.MaxValue

                    For Each ProjectSite In ProjectSites
                        If ProjectSite.Location.X < SiteMinLocX Then
                            SiteMinLocX = ProjectSite.Location.X
                        End If

                        If ProjectSite.Location.Y < SiteMinLocY Then
                            SiteMinLocY = ProjectSite.Location.Y
                        End If
                    Next

                    Dim SW As Integer = SiteWidth

                    ' Sites are built and shifted as in the newer formats, with the cached width.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        Dim NewSite As New Site(SW)
                        NewSite.SiteName = ProjectSites(i).SiteName
                        NewSite.Location = ProjectSites(i).Location
                        If SiteMinLocX < 0 Then
                            NewSite.Location += New Point(-SiteMinLocX + 10, 0)
                        End If
                        If SiteMinLocY < 0 Then
                            NewSite.Location += New Point(0, -SiteMinLocY + 10)
                        End If
                        Sites.Add(NewSite)
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            Dim NewNetAdd As System.Net.IPAddress = ProjectSites(i).Mainframes(j).CurrentIP
                            Dim NewEquipment As GraphicEquipment

                            ' The kind is chosen by EquipmentType.
                            If ProjectSites(i).Mainframes(j).EquipmentType = SerializationEquipmentType.Mainframe Then
                                NewEquipment = New GraphicMainframe(NewSite, NewNetAdd, False)

                                If ProjectSites(i).Mainframes(j).FtpControlPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort = ProjectSites(i).Mainframes(j).FtpControlPort
                                End If
                                Dim FtpPdp As Integer = ProjectSites(i).Mainframes(j).FtpDataPort
                                If FtpPdp = -1 Then FtpPdp = Nothing
                                DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = FtpPdp

                                If ProjectSites(i).Mainframes(j).SnmpPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.SNMP.Port = ProjectSites(i).Mainframes(j).SnmpPort
                                End If

                                If ProjectSites(i).Mainframes(j).TelnetPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.Telnet.Port = ProjectSites(i).Mainframes(j).TelnetPort
                                End If

                                ' In this format only mainframes get OfflineAsAlarm after
                                ' construction, and they get no AllowedSnmpFault from the file.
                                NewEquipment.OfflineAsAlarm = ProjectSites(i).Mainframes(j).OfflineAsAlarm
                            Else
                                Dim ThirdPartsSecFields As New SnmpSecurityFields
                                ThirdPartsSecFields.ReadCommunity = ProjectSites(i).Mainframes(j).SnmpReadCommunity
                                ThirdPartsSecFields.WriteCommunity = ProjectSites(i).Mainframes(j).SnmpWriteCommunity

                                ' Third-party devices receive the stored offline flag but
                                ' DefaultAllowedFailedRequestes as their allowed fault count,
                                ' since the record holds none.
                                NewEquipment = New GraphicThirdPartsEquipment(NewSite, _
                                                                                      NewNetAdd, _
                                                                                      ProjectSites(i).Mainframes(j).ImageIndex, _
                                                                                      0, _
                                                                                      ThirdPartsSecFields, _
                                                                                      ProjectSites(i).Mainframes(j).ThirdPartsAlarmFields.ToArray, _
                                                                                      ProjectSites(i).Mainframes(j).OfflineAsAlarm, _
                                                                                      DefaultAllowedFailedRequestes, _
                                                                                      False)

                                NewEquipment.Equipment.SnmpPort = ProjectSites(i).Mainframes(j).SnmpPort

                                ' Arguments come from the IP text, a colon and HttpPort.
                                NewEquipment.ManagingApplicationArguments = ProjectSites(i).Mainframes(j).CurrentIP.ToString & ":" & ProjectSites(i).Mainframes(j).HttpPort

                            End If

                            ' Label, black LED and email flag are set for both kinds; no later
                            ' step sets the alarm flags for this format.
                            NewEquipment.GraphProperties.Label = ProjectSites(i).Mainframes(j).Label
                            NewEquipment.GraphProperties.LedState = LedColor.black
                            NewEquipment.EmailAlertEnable = ProjectSites(i).Mainframes(j).EmailAlertEnabled

                            AddGraphicEquipmentHandlers(NewEquipment)
                            If ProjectSites(i).Mainframes(j).EquipmentType = SerializationEquipmentType.Mainframe Then
                                AddGraphicMainframeHandlers(DirectCast(NewEquipment, GraphicMainframe))
                            Else
                                AddGraphicThirdPartsEqipmentHandlers(DirectCast(NewEquipment, GraphicThirdPartsEquipment))
                            End If
                            Sites(Sites.Count - 1).GraphicEquipments.Add(NewEquipment)
                        Next
                    Next


                    ' Links are resolved for every record after all sites exist.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            If ProjectSites(i).Mainframes(j).ConnectedTo IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectedTo.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectedTo
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectedTo.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If

                            If ProjectSites(i).Mainframes(j).ConnectionFrom IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectionFrom.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectionFrom
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectionFrom.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If
                        Next
                    Next

                    ' Email settings are copied without UseSSL, which keeps its value from before
                    ' the call.
                    EmailAlertGeneralEnable = ProjectVer6.EmailAlert.Enabled
                    EmailAlert_ServerHost = ProjectVer6.EmailAlert.ServerHost
                    EmailAlert_ServerPort = ProjectVer6.EmailAlert.ServerPort
                    EmailAlert_Username = ProjectVer6.EmailAlert.Username
                    EmailAlert_Password = ProjectVer6.EmailAlert.Password
                    EmailAlert_SenderAddress = ProjectVer6.EmailAlert.SenderAddress
                    EmailAlert_Recipients = ProjectVer6.EmailAlert.Recipients
                    pctEmailAlert.Visible = EmailAlertGeneralEnable

                    ' Acoustic settings and their icon are copied as in the newer formats.
                    AcousticAlertEnable = ProjectVer6.AcousticAlert.Enabled
                    AcousticAlert_UsePcBuzzer = ProjectVer6.AcousticAlert.UserPcBuzzer
                    pctAcousticAlert.Visible = AcousticAlertEnable

                    Me.Activate()
                    Me.Cursor = Cursors.Default
                    pnlProject.Invalidate()
                End If

                ' Unlike the newer formats, this branch does not call StartEmailAlertThread, even
                ' when EmailAlertGeneralEnable was read as True.
                Wait(100)

                Return True

            Catch ex As Exception
                ' A build failure is final and clears the partly built Sites.
                file.Close()
                Me.Text = "eNMS"
                If dlgConnecting.Visible Then
                    dlgConnecting.Close()
                End If
                MsgBox("Error while opening """ & ProjectName & """ project: " & ex.Message, MsgBoxStyle.Critical)
                Sites.Clear()
                Me.Enabled = True
                Me.Activate()
                Return False
            End Try

        Catch ex As Exception
            ' Falls through to SerializationProject_7.
            file.Close()
        End Try

        ' Reopen for SerializationProject_7; failing to open ends the call with False.
        Try
            file = System.IO.File.Open(path, FileMode.Open)
        Catch ex As Exception
            If file IsNot Nothing Then
                file.Close()
            End If

            Me.Text = "eNMS"

            If dlgConnecting.Visible Then
                dlgConnecting.Close()
            End If

            MsgBox("Error while opening """ & fi.Name & """ file: " & ex.Message, MsgBoxStyle.Critical)

            Sites.Clear()
            Me.Enabled = True
            Me.Activate()
            Return False
        End Try

        ' Eighth attempt: SerializationProject_7, again with Sites and MFRs. Third-party devices
        ' are always flagged offline-as-alarm with DefaultAllowedFailedRequestes, and mainframes
        ' get neither flag from the file.
        Try
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            bf.Binder = New MyClasses.OwnTypesBinder
            Dim ProjectVer5 As SerializationProject_7 = bf.Deserialize(file)

            'Check for password protection
            If ProjectVer5.Password IsNot Nothing AndAlso ProjectVer5.Password.Length <> 0 Then
                ' The password rule is unchanged.
                dlgProjectLogin.txtPassword.Clear()
                If dlgProjectLogin.ShowDialog = DialogResult.Cancel Then
                    file.Close()
                    Sites.Clear()
                    Me.Enabled = True
                    Me.Activate()
                    Return False
                Else
                    If dlgProjectLogin.txtPassword.Text <> ProjectVer5.Password Then
                        file.Close()
                        MsgBox("Password not valid.", MsgBoxStyle.Exclamation)
                        Sites.Clear()
                        Me.Enabled = True
                        Me.Activate()
                        Return False
                    End If
                End If
                ProjectPassword = ProjectVer5.Password
            End If

            Try
                ' Scheduler is replaced before the build.
                Scheduler = ProjectVer5.Scheduler

                Dim ProjectSites As SerializationSite_7() = ProjectVer5.Sites
                Dim SharedMainframes As SerializationMainframe_7() = ProjectVer5.MFRs

                tsmiSave.Enabled = False
                tsbSave.Enabled = False

                file.Close()

                Me.Text = "eNMS - " & ProjectName

                ' Empty only when both Sites and MFRs are empty; sites left empty with shared
                ' mainframes present skip the build and still return True.
                If ProjectSites.Length = 0 And SharedMainframes.Length = 0 Then
                    Dim Fi2 As New FileInfo(path)
                    MsgBox("The project """ & Fi2.Name.Substring(0, Fi2.Name.Length - 4) & """ does not contains any site or mainframe", MsgBoxStyle.Information)
                    Return True
                End If

                If ProjectSites.Length > 0 Then
                    Dim SiteMinLocX As Integer = Integer.MaxValue
                    Dim SiteMinLocY As Integer = Integer.MaxValue

                    For Each ProjectSite In ProjectSites
                        If ProjectSite.Location.X < SiteMinLocX Then
                            SiteMinLocX = ProjectSite.Location.X
                        End If

                        If ProjectSite.Location.Y < SiteMinLocY Then
                            SiteMinLocY = ProjectSite.Location.Y
                        End If
                    Next

                    Dim SW As Integer = SiteWidth

                    ' Each site gets the cached width and the usual shift for negative
                    ' coordinates.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        Dim NewSite As New Site(SW)
                        NewSite.SiteName = ProjectSites(i).SiteName
                        NewSite.Location = ProjectSites(i).Location
                        If SiteMinLocX < 0 Then
                            NewSite.Location += New Point(-SiteMinLocX + 10, 0)
                        End If
                        If SiteMinLocY < 0 Then
                            NewSite.Location += New Point(0, -SiteMinLocY + 10)
                        End If
                        Sites.Add(NewSite)
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            Dim NewNetAdd As System.Net.IPAddress = ProjectSites(i).Mainframes(j).CurrentIP
                            Dim NewEquipment As GraphicEquipment

                            ' Mainframes come from records whose EquipmentType is Mainframe, built
                            ' with False as the third argument.
                            If ProjectSites(i).Mainframes(j).EquipmentType = SerializationEquipmentType.Mainframe Then
                                NewEquipment = New GraphicMainframe(NewSite, NewNetAdd, False)

                                If ProjectSites(i).Mainframes(j).FtpControlPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort = ProjectSites(i).Mainframes(j).FtpControlPort
                                End If
                                ' A data port of -1 is stored as 0 on the frame.
                                Dim FtpPdp As Integer = ProjectSites(i).Mainframes(j).FtpDataPort
                                If FtpPdp = -1 Then FtpPdp = Nothing
                                DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = FtpPdp

                                If ProjectSites(i).Mainframes(j).SnmpPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.SNMP.Port = ProjectSites(i).Mainframes(j).SnmpPort
                                End If

                                If ProjectSites(i).Mainframes(j).TelnetPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.Telnet.Port = ProjectSites(i).Mainframes(j).TelnetPort
                                End If
                            Else
                                Dim ThirdPartsSecFields As New SnmpSecurityFields
                                ' The read and write communities are copied from the record.
                                ThirdPartsSecFields.ReadCommunity = ProjectSites(i).Mainframes(j).SnmpReadCommunity
                                ThirdPartsSecFields.WriteCommunity = ProjectSites(i).Mainframes(j).SnmpWriteCommunity

                                ' Offline-as-alarm is passed as a fixed True and the fault count
                                ' as DefaultAllowedFailedRequestes, whatever the record holds.
                                NewEquipment = New GraphicThirdPartsEquipment(NewSite, _
                                                                                      NewNetAdd, _
                                                                                      ProjectSites(i).Mainframes(j).ImageIndex, _
                                                                                      0, _
                                                                                      ThirdPartsSecFields, _
                                                                                      ProjectSites(i).Mainframes(j).ThirdPartsAlarmFields.ToArray, _
                                                                                      True, _
                                                                                      DefaultAllowedFailedRequestes, _
                                                                                      False)

                                NewEquipment.Equipment.SnmpPort = ProjectSites(i).Mainframes(j).SnmpPort

                                ' Arguments are the IP text, a colon and HttpPort.
                                NewEquipment.ManagingApplicationArguments = ProjectSites(i).Mainframes(j).CurrentIP.ToString & ":" & ProjectSites(i).Mainframes(j).HttpPort
                            End If

                            ' No alarm flags are set after construction for either kind in this
                            ' format.
                            NewEquipment.GraphProperties.Label = ProjectSites(i).Mainframes(j).Label
                            NewEquipment.GraphProperties.LedState = LedColor.black
                            NewEquipment.EmailAlertEnable = ProjectSites(i).Mainframes(j).EmailAlertEnabled

                            AddGraphicEquipmentHandlers(NewEquipment)
                            If ProjectSites(i).Mainframes(j).EquipmentType = SerializationEquipmentType.Mainframe Then
                                AddGraphicMainframeHandlers(DirectCast(NewEquipment, GraphicMainframe))
                            Else
                                AddGraphicThirdPartsEqipmentHandlers(DirectCast(NewEquipment, GraphicThirdPartsEquipment))
                            End If
                            Sites(Sites.Count - 1).GraphicEquipments.Add(NewEquipment)
                        Next
                    Next


                    ' Links are resolved after all sites exist.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            If ProjectSites(i).Mainframes(j).ConnectedTo IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectedTo.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectedTo
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectedTo.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If

                            If ProjectSites(i).Mainframes(j).ConnectionFrom IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectionFrom.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectionFrom
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectionFrom.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If
                        Next
                    Next

                    ' Email settings are copied without UseSSL.
                    EmailAlertGeneralEnable = ProjectVer5.EmailAlert.Enabled
                    EmailAlert_ServerHost = ProjectVer5.EmailAlert.ServerHost
                    EmailAlert_ServerPort = ProjectVer5.EmailAlert.ServerPort
                    EmailAlert_Username = ProjectVer5.EmailAlert.Username
                    EmailAlert_Password = ProjectVer5.EmailAlert.Password
                    EmailAlert_SenderAddress = ProjectVer5.EmailAlert.SenderAddress
                    EmailAlert_Recipients = ProjectVer5.EmailAlert.Recipients
                    pctEmailAlert.Visible = EmailAlertGeneralEnable

                    AcousticAlertEnable = ProjectVer5.AcousticAlert.Enabled
                    AcousticAlert_UsePcBuzzer = ProjectVer5.AcousticAlert.UserPcBuzzer
                    pctAcousticAlert.Visible = AcousticAlertEnable

                    Me.Activate()
                    Me.Cursor = Cursors.Default
                    pnlProject.Invalidate()
                End If

                ' No email alert thread is started in this branch.
                Wait(100)

                Return True

            Catch ex As Exception
                ' A build failure is final and clears the partly built Sites.
                file.Close()
                Me.Text = "eNMS"
                If dlgConnecting.Visible Then
                    dlgConnecting.Close()
                End If
                MsgBox("Error while opening """ & ProjectName & """ project: " & ex.Message, MsgBoxStyle.Critical)
                Sites.Clear()
                Me.Enabled = True
                Me.Activate()
                Return False
            End Try

        Catch ex As Exception
            ' Falls through to SerializationProject_6.
            file.Close()
        End Try

        ' Reopen for SerializationProject_6 with the usual final handling of an open failure.
        Try
            file = System.IO.File.Open(path, FileMode.Open)
        Catch ex As Exception
            If file IsNot Nothing Then
                file.Close()
            End If

            Me.Text = "eNMS"

            If dlgConnecting.Visible Then
                dlgConnecting.Close()
            End If

            MsgBox("Error while opening """ & fi.Name & """ file: " & ex.Message, MsgBoxStyle.Critical)

            Sites.Clear()
            Me.Enabled = True
            Me.Activate()
            Return False
        End Try

        ' Ninth attempt: SerializationProject_6. Mainframes are built with the long
        ' GraphicMainframe constructor, and third-party devices use fixed community strings.
        Try
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            bf.Binder = New MyClasses.OwnTypesBinder
            Dim ProjectVer4 As SerializationProject_6 = bf.Deserialize(file)

            'Check for password protection
            If ProjectVer4.Password IsNot Nothing AndAlso ProjectVer4.Password.Length <> 0 Then
                ' The password rule is the same as above.
                dlgProjectLogin.txtPassword.Clear()
                If dlgProjectLogin.ShowDialog = DialogResult.Cancel Then
                    file.Close()
                    Sites.Clear()
                    Me.Enabled = True
                    Me.Activate()
                    Return False
                Else
                    If dlgProjectLogin.txtPassword.Text <> ProjectVer4.Password Then
                        file.Close()
                        MsgBox("Password not valid.", MsgBoxStyle.Exclamation)
                        Sites.Clear()
                        Me.Enabled = True
                        Me.Activate()
                        Return False
                    End If
                End If
                ProjectPassword = ProjectVer4.Password
            End If

            Try
                ' Scheduler is taken from this format.
                Scheduler = ProjectVer4.Scheduler

                Dim ProjectSites As SerializationSite_6() = ProjectVer4.Sites
                Dim SharedMainframes As SerializationMainframe_6() = ProjectVer4.MFRs

                tsmiSave.Enabled = False
                tsbSave.Enabled = False

                file.Close()

                Me.Text = "eNMS - " & ProjectName

                ' Empty only when both Sites and MFRs are empty.
                If ProjectSites.Length = 0 And SharedMainframes.Length = 0 Then
                    Dim Fi2 As New FileInfo(path)
                    MsgBox("The project """ & Fi2.Name.Substring(0, Fi2.Name.Length - 4) & """ does not contains any site or mainframe", MsgBoxStyle.Information)
                    Return True
                End If

                If ProjectSites.Length > 0 Then
                    Dim SiteMinLocX As Integer = Integer.MaxValue
                    Dim SiteMinLocY As Integer = Integer.MaxValue

                    For Each ProjectSite In ProjectSites
                        If ProjectSite.Location.X < SiteMinLocX Then
                            SiteMinLocX = ProjectSite.Location.X
                        End If

                        If ProjectSite.Location.Y < SiteMinLocY Then
                            SiteMinLocY = ProjectSite.Location.Y
                        End If
                    Next

                    ' SiteWidth is read once per site here, not cached, so each site costs its own
                    ' text measurement.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        Dim NewSite As New Site(SiteWidth)
                        NewSite.SiteName = ProjectSites(i).SiteName
                        NewSite.Location = ProjectSites(i).Location
                        If SiteMinLocX < 0 Then
                            NewSite.Location += New Point(-SiteMinLocX + 10, 0)
                        End If
                        If SiteMinLocY < 0 Then
                            NewSite.Location += New Point(0, -SiteMinLocY + 10)
                        End If
                        Sites.Add(NewSite)
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            Dim NewNetAdd As System.Net.IPAddress = ProjectSites(i).Mainframes(j).CurrentIP
                            Dim NewEquipment As GraphicEquipment
                            If ProjectSites(i).Mainframes(j).EquipmentType = SerializationEquipmentType.Mainframe Then
                                ' The long constructor receives fixed numbers plus True,
                                ' DefaultAllowedFailedRequestes and False. The stored FTP control,
                                ' SNMP and Telnet ports then override the matching settings when
                                ' nonzero, and the stored data port is always written, with -1
                                ' becoming 0.
                                NewEquipment = New GraphicMainframe(NewSite, NewNetAdd, 8888, 22, 21, 0, 23, 161, True, DefaultAllowedFailedRequestes, False)

                                If ProjectSites(i).Mainframes(j).FtpControlPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort = ProjectSites(i).Mainframes(j).FtpControlPort
                                End If
                                Dim FtpPdp As Integer = ProjectSites(i).Mainframes(j).FtpDataPort
                                If FtpPdp = -1 Then FtpPdp = Nothing
                                DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = FtpPdp

                                If ProjectSites(i).Mainframes(j).SnmpPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.SNMP.Port = ProjectSites(i).Mainframes(j).SnmpPort
                                End If

                                If ProjectSites(i).Mainframes(j).TelnetPort <> Nothing Then
                                    DirectCast(NewEquipment, GraphicMainframe).AssociatedFrame.Mfr2Compatibility.Telnet.Port = ProjectSites(i).Mainframes(j).TelnetPort
                                End If
                            Else
                                ' No community string is read from the record: both the read and
                                ' the write community are set to "public".
                                Dim ThirdPartsSecFields As New SnmpSecurityFields
                                ThirdPartsSecFields.ReadCommunity = "public"
                                ThirdPartsSecFields.WriteCommunity = "public"


                                ' Offline-as-alarm is fixed at True, the allowed fault count at
                                ' DefaultAllowedFailedRequestes, and the SNMP version argument is
                                ' 0.
                                NewEquipment = New GraphicThirdPartsEquipment(NewSite, _
                                                                                      NewNetAdd, _
                                                                                      ProjectSites(i).Mainframes(j).ImageIndex, _
                                                                                      0, _
                                                                                      ThirdPartsSecFields, _
                                                                                      ProjectSites(i).Mainframes(j).ThirdPartsAlarmFields.ToArray, _
                                                                                      True, _
                                                                                      DefaultAllowedFailedRequestes, _
                                                                                      False)

                                NewEquipment.Equipment.SnmpPort = ProjectSites(i).Mainframes(j).SnmpPort

                                ' Arguments are the IP text, a colon and the stored HttpPort.
                                NewEquipment.ManagingApplicationArguments = ProjectSites(i).Mainframes(j).CurrentIP.ToString & ":" & ProjectSites(i).Mainframes(j).HttpPort
                            End If

                            ' No OfflineAsAlarm or AllowedSnmpFault is set after construction in
                            ' this format.
                            NewEquipment.GraphProperties.Label = ProjectSites(i).Mainframes(j).Label
                            NewEquipment.GraphProperties.LedState = LedColor.black
                            NewEquipment.EmailAlertEnable = ProjectSites(i).Mainframes(j).EmailAlertEnabled


                            AddGraphicEquipmentHandlers(NewEquipment)
                            If ProjectSites(i).Mainframes(j).EquipmentType = SerializationEquipmentType.Mainframe Then
                                AddGraphicMainframeHandlers(DirectCast(NewEquipment, GraphicMainframe))
                            Else
                                AddGraphicThirdPartsEqipmentHandlers(DirectCast(NewEquipment, GraphicThirdPartsEquipment))
                            End If
                            Sites(Sites.Count - 1).GraphicEquipments.Add(NewEquipment)
                        Next
                    Next


                    ' Links are resolved after all sites exist, for every record.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            If ProjectSites(i).Mainframes(j).ConnectedTo IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectedTo.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectedTo
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectedTo.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If

                            If ProjectSites(i).Mainframes(j).ConnectionFrom IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectionFrom.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectionFrom
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectionFrom.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If
                        Next
                    Next

                    ' Email settings are copied without UseSSL.
                    EmailAlertGeneralEnable = ProjectVer4.EmailAlert.Enabled
                    EmailAlert_ServerHost = ProjectVer4.EmailAlert.ServerHost
                    EmailAlert_ServerPort = ProjectVer4.EmailAlert.ServerPort
                    EmailAlert_Username = ProjectVer4.EmailAlert.Username
                    EmailAlert_Password = ProjectVer4.EmailAlert.Password
                    EmailAlert_SenderAddress = ProjectVer4.EmailAlert.SenderAddress
                    EmailAlert_Recipients = ProjectVer4.EmailAlert.Recipients
                    pctEmailAlert.Visible = EmailAlertGeneralEnable

                    AcousticAlertEnable = ProjectVer4.AcousticAlert.Enabled
                    AcousticAlert_UsePcBuzzer = ProjectVer4.AcousticAlert.UserPcBuzzer
                    pctAcousticAlert.Visible = AcousticAlertEnable

                    Me.Activate()
                    Me.Cursor = Cursors.Default
                    pnlProject.Invalidate()
                End If

                ' No email alert thread is started in this branch.
                Wait(100)

                Return True

            Catch ex As Exception
                ' A build failure is final and clears the partly built Sites.
                file.Close()
                Me.Text = "eNMS"
                If dlgConnecting.Visible Then
                    dlgConnecting.Close()
                End If
                MsgBox("Error while opening """ & ProjectName & """ project: " & ex.Message, MsgBoxStyle.Critical)
                Sites.Clear()
                Me.Enabled = True
                Me.Activate()
                Return False
            End Try

        Catch ex As Exception
            ' Falls through to SerializationProject_5.
            file.Close()
        End Try

        ' Reopen for SerializationProject_5; failing to open ends the call with False.
        Try
            file = System.IO.File.Open(path, FileMode.Open)
        Catch ex As Exception
            If file IsNot Nothing Then
                file.Close()
            End If

            Me.Text = "eNMS"

            If dlgConnecting.Visible Then
                dlgConnecting.Close()
            End If

            MsgBox("Error while opening """ & fi.Name & """ file: " & ex.Message, MsgBoxStyle.Critical)

            Sites.Clear()
            Me.Enabled = True
            Me.Activate()
            Return False
        End Try

        ' Tenth attempt: SerializationProject_5. Every record becomes a GraphicMainframe, since
        ' nothing here tests an equipment kind.
        Try
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            bf.Binder = New MyClasses.OwnTypesBinder
            Dim ProjectVer3 As SerializationProject_5 = bf.Deserialize(file)

            'Check for password protection
            If ProjectVer3.Password IsNot Nothing AndAlso ProjectVer3.Password.Length <> 0 Then
                ' The password rule is the same as above.
                dlgProjectLogin.txtPassword.Clear()
                If dlgProjectLogin.ShowDialog = DialogResult.Cancel Then
                    file.Close()
                    Sites.Clear()
                    Me.Enabled = True
                    Me.Activate()
                    Return False
                Else
                    If dlgProjectLogin.txtPassword.Text <> ProjectVer3.Password Then
                        file.Close()
                        MsgBox("Password not valid.", MsgBoxStyle.Exclamation)
                        Sites.Clear()
                        Me.Enabled = True
                        Me.Activate()
                        Return False
                    End If
                End If
                ProjectPassword = ProjectVer3.Password
            End If

            Try
                ' Scheduler is taken from this format.
                Scheduler = ProjectVer3.Scheduler

                Dim ProjectSites As SerializationSite_5() = ProjectVer3.Sites
                Dim SharedMainframes As SerializationMainframe_5() = ProjectVer3.MFRs

                tsmiSave.Enabled = False
                tsbSave.Enabled = False

                file.Close()

                Me.Text = "eNMS - " & ProjectName

                ' Empty only when both Sites and MFRs are empty.
                If ProjectSites.Length = 0 And SharedMainframes.Length = 0 Then
                    Dim Fi2 As New FileInfo(path)
                    MsgBox("The project """ & Fi2.Name.Substring(0, Fi2.Name.Length - 4) & """ does not contains any site or mainframe", MsgBoxStyle.Information)
                    Return True
                End If

                If ProjectSites.Length > 0 Then
                    Dim SiteMinLocX As Integer = Integer.MaxValue
                    Dim SiteMinLocY As Integer = Integer.MaxValue

                    For Each ProjectSite In ProjectSites
                        If ProjectSite.Location.X < SiteMinLocX Then
                            SiteMinLocX = ProjectSite.Location.X
                        End If

                        If ProjectSite.Location.Y < SiteMinLocY Then
                            SiteMinLocY = ProjectSite.Location.Y
                        End If
                    Next

                    For i As Byte = 0 To ProjectSites.Length - 1
                        ' A fresh width measurement is made for each site.
                        Dim NewSite As New Site(SiteWidth)
                        NewSite.SiteName = ProjectSites(i).SiteName
                        NewSite.Location = ProjectSites(i).Location
                        If SiteMinLocX < 0 Then
                            NewSite.Location += New Point(-SiteMinLocX + 10, 0)
                        End If
                        If SiteMinLocY < 0 Then
                            NewSite.Location += New Point(0, -SiteMinLocY + 10)
                        End If
                        Sites.Add(NewSite)
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            Dim NewNetAdd As System.Net.IPAddress = ProjectSites(i).Mainframes(j).CurrentIP

                            ' Each record is built as a GraphicMainframe with False as the third
                            ' argument.
                            Dim NewEquipment As New GraphicMainframe(NewSite, NewNetAdd, False)

                            If ProjectSites(i).Mainframes(j).FtpControlPort <> Nothing Then
                                NewEquipment.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort = ProjectSites(i).Mainframes(j).FtpControlPort
                            End If
                            ' Data port rule: -1 becomes 0, and the value is always written.
                            Dim FtpPdp As Integer = ProjectSites(i).Mainframes(j).FtpDataPort
                            If FtpPdp = -1 Then FtpPdp = Nothing
                            NewEquipment.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = FtpPdp

                            If ProjectSites(i).Mainframes(j).SnmpPort <> Nothing Then
                                NewEquipment.AssociatedFrame.Mfr2Compatibility.SNMP.Port = ProjectSites(i).Mainframes(j).SnmpPort
                            End If

                            If ProjectSites(i).Mainframes(j).TelnetPort <> Nothing Then
                                NewEquipment.AssociatedFrame.Mfr2Compatibility.Telnet.Port = ProjectSites(i).Mainframes(j).TelnetPort
                            End If

                            ' Label, black LED and email flag are set; no alarm flags are read.
                            NewEquipment.GraphProperties.Label = ProjectSites(i).Mainframes(j).Label
                            NewEquipment.GraphProperties.LedState = LedColor.black
                            NewEquipment.EmailAlertEnable = ProjectSites(i).Mainframes(j).EmailAlertEnabled

                            ' No cast is needed because NewEquipment is already typed as
                            ' GraphicMainframe.
                            AddGraphicEquipmentHandlers(NewEquipment)
                            AddGraphicMainframeHandlers(NewEquipment)
                            Sites(Sites.Count - 1).GraphicEquipments.Add(NewEquipment)
                        Next
                    Next


                    ' Links are resolved after all sites exist.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            If ProjectSites(i).Mainframes(j).ConnectedTo IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectedTo.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectedTo
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectedTo.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If

                            If ProjectSites(i).Mainframes(j).ConnectionFrom IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectionFrom.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectionFrom
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectionFrom.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If
                        Next
                    Next

                    ' Email settings are copied without UseSSL.
                    EmailAlertGeneralEnable = ProjectVer3.EmailAlert.Enabled
                    EmailAlert_ServerHost = ProjectVer3.EmailAlert.ServerHost
                    EmailAlert_ServerPort = ProjectVer3.EmailAlert.ServerPort
                    EmailAlert_Username = ProjectVer3.EmailAlert.Username
                    EmailAlert_Password = ProjectVer3.EmailAlert.Password
                    EmailAlert_SenderAddress = ProjectVer3.EmailAlert.SenderAddress
                    EmailAlert_Recipients = ProjectVer3.EmailAlert.Recipients
                    pctEmailAlert.Visible = EmailAlertGeneralEnable

                    AcousticAlertEnable = ProjectVer3.AcousticAlert.Enabled
                    AcousticAlert_UsePcBuzzer = ProjectVer3.AcousticAlert.UserPcBuzzer
                    pctAcousticAlert.Visible = AcousticAlertEnable

                    Me.Activate()
                    Me.Cursor = Cursors.Default
                    pnlProject.Invalidate()
                End If

                Wait(100)

                ' No email alert thread is started in this branch.
                Return True

            Catch ex As Exception
                ' A build failure is final and clears the partly built Sites.
                file.Close()
                Me.Text = "eNMS"
                If dlgConnecting.Visible Then
                    dlgConnecting.Close()
                End If
                MsgBox("Error while opening """ & ProjectName & """ project: " & ex.Message, MsgBoxStyle.Critical)
                Sites.Clear()
                Me.Enabled = True
                Me.Activate()
                Return False
            End Try

        Catch ex As Exception
            ' Falls through to the last format, SerializationProject_4.
            file.Close()
        End Try

        ' The last attempt opens the file outside any Try, so an exception from this File.Open is
        ' not reported here but goes to the caller.
        file = System.IO.File.Open(path, FileMode.Open)

        Try
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            bf.Binder = New MyClasses.OwnTypesBinder
            ' Last format: SerializationProject_4. If this Deserialize or cast also throws, the
            ' outer Catch at the end reports an obsolete format.
            Dim ProjectVer2 As SerializationProject_4 = bf.Deserialize(file)

            'Check for password protection
            If ProjectVer2.Password IsNot Nothing AndAlso ProjectVer2.Password.Length <> 0 Then
                ' The password rule is the same as above.
                dlgProjectLogin.txtPassword.Clear()
                If dlgProjectLogin.ShowDialog = DialogResult.Cancel Then
                    file.Close()
                    Sites.Clear()
                    Me.Enabled = True
                    Me.Activate()
                    Return False
                Else
                    If dlgProjectLogin.txtPassword.Text <> ProjectVer2.Password Then
                        file.Close()
                        MsgBox("Password not valid.", MsgBoxStyle.Exclamation)
                        Sites.Clear()
                        Me.Enabled = True
                        Me.Activate()
                        Return False
                    End If
                End If
                ProjectPassword = ProjectVer2.Password
            End If

            Try
                ' Scheduler is taken from this format.
                Scheduler = ProjectVer2.Scheduler

                Dim ProjectSites As SerializationSite_4() = ProjectVer2.Sites
                Dim SharedMainframes As SerializationMainframe_4() = ProjectVer2.MFRs

                tsmiSave.Enabled = False
                tsbSave.Enabled = False

                file.Close()

                Me.Text = "eNMS - " & ProjectName

                ' Empty only when both Sites and MFRs are empty.
                If ProjectSites.Length = 0 And SharedMainframes.Length = 0 Then
                    Dim Fi2 As New FileInfo(path)
                    MsgBox("The project """ & Fi2.Name.Substring(0, Fi2.Name.Length - 4) & """ does not contains any site or mainframe", MsgBoxStyle.Information)
                    Return True
                End If

                If ProjectSites.Length > 0 Then
                    Dim SiteMinLocX As Integer = Integer.MaxValue
                    Dim SiteMinLocY As Integer = Integer.MaxValue

                    For Each ProjectSite In ProjectSites
                        If ProjectSite.Location.X < SiteMinLocX Then
                            SiteMinLocX = ProjectSite.Location.X
                        End If

                        If ProjectSite.Location.Y < SiteMinLocY Then
                            SiteMinLocY = ProjectSite.Location.Y
                        End If
                    Next

                    For i As Byte = 0 To ProjectSites.Length - 1
                        ' A fresh width measurement is made for each site.
                        Dim NewSite As New Site(SiteWidth)
                        NewSite.SiteName = ProjectSites(i).SiteName
                        NewSite.Location = ProjectSites(i).Location
                        If SiteMinLocX < 0 Then
                            NewSite.Location += New Point(-SiteMinLocX + 10, 0)
                        End If
                        If SiteMinLocY < 0 Then
                            NewSite.Location += New Point(0, -SiteMinLocY + 10)
                        End If
                        Sites.Add(NewSite)
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            Dim NewNetAdd As System.Net.IPAddress = ProjectSites(i).Mainframes(j).CurrentIP

                            ' Every record becomes a GraphicMainframe built with False as the
                            ' third argument.
                            Dim NewEquipment As New GraphicMainframe(NewSite, NewNetAdd, False)

                            If ProjectSites(i).Mainframes(j).FtpControlPort <> Nothing Then
                                NewEquipment.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort = ProjectSites(i).Mainframes(j).FtpControlPort
                            End If
                            Dim FtpPdp As Integer = ProjectSites(i).Mainframes(j).FtpDataPort
                            If FtpPdp = -1 Then FtpPdp = Nothing
                            NewEquipment.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = FtpPdp

                            If ProjectSites(i).Mainframes(j).SnmpPort <> Nothing Then
                                NewEquipment.AssociatedFrame.Mfr2Compatibility.SNMP.Port = ProjectSites(i).Mainframes(j).SnmpPort
                            End If

                            If ProjectSites(i).Mainframes(j).TelnetPort <> Nothing Then
                                NewEquipment.AssociatedFrame.Mfr2Compatibility.Telnet.Port = ProjectSites(i).Mainframes(j).TelnetPort
                            End If

                            ' No per-device email alert flag is read, so EmailAlertEnable keeps
                            ' the value the constructor gave it.
                            NewEquipment.GraphProperties.Label = ProjectSites(i).Mainframes(j).Label
                            NewEquipment.GraphProperties.LedState = LedColor.black

                            AddGraphicEquipmentHandlers(NewEquipment)
                            AddGraphicMainframeHandlers(NewEquipment)
                            Sites(Sites.Count - 1).GraphicEquipments.Add(NewEquipment)
                        Next
                    Next


                    ' Links are resolved after all sites exist.
                    For i As Byte = 0 To ProjectSites.Length - 1
                        For j As Integer = 0 To ProjectSites(i).Mainframes.Length - 1
                            If ProjectSites(i).Mainframes(j).ConnectedTo IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectedTo.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectedTo
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectedTo.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If

                            If ProjectSites(i).Mainframes(j).ConnectionFrom IsNot Nothing AndAlso ProjectSites(i).Mainframes(j).ConnectionFrom.Count <> 0 Then
                                For Each Coordinate As SerializationConnection In ProjectSites(i).Mainframes(j).ConnectionFrom
                                    Dim SiteIndex As Byte = Coordinate.SiteIndex
                                    Dim MfrIndex As Byte = Coordinate.MainframeIndex
                                    Sites(i).GraphicEquipments(j).GraphProperties.ConnectionFrom.Add(Sites(SiteIndex).GraphicEquipments(MfrIndex))
                                Next
                            End If
                        Next
                    Next

                    ' No email or acoustic settings are copied for this format; those form fields
                    ' and icons keep their earlier state, and no alert thread is started.
                    Me.Activate()
                    Me.Cursor = Cursors.Default
                    pnlProject.Invalidate()
                End If

                Wait(100)

                Return True

            Catch ex As Exception
                ' A build failure is final and clears the partly built Sites.
                file.Close()
                Me.Text = "eNMS"
                If dlgConnecting.Visible Then
                    dlgConnecting.Close()
                End If
                MsgBox("Error while opening """ & ProjectName & """ project: " & ex.Message, MsgBoxStyle.Critical)
                Sites.Clear()
                Me.Enabled = True
                Me.Activate()
                Return False
            End Try

        Catch ex As Exception
            ' Reached only when no format could be deserialized, cast and prompted for. This last
            ' path closes the stream, shows an obsolete-format warning and re-enables the form. It
            ' leaves Sites, the title and the connecting dialog untouched.
            file.Close()
            MsgBox("Project format obsolete.", MsgBoxStyle.Exclamation)
            Me.Enabled = True
            Me.Activate()
            Return False
        End Try

    End Function

End Class
