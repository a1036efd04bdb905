' Helpers for the main form: they wire equipment events to the form's handlers, draw the
' connection lines between equipment on the project panel, pick addresses for a new subnet, run
' the e-mail and acoustic alerts, and hold small setters that move control changes onto the UI
' thread. DrawLinks rebuilds the parallel Gpath and ConnectionInfo arrays from empty and calls
' DrawLink once per link, and each such call appends one entry to both arrays. EmailAlertWorker
' runs on its own thread and drains EmailAlertQueue under EmailAlertQueueLock. Send failures come
' back to the user through the log file and SetEnable. Each cross-thread setter checks
' InvokeRequired and, when it is set, calls itself again through Me.Invoke so the change is made
' on the form's thread.
Imports System.Threading
Imports MiveTro.CModel
Imports System.Drawing.Drawing2D
Imports System.Deployment.Application
Imports System.Configuration
Imports MiveTro.SMConfigManager
Imports System.IO
Imports System.Resources
Imports System.Net.Mail

Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Connects every event of one equipment control to this form's handlers. AddHandler does not
    ''' skip a handler that is already attached, so calling this twice for the same control makes
    ''' each handler run twice per event.
    ''' </summary>
    Public Sub AddGraphicEquipmentHandlers(ByVal gEquipment As GraphicEquipment)
        AddHandler gEquipment.ManageClick, AddressOf gEquipment_Manage
        AddHandler gEquipment.MouseOver, AddressOf gEquipment_MouseOver
        AddHandler gEquipment.MouseLeave, AddressOf gEquipment_MouseLeave
        AddHandler gEquipment.Removing, AddressOf gEquipment_Removing
        AddHandler gEquipment.EndMove, AddressOf gEquipment_EndMove
        AddHandler gEquipment.PortChanged, AddressOf gEquipment_PortChanged
        AddHandler gEquipment.IpAddressChanged, AddressOf gEquipment_IpAddressChanged
        AddHandler gEquipment.LabelChanged, AddressOf gEquipment_LabelChanged
        AddHandler gEquipment.RequireAlarmTooltip, AddressOf gEquipment_RequireAlarmTooltip
        AddHandler gEquipment.CloseAlarmTooltip, AddressOf gEquipment_CloseAlarmTooltip
        AddHandler gEquipment.LedStateChanged, AddressOf gEquipment_LedStateChanged
        AddHandler gEquipment.Fault, AddressOf gEquipment_Fault
        AddHandler gEquipment.Ok, AddressOf gEquipment_Ok
        AddHandler gEquipment.SendEmail, AddressOf gEquipment_SendEmail
        AddHandler gEquipment.MenuClosed, AddressOf gEquipment_MenuClosed
        AddHandler gEquipment.MonitorinfFieldsClick, AddressOf gEquipment_MonitorinfFieldsClick
    End Sub

    ''' <summary>
    ''' A mainframe raises the connection and serial-number events, and each goes to the shared mfr_
    ''' handlers.
    ''' </summary>
    Public Sub AddGraphicMainframeHandlers(ByVal gMfr As GraphicMainframe)
        AddHandler gMfr.ConnectingTo, AddressOf mfr_BeginConnection
        AddHandler gMfr.EndingConnection, AddressOf mfr_EndingConnection
        AddHandler gMfr.ReadSerialNumber, AddressOf mfr_ReadSerialNumber
    End Sub

    ''' <summary>
    ''' Third-party equipment uses the same connection handlers as a mainframe but has no
    ''' serial-number event to wire.
    ''' </summary>
    Public Sub AddGraphicThirdPartsEqipmentHandlers(ByVal gMfr As GraphicThirdPartsEquipment)
        AddHandler gMfr.ConnectingTo, AddressOf mfr_BeginConnection
        AddHandler gMfr.EndingConnection, AddressOf mfr_EndingConnection
    End Sub

    Private Sub ShowLogViewer(ByVal IsOnLine As Boolean)
        ' Tool strip items 0 and 2 through 6 are made visible, and item 1 keeps whatever
        ' visibility it already had.
        frmLogViewer.LogPanel1.ToolStrip1.Items(0).Visible = True
        For i = 2 To 6
            frmLogViewer.LogPanel1.ToolStrip1.Items(i).Visible = True
        Next
        frmLogViewer.Show(IsOnLine, Me)
        ' Handles pending window messages so the viewer can paint before the caller goes on.
        Application.DoEvents()
    End Sub

    Private Function CheckSubnetForCurrentIP(CurrentIP As String) As Boolean
        Dim CurrentSubnet As String = CurrentIP.Substring(0, CurrentIP.LastIndexOf("."))
        Dim addressList As System.Net.IPAddress() = System.Net.Dns.GetHostAddresses(My.Computer.Name)
        For i = 0 To addressList.Length - 1
            ' The AddressFamily test leaves out IPv6 addresses, whose text has no dot-separated
            ' prefix to compare.
            If addressList(i).AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork AndAlso addressList(i).ToString().Substring(0, addressList(i).ToString().LastIndexOf(".")) = CurrentSubnet Then
                Return True
            End If
        Next
        ' The message is shown only when no local IPv4 address matches, and the function then
        ' returns False.
        MsgBox("Warning: your PC have not an IP address in the subnet " & CurrentSubnet & ".0" & vbCrLf & "Please add one in network adapter properties of your PC.")
        Return False
    End Function

    ''' <summary>
    ''' Marks each site subnet's distinguishing byte as used in freeIP, which has 256 slots. It then
    ''' returns the first free slot as a new address built on the leading bytes of the last site
    ''' that has a subnet. When no slot is free, the function falls off the end and returns Nothing.
    ''' </summary>
    Private Function GetFirstFreeIPAddressOnNewSubNet() As NetAddress
        Dim number As Integer = Common.GetM
        Dim freeIP As Boolean() = New Boolean(255) {}
        Dim curNetAddress As NetAddress
        For i As Integer = 0 To Sites.Count - 1
            If Not Sites(i).Subnet Is Nothing Then
                ' When GetM is 8, the third byte separates sites. Any other value uses the fourth
                ' byte.
                If number = 8 Then
                    Dim curIpAddress As Byte = Sites(i).Subnet.GetAddressBytes()(2)
                    freeIP(curIpAddress) = True
                    curNetAddress = Sites(i).Subnet
                Else
                    Dim curIpAddress As Byte = Sites(i).Subnet.GetAddressBytes()(3)
                    freeIP(curIpAddress) = True
                    curNetAddress = Sites(i).Subnet
                End If
            End If
        Next
        ' The first bytes of the result are copied from the last site that has a subnet. The
        ' result for 8 is a.b.i.1 with the lowest unused i from 1 up, so third byte 0 is never
        ' handed out. With no site subnet yet there are no first bytes to copy, so no address is
        ' found, as when every slot is used.
        If curNetAddress Is Nothing Then Return Nothing
        If number = 8 Then
            For i As Byte = 1 To freeIP.Length - 1
                If Not freeIP(i) Then
                    Return New NetAddress(New Byte() {curNetAddress.GetAddressBytes()(0), curNetAddress.GetAddressBytes()(1), i, 1})
                End If
            Next
        Else
            ' Only multiples of 2^GetM are tried as subnet starts. For example, with 6 the
            ' increment is 64. If slots 0 and 64 are used, slot 128 is free and the result is
            ' a.b.c.129, one above the subnet's start.
            Dim max As Byte = freeIP.Length - 1
            Dim increment As Byte = Math.Pow(2, number)
            Dim i As Integer = 0
            While i <= max
                If Not freeIP(i) Then
                    ' The returned host byte is the first address inside the free block, i + 1.
                    Return New NetAddress(New Byte() {curNetAddress.GetAddressBytes()(0), curNetAddress.GetAddressBytes()(1), curNetAddress.GetAddressBytes()(2), i + 1})
                End If
                i += increment
            End While
        End If

    End Function

    ''' <summary>
    ''' Repaints the whole panel: the existing links first, then, while a connection is being
    ''' dragged, the preview.
    ''' </summary>
    Private Sub DrawLinks()
        Using g As Graphics = pnlProject.CreateGraphics
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            g.Clear(pnlProject.BackColor)
            ' The old paths are disposed before the arrays are emptied, because DrawLink appends a
            ' fresh path and a matching ConnectionInfo entry for each link drawn below. Index k of
            ' Gpath and index k of ConnectionInfo describe the same link.
            For i As Integer = 0 To Gpath.Length - 1
                Gpath(i).Reset()
                Gpath(i).Dispose()
            Next
            ReDim Gpath(-1)
            ReDim ConnectionInfo(-1)
            'Disegno i collegamenti esistenti
            If Sites.Count > 0 Then
                ' Each key joins the source site index, the source equipment index, the target's
                ' site index and the target's Tag. For a duplex link, the reverse key is added
                ' when the link is drawn, so the same link is skipped when the loop reaches the
                ' other end.
                Dim lstConnections As New List(Of String)
                ' The Count guards above matter because these Byte loops cannot take an upper
                ' bound of -1: converting it to Byte throws an overflow instead of running zero
                ' times.
                For i As Byte = 0 To Sites.Count - 1
                    If Sites(i).GraphicEquipments.Count <> 0 Then
                        For j As Byte = 0 To Sites(i).GraphicEquipments.Count - 1
                            If Not Sites(i).GraphicEquipments(j).GraphProperties.ConnectedTo Is Nothing Then
                                If Not Sites(i).GraphicEquipments(j).GraphProperties.ConnectedTo.Count = 0 Then
                                    For Each mfr1 As GraphicEquipment In Sites(i).GraphicEquipments(j).GraphProperties.ConnectedTo
                                        If Not lstConnections.Contains(i & "," & j & "," & Sites.GetIndexOf(mfr1.GraphProperties.ParentSite.SiteName) & "," & mfr1.Tag) Then
                                            Dim IsDuplex As Boolean
                                            If Sites(i).GraphicEquipments(j).GraphProperties.ConnectionFrom.Contains(mfr1) Then
                                                IsDuplex = True
                                            Else
                                                IsDuplex = False
                                            End If
                                            Dim mfr2 As GraphicEquipment = mfr1
                                            If IsDuplex Then
                                                lstConnections.Add(Sites.GetIndexOf(mfr2.GraphProperties.ParentSite.SiteName) & "," & mfr2.Tag & "," & i & "," & j)
                                            End If
                                            DrawLink(g, Sites(i).GraphicEquipments(j), mfr2, Drawing2D.DashStyle.Solid, True)
                                        End If
                                    Next
                                End If
                            End If
                        Next
                    End If
                Next
            End If
            ' This part draws only the temporary link that follows the mouse. It is never added to
            ' Gpath or ConnectionInfo.
            If bConnecting Then
                Dim LinkPen As Pen = New Pen(Color.Black)
                'Stampo collegamento temporaneo
                If MouseLocation.X >= RightPoint.X - StartConnectionSite.GraphicEquipments(StartConnectionMainframeIndex).Width / 2 Then  'se il mouse e' dalla parte destra
                    ' StartPointOfConnection records the chosen side, and the dotted line below
                    ' compares it with RightPoint to pick its direction.
                    StartPointOfConnection = RightPoint
                    LinkPen.Width = 1.5
                    LinkPen.EndCap = Drawing2D.LineCap.Triangle
                    g.DrawLine(LinkPen, RightPoint, RightPoint + New Point(15, 0))
                    ' A duplex preview adds a thick arrow-capped segment from 1 to 5 pixels along
                    ' the 15-pixel stub.
                    If DuplexConnection Then
                        LinkPen.Width = 4
                        LinkPen.StartCap = Drawing2D.LineCap.ArrowAnchor
                        g.DrawLine(LinkPen, RightPoint + New Point(1, 0), RightPoint + New Point(5, 0))
                    End If
                Else
                    StartPointOfConnection = LeftPoint
                    LinkPen.Width = 1.5
                    LinkPen.StartCap = Drawing2D.LineCap.Flat
                    g.DrawLine(LinkPen, LeftPoint, LeftPoint - New Point(15, 0))
                    If DuplexConnection Then
                        LinkPen.Width = 4
                        LinkPen.StartCap = Drawing2D.LineCap.ArrowAnchor
                        g.DrawLine(LinkPen, LeftPoint - New Point(1, 0), LeftPoint - New Point(5, 0))
                    End If
                End If
                'stampo la freccia mobile
                If MouseOverMfr Is Nothing Then
                    LinkPen.Width = 1.5
                    LinkPen.StartCap = Drawing2D.LineCap.Flat
                    LinkPen.EndCap = Drawing2D.LineCap.Flat
                    LinkPen.DashStyle = DashStyle.Dot
                    If StartPointOfConnection = RightPoint Then
                        g.DrawLine(LinkPen, StartPointOfConnection + New Point(15, 0), MouseLocation)
                    Else
                        g.DrawLine(LinkPen, StartPointOfConnection - New Point(15, 0), MouseLocation)
                    End If
                Else
                    ' Over a target equipment, the preview is laid out exactly like a real link,
                    ' but dotted and with addConnectionToList False so no path or ConnectionInfo
                    ' entry is added.
                    DrawLink(g, StartConnectionSite.GraphicEquipments(StartConnectionMainframeIndex), MouseOverMfr, DashStyle.Dot, False)
                End If
                LinkPen.Dispose()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Draws one link between mfr1 and mfr2. The two sites are ordered by their Left, and their
    ''' relative horizontal position decides which edges the line joins. When addConnectionToList is
    ''' True, it also appends the line's middle segment to Gpath and the link's ends and duplex flag
    ''' to ConnectionInfo.
    ''' </summary>
    Private Sub DrawLink(ByVal g As Graphics, ByVal mfr1 As GraphicEquipment, ByVal mfr2 As GraphicEquipment, ByVal dashStyle As DashStyle, ByVal addConnectionToList As Boolean)
        'Stampo collegamento
        Dim IsDuplex As Boolean
        ' The link counts as duplex when mfr1 also appears in its own ConnectionFrom list with
        ' mfr2.
        If mfr1.GraphProperties.ConnectionFrom.Contains(mfr2) Then
            IsDuplex = True
        Else
            IsDuplex = False
        End If
        Dim point1 As Point
        Dim point2 As Point
        Dim leftSite As Site
        Dim rightSite As Site
        Dim leftMfr As GraphicEquipment
        Dim rightMfr As GraphicEquipment
        If mfr1.GraphProperties.ParentSite.Left < Sites(Sites.GetIndexOf(mfr2.GraphProperties.ParentSite.SiteName)).Left Then
            leftSite = mfr1.GraphProperties.ParentSite
            rightSite = Sites(Sites.GetIndexOf(mfr2.GraphProperties.ParentSite.SiteName))
            leftMfr = mfr1
            rightMfr = mfr2
        Else
            leftSite = Sites(Sites.GetIndexOf(mfr2.GraphProperties.ParentSite.SiteName))
            rightSite = mfr1.GraphProperties.ParentSite
            leftMfr = mfr2
            rightMfr = mfr1
        End If
        Dim rightPointOfLeftStation As Boolean = False
        ' The sites count as clearly apart when the left site ends before the first quarter of the
        ' right site. The line then runs from the left site's right edge to the right site's left
        ' edge.
        If leftSite.Left + leftSite.Width < rightSite.Left + rightSite.Width / 4 Then
            ' The vertical offset stacks equipment Height + 3 apart below the name bar plus 29
            ' pixels. For example, a bar of 20, index 2 and height 40 give 20 + 29 + 2 * 43 = 135
            ' pixels below the site's top.
            point1 = leftSite.Location + New Size(leftSite.Width, leftSite.SiteNameBarHeight + 29 + leftSite.GraphicEquipments.IndexOf(leftMfr) * (leftMfr.Height + 3))
            point2 = rightSite.Location + New Size(0, rightSite.SiteNameBarHeight + 29 + rightSite.GraphicEquipments.IndexOf(rightMfr) * (rightMfr.Height + 3))
        ElseIf leftSite.Left + leftSite.Width >= rightSite.Left + rightSite.Width / 4 And leftSite.Left <= rightSite.Left + rightSite.Width * 3 / 4 Then
            point1 = leftSite.Location + New Size(0, leftSite.SiteNameBarHeight + 29 + leftSite.GraphicEquipments.IndexOf(leftMfr) * (leftMfr.Height + 3))
            point2 = rightSite.Location + New Size(0, rightSite.SiteNameBarHeight + 29 + rightSite.GraphicEquipments.IndexOf(rightMfr) * (rightMfr.Height + 3))
            rightPointOfLeftStation = True
        Else
            point1 = rightSite.Location + New Size(leftSite.Width, leftSite.SiteNameBarHeight + 29 + leftSite.GraphicEquipments.IndexOf(leftMfr) * (leftMfr.Height + 3))
            point2 = leftSite.Location + New Size(0, rightSite.SiteNameBarHeight + 29 + rightSite.GraphicEquipments.IndexOf(rightMfr) * (rightMfr.Height + 3))
        End If
        If addConnectionToList Then
            ReDim Preserve Gpath(Gpath.Length)
            Gpath(Gpath.Length - 1) = New GraphicsPath
            ReDim Preserve ConnectionInfo(ConnectionInfo.Length)
            ConnectionInfo(ConnectionInfo.Length - 1).ConnectionFrom = mfr1
            ConnectionInfo(ConnectionInfo.Length - 1).ConnectionTo = mfr2
            ConnectionInfo(ConnectionInfo.Length - 1).IsDuplex = IsDuplex
        End If
        Using bc As Pen = New Pen(Color.Black)
            bc.Width = 1.5
            If Not rightPointOfLeftStation Then
                g.DrawLine(bc, point1, point1 + New Point(15, 0))
            Else
                g.DrawLine(bc, point1, point1 - New Point(15, 0))
            End If
            ' Point1 belongs to leftMfr. The arrowhead is drawn there when the link is duplex, or
            ' when mfr1 sits on the right site, which makes leftMfr mfr2. A one-way link therefore
            ' shows its arrow only at mfr2's end.
            If IsDuplex Or (Not IsDuplex And rightSite Is mfr1.GraphProperties.ParentSite) Then
                bc.Width = 4
                bc.StartCap = Drawing2D.LineCap.ArrowAnchor
                If Not rightPointOfLeftStation Then
                    g.DrawLine(bc, point1 + New Point(1, 0), point1 + New Point(5, 0))
                Else
                    g.DrawLine(bc, point1 - New Point(1, 0), point1 - New Point(5, 0))
                End If
            End If
            bc.Width = 1.5
            bc.StartCap = Drawing2D.LineCap.Flat
            g.DrawLine(bc, point2, point2 - New Point(15, 0))
            ' Point2 belongs to rightMfr, so this arrow appears for duplex links or when rightMfr
            ' is mfr2.
            If IsDuplex Or (Not IsDuplex And leftSite Is mfr1.GraphProperties.ParentSite) Then
                bc.Width = 4
                bc.StartCap = Drawing2D.LineCap.ArrowAnchor
                g.DrawLine(bc, point2 - New Point(1, 0), point2 - New Point(5, 0))
            End If
        End Using
        If addConnectionToList Then
            If Not rightPointOfLeftStation Then
                ' The path holds only the segment between the two 15-pixel stubs, matching the
                ' dashed line drawn below.
                Gpath(Gpath.Length - 1).AddLine(point1 + New Point(15, 0), point2 - New Point(15, 0))
            Else
                Gpath(Gpath.Length - 1).AddLine(point1 - New Point(15, 0), point2 - New Point(15, 0))
            End If
        End If
        ' Gpen is a shared pen, so both its width and dash style are reset on every call. This
        ' keeps a dotted preview from leaving later solid links dotted.
        Gpen.Width = 1.5
        Gpen.DashStyle = dashStyle
        If Not rightPointOfLeftStation Then
            g.DrawLine(Gpen, point1 + New Point(15, 0), point2 - New Point(15, 0))
        Else
            g.DrawLine(Gpen, point1 - New Point(15, 0), point2 - New Point(15, 0))
        End If
    End Sub

    ''' <summary>
    ''' Checks the queue every 2 seconds and sends every queued alert before sleeping again. The
    ''' exit flag is read only once per pass, so stopping can take up to 2 seconds plus the time
    ''' spent sending.
    ''' </summary>
    Private Sub EmailAlertWorker()
        While (Not EmailAlertWorkerExit)
            Thread.Sleep(2000)
            Dim params As EmailAlertObj
            ' Sends happen while the lock is held, so code that enqueues under the same lock waits
            ' until the whole batch has gone out.
            SyncLock EmailAlertQueueLock
                While (EmailAlertQueue.Count <> 0)
                    params = EmailAlertQueue.Dequeue
                    SendAlertEmail(params)
                End While
            End SyncLock
        End While
    End Sub

    Private Sub SendAlertEmail(ByVal params As EmailAlertObj)
        Dim Mfr As GraphicEquipment = params.Mfr
        Dim Message As String = params.Message
        Try
            Using mail As New MailMessage
            ' Line breaks in the site name become spaces, because MailMessage refuses a Subject
            ' containing carriage return or line feed.
            mail.Subject = Mfr.GraphProperties.Label & " (" & Mfr.GraphProperties.ParentSite.SiteName.Replace(vbCrLf, " ") & ")"
            mail.Body = Mfr.GraphProperties.Label & " on site " & Mfr.GraphProperties.ParentSite.SiteName.Replace(vbCrLf, " ") & " " & vbCrLf & Message
            For Each Recipient As String In EmailAlert_Recipients
                mail.To.Add(Recipient)
            Next
            mail.From = New MailAddress(EmailAlert_SenderAddress)
            Using smtp As New SmtpClient(EmailAlert_ServerHost, CType(EmailAlert_ServerPort, Integer))
            smtp.EnableSsl = EmailAlert_UseSSL
            smtp.UseDefaultCredentials = False
            smtp.DeliveryMethod = SmtpDeliveryMethod.Network
            ' A non-zero username length counts as True, so credentials are attached only when a
            ' username is configured. Otherwise the client sends with no credentials, since
            ' default credentials are turned off above.
            If EmailAlert_Username.Length Then
                smtp.Credentials = New Net.NetworkCredential(EmailAlert_Username, EmailAlert_Password)
            End If
            smtp.Send(mail)
            End Using
            End Using
        Catch ex As Exception
            ' Any failure, whether building the message or sending it, is logged with a timestamp
            ' instead of being raised on the worker thread. The view-log button is then enabled
            ' through SetEnable, because this code does not run on the UI thread.
            AppendTextToEmailAlertLog(Now & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & vbCrLf)
            SetEnable(dlgEmailAlert.btnViewLog, True)
        End Try
    End Sub

    ''' <summary>
    ''' Write errors are swallowed so that logging a failed e-mail can never raise an exception
    ''' itself.
    ''' </summary>
    Private Sub AppendTextToEmailAlertLog(text As String)
        Try
            File.AppendAllText(GetAppDataFolder() & "\EmailAlertLog.txt", text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub StartAcousticAlert()
        If AcousticAlert_UsePcBuzzer Then
            ' A background thread does not keep the process alive, so the buzzer loop ends with
            ' the application even if the alert is never stopped.
            DoBuzzerBeepThread = New Thread(AddressOf DoBuzzerBeep)
            DoBuzzerBeepThread.IsBackground = True
            DoBuzzerBeepThread.Start()
        Else
            My.Computer.Audio.Play(Application.StartupPath & "\Sounds\pager.wav", AudioPlayMode.BackgroundLoop)
        End If
        ' AcousticAlertActive is set whichever sound source was started.
        AcousticAlertActive = True
    End Sub

    Private Sub StopAcousticAlert()
        If AcousticAlert_UsePcBuzzer Then
            ' Any exception from stopping the buzzer thread is ignored, including the null
            ' reference when no thread was ever started.
            Try
                DoBuzzerBeepThread.Abort()
            Catch ex As Exception
            End Try
        Else
            My.Computer.Audio.Stop()
        End If
        AcousticAlertActive = False
    End Sub

    ''' <summary>
    ''' Builds the prompt that follows a failed backup of the current network settings. It tells the
    ''' user that OK carries on with the update and Cancel aborts it and reboots the frame.
    ''' </summary>
    Private Function GetFailureMessageOnIpAddressBackup(ByVal ErrorMessage As String) As String
        Return "Saving current network config failure: " & ErrorMessage & vbCrLf & vbCrLf & "If the EK-MFR frame is connected on local network the updating process can proceed anyway." & vbCrLf & "Before proceed be sure that in the network configuration of your PC is present the 192.168.1.0 network and that no other equipment has 192.168.1.251 IP address." & vbCrLf & vbCrLf & "Press OK button to proceed." & vbCrLf & "Press Cancel button to abort the update process and reboot the frame."
    End Function

    ''' <summary>
    ''' Works as a hysteresis on the process's GUI resource count. Above UserObjectsLimit, every
    ''' manager form destroys its hidden slots. Below the limit minus 3000, they stop. In between,
    ''' nothing changes. For example, with a limit of 9000, a count of 9500 turns destruction on,
    ''' 7000 leaves it as it was, and 5500 turns it off.
    ''' </summary>
    Public Sub VerifyUserObjects()
        Dim userObjects As Integer
        Try
            userObjects = GetGuiResources(Process.GetCurrentProcess.Handle, 1)
        Catch ex As Exception When TypeOf ex Is EntryPointNotFoundException OrElse TypeOf ex Is DllNotFoundException
            ' Without user32 (Mono) there is no count of user objects to keep under the limit.
            Return
        End Try
        If userObjects > UserObjectsLimit Then
            For Each mgr As frmManager In ManagerForms
                mgr.DestroyNotVisibleSlot = True
            Next
        ElseIf userObjects < UserObjectsLimit - 3000 Then
            For Each mgr As frmManager In ManagerForms
                mgr.DestroyNotVisibleSlot = False
            Next
        End If
    End Sub

    Private Sub DoBuzzerBeep()
        ' Each cycle is a 500 ms tone at 2000 Hz and then 1 second of silence. The loop never
        ' exits by itself and ends only when the thread is aborted or the process ends.
        While True
            Try
                Beep(2000, 500)
            Catch ex As DllNotFoundException
                ' No kernel32 here (Mono): the console bell stands in for the PC buzzer.
                Console.Beep(2000, 500)
            End Try
            Thread.Sleep(1000)
        End While
    End Sub

    Private Delegate Sub ShowUpdateDialogCallback(ByVal dlgUpdate As Form)

    Private Sub ShowUpdateDialog(ByVal dlgUpdate As Form)
        ' Invoke is synchronous, so the calling thread waits until the UI thread has shown the
        ' dialog.
        If Me.InvokeRequired Then
            Dim d As New ShowUpdateDialogCallback(AddressOf ShowUpdateDialog)
            Me.Invoke(d, New Object() {dlgUpdate})
        Else
            dlgUpdate.Show(Me)
        End If
    End Sub

    Private Delegate Sub SetEnableCallback(ByVal ctrl As Object, ByVal enabled As Boolean)

    ''' <summary>
    ''' ctrl is typed Object and Enabled is late-bound, so any object with a settable Enabled works.
    ''' A wrong object fails only at run time.
    ''' </summary>
    Private Sub SetEnable(ByVal ctrl As Object, ByVal enabled As Boolean)
        If Me.InvokeRequired Then
            Dim d As New SetEnableCallback(AddressOf SetEnable)
            Me.Invoke(d, New Object() {ctrl, enabled})
        Else
            ctrl.Enabled = enabled
        End If
    End Sub

    Public Sub mfr_SetOnline(ByVal mfr As GraphicMainframe, ByVal IsOnline As Boolean)
        ' The test is made on the mainframe control but the call goes through the form. Both go
        ' back to the same UI thread once the handles exist.
        If mfr.InvokeRequired Then
            Dim d As New mfr_SetOnlineCallback(AddressOf mfr_SetOnline)
            Me.Invoke(d, New Object() {mfr, IsOnline})
        Else
            mfr.GraphProperties.IsOnline = IsOnline
        End If
    End Sub

    Private Sub mfr_SetLedColor(ByVal mfr As GraphicMainframe, ByVal LedColor As Common.LedColor)
        If mfr.InvokeRequired Then
            Dim d As New mfr_SetLedColorCallback(AddressOf mfr_SetLedColor)
            Me.Invoke(d, New Object() {mfr, LedColor})
        Else
            mfr.GraphProperties.LedState = LedColor
        End If
    End Sub

    Public Delegate Sub frmSchedulerSetEnabledCallback(ByRef ctrl As ConfigurationItem, ByVal enabled As Boolean)

    ''' <summary>
    ''' The check uses the configuration item's own thread. The re-entry then runs on the form's
    ''' thread through Me.Invoke.
    ''' </summary>
    Public Sub frmSchedulerSetEnabled(ByRef ctrl As ConfigurationItem, ByVal enabled As Boolean)
        If ctrl.InvokeRequired Then
            Dim d As New frmSchedulerSetEnabledCallback(AddressOf frmSchedulerSetEnabled)
            Me.Invoke(d, New Object() {ctrl, enabled})
        Else
            ctrl.Enabled = enabled
        End If
    End Sub

    Private Delegate Sub CloseFormCallbak(ByVal form As Form)

    Private Sub CloseForm(ByVal form As Form)
        If Me.InvokeRequired Then
            Dim d As New CloseFormCallbak(AddressOf CloseForm)
            Me.Invoke(d, New Object() {form})
        Else
            form.Close()
        End If
    End Sub

    Private Delegate Sub DisposeFormCallback(ByVal form As Form)

    Private Sub DisposeForm(ByVal form As Form)
        If Me.InvokeRequired Then
            Dim d As New DisposeFormCallback(AddressOf DisposeForm)
            Me.Invoke(d, New Object() {form})
        Else
            form.Dispose()
        End If
    End Sub

    Private Delegate Sub SetNothingCallback(ByVal obj As Object)

    Private Sub SetNothing(ByVal obj As Object)
        If Me.InvokeRequired Then
            Dim d As New SetNothingCallback(AddressOf SetNothing)
            Me.Invoke(d, New Object() {obj})
        Else
            obj = Nothing
        End If
    End Sub

    Private Delegate Sub ShowModalCallback(ByVal form As Form, ByVal owner As IWin32Window)

    ''' <summary>
    ''' Show(owner) returns at once, so the caller does not wait for the form to close. The owner
    ''' keeps the form above it.
    ''' </summary>
    Private Sub ShowModal(ByVal form As Form, ByVal owner As IWin32Window)
        If Me.InvokeRequired Then
            Dim d As New ShowModalCallback(AddressOf ShowModal)
            Me.Invoke(d, New Object() {form, owner})
        Else
            form.Show(owner)
        End If
    End Sub

    Private Delegate Sub SetProgressBarValueCallback(ByVal ctrl As ProgressBar, ByVal value As Integer)

    ''' <summary>
    ''' The value is assigned as given. ProgressBar itself rejects values outside Minimum to
    ''' Maximum, so callers must set the range first, for example with SetProgressBarMaximum.
    ''' </summary>
    Private Sub SetProgressBarValue(ByVal ctrl As ProgressBar, ByVal value As Integer)
        If Me.InvokeRequired Then
            Dim d As New SetProgressBarValueCallback(AddressOf SetProgressBarValue)
            Me.Invoke(d, New Object() {ctrl, value})
        Else
            ctrl.Value = value
        End If
    End Sub

    Private Delegate Sub SetVisibleCallback(ByVal ctrl As Control, ByVal visible As Boolean)

    Private Sub SetVisible(ByVal ctrl As Control, ByVal visible As Boolean)
        If Me.InvokeRequired Then
            Dim d As New SetVisibleCallback(AddressOf SetVisible)
            Me.Invoke(d, New Object() {ctrl, visible})
        Else
            ctrl.Visible = visible
        End If
    End Sub

    Private Delegate Sub SetTextCallback(ByVal ctrl As Control, ByVal text As String)

    Private Sub SetText(ByVal ctrl As Control, ByVal text As String)
        If Me.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf SetText)
            Me.Invoke(d, New Object() {ctrl, text})
        Else
            ctrl.Text = text
        End If
    End Sub

    Private Delegate Sub AddLineToTerminalCallback(ByVal terminal As TerminalPane, ByVal line As String)

    ''' <summary>
    ''' Appends a whole line to the terminal pane. The char and last-line setters below give the
    ''' same thread-safe access to partial output.
    ''' </summary>
    Private Sub AddLineToTerminal(ByVal terminal As TerminalPane, ByVal line As String)
        If Me.InvokeRequired Then
            Dim d As New AddLineToTerminalCallback(AddressOf AddLineToTerminal)
            Me.Invoke(d, New Object() {terminal, line})
        Else
            terminal.AddLine(line)
        End If
    End Sub

    Private Delegate Sub SetLastLineOnTerminalCallback(ByVal terminal As TerminalPane, ByVal lastLine As String)

    Private Sub SetLastLineOnTerminal(ByVal terminal As TerminalPane, ByVal lastLine As String)
        If Me.InvokeRequired Then
            Dim d As New SetLastLineOnTerminalCallback(AddressOf SetLastLineOnTerminal)
            Me.Invoke(d, New Object() {terminal, lastLine})
        Else
            terminal.LastLine = lastLine
        End If
    End Sub

    Private Delegate Sub AddCharToTerminalCallback(ByVal terminal As TerminalPane, ByVal c As Char)

    Private Sub AddCharToTerminal(ByVal terminal As TerminalPane, ByVal c As Char)
        If Me.InvokeRequired Then
            Dim d As New AddCharToTerminalCallback(AddressOf AddCharToTerminal)
            Me.Invoke(d, New Object() {terminal, c})
        Else
            terminal.AddChar(c)
        End If
    End Sub

    Private Delegate Sub SetImageCallback(ByVal ctrl As PictureBox, ByVal image As Image)

    Private Sub SetImage(ByVal ctrl As PictureBox, ByVal image As Image)
        If Me.InvokeRequired Then
            Dim d As New SetImageCallback(AddressOf SetImage)
            Me.Invoke(d, New Object() {ctrl, image})
        Else
            ctrl.Image = image
        End If
    End Sub

    Private Delegate Sub SetTopCallback(ByVal ctrl As Control, ByVal top As Integer)

    Private Sub SetTop(ByVal ctrl As Control, ByVal top As Integer)
        If Me.InvokeRequired Then
            Dim d As New SetTopCallback(AddressOf SetTop)
            Me.Invoke(d, New Object() {ctrl, top})
        Else
            ctrl.Top = top
        End If
    End Sub

    Private Delegate Sub SetLeftCallback(ByVal ctrl As Control, ByVal left As Integer)

    Private Sub SetLeft(ByVal ctrl As Control, ByVal left As Integer)
        If Me.InvokeRequired Then
            Dim d As New SetLeftCallback(AddressOf SetLeft)
            Me.Invoke(d, New Object() {ctrl, left})
        Else
            ctrl.Left = left
        End If
    End Sub

    Private Delegate Sub SetProgressBarStyleCallback(ByVal ctrl As ProgressBar, ByVal style As ProgressBarStyle)

    ''' <summary>
    ''' Setting Marquee here gives an animated bar for work of unknown length. Switching back to a
    ''' block style makes Value meaningful again.
    ''' </summary>
    Private Sub SetProgressBarStyle(ByVal ctrl As ProgressBar, ByVal style As ProgressBarStyle)
        If Me.InvokeRequired Then
            Dim d As New SetProgressBarStyleCallback(AddressOf SetProgressBarStyle)
            Me.Invoke(d, New Object() {ctrl, style})
        Else
            ctrl.Style = style
        End If
    End Sub

    Private Delegate Sub SetProgressBarMaximumCallback(ByVal ctrl As ProgressBar, ByVal maximum As Integer)

    Private Sub SetProgressBarMaximum(ByVal ctrl As ProgressBar, ByVal maximum As Integer)
        If Me.InvokeRequired Then
            Dim d As New SetProgressBarMaximumCallback(AddressOf SetProgressBarMaximum)
            Me.Invoke(d, New Object() {ctrl, maximum})
        Else
            ctrl.Maximum = maximum
        End If
    End Sub

    Private Delegate Sub HideFormCallback(ByVal form As Form)

    Private Sub HideForm(ByVal form As Form)
        If Me.InvokeRequired Then
            Dim d As New HideFormCallback(AddressOf HideForm)
            Me.Invoke(d, New Object() {form})
        Else
            form.Hide()
        End If
    End Sub

End Class
