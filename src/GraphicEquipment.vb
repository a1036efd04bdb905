' Draws an equipment tile (a label header with a menu arrow, a status LED, an equipment picture
' with its IP address, and a list of monitored values) and keeps it current from a background
' polling thread. StartRefresh launches Refresher, which about every two seconds asks the
' overridable OnRefresh for a state word and turns it into LED colour, online flag, menu
' enablement and Ok/Fault events. It then reads each monitoring item from a mainframe variable or
' over SNMP into MonitoringFieldValues, which OnPaintBackground draws. The nested
' GraphicProperties holds label, LED state, image index and online flag, and calls back into its
' parent to swap images and repaint. The UI thread steers the worker only through the
' SuspendRefresh, ForceRefreshFlag and StopRefresh flags, and the Set* helpers marshal control
' updates back to the UI thread.
Imports MyControls
Imports MyClasses
Imports MyClasses.Mainframe

Public Class GraphicEquipment
    Inherits Control
    Implements IGraphicEquipment

    ''' <summary>
    ''' Pairs a fault flag with a message; plain data with no behaviour.
    ''' </summary>
    Class Response
        Public Fault As Boolean
        Public Message As String
        Public Sub New(fault As Boolean, message As String)
            Me.Fault = fault
            Me.Message = message
        End Sub
    End Class

#Region "Fields"
    ''' <summary>
    ''' This Friend field shadows Control.DefaultBackColor by name. It is the base colour that gets
    ''' lightened for the arrow hover fill and for the separator line under the IP row.
    ''' </summary>
    Friend DefaultBackColor As Color = Color.Silver
    Friend _BorderColor As Color = Color.Silver
    ''' <summary>
    ''' Declared WithEvents, so assigning a new equipment through the Equipment property moves the
    ''' IpAddressChanged handler below to the new object and unhooks the old one.
    ''' </summary>
    Friend WithEvents _Equipment As IEquipment
    ''' <summary>
    ''' WithEvents lets _GraphProperties_LedStateChanged follow whichever properties object is
    ''' assigned here. Painting, SetAsOnline/SetAsOffline and the refresh loop all dereference it,
    ''' so it must be set before the control is painted or refreshed.
    ''' </summary>
    Friend WithEvents _GraphProperties As GraphicProperties
    Friend _AlarmFields As New List(Of ThirdPartsAlarmField)
    Friend _ManagingApplicationPath As String = Nothing
    Friend _ManagingApplicationArguments As String = Nothing
    Friend _OfflineAsAlarm As Boolean
    Friend _AllowedSnmpFault As Integer = 2
    Friend pattern As String = "^(\d|[01]?\d\d|2[0-4]\d|25[0-5])\.(\d|[01]?\d\d|2[0-4]\d|25[0-5])\.(\d|[01]?\d\d|2[0-4]\d|25[0-5])\.(\d|[01]?\d\d|2[0-4]\d|25[0-5])$"
    Friend mc As System.Text.RegularExpressions.Match

    Friend bMouseDown As Boolean
    Friend MouseLoc As Point
    Friend bMoved As Boolean

    ''' <summary>
    ''' Hit area of the small menu arrow at the right end of the header row. It is recomputed in
    ''' OnResize and used by painting, hover tracking and double-click filtering.
    ''' </summary>
    Friend ArrowRect As Rectangle
    ''' <summary>
    ''' True while the cursor is over ArrowRect. Painting then adds a highlight behind the arrow,
    ''' and OnDoubleClick skips OnManage.
    ''' </summary>
    Friend MouseOverArrow As Boolean = False
    ''' <summary>
    ''' Set by SetAsOffline and cleared by SetAsOnline; painting uses it to draw the IP and
    ''' monitoring text in a lightened colour.
    ''' </summary>
    Friend _IsOffLine As Boolean
    ''' <summary>
    ''' Records that a Fault event has been raised and not yet answered by Ok, so the refresh loop
    ''' raises each event once per transition rather than on every pass.
    ''' </summary>
    Friend _IsAlarmed As Boolean = False
    Friend _EmailAlertEnable As Boolean = False
    Friend bgwComplete As Boolean
    Friend bgwResult As Object
    Friend IsWentDown As Boolean
    Friend RefreshThread As Threading.Thread
    ''' <summary>
    ''' When True the worker skips each pass but keeps its two-second wait, so polling resumes by
    ''' itself once the flag is cleared.
    ''' </summary>
    Friend SuspendRefresh As Boolean = False
    ''' <summary>
    ''' Polled every 100 ms during the wait. Refresher clears it and starts a new pass at once
    ''' instead of finishing the wait.
    ''' </summary>
    Friend ForceRefreshFlag As Boolean = False
    ''' <summary>
    ''' Ends the worker loop at its next 100 ms check. Refresher resets it to False on exit, so a
    ''' later StartRefresh can run again.
    ''' </summary>
    Friend StopRefresh As Boolean = False
    ''' <summary>
    ''' True from the start of a pass until the pass completes or throws; exposed read-only through
    ''' Refreshing.
    ''' </summary>
    Friend _Refreshing As Boolean
    Friend DoNotRefresh As Boolean = False
    Friend FieldTypeMismatchWarningShown As Boolean = False
    Friend SnmpFaultCount As Integer
    Friend LastOnlineDate As Date
    ''' <summary>
    ''' Font for the monitoring value lines. Both painting and GetHeigth measure with it, so it must
    ''' be set before either runs.
    ''' </summary>
    Friend smallFont As Font
    ''' <summary>
    ''' Stamped at the end of each pass that completes; a pass that throws leaves it unchanged.
    ''' </summary>
    Friend LastRefreshTime As Date

    Friend _MonitoringItems As New List(Of MonitoringItem)

    ''' <summary>
    ''' Starts empty (upper bound -1). Entry x holds the rendered "Name: value unit" text for
    ''' _MonitoringItems(x). Whether the array is empty decides if painting draws the monitoring
    ''' section at all.
    ''' </summary>
    Friend MonitoringFieldValues(-1) As String
#End Region

