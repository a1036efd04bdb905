' Snapshots the in-memory project into serializable SerProject_2 objects and writes them to a
' binary file, and wires a site's events to this form's handlers. SaveProject copies each site,
' each of its equipments and, for mainframes, their links, then adds the email-alert,
' acoustic-alert, password and scheduler settings held on the form and in Common. Links are stored
' as site and equipment positions, so restoring them depends on Sites and each GraphicEquipments
' list keeping the same order. The settings handlers in the project menu call SaveProject with
' CurrentProjectFilePath after each change.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports MiveTro.TcpDeviceMonitorControl
Imports MyClasses

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Sites "

    ''' <summary>
    ''' Subscribes this form to twelve site events, so it must be called once for each site that
    ''' joins Sites. A second call for the same site would make every handler run twice per event.
    ''' </summary>
    Private Sub AddSiteHandlers(ByVal site As Site)
        AddHandler site.EndSiteNameEdit, AddressOf site_EndSiteNameEdit
        AddHandler site.SiteNameChanged, AddressOf site_SiteNameChanged
        AddHandler site.RemovingSite, AddressOf site_RemovingSite
        AddHandler site.BeginSiteNameEdit, AddressOf site_BeginSiteNameEdit
        AddHandler site.MouseDown, AddressOf site_MouseDown
        AddHandler site.Move, AddressOf site_Move
        AddHandler site.EndMove, AddressOf site_EndMove
        AddHandler site.SelectedMainframeChanged, AddressOf site_SelectedMainframeChanged
        AddHandler site.NewMainframeClick, AddressOf site_NewMainframeClick
        AddHandler site.ContextMenuStripClosed, AddressOf site_ContextmenuClosed
        AddHandler site.LedStateChanged, AddressOf site_LedStateChanged
        AddHandler site.EquipmentCountChanged, AddressOf site_EquipmentCountChanged
    End Sub
#End Region

