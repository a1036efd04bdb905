''' <summary>
''' Draws an editor for up to nine ports and their VLAN IDs, and lets the user change which VLANs
''' each port belongs to. Each VID in `VIDs` is a vertical column, and each port is a horizontal
''' line. An outside caller sets `ConnectingPortIndex` to start linking a port. Mouse moves then
''' highlight a VLAN column the port is not yet a member of, and a left mouse-up makes the link. An
''' access port gets a new `PVID`. A trunk port adds the VID to its `AllowedVIDs`. Each paint
''' rebuilds the hit rectangles for trunk memberships, and clicking one of these dots removes that
''' VID from the port's allowed list. Membership changes are reported through `PortChanged`.
''' </summary>
Friend Class Unm4Router
    Inherits Control
    ''' <summary>
    ''' Horizontal tolerance, in pixels, on each side of a column when the mouse is matched to a
    ''' VLAN. The test is strict, so with a column at 200 only mouse X values 186 to 214 match.
    ''' </summary>
    Const MOUSE_MARGIN = 15

    ''' <summary>
    ''' Port 0 sits at the bottom edge, inset by `BOTTOM_LINE_MARGIN`. Port 1 sits `TOP_LINE_MARGIN`
    ''' pixels from the top, and each later port is `LINE_STEP` lower. So port 2 is at 94 and port 3
    ''' at 135.
    ''' </summary>
    Const TOP_LINE_MARGIN = 53
    Const LINE_STEP = 41
    Const BOTTOM_LINE_MARGIN = 4

    Dim PEN_COLOR As Color = Color.DarkGray

    Const CONNECTING_PEN_WIDTH As Single = 2.1

    Dim CONNECTING_PEN_COLOR As Color = Color.White

    ''' <summary>
    ''' A value of -1 means no port is being linked. Otherwise it indexes `_Ports` directly, not by
    ''' the port's `PortIndex` property.
    ''' </summary>
    Dim _ConnectingPortIndex As Integer = -1

    Dim HighlightedVLanIndex As Integer = -1 'highlighted by mouse when connecting

    Dim VidSize As SizeF

    ''' <summary>
    ''' Spacing between VLAN columns. It is recomputed by `CalculateXstep` whenever the width or the
    ''' VID list changes.
    ''' </summary>
    Dim xStep As Integer

    ''' <summary>
    ''' Hit rectangles for the trunk-membership dots. The list is cleared and refilled on every
    ''' paint, so mouse hit-testing always uses the layout from the last paint.
    ''' </summary>
    Dim ConnectionAreaList As New List(Of ConnectionArea)

    Dim TrashCursor As Cursor

    Dim ConnectionAreaMouseOver As ConnectionArea

    ''' <summary>
    ''' Set while this control changes an `AllowedVIDs` list itself, so that the per-item collection
    ''' events do not each raise `PortChanged`.
    ''' </summary>
    Dim SuppressAllowedVIDsChangedEvent As Boolean = False

    Dim WithEvents _VIDs As New ObjectModel.ObservableCollection(Of Integer)

    Dim _MaxVidCount As Integer = 9

    ''' <summary>
    ''' The constructor creates one port for each slot of this capacity, giving nine ports.
    ''' </summary>
    Dim _Ports As New List(Of Unm4RouterPort)(9) 'max

    Public ReadOnly Property MaxVidCount() As Integer
        Get
            Return _MaxVidCount
        End Get
    End Property


    Public ReadOnly Property VIDs() As ObjectModel.ObservableCollection(Of Integer)
        Get
            Return _VIDs
        End Get
    End Property


    Public ReadOnly Property Ports() As List(Of Unm4RouterPort)
        Get
            Return _Ports
        End Get
    End Property

    ''' <summary>
    ''' Assigning -1 ends linking mode. Any assignment repaints, so the highlighted line for the
    ''' port appears or disappears.
    ''' </summary>
    Public Property ConnectingPortIndex() As Integer
        Get
            Return _ConnectingPortIndex
        End Get
        Set(value As Integer)
            _ConnectingPortIndex = value
            Invalidate()
        End Set
    End Property

    Friend Event PortChanged(sender As Unm4RouterPort)

    Friend Class Unm4RouterPort
        Dim _PortMode As String 'protocol
        Dim WithEvents _AllowedVIDs As New ObjectModel.ObservableCollection(Of Integer)
        Public Property PortIndex() As Integer
        Friend Event PortModeChanged(sender As Unm4RouterPort)
        ''' <summary>
        ''' Switching from "access" to "trunk" empties the allowed list first. That `Clear` goes
        ''' through `AllowedVIDsChanged`, so the router may raise `PortChanged` before
        ''' `PortModeChanged` fires. `PortModeChanged` fires only when the value actually differs.
        ''' </summary>
        Public Property PortMode() As String
            Get
                Return _PortMode
            End Get
            Set(value As String)
                If value = "trunk" AndAlso _PortMode = "access" Then
                    'clean alloweds
                    AllowedVIDs.Clear()
                End If
                Dim _Changed As Boolean = (value <> _PortMode)
                _PortMode = value

                If _Changed Then
                    RaiseEvent PortModeChanged(Me)
                End If


            End Set
        End Property
        Public Property PVID() As Integer
        Public ReadOnly Property AllowedVIDs() As ObjectModel.ObservableCollection(Of Integer)
            Get
                Return _AllowedVIDs
            End Get
        End Property
        Friend Event AllowedVIDsChanged(sender As Unm4RouterPort)

        ''' <summary>
        ''' Every add, remove or clear of the allowed list is forwarded as one `AllowedVIDsChanged`
        ''' with this port as sender.
        ''' </summary>
        Private Sub _AllowedVIDs_CollectionChanged(sender As Object, e As System.Collections.Specialized.NotifyCollectionChangedEventArgs) Handles _AllowedVIDs.CollectionChanged
            RaiseEvent AllowedVIDsChanged(Me)
        End Sub
    End Class

    Private Class ConnectionArea
        Public Property Area As Rectangle
        Public Property VID As Integer
        Public Property PortIndex As Integer
    End Class


    ''' <summary>
    ''' The loop uses `Capacity` because the list is still empty, so nine ports are created and
    ''' wired to the two handlers. The minimum width leaves room for one four-digit label plus 4
    ''' pixels per possible VID. `VidSize` is the label box used when painting.
    ''' </summary>
    Public Sub New()
        For p = 0 To Ports.Capacity - 1
            Dim _Port = New Unm4RouterPort
            AddHandler _Port.PortModeChanged, AddressOf Port_PortModeChanged
            AddHandler _Port.AllowedVIDsChanged, AddressOf Port_AllowedVIDsChanged
            Ports.Add(_Port)
        Next

        Using _g As Graphics = CreateGraphics()
            MinimumSize = New Size(CInt(_g.MeasureString("0000", Me.Font).Width) + 4 * MaxVidCount, 0)
            VidSize = _g.MeasureString("0000", Me.Font)
            VidSize.Width += 4
        End Using

        Dim ms As IO.Stream = New IO.MemoryStream(My.Resources.trash_cursor)
        TrashCursor = New Cursor(ms)
        ms = Nothing

    End Sub

    ''' <summary>
    ''' A trunk port is invalid if it allows no VID. An access port is invalid if its `PVID` is not
    ''' in `VIDs`. A port whose mode is neither string is never rejected.
    ''' </summary>
    Friend Function IsConfigurationValid() As Boolean
        For Each p In Ports
            If p.PortMode = "trunk" AndAlso p.AllowedVIDs.Count = 0 Then
                Return False
            End If
            If p.PortMode = "access" AndAlso Not _VIDs.Contains(p.PVID) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Returns the first port whose `PortIndex` property matches, or `Nothing` if none does.
    ''' </summary>
    Friend Function GetPortByPortIndex(PortIndex As Integer) As Unm4RouterPort
        For Each _P In _Ports
            If _P.PortIndex = PortIndex Then
                Return _P
            End If
        Next
        Return Nothing
    End Function

    Protected Overrides Sub OnSizeChanged(e As EventArgs)
        MyBase.OnSizeChanged(e)
        CalculateXstep()
    End Sub

    ''' <summary>
    ''' The base `MouseDown` event is withheld while linking or while the pointer is over a
    ''' removable dot, so outside handlers do not react to those presses.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        If _ConnectingPortIndex <> -1 Then
            'started connecting, this function is suppressed
        Else
            'should not base if already mouseover something
            If ConnectionAreaMouseOver Is Nothing Then
                MyBase.OnMouseDown(e)
            End If
        End If

    End Sub

    ''' <summary>
    ''' In linking mode, a column is highlighted only if the port is not already connected to it.
    ''' For example, an access port with `PVID` 10 never highlights the column for VID 10. Every
    ''' move repaints, because the unfinished line follows the cursor.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        If _ConnectingPortIndex <> -1 Then

            Dim VLanIndex As Integer = GetVLanIndexFromMouseLocation(e.X)

            'can connect ?
            If VLanIndex <> -1 Then
                If (_Ports(_ConnectingPortIndex).PortMode = "trunk" AndAlso Not _Ports(_ConnectingPortIndex).AllowedVIDs.Contains(_VIDs(VLanIndex))) OrElse
                    (_Ports(_ConnectingPortIndex).PortMode = "access" AndAlso _Ports(_ConnectingPortIndex).PVID <> _VIDs(VLanIndex)) Then

                    HighlightedVLanIndex = VLanIndex
                    Invalidate()
                    Return
                End If

            End If

            HighlightedVLanIndex = -1
            Invalidate()
        Else

            ' Outside linking mode, the pointer is tested against the dots from the last paint.
            ' The first dot hit shows the trash cursor and suppresses the base `MouseMove`. The
            ' default cursor is restored only when no button is held.
            ConnectionAreaMouseOver = Nothing
            For Each _ConnectionArea In ConnectionAreaList
                If _ConnectionArea.Area.Contains(e.Location) Then
                    ConnectionAreaMouseOver = _ConnectionArea
                    Exit For
                End If
            Next


            If ConnectionAreaMouseOver IsNot Nothing Then 'mouse on trash can
                Cursor = TrashCursor
            Else
                If e.Button = MouseButtons.None Then
                    'set default cursor
                    Cursor = Cursors.Default

                End If

                MyBase.OnMouseMove(e)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Leaving the control drops the highlight, so a later mouse-up cannot link to a column the
    ''' pointer has left.
    ''' </summary>
    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        If _ConnectingPortIndex <> -1 Then
            HighlightedVLanIndex = -1
            Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' A left release over a highlighted column completes a link. Otherwise a release over a trunk
    ''' dot removes that membership. Any other release, and every other button, goes to the base
    ''' handler.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If HighlightedVLanIndex <> -1 AndAlso _ConnectingPortIndex <> -1 Then


                Dim _Port = _Ports(_ConnectingPortIndex)

                ' An access port takes exactly one VID, so linking ends at once.
                If _Port.PortMode = "access" Then
                    _Port.PVID = _VIDs(HighlightedVLanIndex)
                    ConnectingPortIndex = -1
                    HighlightedVLanIndex = -1
                Else

                    'add allowed excluding alloweds already assigned

                    Dim prevAllowedVids As New List(Of Integer)
                    For Each _i In _Port.AllowedVIDs
                        prevAllowedVids.Add(_i)
                    Next

                    SuppressAllowedVIDsChangedEvent = True
                    _Port.AllowedVIDs.Clear()

                    For a = 0 To _VIDs.Count - 1
                        If a = HighlightedVLanIndex Then
                            _Port.AllowedVIDs.Add(_VIDs(a))
                        Else
                            If prevAllowedVids.Contains(_VIDs(a)) Then
                                _Port.AllowedVIDs.Add(_VIDs(a))
                            End If
                        End If
                    Next
                    SuppressAllowedVIDsChangedEvent = False

                    ' A trunk port stays in linking mode, so more VLANs can be added one release
                    ' at a time, until it allows every VID.
                    If _Port.AllowedVIDs.Count = _VIDs.Count Then
                        'ended
                        ConnectingPortIndex = -1
                        HighlightedVLanIndex = -1
                    End If

                End If

                ' One `PortChanged` stands in for the suppressed per-item collection events above.
                RaiseEvent PortChanged(_Port)
            Else

                ' `PortChanged` is raised explicitly because the removal's own event was
                ' suppressed.
                If ConnectionAreaMouseOver IsNot Nothing Then
                    'trash
                    Dim _c As ConnectionArea = ConnectionAreaMouseOver
                    Dim _p As Unm4RouterPort = _Ports(_c.PortIndex)
                    SuppressAllowedVIDsChangedEvent = True
                    _p.AllowedVIDs.Remove(_c.VID)
                    SuppressAllowedVIDsChangedEvent = False
                    Invalidate()
                    RaiseEvent PortChanged(_p)
                Else
                    MyBase.OnMouseUp(e)
                End If
            End If

        Else
            MyBase.OnMouseUp(e)
        End If
    End Sub

    ''' <summary>
    ''' The `Click` event is swallowed while a port is linking and a column is highlighted, so a
    ''' linking release is not also seen as a plain click.
    ''' </summary>
    Protected Overrides Sub OnClick(e As EventArgs)
        If _ConnectingPortIndex <> -1 AndAlso HighlightedVLanIndex <> -1 Then
            'connecting
        Else
            MyBase.OnClick(e)
        End If

    End Sub

    ''' <summary>
    ''' Painting runs in three passes: port membership lines and dots, then VLAN labels and columns,
    ''' then the line of the port being linked. `y` is stepped the same way in the first and third
    ''' passes, so both passes agree on each port's row.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        MyBase.OnPaint(e)

        Dim _g As Graphics = e.Graphics
        _g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim rc As New Rectangle(0, 0, VidSize.Width, VidSize.Height)
        Dim circleRc As New Rectangle(0, 0, 6, 6)

        ConnectionAreaList.Clear()
        Using b As New SolidBrush(Me.ForeColor)
            Using sf As New StringFormat
                Using p As New Pen(PEN_COLOR)
                    sf.Alignment = StringAlignment.Center
                    Dim x As Integer
                    Dim y As Integer = Me.Height - BOTTOM_LINE_MARGIN
                    ' Port 0 and odd ports are drawn from the left edge to their rightmost member
                    ' column. Even ports from 2 upward are drawn from the right edge to their
                    ' leftmost member column. A port with no member leaves `firstX` equal to
                    ' `lastX`, so no line is drawn.
                    For k = 0 To _Ports.Count - 1
                        Dim firstX, lastX As Integer
                        If k Mod 2 <> 0 OrElse k = 0 Then
                            firstX = -1 : lastX = -1
                            For a = 0 To _VIDs.Count - 1

                                If (_Ports(k).PortMode = "trunk" AndAlso _Ports(k).AllowedVIDs.Contains(_VIDs(a))) OrElse
                                    (_Ports(k).PortMode = "access" AndAlso _Ports(k).PVID = _VIDs(a)) Then

                                    ' Column X is `xStep*(a+1) - (a+1)`. With `xStep` 100, column
                                    ' 0 is at 99 and column 3 is at 396.
                                    lastX = xStep + a * xStep - (a + 1)
                                    circleRc.X = lastX - 3
                                    circleRc.Y = y - 3
                                    Using sb As New SolidBrush(PEN_COLOR)
                                        _g.FillPie(sb, circleRc, 0, 360)
                                    End Using

                                    'add to list
                                    If _Ports(k).PortMode = "trunk" Then
                                        Dim _s As New ConnectionArea
                                        _s.Area = New Rectangle(lastX - 6, y - 6, 12, 12)
                                        _s.PortIndex = _Ports(k).PortIndex
                                        _s.VID = _VIDs(a)
                                        ConnectionAreaList.Add(_s)
                                    End If

                                End If

                            Next
                        Else
                            firstX = Me.Width + 1 : lastX = Me.Width + 1
                            For a = _VIDs.Count - 1 To 0 Step -1

                                If (_Ports(k).PortMode = "trunk" AndAlso _Ports(k).AllowedVIDs.Contains(_VIDs(a))) OrElse
                                    (_Ports(k).PortMode = "access" AndAlso _Ports(k).PVID = _VIDs(a)) Then

                                    firstX = xStep + a * xStep - (a + 1)
                                    circleRc.X = firstX - 3
                                    circleRc.Y = y - 3
                                    Using sb As New SolidBrush(PEN_COLOR)
                                        _g.FillPie(sb, circleRc, 0, 360)
                                    End Using

                                    'add to list
                                    If _Ports(k).PortMode = "trunk" Then
                                        Dim _s As New ConnectionArea
                                        _s.Area = New Rectangle(firstX - 6, y - 6, 12, 12)
                                        _s.PortIndex = _Ports(k).PortIndex
                                        _s.VID = _VIDs(a)
                                        ConnectionAreaList.Add(_s)
                                    End If

                                End If

                            Next
                        End If


                        If firstX <> lastX Then
                            p.Width = 1
                            p.Color = PEN_COLOR
                            _g.DrawLine(p, firstX, y, lastX, y)
                        End If

                        If k = 0 Then
                            y = Me.TOP_LINE_MARGIN
                        Else
                            y += Me.LINE_STEP
                        End If
                    Next

                    For a = 0 To _VIDs.Count - 1
                        x = xStep + a * xStep - (a + 1)
                        rc.X = x - CInt(VidSize.Width) / 2
                        rc.Y = 0
                        _g.DrawString(_VIDs(a), Font, b, rc, sf)


                        ' The highlighted column is drawn thick and white unless the linking port
                        ' is already connected to it.
                        If a = HighlightedVLanIndex AndAlso
                            Not (_ConnectingPortIndex <> -1 AndAlso
                            (_Ports(_ConnectingPortIndex).PortMode = "trunk" AndAlso _Ports(_ConnectingPortIndex).AllowedVIDs.Contains(_VIDs(a)) OrElse
                                (_Ports(_ConnectingPortIndex).PortMode = "access" AndAlso _Ports(_ConnectingPortIndex).PVID = _VIDs(a)))) Then
                            p.Width = CONNECTING_PEN_WIDTH
                            p.Color = CONNECTING_PEN_COLOR
                        Else
                            p.Width = 1
                            p.Color = PEN_COLOR
                        End If

                        _g.DrawLine(p, x, VidSize.Height, x, Me.Height - BOTTOM_LINE_MARGIN)

                    Next


                    y = Me.Height - BOTTOM_LINE_MARGIN
                    ' If a column is highlighted, the linking port's thick line runs from its side
                    ' edge to that column and ends in a white dot. Otherwise it runs to the
                    ' cursor's current X position.
                    For k = 0 To _Ports.Count - 1
                        If k = _ConnectingPortIndex Then
                            p.Width = CONNECTING_PEN_WIDTH
                            p.Color = CONNECTING_PEN_COLOR
                            If HighlightedVLanIndex <> -1 Then
                                x = xStep + HighlightedVLanIndex * xStep - (HighlightedVLanIndex + 1)
                                circleRc.X = x - 3
                                circleRc.Y = y - 3

                                If k Mod 2 <> 0 OrElse k = 0 Then
                                    _g.DrawLine(p, -1, y, x, y)
                                Else
                                    _g.DrawLine(p, x, y, Me.Width + 1, y)
                                End If
                                Using sb As New SolidBrush(CONNECTING_PEN_COLOR)
                                    _g.FillPie(sb, circleRc, 0, 360)
                                End Using
                            Else
                                If k Mod 2 <> 0 OrElse k = 0 Then
                                    _g.DrawLine(p, -1, y, Me.PointToClient(Cursor.Position).X, y)
                                Else
                                    _g.DrawLine(p, Me.PointToClient(Cursor.Position).X, y, Me.Width + 1, y)
                                End If
                            End If
                        End If
                        If k = 0 Then
                            y = Me.TOP_LINE_MARGIN
                        Else
                            y += Me.LINE_STEP
                        End If
                    Next
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Adding or removing a VID changes the column spacing, so `xStep` is recomputed before the
    ''' repaint. Port memberships are left untouched here.
    ''' </summary>
    Private Sub _VIDs_CollectionChanged(sender As Object, e As Specialized.NotifyCollectionChangedEventArgs) Handles _VIDs.CollectionChanged
        CalculateXstep()
        Invalidate()
    End Sub

    Private Sub Port_PortModeChanged(sender As Unm4RouterPort)
        Invalidate()
    End Sub
    ''' <summary>
    ''' Forwards allowed-list changes as `PortChanged` unless this control is making the change
    ''' itself.
    ''' </summary>
    Private Sub Port_AllowedVIDsChanged(sender As Unm4RouterPort)
        If Not SuppressAllowedVIDsChangedEvent Then
            RaiseEvent PortChanged(sender)
        End If
    End Sub

    ''' <summary>
    ''' The width is divided into one more gap than there are VIDs. For example, a width of 500 with
    ''' 4 VIDs gives `xStep` 100. With no VIDs, `xStep` equals the full width.
    ''' </summary>
    Private Sub CalculateXstep()
        xStep = CInt(Width / (_VIDs.Count + 1))
    End Sub

    ''' <summary>
    ''' Columns are checked at multiples of `xStep`, left to right. The first column within
    ''' `MOUSE_MARGIN` wins, and -1 means no column matched.
    ''' </summary>
    Private Function GetVLanIndexFromMouseLocation(mouseX As Integer)
        Dim checkX As Integer = xStep
        For Z = 0 To _VIDs.Count - 1
            If mouseX > checkX - MOUSE_MARGIN AndAlso mouseX < checkX + MOUSE_MARGIN Then 'in margin
                Return Z
            End If
            checkX += xStep
        Next
        Return -1
    End Function

End Class