#Region "Properties"
    Public Property Equipment As IEquipment Implements IGraphicEquipment.Equipment
        Get
            Return _Equipment
        End Get
        Set(ByVal value As IEquipment)
            _Equipment = value
        End Set
    End Property

    Public ReadOnly Property Refreshing As Boolean Implements IGraphicEquipment.Refreshing
        Get
            Return _Refreshing
        End Get
    End Property

    Public Property OfflineAsAlarm As Boolean
        Get
            Return _OfflineAsAlarm
        End Get
        Set(ByVal value As Boolean)
            _OfflineAsAlarm = value
        End Set
    End Property

    Public Property AllowedSnmpFault As Integer
        Get
            Return _AllowedSnmpFault
        End Get
        Set(ByVal value As Integer)
            _AllowedSnmpFault = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes straight through to the equipment, so it throws if Equipment has not been
    ''' set.
    ''' </summary>
    Public Property SnmpPort As Integer
        Get
            Return _Equipment.SnmpPort
        End Get
        Set(ByVal value As Integer)
            _Equipment.SnmpPort = value
        End Set
    End Property

    ''' <summary>
    ''' Hands out the live list rather than a copy, so callers edit the control's alarm fields in
    ''' place.
    ''' </summary>
    Public ReadOnly Property AlarmFields As List(Of ThirdPartsAlarmField)
        Get
            Return _AlarmFields
        End Get
    End Property

    Public Property ManagingApplicationPath As String
        Get
            Return _ManagingApplicationPath
        End Get
        Set(ByVal value As String)
            _ManagingApplicationPath = value
        End Set
    End Property

    Public Property ManagingApplicationArguments As String
        Get
            Return _ManagingApplicationArguments
        End Get
        Set(ByVal value As String)
            _ManagingApplicationArguments = value
        End Set
    End Property

    Public ReadOnly Property GraphProperties As IGraphicProperties Implements IGraphicEquipment.GraphProperties
        Get
            Return _GraphProperties
        End Get
    End Property

    Public ReadOnly Property IsAlarmed As Boolean
        Get
            Return _IsAlarmed
        End Get
    End Property

    Public Property EmailAlertEnable As Boolean
        Get
            Return _EmailAlertEnable
        End Get
        Set(value As Boolean)
            _EmailAlertEnable = value
        End Set
    End Property

    Public Property MonitoringItems As List(Of MonitoringItem)
        Get
            Return _MonitoringItems
        End Get
        Set(ByVal value As List(Of MonitoringItem))
            _MonitoringItems = value
            ' ReDim Preserve keeps the texts at surviving indexes. With 3 old values and 5 new
            ' items, entries 0–2 show their old text until the next pass rewrites them. A list of
            ' 0 items gives upper bound -1, an empty array, and painting then skips the monitoring
            ' section.
            ReDim Preserve MonitoringFieldValues(value.Count - 1)
            ReCalcHeight()
            ' The tile's new height changes the site's layout, so the site recalculates its own
            ' height after this tile's. This needs GraphProperties and its ParentSite to be set.
            _GraphProperties.ParentSite.ReCalcHeight()
        End Set
    End Property
#End Region

#Region "Events Definations"
    Public Event Ok(ByVal sender As IGraphicEquipment) Implements IGraphicEquipment.Ok
    Public Event Fault(ByVal sender As IGraphicEquipment) Implements IGraphicEquipment.Fault
    Public Event SendEmail(ByVal sender As IGraphicEquipment, ByVal message As String) Implements IGraphicEquipment.SendEmail

    Public Event CloseAlarmTooltip(ByVal sender As IGraphicEquipment) Implements IGraphicEquipment.CloseAlarmTooltip
    Public Event EditCurrentConfigs(ByVal sender As IGraphicEquipment) Implements IGraphicEquipment.EditCurrentConfigs
    Public Event EditNewConfigs(ByVal sender As IGraphicEquipment) Implements IGraphicEquipment.EditNewConfigs
    Public Event EndMove(ByVal sender As IGraphicEquipment) Implements IGraphicEquipment.EndMove
    Public Event IpAddressChanged(ByVal sender As IGraphicEquipment, ByVal oldAddress As String) Implements IGraphicEquipment.IpAddressChanged
    Public Event LabelChanged(ByVal sender As IGraphicEquipment, ByVal oldLabel As String) Implements IGraphicEquipment.LabelChanged
    Public Event ManageClick(ByVal sender As IGraphicEquipment) Implements IGraphicEquipment.ManageClick
    Public Event MenuClosed(ByVal sender As IGraphicEquipment) Implements IGraphicEquipment.MenuClosed
    Public Event MonitorinfFieldsClick(ByVal sender As IGraphicEquipment) Implements IGraphicEquipment.MonitorinfFieldsClick
    Public Event MouseOver(ByVal sender As IGraphicEquipment) Implements IGraphicEquipment.MouseOver
    Public Event NewIPChanged(ByVal sender As IGraphicEquipment) Implements IGraphicEquipment.NewIPChanged
    Public Event PortChanged(ByVal sender As IGraphicEquipment) Implements IGraphicEquipment.PortChanged
    Public Event Removing(ByVal sender As IGraphicEquipment) Implements IGraphicEquipment.Removing
    Public Event RequireAlarmTooltip(ByVal sender As IGraphicEquipment, ByVal message As String) Implements IGraphicEquipment.RequireAlarmTooltip
    Friend Event LedStateChanged As IGraphicEquipment.LedStateChangedEventHandler
#End Region