#Region " Save Project "
    ''' <summary>
    ''' After building prj, the file is opened with FileMode.Create, which creates it or empties an
    ''' existing one, and BinaryFormatter writes the whole object graph, so every type reachable
    ''' from prj must be serializable. Exceptions from the file or the formatter reach the caller:
    ''' the email apply handler catches and reports them, while the acoustic and security handlers
    ''' do not.
    ''' </summary>
    Public Sub SaveProject(ByVal path As String)
        Dim prj As New SerProject_2
        With prj
            .Scheduler = Common.Scheduler
            ' The array starts empty and is resized to Sites.Count elements. With no sites, ReDim
            ' to -1 keeps it empty, so an empty project still saves.
            Dim siteArray(-1) As SerSite_2
            ReDim Preserve siteArray(Me.Sites.Count - 1)


            For i As Integer = 0 To Me.Sites.Count - 1
                siteArray(i) = New SerSite_2
                With siteArray(i)
                    .SiteName = Me.Sites(i).SiteName
                    .Location = Me.Sites(i).Location
                    ' A zero-length array is created for a site without equipment, so
                    ' SerEquipments is never left unset.
                    .SerEquipments = Array.CreateInstance(GetType(SerEquipment_2), Me.Sites(i).GraphicEquipments.Count)
                    For j As Integer = 0 To Me.Sites(i).GraphicEquipments.Count - 1
                        Dim eq As GraphicEquipment = Me.Sites(i).GraphicEquipments(j)
                        Dim savedEquipment As New SerEquipment_2
                        With savedEquipment
                            .Label = eq.GraphProperties.Label
                            .CurrentIP = New NetAddress(eq.Equipment.IpAddress)
                            .SnmpPort = eq.Equipment.SnmpPort
                            .SnmpVersion = eq.Equipment.SnmpVersion
                            With .SnmpSecFields
                                .SnmpReadCommunity = eq.Equipment.SnmpSecFields.ReadCommunity
                                .SnmpWriteCommunity = eq.Equipment.SnmpSecFields.WriteCommunity

                                .Authentication = eq.Equipment.SnmpSecFields.Authorization
                                .AuthPhrase = eq.Equipment.SnmpSecFields.AuthPhrase

                                .Privacy = eq.Equipment.SnmpSecFields.Privacy
                                .PrivPhrase = eq.Equipment.SnmpSecFields.PrivPhrase

                                .User = eq.Equipment.SnmpSecFields.User
                            End With
                            .ManagingApplicationPath = eq.ManagingApplicationPath
                            .ManagingApplicationArguments = eq.ManagingApplicationArguments
                            .EmailAlertEnabled = eq.EmailAlertEnable
                            .OfflineAsAlarm = eq.OfflineAsAlarm
                            .AllowedSnmpFault = eq.AllowedSnmpFault
                            .ImageIndex = eq.GraphProperties.ImageIndex
                            .AlarmFields = eq.AlarmFields
                            'store the monitoring items
                            If eq.MonitoringItems.Count Then
                                ' The Count is used as a Boolean, so zero skips the assignment and
                                ' the saved MonitoringItems keeps its default.
                                .MonitoringItems = eq.MonitoringItems
                            End If
                        End With

                        'If <> is type of mainframe we save more items
                        If TypeOf Me.Sites(i).GraphicEquipments(j) Is GraphicMainframe Then
                            ' The TypeOf check above guarantees eq is a GraphicMainframe, so this
                            ' implicit narrowing conversion succeeds.
                            Dim mainframe As GraphicMainframe = eq
                            savedEquipment.MainframeFields = New SerMainframeFields_2
                            With savedEquipment.MainframeFields
                                .EmpPort = mainframe.AssociatedFrame.EmpPort
                                .SshPort = mainframe.AssociatedFrame.SshPort
                                .TelnetPort = mainframe.AssociatedFrame.Mfr2Compatibility.Telnet.Port
                                .FtpControlPort = mainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort
                                .FtpDataPort = mainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort

                                ' AndAlso checks for Nothing before Count is read, and a Count of
                                ' zero counts as False, so an empty collection leaves ConnectedTo
                                ' unset.
                                If (Not eq.GraphProperties.ConnectedTo Is Nothing AndAlso eq.GraphProperties.ConnectedTo.Count) Then
                                    .ConnectedTo = New SerializationConnectionCollection
                                    For Each frm As GraphicEquipment In eq.GraphProperties.ConnectedTo
                                        Dim sc As New SerializationConnection
                                        ' Each link is stored as the linked equipment's site
                                        ' position plus its position in that site's list. For
                                        ' example, the third equipment of the second site is saved
                                        ' as SiteIndex 1 and MainframeIndex 2. CByte limits both
                                        ' positions to the range 0 to 255.
                                        sc.SiteIndex = CByte(Me.Sites.GetIndexOf(frm.GraphProperties.ParentSite.SiteName))
                                        sc.MainframeIndex = CByte(Me.Sites(sc.SiteIndex).GraphicEquipments.IndexOf(frm))
                                        .ConnectedTo.Add(sc)
                                    Next
                                End If

                                If (Not eq.GraphProperties.ConnectionFrom Is Nothing AndAlso eq.GraphProperties.ConnectionFrom.Count) Then
                                    .ConnectionFrom = New SerializationConnectionCollection
                                    For Each frm As GraphicEquipment In eq.GraphProperties.ConnectionFrom
                                        Dim sc As New SerializationConnection
                                        sc.SiteIndex = CByte(Me.Sites.GetIndexOf(frm.GraphProperties.ParentSite.SiteName))
                                        sc.MainframeIndex = CByte(Me.Sites(sc.SiteIndex).GraphicEquipments.IndexOf(frm))
                                        .ConnectionFrom.Add(sc)
                                    Next
                                End If
                            End With
                        End If
                        'add the prepared eq to current site
                        siteArray(i).SerEquipments(j) = savedEquipment
                    Next

                End With
            Next

            'Store Email Alert general settings
            .EmailAlert.Enabled = EmailAlertGeneralEnable
            ' These values are read from the form at save time, so the file holds whatever the
            ' last Apply stored.
            .EmailAlert.ServerHost = EmailAlert_ServerHost
            .EmailAlert.ServerPort = EmailAlert_ServerPort
            .EmailAlert.UseSSL = EmailAlert_UseSSL
            .EmailAlert.Username = EmailAlert_Username
            .EmailAlert.Password = EmailAlert_Password
            .EmailAlert.SenderAddress = EmailAlert_SenderAddress
            .EmailAlert.Recipients = EmailAlert_Recipients

            'store Acoustic Alert general settings
            .AcousticAlert.Enabled = AcousticAlertEnable
            .AcousticAlert.UserPcBuzzer = AcousticAlert_UsePcBuzzer

            'store the project password
            .Password = Common.ProjectPassword

            'add the sites to project
            .Sites = siteArray
        End With
        'open file at given path
        Dim fs As FileStream = File.Open(path, FileMode.Create)
        'create a binary formatter to use when serializing
        Dim bin As New BinaryFormatter
        'save project to disk
        bin.Serialize(fs, prj)
        'close the file
        fs.Close()
    End Sub
#End Region


End Class
