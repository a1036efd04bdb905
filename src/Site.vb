''' <summary>
''' Draws a name bar with a drop-down arrow and stacks the equipment controls held in
''' GraphicEquipments vertically beneath it, 3 pixels apart, resizing itself to fit them. The
''' collection's events drive the layout: an addition places the new control below the previous one
''' and takes the site subnet from the first unit, a removal reflows the rest through ReCalcHeight,
''' and any LED change recomputes the site's combined LED color. Pressing on the name bar drags the
''' site and raises Move and then EndMove. Clicking the arrow opens a context menu whose items raise
''' events for adding a mainframe, renaming the site and removing it. Listeners can veto a rename
''' through the ByRef cancel argument of EndSiteNameEdit.
''' </summary>
Public Class Site

    Public Event SelectedMainframeChanged(ByVal sender As Site)
    Public Event MainframeEndConnection(ByVal sender As Site, ByVal MainframeIndex As Byte)
    Public Event Move(ByVal sender As Site)
    Public Event EndMove(ByVal sender As Site)
    Public Event NewMainframeClick(ByVal sender As Site)
    Public Event BeginSiteNameEdit(ByVal sender As Site)
    Public Event EndSiteNameEdit(ByVal newName As String, ByRef cancel As Boolean)
    Public Event SiteNameChanged(ByVal sender As Site)
    Public Event RemovingSite(ByVal sender As Site)
    Public Event ContextMenuStripClosed(ByVal sender As Site)
    Public Event LedStateChanged(ByVal sender As Site)
    Public Event EquipmentCountChanged(ByVal sender As Site)

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below receive the collection's add, clear, remove
    ''' and LED events.
    ''' </summary>
    Dim WithEvents _GraphicEquipments As New GraphicEquipmentCollection
    ''' <summary>
    ''' Set only from the first equipment added while it is Nothing; clearing the collection does
    ''' not reset it.
    ''' </summary>
    Private _Subnet As NetAddress
    Private _Highlighted As Boolean = False

    ''' <summary>
    ''' Changed only by OnLedStateChanged, which raises LedStateChanged when the value differs.
    ''' </summary>
    Private _LedState As LedColor = LedColor.black
    ''' <summary>
    ''' Computed by AdjustSizeWithSiteName; before SiteName is first assigned it is an empty
    ''' rectangle, so hover tests never hit it.
    ''' </summary>
    Private ArrowRect As Rectangle
    Private MouseOverArrow As Boolean = False

    ''' <summary>
    ''' bMouseDown is set by a left press on the name bar, and bMoved records that a drag step
    ''' happened, so mouse up raises EndMove only after real movement.
    ''' </summary>
    Private bMouseDown As Boolean
    Private MouseLoc As Point
    Private bMoved As Boolean

    Private _SiteNameBarColor As Color
    Private _SiteName As String = "" ' a site made for one frame (the manager command line) has no name
    ''' <summary>
    ''' Empty until AdjustSizeWithSiteName runs, so the bar height is 0 before the first SiteName
    ''' assignment.
    ''' </summary>
    Private SiteNameBarRect As Rectangle

    Private _ArrowEnabled As Boolean
    ''' <summary>
    ''' Height of one bold line in the control font, measured once in the constructor; later font
    ''' changes are not reflected in the bar size.
    ''' </summary>
    Private StringHeight As Integer

    Public ReadOnly Property GraphicEquipments() As GraphicEquipmentCollection
        Get
            Return _GraphicEquipments
        End Get
    End Property

    Friend ReadOnly Property SiteNameBarHeight As Integer
        Get
            ' The bar is anchored at y = 0, so its Bottom equals its height.
            Return SiteNameBarRect.Bottom
        End Get
    End Property

    Friend Property SiteNameBarColor() As Color
        Get
            Return _SiteNameBarColor
        End Get
        Set(ByVal value As Color)
            _SiteNameBarColor = value
            ' Only the bar area is repainted, not the equipment below it.
            Invalidate(SiteNameBarRect)
        End Set
    End Property

    Public ReadOnly Property DefaultSiteNameBarColor As Color
        Get
            Return Color.FromArgb(97, 115, 146)
        End Get
    End Property

    Public ReadOnly Property DefaultHighlightedBarcolor As Color
        Get
            Return Color.FromArgb(61, 77, 105)
        End Get
    End Property

    Friend Property SiteName() As String
        Get
            Return _SiteName
        End Get
        Set(ByVal value As String)
            _SiteName = value
            ' Bar and arrow geometry depend on the number of lines, so they are recomputed before
            ' the repaint.
            AdjustSizeWithSiteName()
            Invalidate()
        End Set
    End Property

    Friend ReadOnly Property OneLineSiteName() As String
        Get
            ' CR characters are dropped and LF becomes a space, so "A" & vbCrLf & "B" gives "A B".
            Return _SiteName.Replace(Chr(13), "").Replace(Chr(10), " ")
        End Get
    End Property

    Friend ReadOnly Property Subnet() As NetAddress
        Get
            Return _Subnet
        End Get
    End Property

    Friend ReadOnly Property LedState() As LedColor
        Get
            Return _LedState
        End Get
    End Property

    Public Property HighLighted As Boolean
        Get
            Return _Highlighted
        End Get
        Set(value As Boolean)
            _Highlighted = value
            ' Going through the SiteNameBarColor property, rather than the field, makes the setter
            ' repaint the bar.
            SiteNameBarColor = IIf(value, DefaultHighlightedBarcolor, DefaultSiteNameBarColor)
        End Set
    End Property

    Public Sub New(ByVal width As Integer)
        MyBase.New()
        InitializeComponent()
        ' This starting height is replaced once a name is set or equipment is added.
        Me.Size = New Size(width, 47)
        _SiteNameBarColor = DefaultSiteNameBarColor
        Me.DoubleBuffered = True
        Using g As Graphics = Me.CreateGraphics()
            StringHeight = g.MeasureString("0", New Font(Me.Font, FontStyle.Bold)).Height
        End Using
    End Sub

    ''' <summary>
    ''' Alternates the bar color with 200 ms pauses, pumping messages with DoEvents so each color is
    ''' painted, and blocks the UI thread for about 600 ms in total.
    ''' </summary>
    Public Sub FlashBar()
        ' For debugging
        Dim i As Integer = 200
        SiteNameBarColor = DefaultSiteNameBarColor
        Application.DoEvents()
        Threading.Thread.Sleep(i)
        SiteNameBarColor = DefaultHighlightedBarcolor
        Application.DoEvents()
        Threading.Thread.Sleep(i)
        SiteNameBarColor = DefaultSiteNameBarColor
        Application.DoEvents()
        Threading.Thread.Sleep(i)
        SiteNameBarColor = DefaultHighlightedBarcolor
        Application.DoEvents()
        ' Restores the color that matches the current HighLighted state.
        SiteNameBarColor = IIf(_Highlighted, DefaultHighlightedBarcolor, DefaultSiteNameBarColor)
    End Sub

    Public Sub DisableArrow()
        _ArrowEnabled = False
    End Sub

    Public Sub EnableArrow()
        _ArrowEnabled = True
    End Sub

    ''' <summary>
    ''' Marks the last octet of every equipment address as used, then scans upward from just past
    ''' the site subnet's last octet and returns the first unused octet on the first three octets of
    ''' the first equipment. Item(0) is read, so at least one unit must exist. The result is Nothing
    ''' when that subnet octet is 255 or when every octet in range is taken.
    ''' </summary>
    Public Function GetFirstFreeCurrentIpAddress() As NetAddress
        Dim usedList(255) As Boolean
        For i As Byte = 0 To _GraphicEquipments.Count - 1
            Dim na As New NetAddress(_GraphicEquipments.Item(i).Equipment.IpAddress)
            Dim b As Byte = na.GetAddressBytes(3)
            usedList(b) = True
        Next
        Dim current_subnet As New NetAddress(GraphicEquipments.Item(0).Equipment.IpAddress)
        Dim sn As Byte = current_subnet.GetSubnet(Common.SubnetMask).GetAddressBytes(3)
        If sn = 255 Then
            Return Nothing
        Else
            Dim m As Integer = GetM()
            ' Example: with sn = 64 and GetM returning 5, the end is 64 + 32 - 2 = 94.
            Dim endAddrRange As Byte = sn + 2 ^ m - 2
            ' Check if freely available address
            For i As Byte = Subnet.GetAddressBytes(3) + 1 To endAddrRange
                If usedList(i) = False Then
                    Return New NetAddress(New Byte() {current_subnet.GetAddressBytes(0), current_subnet.GetAddressBytes(1), current_subnet.GetAddressBytes(2), i})
                End If
            Next
            Return Nothing
        End If


    End Function

    ''' <summary>
    ''' Follows the last unit in list order, not the highest address; at least one unit must exist.
    ''' </summary>
    Public Function GetNextIpAddress() As NetAddress
        Dim addr As New NetAddress(GraphicEquipments(GraphicEquipments.Count - 1).Equipment.IpAddress)
        Return addr.NextAddress
    End Function

    ''' <summary>
    ''' Restacks every unit 3 pixels apart starting 3 below the bar, renumbers each Tag to its list
    ''' index, and sets the height to the last bottom plus 1. With no units the height is left
    ''' unchanged.
    ''' </summary>
    Public Sub ReCalcHeight()
        Dim LastBottom As Integer = SiteNameBarHeight + 3
        For i As Integer = 0 To _GraphicEquipments.Count - 1
            With _GraphicEquipments(i)
                .Top = LastBottom
                LastBottom += .Height + 3
                .Tag = i
            End With
        Next

        ' A nonzero Count converts to True.
        If _GraphicEquipments.Count Then
            With _GraphicEquipments(_GraphicEquipments.Count - 1)
                Me.Height = .Bottom + 1
            End With
        End If
    End Sub

    Private Sub tsmitemNewMainframe_Click(sender As Object, e As EventArgs) Handles tsmitemAddMainframe.Click
        RaiseEvent NewMainframeClick(Me)
    End Sub

    ''' <summary>
    ''' Raises BeginSiteNameEdit and preloads the dialog with the current name. On OK,
    ''' EndSiteNameEdit passes Cancel as False, and a handler may set it True. Only if it stays
    ''' False is the name applied and SiteNameChanged raised.
    ''' </summary>
    Private Sub tsmitemEditSiteName_Click(sender As Object, e As EventArgs) Handles tsmitemEditSiteName.Click
        Dim Cancel As Boolean

        RaiseEvent BeginSiteNameEdit(Me)

        dlgEditSiteName.TextBox1.Text = _SiteName
        If dlgEditSiteName.ShowDialog = Windows.Forms.DialogResult.OK Then
            Cancel = False
            RaiseEvent EndSiteNameEdit(dlgEditSiteName.TextBox1.Text, Cancel)
            If Not Cancel Then
                SiteName = dlgEditSiteName.TextBox1.Text
                RaiseEvent SiteNameChanged(Me)
            End If
        End If
    End Sub

    Private Sub tsmitemDelete_Click(sender As Object, e As EventArgs) Handles tsmitemDelete.Click
        ' One message is shown however many units are updating, and the site is then kept.
        ' RemovingSite is raised only when no unit is updating.
        For Each ge As GraphicEquipment In _GraphicEquipments
            ' Only GraphicMainframe units are checked for Updating; other equipment types never
            ' block removal.
            If TypeOf ge Is GraphicMainframe AndAlso DirectCast(ge, GraphicMainframe).Updating Then
                MsgBox("Frame unit update in progress.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Next

        RaiseEvent RemovingSite(Me)
    End Sub

    ''' <summary>
    ''' Clears the arrow highlight that OnMouseLeave keeps on while the menu is visible.
    ''' </summary>
    Private Sub ContextMenuStrip_Closed(sender As Object, e As ToolStripDropDownClosedEventArgs) Handles cmsMenu.Closed
        If MouseOverArrow Then
            MouseOverArrow = False
            Me.Invalidate(ArrowRect)
        End If
        RaiseEvent ContextMenuStripClosed(Me)
    End Sub

    Private Sub Site_Click(sender As Object, e As EventArgs)
        BringToFront()
    End Sub

#Region "Mainframe Collection"
    Private Sub GraphicEquipments_EquipmentAdded(ByRef sender As GraphicEquipment) Handles _GraphicEquipments.EquipmentAdded
        ' Centers the unit horizontally: a site 200 wide and a unit 180 wide gives Left = 10.
        sender.Left = (Width - sender.Width) / 2
        ' The new unit is already in the collection at Count - 1, so the previous unit sits at
        ' Count - 2.
        If _GraphicEquipments.Count = 1 Then
            'The first is placed directly under the SiteNameBar, existing mainframe's Top must be known
            sender.Top = SiteNameBarRect.Bottom + 3
        Else
            'The remaining are placed 3 pixel below the previous one
            sender.Top = _GraphicEquipments(_GraphicEquipments.Count - 2).Bottom + 3
        End If
        Me.Height = sender.Bottom + 1
        ' Finally, add the newly created Mainframe to the Site's Controls collection
        Me.Controls.Add(sender)
        ' A single mainframe cannot be removed
        If _GraphicEquipments.Count = 1 Then sender.GraphProperties.RemoveEnabled = False
        ' If this is the second Mainframe, the first mainframe can be removed as well
        If _GraphicEquipments.Count = 2 Then _GraphicEquipments(0).GraphProperties.RemoveEnabled = True
        ' If this is the first added Mainframe, use its subnet as the site's subnet
        If _Subnet Is Nothing Then
            _Subnet = New NetAddress(sender.Equipment.IpAddress).GetSubnet(SubnetMask)
        End If
        RaiseEvent EquipmentCountChanged(Me)
    End Sub

    ''' <summary>
    ''' Disposes the child controls from the last index down, because disposing a control removes it
    ''' from Controls and shifts the later indices. The height then falls back to 21.
    ''' </summary>
    Private Sub GraphicEquipments_Cleared() Handles _GraphicEquipments.Cleared
        For i As Integer = Me.Controls.Count - 1 To 0 Step -1
            Me.Controls(i).Dispose()
        Next
        Me.Controls.Clear()
        Me.Height = 21
        RaiseEvent EquipmentCountChanged(Me)
    End Sub

    Private Sub MainframeRemoving(ByVal item As GraphicEquipment) Handles _GraphicEquipments.EquipmentRemoving
        ' Detaches the control before the collection drops it; MainframeRemoved then reflows the
        ' remaining units.
        Controls.Remove(item)
    End Sub

    Private Sub MainframeRemoved() Handles _GraphicEquipments.EquipmentRemoved
        ' After a Mainframe is removed from the collection, we have to adjust the
        ' positions of the remaining ones and the Site's Height property
        Me.ReCalcHeight()
        ' A lone remaining unit cannot be removed, matching the rule applied on add.
        If _GraphicEquipments.Count = 1 Then
            _GraphicEquipments(0).GraphProperties.RemoveEnabled = False
        End If

        ' The removed unit may have been the one showing red, so the combined LED is recomputed.
        OnLedStateChanged()

        RaiseEvent EquipmentCountChanged(Me)
    End Sub

    Private Sub mfr_Click(ByVal sender As GraphicMainframe)

        If bConnecting Then RaiseEvent MainframeEndConnection(Me, sender.Tag)
    End Sub

    Private Sub _Mainframes_LedStateChanged(ByVal sender As GraphicEquipment) Handles _GraphicEquipments.LedStateChanged
        OnLedStateChanged()
    End Sub

#End Region

    ''' <summary>
    ''' Painting in the background pass puts the bar, the centered white bold name, the hover
    ''' highlight and the arrow beneath the child controls.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(pevent As PaintEventArgs)
        MyBase.OnPaintBackground(pevent)
        With pevent.Graphics
            ' Draws SiteName
            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Center
            Dim r As New Rectangle(0, 0, Me.Width, SiteNameBarHeight)
            Using sBrush As New SolidBrush(_SiteNameBarColor)
                .FillRectangle(sBrush, r)
            End Using
            Using sBrush As New SolidBrush(Color.White), bFont As New Font(Font, FontStyle.Bold)
                .DrawString(_SiteName, bFont, sBrush, r, sf)
            End Using

            ' Draws the lighter backgound for the arrow if is hovering over it
            If MouseOverArrow Then
                ' The highlight is always a lightened default bar color, even while the bar is
                ' highlighted.
                Using sBrush As New SolidBrush(ControlPaint.LightLight(DefaultSiteNameBarColor))
                    .FillRectangle(sBrush, ArrowRect)
                End Using
            End If

            ' Draws the arrow
            Dim arrow As New Drawing2D.GraphicsPath
            ' A right-pointing triangle with corners at (5,3), (5,11) and (9,7) inside ArrowRect:
            ' 4 pixels wide and 8 tall.
            arrow.AddPolygon(New Point() {New Point(ArrowRect.X + 5, ArrowRect.Y + 3), New Point(ArrowRect.X + 5, ArrowRect.Y + 11), New Point(ArrowRect.X + 9, ArrowRect.Y + 7)})

            Using aBrush As New SolidBrush(Color.White)
                .FillPath(aBrush, arrow)
            End Using
            arrow.Dispose()
        End With
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)

        ' If the mouse is struck while on the Site's name bar, drag the site
        If bMouseDown Then
            bMoved = True
            ' e.Location is relative to the control, which moves with the cursor, so adding its
            ' offset from the press point keeps the grab point under the cursor. Move is raised on
            ' every step.
            Me.Location += e.Location - MouseLoc
            RaiseEvent Move(Me)
        ElseIf ArrowRect.Contains(PointToClient(Control.MousePosition)) Then
            If Not MouseOverArrow Then
                MouseOverArrow = True
                Me.Invalidate(ArrowRect)
            End If
        ElseIf MouseOverArrow Then
            MouseOverArrow = False
            Me.Invalidate(ArrowRect)
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        ' The highlight stays on while the menu is open; the menu's Closed handler clears it.
        If MouseOverArrow AndAlso Not cmsMenu.Visible Then
            MouseOverArrow = False
            Me.Invalidate(ArrowRect)
        End If
    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)

        ' Display the context menu
        If MouseOverArrow Then cmsMenu.Show(PointToScreen(New Point(Me.Width + 2, 0)))
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        ' If the mouse is pressed on the Site's name bar, drag the site
        If SiteNameBarRect.Contains(PointToClient(Control.MousePosition)) AndAlso Not bConnecting AndAlso e.Button = MouseButtons.Left Then

            Cursor = Cursors.SizeAll
            BringToFront()
            bMouseDown = True
            MouseLoc = e.Location
        End If

        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)

        ' Drag state is reset on every release, but EndMove is raised only if the mouse moved, so
        ' a plain click does not raise it.
        bMouseDown = False
        Cursor = Cursors.Default

        If bMoved Then
            bMoved = False
            RaiseEvent EndMove(Me)
        End If
    End Sub

    Private Sub OnLedStateChanged()
        ' If there is at least one mainframe with an active alarm, display the red led in
        ' the biggest rectangle of the main form
        ' Otherwise, if there is at leas one monitored mainframe, display the green led
        ' Otherwise, display a black circle (no leds)
        Dim _Leds As LedColor
        Dim _GreenLeds As Integer
        Dim _BlackLeds As Integer

        ' The loop stops at the first red unit, so the black count then stays below Count and the
        ' black test below cannot override red.
        For Each Mf As GraphicEquipment In GraphicEquipments
            If Mf.GraphProperties.LedState = LedColor.red Then
                _Leds = LedColor.red
                Exit For
            ElseIf Mf.GraphProperties.LedState = LedColor.green Then
                _GreenLeds += 1
            ElseIf Mf.GraphProperties.LedState = LedColor.black Then
                _BlackLeds += 1
            End If
        Next

        ' If no mainframes or every mainframe is unused (that is, LedColor.black),
        ' _Leds will equal to 0 and a black led will be displayed.

        If _Leds <> LedColor.red AndAlso _GreenLeds > 0 Then _Leds = LedColor.green
        ' The black test runs after the green one, so an empty site ends up black. A mix of green
        ' and black units with no red gives green.
        If _BlackLeds = Me.GraphicEquipments.Count Then _Leds = LedColor.black

        ' LedStateChanged is raised only on an actual change.
        If _LedState <> _Leds Then
            _LedState = _Leds
            RaiseEvent LedStateChanged(Me)
        End If
    End Sub

    ''' <summary>
    ''' Sizes the bar from the line count, splitting on CR: one line gets StringHeight + 6, and two
    ''' or more lines get StringHeight * 2. With StringHeight 15 that is 21 or 30, so a name of
    ''' three or more lines still gets a two-line bar.
    ''' </summary>
    Private Sub AdjustSizeWithSiteName()
        If _SiteName.Split(Chr(13)).Length = 1 Then
            SiteNameBarRect = New Rectangle(0, 0, Width, StringHeight + 6)
        Else
            SiteNameBarRect = New Rectangle(0, 0, Width, StringHeight * 2)
        End If

        ' The 13x14 arrow sits 16 pixels in from the right edge, centered vertically. For a bar of
        ' 21, (21 - 14) / 2 = 3.5, which Integer conversion rounds to 4.
        ArrowRect = New Rectangle(Me.Width - 16, (SiteNameBarHeight - 14) / 2, 13, 14)

        'Adjust mainframes' positions if any
        If Not Me._GraphicEquipments.Count = 0 Then
            For i As Integer = 0 To _GraphicEquipments.Count - 1
                With _GraphicEquipments(i)
                    ' Each Top is computed from the unit's index times its own height plus 3. The
                    ' final height is the last bottom plus 4 here, whereas ReCalcHeight uses plus
                    ' 1.
                    .Top = SiteNameBarHeight + 3 + (i * (3 + .Height))
                    If i = _GraphicEquipments.Count - 1 Then
                        Me.Height = .Bottom + 4
                    End If
                End With
            Next
        End If
    End Sub

End Class