#Region "Methods"

    ''' <summary>
    ''' Only requests a stop and does not wait. The worker may still be mid-pass, and still raising
    ''' events, after this returns.
    ''' </summary>
    Public Sub StopRefreshThread() Implements IGraphicEquipment.StopRefreshThread
        StopRefresh = True
    End Sub

    Public Sub DisableMenu() Implements IGraphicEquipment.DisableMenu
        OnDisableMenu()
    End Sub

    Public Sub EnableMenu() Implements IGraphicEquipment.EnableMenu
        OnEnableMenu()
    End Sub


    ''' <summary>
    ''' Does not run a pass itself. The worker picks the flag up within about 100 ms of entering its
    ''' wait, or right after the current pass if one is running.
    ''' </summary>
    Public Sub ForceRefresh() Implements IGraphicEquipment.ForceRefresh
        ForceRefreshFlag = True
    End Sub

    ''' <summary>
    ''' Setting Height raises Resize, which recomputes ArrowRect through OnResize.
    ''' </summary>
    Public Sub ReCalcHeight() Implements IGraphicEquipment.ReCalcHeight
        Height = GetHeigth()
    End Sub


    ''' <summary>
    ''' One-off SNMP read of a single OID using the equipment's own address, port and credentials.
    ''' Versions other than V3 use the community-string Get; V3 uses GetV3 with user, authorization
    ''' and privacy settings. It passes True where the polling loop passes False, and any exception
    ''' from the manager reaches the caller.
    ''' </summary>
    Public Function SnmpGet(OID As String) As CommunicationProtocols.SnmpManager.Manager.SnmpVariable Implements IGraphicEquipment.SnmpGet

        Dim Var As CommunicationProtocols.SnmpManager.Manager.SnmpVariable
        If _Equipment.SnmpVersion <> CommunicationProtocols.SnmpManager.Manager.SnmpVersion.V3 Then
            Var = _Equipment.SnmpManager.Get(_Equipment.SnmpVersion, _Equipment.SnmpSecFields.ReadCommunity, OID, _Equipment.IpAddress, _Equipment.SnmpPort, True, 1000)
        Else
            With _Equipment.SnmpSecFields
                Var = _Equipment.SnmpManager.GetV3(OID, _Equipment.IpAddress, .User, .Authorization, .AuthPhrase, .Privacy, .PrivPhrase, _Equipment.SnmpPort, True, 1000)
            End With
        End If
        Return Var

    End Function


    Protected Overrides Sub OnResize(ByVal eventargs As EventArgs)
        Call MyBase.OnResize(eventargs) ' Always, always call MyBase
        ' Worked example: with Font.Height 13 the top is (13+4+1-14)/2-1 = 1, giving a 13×14 box
        ' at x = Width-16. VB's "/" yields a Double, which is rounded to Integer on assignment.
        ArrowRect = New Rectangle(Me.Width - 16, (Me.Font.Height + 4 + 1 - 14) / 2 - 1, 13, 14)
    End Sub

    ''' <summary>
    ''' The whole tile is drawn here rather than in OnPaint. Row 1 (height Font.Height+4) holds the
    ''' centred label and the arrow; row 2 holds the LED, the equipment picture and the IP address.
    ''' Below a separator comes one small-font line per monitoring value.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal pevent As System.Windows.Forms.PaintEventArgs)
        Call MyBase.OnPaintBackground(pevent) ' Always, always call MyBase

        Dim g As Graphics = pevent.Graphics
        Dim pen As New SolidBrush(Me.ForeColor)
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        g.DrawString(Me._GraphProperties.Label, Me.Font, pen, New Rectangle(0, 0, Me.Width, (Me.Font.Height + 4)), sf)

        ' The hover highlight is painted before the triangle so the triangle stays on top of it.
        If MouseOverArrow Then
            Using bgr As New SolidBrush(ControlPaint.LightLight(ControlPaint.Light(Me.DefaultBackColor)))
                g.FillRectangle(bgr, ArrowRect)
            End Using

        End If

        Using gpath As New Drawing2D.GraphicsPath(Drawing2D.FillMode.Winding)
            ' Right-pointing triangle inside the arrow box, with vertices at (5,3), (5,11) and
            ' (9,7) relative to the box's corner.
            Dim Arr As Point() = {New Point(ArrowRect.X + 5, ArrowRect.Y + 3), New Point(ArrowRect.X + 5, ArrowRect.Y + 11), New Point(ArrowRect.X + 9, ArrowRect.Y + 7)}
            gpath.AddPolygon(Arr)
            g.FillPath(pen, gpath)
        End Using

        Dim st As Image
        ' Picks the 12×12 LED bitmap that matches the current LedState.
        Select Case _GraphProperties.LedState
            Case Common.LedColor.black
                st = My.Resources.black
            Case Common.LedColor.green
                st = My.Resources.green
            Case Common.LedColor.red
                st = My.Resources.red
            Case Common.LedColor.yellow
                st = My.Resources.yellow
        End Select

        ' Vertical offset of row 2 content. With Font.Height 13 the row is 17 px tall, so tx = 17
        ' + (17-12)/2 = 19.5, which Integer conversion rounds to 20 (round half to even).
        Dim tx As Integer = Me.Font.Height + 4 + (((Me.Font.Height + 4) - 12) / 2)
        g.DrawImage(st, New Rectangle(3, tx, 12, 12))

        ' The picture is centred in a 70-px column starting at x = 18 and centred vertically on
        ' the LED's 12-px band. For example, a 40×30 image lands at x = 33, y = tx-9.
        g.DrawImage(_GraphProperties.EquipmentImage, New Rectangle(18 + ((70 - _GraphProperties.EquipmentImage.Width) / 2), tx + ((12 - _GraphProperties.EquipmentImage.Height) / 2), _GraphProperties.EquipmentImage.Width, _GraphProperties.EquipmentImage.Height))

        ' Offline tiles show the IP in a lighter tint. The brush is shared, so this tint must come
        ' after the label and arrow have been drawn with it.
        If _IsOffLine Then
            pen.Color = ControlPaint.LightLight(pen.Color)
        End If
        ' The IP text fills row 2 from x = 87 to the right edge, centred with the same
        ' StringFormat as the label.
        g.DrawString(Me._Equipment.IpAddress, Me.Font, pen, New Rectangle(87, (Me.Font.Height + 4), Me.Width - 86, (Me.Font.Height + 4)), sf)

        ' The separator and values are drawn only when the array is non-empty, which matches
        ' GetHeigth adding no height for zero items.
        If Me.MonitoringFieldValues.Length <> 0 Then

            Using pen2 As New Pen(ControlPaint.Light(Me.DefaultBackColor))
                g.DrawLine(pen2, 3, (Me.Font.Height + 4) * 2 + 2, Me.Width - 3, (Me.Font.Height + 4) * 2 + 2) 'disegno la linea di separazione scura
            End Using

            Using tacc As New SolidBrush(Color.FromArgb(37, 55, 86))
                If _IsOffLine Then
                    tacc.Color = ControlPaint.LightLight(tacc.Color)
                End If
                For x As Integer = 0 To Me.MonitoringFieldValues.Length - 1
                    ' Line x sits at 2*(Font.Height+4) + x*(smallFont.Height+2) + 2. With row
                    ' height 17 and small-font height 11, the lines start at y = 36, 49 and 62,
                    ' the same spacing GetHeigth reserves.
                    g.DrawString(Me.MonitoringFieldValues(x), smallFont, tacc, 18, ((Me.Font.Height + 4) * 2) + ((smallFont.Height + 2) * x) + 2)
                Next
            End Using
        End If

        pen.Dispose()
        sf.Dispose()

        st.Dispose()
    End Sub

    Protected Overrides Sub OnDoubleClick(e As EventArgs)
        MyBase.OnDoubleClick(e)
        ' A double-click on the arrow box does not count as a manage request; a double-click
        ' anywhere else calls the overridable OnManage.
        If Not MouseOverArrow Then
            OnManage()
        End If
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)

        Call MyBase.OnMouseEnter(e)
        RaiseEvent MouseOver(Me)

    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)

        Call MyBase.OnMouseMove(e)
        ' Uses the current cursor position mapped to client coordinates rather than e.Location.
        ' Invalidating only ArrowRect, and only when the hover state flips, limits repaints to the
        ' arrow box.
        If ArrowRect.Contains(PointToClient(Control.MousePosition)) Then
            If MouseOverArrow = False Then
                MouseOverArrow = True
                Me.Invalidate(ArrowRect)
            End If
        ElseIf MouseOverArrow = True Then
            MouseOverArrow = False
            Me.Invalidate(ArrowRect)
        End If

    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        ' Raised before the base handler, so listeners can close an alarm tooltip as soon as the
        ' pointer leaves.
        RaiseEvent CloseAlarmTooltip(Me)
        Call MyBase.OnMouseLeave(e)
    End Sub

    ''' <summary>
    ''' Re-raises the properties object's LED change as this control's event, with the control
    ''' itself as sender.
    ''' </summary>
    Private Sub _GraphProperties_LedStateChanged() Handles _GraphProperties.LedStateChanged
        RaiseEvent LedStateChanged(Me)
    End Sub

    ''' <summary>
    ''' Forwards the equipment's address change with this control as sender, passing on the previous
    ''' address.
    ''' </summary>
    Private Sub _Equipment_IpAddressChanged(ByVal oldAddress As String) Handles _Equipment.IpAddressChanged
        OnIpAddressChanged(Me, oldAddress)
    End Sub

    ''' <summary>
    ''' Worker loop run on RefreshThread. Each pass turns the OnRefresh state word into LED, online
    ''' and menu changes plus Ok/Fault events, then refreshes the monitoring texts. Between passes
    ''' it waits about two seconds in 100 ms slices, so ForceRefresh and StopRefreshThread take
    ''' effect quickly.
    ''' </summary>
    Private Sub Refresher()

        Do

' Target of the GoTo in the wait loop: a forced refresh jumps back here and starts a new pass
' without finishing the wait.
Refresher:

            Try

                ' While suspended, no state, event or monitoring value changes. The wait below
                ' still runs, so StopRefresh still works.
                If Not SuspendRefresh Then
                    ' Removal waits while a pass is under way.
                    _Refreshing = True
                    'getto lo stato: fault,ok,fault/off,alarmed
                    Dim State As String = OnRefresh()

                    'adjust led
                    Select Case State
                        ' The literal word "Nothing" means no change: LED, menus and monitoring
                        ' values all stay as they are.
                        Case "Nothing"
                        ' Black clears the alarm flag without raising Ok, so a Green that follows
                        ' a Black raises no Ok event.
                        Case "Black"
                            _GraphProperties.LedState = Common.LedColor.black
                            _GraphProperties.IsOnline = False
                            ' Menus stay usable while the equipment is down only when the shared
                            ' Common.EnableManagingWhenDown setting allows it.
                            If Not Common.EnableManagingWhenDown Then DisableMenu()
                            _IsAlarmed = False
                        Case "Green"
                            _GraphProperties.LedState = Common.LedColor.green
                            _GraphProperties.IsOnline = True
                            EnableMenu()
                            ' Ok is raised only when leaving an alarmed state; for example Red,
                            ' Red, Green raises one Fault and then one Ok. It goes through
                            ' InvokeMethod so handlers run on the UI thread.
                            If _IsAlarmed = True Then
                                InvokeMethod(AddressOf OnOk)
                            End If
                            _IsAlarmed = False
                            IsWentDown = False
                        Case "Red"
                            _GraphProperties.LedState = Common.LedColor.red
                            _GraphProperties.IsOnline = True
                            EnableMenu()
                            IsWentDown = False
                            ' Fault fires only on the first Red after a non-alarmed state;
                            ' consecutive Red passes raise nothing more.
                            If _IsAlarmed = False Then
                                _IsAlarmed = True
                                InvokeMethod(AddressOf OnFault)
                            End If
                        ' Red LED with the offline picture. This clears the alarm without raising
                        ' Ok and sets IsWentDown.
                        Case "Red Offline"
                            _GraphProperties.LedState = Common.LedColor.red
                            _GraphProperties.IsOnline = False
                            _IsAlarmed = False
                            DisableMenu()
                            IsWentDown = True
                        ' Yellow changes the LED and menus but leaves the alarm flag and
                        ' IsWentDown untouched, so Red, Yellow, Red raises Fault only once.
                        Case "Yellow"
                            _GraphProperties.LedState = Common.LedColor.yellow
                            _GraphProperties.IsOnline = True
                            EnableMenu()
                    End Select

                    'monitoring fields report
                    'adjust monitoring fields Label
                    If Not _MonitoringItems.Count = 0 Then

                        ' Keeps the value array as long as the item list when items changed
                        ' without going through the MonitoringItems setter. Preserved entries keep
                        ' their old text until they are compared below.
                        If Not _MonitoringItems.Count = MonitoringFieldValues.Length Then
                            ReDim Preserve MonitoringFieldValues(_MonitoringItems.Count - 1)
                        End If


                        Dim Field As String
                        'change label of monitoring fields
                        If State <> "Nothing" AndAlso State <> "Red Offline" AndAlso State <> "Black" Then
                            ' Monitoring values are read only in states where the equipment
                            ' answers; in Nothing, Red Offline and Black the last texts stay on
                            ' screen. bSend records whether any text changed during this pass.
                            Dim bSend As Boolean = False
                            ' Mainframe equipment with UseEmp set is read through its own variable
                            ' lookup by OID. All other equipment is polled over SNMP, one OID at a
                            ' time.
                            If TypeOf _Equipment Is MainframeEquipment AndAlso DirectCast(_Equipment, MainframeEquipment).UseEmp Then

                                For x As Integer = 0 To _MonitoringItems.Count - 1
                                    Field = _MonitoringItems(x).Name & ": "
                                    Dim V As Board.MenuVariable = DirectCast(_Equipment, MainframeEquipment).GetVarByOid(_MonitoringItems(x).OID)
                                    If Not V Is Nothing Then
                                        Try
                                            Field &= V.Get(False)
                                            ' An empty unit, "U" and "Nr" are never shown. For
                                            ' example, an item "Temp" reading 42 with unit "C"
                                            ' becomes "Temp: 42 C".
                                            If _MonitoringItems(x).Unit.Length > 0 AndAlso _MonitoringItems(x).Unit <> "U" AndAlso _MonitoringItems(x).Unit <> "Nr" Then
                                                Field &= " " & _MonitoringItems(x).Unit
                                            End If

                                        Catch ex As Exception
                                            ' A failing read or a missing variable shows "?" after
                                            ' the name, so the line is still drawn.
                                            Field &= "?"
                                        End Try
                                    Else
                                        Field &= "?"
                                    End If


                                    ' Only changed texts set bSend, so a pass with no changes
                                    ' causes no repaint.
                                    If Not Field = MonitoringFieldValues(x) Then
                                        MonitoringFieldValues(x) = Field
                                        bSend = True
                                    End If

                                Next
                            Else
                                For x As Integer = 0 To _MonitoringItems.Count - 1
                                    Field = _MonitoringItems(x).Name & ": "
                                    Dim Var As CommunicationProtocols.SnmpManager.Manager.SnmpVariable = Nothing

                                    ' Each OID gets its own request. An exception marks the field
                                    ' "?" and leaves Var as Nothing, so no value or unit is
                                    ' appended.
                                    Try
                                        If _Equipment.SnmpVersion <> CommunicationProtocols.SnmpManager.Manager.SnmpVersion.V3 Then
                                            Var = _Equipment.SnmpManager.Get(_Equipment.SnmpVersion, _Equipment.SnmpSecFields.ReadCommunity, _MonitoringItems(x).OID, _Equipment.IpAddress, _Equipment.SnmpPort, False, 1000)
                                        Else
                                            With _Equipment.SnmpSecFields
                                                Var = _Equipment.SnmpManager.GetV3(_MonitoringItems(x).OID, _Equipment.IpAddress, .User, .Authorization, .AuthPhrase, .Privacy, .PrivPhrase, _Equipment.SnmpPort, False, 1000)
                                            End With
                                        End If
                                    Catch ex As Exception
                                        Field &= "?"
                                    End Try

                                    ' If Var is Nothing without an exception, the field is just
                                    ' the name and colon; value types other than Integer and
                                    ' OctetString add no value text either.
                                    If Not Var Is Nothing Then

                                        If Var.ValueType = CommunicationProtocols.SnmpManager.Manager.SnmpValueType.Integer Then
                                            ' Integers are scaled by 10^DecimalPlaces and
                                            ' formatted with exactly that many decimals. For
                                            ' example, raw 2345 with DecimalPlaces 2 becomes 23.45
                                            ' under format "0.00", shown as "23.45".
                                            Field &= Format(Var.Value / (10 ^ _MonitoringItems(x).DecimalPlaces), "0." & StrDup(_MonitoringItems(x).DecimalPlaces, "0"))
                                        ElseIf Var.ValueType = CommunicationProtocols.SnmpManager.Manager.SnmpValueType.OctetString Then
                                            ' Text values are trimmed of surrounding whitespace,
                                            ' then of leading and trailing '!' characters.
                                            Field &= Var.Value.ToString.Trim.Trim("!".ToCharArray)
                                        End If
                                        ' In this SNMP branch units are appended only to integer
                                        ' values, whereas the mainframe branch appends them to any
                                        ' value.
                                        If _MonitoringItems(x).Unit.Length > 0 AndAlso Var.ValueType = CommunicationProtocols.SnmpManager.Manager.SnmpValueType.Integer AndAlso _MonitoringItems(x).Unit <> "U" AndAlso _MonitoringItems(x).Unit <> "Nr" Then
                                            Field &= " " & _MonitoringItems(x).Unit
                                        End If

                                    End If

                                    If Not Field = MonitoringFieldValues(x) Then
                                        MonitoringFieldValues(x) = Field
                                        bSend = True
                                    End If

                                Next
                            End If

                            ' One Invalidate covers the whole pass, and only if some text changed.
                            If bSend Then Invalidate()
                        End If
                    End If
                    LastRefreshTime = Now
                    _Refreshing = False
                End If
            Catch ex As Exception
                ' Any exception in the pass only clears _Refreshing. LastRefreshTime stays at the
                ' last completed pass, and the loop carries on after the usual wait.
                _Refreshing = False

            End Try

            'sleep for 2 seconds
            For i As Integer = 1 To 20
                ' 20 slices of 100 ms give roughly two seconds between the end of one pass and the
                ' start of the next.
                Threading.Thread.Sleep(100)
                If ForceRefreshFlag Then
                    ForceRefreshFlag = False
                    GoTo Refresher
                End If
                If StopRefresh Then
                    ' Checked after every slice, so a stop takes effect within about 100 ms once
                    ' the pass has ended.
                    Exit Do
                End If
            Next

        Loop Until StopRefresh

        ' Reset so that a later StartRefresh launches a worker that does not exit at once.
        StopRefresh = False

    End Sub

#End Region

#Region "Overridable Methods"
    ''' <summary>
    ''' Hook for subclasses; the base does nothing, so DisableMenu and EnableMenu have no effect on
    ''' this class itself.
    ''' </summary>
    Friend Overridable Sub OnDisableMenu()
    End Sub

    Friend Overridable Sub OnEnableMenu()
    End Sub

    ''' <summary>
    ''' Subclasses return one of the state words handled in Refresher. The base returns Nothing,
    ''' which matches none of the Select cases yet differs from every excluded word, so only the
    ''' monitoring values are polled.
    ''' </summary>
    Friend Overridable Function OnRefresh() As String
        Return Nothing
    End Function

    ''' <summary>
    ''' Called on a double-click outside the arrow box; the base does nothing.
    ''' </summary>
    Friend Overridable Sub OnManage()
    End Sub
#End Region


#Region "Functions"


    ''' <summary>
    ''' Height is two header rows plus one small-font line per monitoring item. For example, if "Fp"
    ''' measures 15 px in Font and 12 px in smallFont with 3 items, the height is (15+4)*2 +
    ''' (12+2)*3 = 38 + 42 = 80.
    ''' </summary>
    Friend Function GetHeigth() As Integer
        Dim Height As Integer
        Dim c As Integer = 0
        If _MonitoringItems.Count <> 0 Then
            c = _MonitoringItems.Count
        End If

        Using ch As Graphics = Me.CreateGraphics
            Height = CInt((ch.MeasureString("Fp", Me.Font).Height + 4) * 2) + (ch.MeasureString("Fp", smallFont).Height + 2) * c
        End Using
        Return Height
    End Function
#End Region

#Region "Sub"


    ''' <summary>
    ''' Each call starts a new thread, and a new thread is a foreground thread by default, so it
    ''' keeps the process alive until StopRefreshThread ends its loop. Call it once per running
    ''' worker, since two loops would share the same flags.
    ''' </summary>
    Friend Sub StartRefresh()
        RefreshThread = New Threading.Thread(AddressOf Refresher)
        RefreshThread.Start()
    End Sub

    ''' <summary>
    ''' Parameterless so it fits MethodInvoker for InvokeMethod; raises Ok with this control as
    ''' sender.
    ''' </summary>
    Private Sub OnOk()
        RaiseEvent Ok(Me)
    End Sub

    Private Sub OnFault()
        RaiseEvent Fault(Me)
    End Sub

    ''' <summary>
    ''' Picks the greyed picture for the current ImageIndex: -1 gets the unknown image, and unlisted
    ''' indexes keep the current one. It then marks the tile offline, disables menus and repaints.
    ''' </summary>
    Friend Sub SetAsOffline()
        Select Case _GraphProperties.ImageIndex
            Case -1
                _GraphProperties.EquipmentImage = My.Resources.unknown
            Case 0
                _GraphProperties.EquipmentImage = My.Resources.third_parts_equipment_1_disabled
            Case 1
                _GraphProperties.EquipmentImage = My.Resources.third_parts_equipment_2_disabled
            Case 2
                _GraphProperties.EquipmentImage = My.Resources.third_parts_equipment_3_disabled
            Case 3
                _GraphProperties.EquipmentImage = My.Resources.third_parts_equipment_4_disabled
            Case 4
                _GraphProperties.EquipmentImage = My.Resources.third_parts_equipment_5_disabled
            Case 101
                _GraphProperties.EquipmentImage = My.Resources.mfr_disabled
            Case 102
                _GraphProperties.EquipmentImage = My.Resources.mfr5_white_disabled
        End Select

        _IsOffLine = True
        DisableMenu()
        Invalidate()
    End Sub

    ''' <summary>
    ''' Mirror of SetAsOffline without a -1 case and without re-enabling menus; Refresher calls
    ''' EnableMenu itself for the online states.
    ''' </summary>
    Friend Sub SetAsOnline()
        Select Case _GraphProperties.ImageIndex
            Case 0
                _GraphProperties.EquipmentImage = My.Resources.third_parts_equipment_1
            Case 1
                _GraphProperties.EquipmentImage = My.Resources.third_parts_equipment_2
            Case 2
                _GraphProperties.EquipmentImage = My.Resources.third_parts_equipment_3
            Case 3
                _GraphProperties.EquipmentImage = My.Resources.third_parts_equipment_4
            Case 4
                _GraphProperties.EquipmentImage = My.Resources.third_parts_equipment_5
            Case 101
                _GraphProperties.EquipmentImage = My.Resources.mfr
            Case 102
                _GraphProperties.EquipmentImage = My.Resources.mfr5_white
        End Select
        _IsOffLine = False
        Invalidate()
    End Sub

    ''' <summary>
    ''' Marshals through the first open form, so at least one form must be open. Off the UI thread
    ''' the call is queued with BeginInvoke and returns at once; on the UI thread the method runs
    ''' inline.
    ''' </summary>
    Friend Sub InvokeMethod(aMethod As MethodInvoker)
        Dim m As Form = Application.OpenForms(0)
        If m.InvokeRequired Then
            m.BeginInvoke(aMethod)
        Else
            aMethod.Invoke()
        End If
        m = Nothing

    End Sub

#Region "Delegates"
    Private Delegate Sub OnSendMailDelegate(msg As String)

    ''' <summary>
    ''' Raises SendEmail on the UI thread. Callers on other threads block in Invoke until the
    ''' handlers finish. If the handle does not exist yet, the message is dropped, and exceptions
    ''' from the invoked handlers are swallowed.
    ''' </summary>
    Friend Sub OnSendMail(msg As String)
        If Me.InvokeRequired Then
            Dim d As New OnSendMailDelegate(AddressOf OnSendMail)
            If Me.IsHandleCreated Then
                Try
                    Me.Invoke(d, New Object() {msg})
                Catch ex As Exception
                End Try
            End If
        Else
            RaiseEvent SendEmail(Me, msg)
        End If
    End Sub
    Private Delegate Sub CloseFormCallbak(ByVal [form] As Form)
    Private Delegate Sub SetEnableCallback(ByVal ctrl As Control, ByVal enabled As Boolean)
    Private Delegate Sub SetImageCallback(ByVal ctrl As PictureBox, ByVal image As Image)
    Private Delegate Sub SetProgressBarStyleCallback(ByVal ctrl As ProgressBar, ByVal style As ProgressBarStyle)
    Private Delegate Sub SetProgressBarValueCallback(ByVal ctrl As ProgressBar, ByVal value As Integer)
    Private Delegate Sub SetTextDelegate(ByVal ctrl As Object, ByVal [text] As String)
    Private Delegate Sub SetToolStripMenuItemEnableCallback(ByVal ctrl As ToolStripMenuItem, ByVal enabled As Boolean)
    Private Delegate Sub SetValueBarValueCallback(ByVal ctrl As ValueBar, ByVal value As Double)
    Private Delegate Sub SetVisibleDelegate(ByVal ctrl As Object, ByVal visible As Boolean)
    Private Delegate Sub ShowModalCallback(ByVal [form] As Form, ByVal owner As IWin32Window)
#End Region

    ''' <summary>
    ''' The Set* helpers below share one marshalling pattern. Off the UI thread they call themselves
    ''' again through Invoke, synchronously, if this control has a handle, and otherwise do nothing.
    ''' Here ctrl is late bound as Object, so any object with a Text property works.
    ''' </summary>
    Friend Sub SetText(ByVal ctrl As Object, ByVal text As String)
        If Me.InvokeRequired Then
            Dim d As New SetTextDelegate(AddressOf SetText)
            If Me.IsHandleCreated Then
                Me.Invoke(d, New Object() {ctrl, [text]})
            End If
        Else
            ctrl.Text = [text]
        End If
    End Sub

    Friend Sub SetVisible(ByVal ctrl As Object, ByVal visible As Boolean)
        If Me.InvokeRequired Then
            Dim d As New SetVisibleDelegate(AddressOf SetVisible)
            If Me.IsHandleCreated Then
                Me.Invoke(d, New Object() {ctrl, visible})
            End If
        Else
            ctrl.Visible = visible
        End If
    End Sub

    ''' <summary>
    ''' Off-thread calls re-enter through Invoke. On the UI thread the form is shown with
    ''' Show(owner), which returns without waiting for the form to close, and any exception from
    ''' Show is swallowed.
    ''' </summary>
    Friend Sub ShowModal(ByVal [form] As Form, ByVal owner As IWin32Window)
        If Me.InvokeRequired Then
            Dim d As New ShowModalCallback(AddressOf ShowModal)
            If Me.IsHandleCreated Then
                Me.Invoke(d, New Object() {[form], owner})
            End If

        Else
            Try
                [form].Show(owner)
            Catch ex As Exception
            End Try

        End If
    End Sub

    Friend Sub CloseForm(ByVal [form] As Form)
        If Me.InvokeRequired Then
            Dim d As New CloseFormCallbak(AddressOf CloseForm)
            If Me.IsHandleCreated Then
                Me.Invoke(d, New Object() {[form]})
            End If

        Else
            [form].Close()
        End If
    End Sub
    Friend Sub SetProgressBarStyle(ByVal ctrl As ProgressBar, ByVal style As ProgressBarStyle)
        If Me.InvokeRequired Then
            Dim d As New SetProgressBarStyleCallback(AddressOf SetProgressBarStyle)
            If Me.IsHandleCreated Then
                Me.Invoke(d, New Object() {ctrl, style})
            End If
        Else
            ctrl.Style = style
        End If
    End Sub
    Friend Sub SetImage(ByVal ctrl As PictureBox, ByVal image As Image)
        If Me.InvokeRequired Then
            Dim d As New SetImageCallback(AddressOf SetImage)
            If Me.IsHandleCreated Then
                Me.Invoke(d, New Object() {ctrl, image})
            End If
        Else
            ctrl.Image = image
        End If
    End Sub

    Friend Sub SetProgressBarValue(ByVal ctrl As ProgressBar, ByVal value As Integer)
        If Me.InvokeRequired Then
            Dim d As New SetProgressBarValueCallback(AddressOf SetProgressBarValue)
            If Me.IsHandleCreated Then
                Me.Invoke(d, New Object() {ctrl, value})
            End If
        Else
            ctrl.Value = value
        End If
    End Sub

    Friend Sub SetToolStripMenuItemEnable(ByVal ctrl As ToolStripMenuItem, ByVal enabled As Boolean)
        If Me.InvokeRequired Then
            Dim d As New SetToolStripMenuItemEnableCallback(AddressOf SetToolStripMenuItemEnable)
            If Me.IsHandleCreated Then
                Me.Invoke(d, New Object() {ctrl, enabled})
            End If
        Else
            ctrl.Enabled = enabled
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other helpers, this one tests the target control's InvokeRequired. It still
    ''' marshals through this control's Invoke, so it needs this control's handle.
    ''' </summary>
    Friend Sub SetEnable(ByVal ctrl As Control, ByVal enabled As Boolean)
        If ctrl.InvokeRequired Then
            Dim d As New SetEnableCallback(AddressOf SetEnable)
            If Me.IsHandleCreated Then
                Me.Invoke(d, New Object() {ctrl, enabled})
            End If
        Else
            ctrl.Enabled = enabled
        End If
    End Sub

    Friend Sub SetValueBarValue(ByVal ctrl As ValueBar, ByVal value As Double)
        If Me.InvokeRequired Then
            Dim d As New SetValueBarValueCallback(AddressOf SetValueBarValue)
            If Me.IsHandleCreated Then
                Me.Invoke(d, New Object() {ctrl, value})
            End If
        Else
            ctrl.Value = value
        End If
    End Sub
#End Region

#Region "Overridable Methods"
    ''' <summary>
    ''' These Friend raisers let other code in the assembly, subclasses included, fire this
    ''' control's events with any sender.
    ''' </summary>
    Friend Sub OnLedStateChanged(ByVal sender As IGraphicEquipment)
        RaiseEvent LedStateChanged(sender)
    End Sub
    Friend Sub OnCloseAlarmTooltip(ByVal sender As IGraphicEquipment)
        RaiseEvent CloseAlarmTooltip(sender)
    End Sub
    Friend Sub OnEditCurrentConfigs(ByVal sender As IGraphicEquipment)
        RaiseEvent EditCurrentConfigs(sender)
    End Sub
    Friend Sub OnEditNewConfigs(ByVal sender As IGraphicEquipment)
        RaiseEvent EditNewConfigs(sender)
    End Sub
    Friend Sub OnEndMove(ByVal sender As IGraphicEquipment)
        RaiseEvent EndMove(sender)
    End Sub
    ''' <summary>
    ''' Overload of the parameterless OnFault that takes the sender explicitly.
    ''' </summary>
    Friend Sub OnFault(ByVal sender As IGraphicEquipment)
        RaiseEvent Fault(sender)
    End Sub
    Friend Sub OnIpAddressChanged(ByVal sender As IGraphicEquipment, ByVal oldAddress As String)
        RaiseEvent IpAddressChanged(sender, oldAddress)
    End Sub
    Friend Sub OnLabelChanged(ByVal sender As IGraphicEquipment, ByVal oldLabel As String)
        RaiseEvent LabelChanged(sender, oldLabel)
    End Sub
    ''' <summary>
    ''' The only overridable raiser, so a subclass can replace or extend what a manage click does.
    ''' </summary>
    Friend Overridable Sub OnManageClick(ByVal sender As IGraphicEquipment)
        RaiseEvent ManageClick(sender)
    End Sub
    Friend Sub OnMenuClosed(ByVal sender As IGraphicEquipment)
        RaiseEvent MenuClosed(sender)
    End Sub

    Friend Sub OnMonitorinfFieldsClick(ByVal sender As IGraphicEquipment)
        RaiseEvent MonitorinfFieldsClick(sender)
    End Sub
    Friend Sub OnMouseOver(ByVal sender As IGraphicEquipment)
        RaiseEvent MouseOver(sender)
    End Sub
    Friend Sub OnNewIPChanged(ByVal sender As IGraphicEquipment)
        RaiseEvent NewIPChanged(sender)
    End Sub
    Friend Sub OnOk(ByVal sender As IGraphicEquipment)
        RaiseEvent Ok(sender)
    End Sub
    Friend Sub OnPortChanged(ByVal sender As IGraphicEquipment)
        RaiseEvent PortChanged(sender)
    End Sub
    Friend Sub OnRemoving(ByVal sender As IGraphicEquipment)
        RaiseEvent Removing(sender)
    End Sub
    Friend Sub OnRequireAlarmTooltip(ByVal sender As IGraphicEquipment, ByVal message As String)
        RaiseEvent RequireAlarmTooltip(sender, message)
    End Sub
    Friend Sub OnSendEmail(ByVal sender As IGraphicEquipment, ByVal message As String)
        RaiseEvent SendEmail(sender, message)
    End Sub
#End Region

    ''' <summary>
    ''' Holds the graphic state of one GraphicEquipment. Setters that affect appearance call back
    ''' into the parent to swap images or repaint.
    ''' </summary>
    Public Class GraphicProperties
        Implements IGraphicProperties

#Region "Fields"
        ''' <summary>
        ''' Must be set: the Label, LedState and IsOnline setters all dereference it.
        ''' </summary>
        Private parentEquipment As GraphicEquipment
        Private lParentSite As Site
        Private _Label As String
        Private _LedState As Common.LedColor
        ''' <summary>
        ''' Drawn by the parent on each paint; set by ImageIndex, SetAsOnline and SetAsOffline.
        ''' </summary>
        Private _EquipmentImage As Image
        ''' <summary>
        ''' Stays -1 until an index is assigned; SetAsOffline shows the unknown image for -1.
        ''' </summary>
        Private _ImageIndex As Integer = -1
        Private _RemoveEnable As Boolean = False

        Private _IsOnline As Boolean

        ''' <summary>
        ''' Connection lists in both directions, created empty; this class only hands them out.
        ''' </summary>
        Private lConnectedTo As New GraphicEquipmentCollection
        Private lConnectionFrom As New GraphicEquipmentCollection
#End Region

#Region "Properties"
        Public ReadOnly Property ParentSite As Site Implements IGraphicProperties.ParentSite
            Get
                Return lParentSite
            End Get
        End Property
        Public Property Label As String Implements IGraphicProperties.Label
            Get
                Return _Label
            End Get
            Set(ByVal value As String)
                _Label = value
                ' Repaint so the header shows the new text.
                parentEquipment.Invalidate()
            End Set
        End Property

        Friend Property EquipmentImage As Image
            Get
                Return _EquipmentImage
            End Get
            Set(value As Image)
                _EquipmentImage = value
            End Set
        End Property

        Public Property ImageIndex As Integer Implements IGraphicProperties.ImageIndex
            Get
                Return _ImageIndex
            End Get
            Set(value As Integer)
                _ImageIndex = value
                ' Chooses the normal or disabled picture from the current _IsOnline. Other values,
                ' -1 included, store the index but leave the image unchanged.
                Select Case value

                    Case Is = 0 'tecno
                        If _IsOnline Then
                            _EquipmentImage = My.Resources.third_parts_equipment_1
                        Else
                            _EquipmentImage = My.Resources.third_parts_equipment_1_disabled
                        End If

                    Case Is = 1 'optic
                        If _IsOnline Then
                            _EquipmentImage = My.Resources.third_parts_equipment_2
                        Else
                            _EquipmentImage = My.Resources.third_parts_equipment_2_disabled
                        End If
                    Case Is = 2 'other
                        If _IsOnline Then
                            _EquipmentImage = My.Resources.third_parts_equipment_3
                        Else
                            _EquipmentImage = My.Resources.third_parts_equipment_3_disabled
                        End If
                    Case Is = 3 'dvr
                        If _IsOnline Then
                            _EquipmentImage = My.Resources.third_parts_equipment_4
                        Else
                            _EquipmentImage = My.Resources.third_parts_equipment_4_disabled
                        End If
                    Case Is = 4 'camera
                        If _IsOnline Then
                            _EquipmentImage = My.Resources.third_parts_equipment_5
                        Else
                            _EquipmentImage = My.Resources.third_parts_equipment_5_disabled
                        End If
                    Case Is = 101 'mainframe terminale
                        If _IsOnline Then
                            _EquipmentImage = My.Resources.mfr
                        Else
                            _EquipmentImage = My.Resources.mfr_disabled
                        End If
                    Case Is = 102 ' mainframe Electa
                        If _IsOnline Then
                            _EquipmentImage = My.Resources.mfr5_white
                        Else
                            _EquipmentImage = My.Resources.mfr5_white_disabled
                        End If
                End Select
            End Set
        End Property

        Public Property RemoveEnabled As Boolean Implements IGraphicProperties.RemoveEnabled
            Get
                Return _RemoveEnable
            End Get
            Set(value As Boolean)
                ' The event fires only on a real change; setting the same value twice raises it
                ' once.
                Dim RisEnabledChanged As Boolean = Not value = _RemoveEnable
                _RemoveEnable = value
                If RisEnabledChanged Then
                    RaiseEvent RemoveEnableChanged()
                End If
            End Set
        End Property

        Friend Property LedState As Common.LedColor Implements IGraphicProperties.LedState
            Get
                Return _LedState
            End Get
            Set(ByVal value As Common.LedColor)
                ' Unchanged values cause no repaint and no event, so the parent's LedStateChanged
                ' fires only on colour changes even though Refresher assigns the LED on every
                ' pass.
                If Not _LedState = value Then
                    _LedState = value
                    parentEquipment.Invalidate()
                    RaiseEvent LedStateChanged()
                End If
            End Set
        End Property

        ''' <summary>
        ''' mark the Isonline status and image of the equipment
        ''' </summary>
        Public Property IsOnline As Boolean Implements IGraphicProperties.IsOnline
            Get
                Return _IsOnline
            End Get
            Set(value As Boolean)
                ' The same check stops Refresher's per-pass assignment from reloading images and
                ' repainting every time.
                If value = _IsOnline Then
                    Exit Property
                End If
                _IsOnline = value
                ' The image swap, the offline flag and menu disabling all happen in the parent.
                If value Then
                    parentEquipment.SetAsOnline()
                Else
                    parentEquipment.SetAsOffline()
                End If
            End Set
        End Property

        ''' <summary>
        ''' list of the Graphic Equipments to which this one is connected
        ''' </summary>
        Public ReadOnly Property ConnectedTo As GraphicEquipmentCollection Implements IGraphicProperties.ConnectedTo
            Get
                Return lConnectedTo
            End Get
        End Property

        ''' <summary>
        ''' List of the Graphic Equipments which leads to this one
        ''' </summary>
        Public ReadOnly Property ConnectionFrom As GraphicEquipmentCollection Implements IGraphicProperties.ConnectionFrom
            Get
                Return lConnectionFrom
            End Get
        End Property
#End Region

#Region "Events Declaration"
        Friend Event LedStateChanged As IGraphicProperties.LedStateChangedEventHandler
        Friend Event RemoveEnableChanged As IGraphicProperties.RemoveEnableChangedEventHandler
#End Region

#Region "Costructor"
        ''' <summary>
        ''' parentSite backs ParentSite, which MonitoringItems uses to re-lay out the site when this
        ''' tile's height changes.
        ''' </summary>
        Friend Sub New(parent As GraphicEquipment, parentSite As Site)
            parentEquipment = parent
            lParentSite = parentSite
        End Sub
#End Region


    End Class

End Class
