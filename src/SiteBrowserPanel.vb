' Waits here, out of the build, until Site.vb compiles: then it goes to src/SiteBrowserPanel.vb.
''' <summary>
''' The main window's list of sites: one bar per site, drawn like the site's name bar with its
''' LED state and equipment count. A click on a bar raises ItemClick for that site. A scroll bar
''' shows when the bars are taller than the panel.
''' </summary>
<System.ComponentModel.DefaultEvent("ItemClick")> Public Class SiteBrowserPanel
    Inherits Control

    Public Event ItemClick(ByVal Site As Site)

    ''' <summary>
    ''' Docked at the right and hidden until CalcScroll finds the bars taller than the panel. While
    ''' it is visible, its Value is the pixel offset subtracted from every item's Rect.
    ''' </summary>
    Friend WithEvents VScroll As VScrollBar
    Private _Items As SiteBrowserItemCollection
    ''' <summary>
    ''' The bar under the mouse, painted lighter. It is Nothing when the mouse is over no bar or has
    ''' left the panel.
    ''' </summary>
    Private HotItem As SiteBrowserItem

    Public Sub New()
        ' All drawing happens in OnPaint, so these styles double-buffer it and repaint the whole
        ' panel on resize.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        ' The collection holds this panel as its owner, so every insert, removal or clear
        ' recalculates the scroll range.
        _Items = New SiteBrowserItemCollection(Me)
        VScroll = New VScrollBar With {.Dock = DockStyle.Right, .Visible = False, .SmallChange = 10}
        Controls.Add(VScroll)
    End Sub

    Public ReadOnly Property Items As SiteBrowserItemCollection
        Get
            Return _Items
        End Get
    End Property

    ''' <summary>
    ''' Repaints the bar of the site with this name.
    ''' </summary>
    Public Overloads Sub Invalidate(ByVal SiteName As String)
        Dim item As SiteBrowserItem = _Items(SiteName)
        ' A name with no matching bar leaves the panel unpainted. Otherwise only that bar's
        ' on-screen area is repainted.
        If item IsNot Nothing Then Invalidate(ItemBounds(item))
    End Sub

    Private Function ItemBounds(ByVal item As SiteBrowserItem) As Rectangle
        Dim r As Rectangle = item.Rect
        ' Converts an unscrolled Rect to client coordinates. Example: with Value 30, a Rect at Y
        ' 100 is drawn at Y 70. With the bar hidden the offset is 0.
        r.Offset(0, -If(VScroll.Visible, VScroll.Value, 0))
        Return r
    End Function

    Private Function ItemAt(ByVal p As Point) As SiteBrowserItem
        ' If bars overlap, the earliest one in the collection wins. A point in a gap gives
        ' Nothing.
        Return _Items.FirstOrDefault(Function(i) ItemBounds(i).Contains(p))
    End Function

    ''' <summary>
    ''' Shows the scroll bar when the last bar ends below the panel and sets its range.
    ''' </summary>
    Friend Sub CalcScroll()
        ' The lowest Bottom plus a 2 px margin, or 0 for no items. Example: bars ending at 118 and
        ' 238 give 240.
        Dim ContentHeight As Integer = If(_Items.Count = 0, 0, _Items.Max(Function(i) i.Rect.Bottom) + 2)
        If ContentHeight > ClientSize.Height AndAlso ClientSize.Height > 0 Then
            VScroll.Maximum = ContentHeight
            VScroll.LargeChange = ClientSize.Height
            ' Example: content 240 and client 200 cap Value at 40. After the panel grows, this
            ' stops empty space from showing below the last bar.
            If VScroll.Value > ContentHeight - ClientSize.Height Then VScroll.Value = ContentHeight - ClientSize.Height
            VScroll.Visible = True
        Else
            ' Reset before hiding, so the list starts at the top when the bar reappears.
            VScroll.Value = 0
            VScroll.Visible = False
        End If
        Invalidate()
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        ' Skips the recalculation while _Items is still Nothing.
        If _Items IsNot Nothing Then CalcScroll()
    End Sub

    ''' <summary>
    ''' Scrolling moves every bar, so the whole panel is repainted.
    ''' </summary>
    Private Sub VScroll_ValueChanged(sender As Object, e As EventArgs) Handles VScroll.ValueChanged
        Invalidate()
    End Sub

#Region "Mouse"
    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim item As SiteBrowserItem = ItemAt(e.Location)
        ' Repaints only when the hot bar changes, not on every mouse move.
        If item IsNot HotItem Then
            HotItem = item
            Cursor = If(item Is Nothing, Cursors.Default, Cursors.Hand)
            Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        HotItem = Nothing
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        Dim item As SiteBrowserItem = ItemAt(e.Location)
        ' Only left clicks on a bar raise the event.
        If item IsNot Nothing AndAlso e.Button = MouseButtons.Left Then RaiseEvent ItemClick(item.Site)
    End Sub

    Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
        MyBase.OnMouseWheel(e)
        If Not VScroll.Visible Then Return
        ' Only the sign of Delta counts, so each wheel event moves 3 × SmallChange = 30 px.
        ' Positive Delta scrolls up.
        Dim v As Integer = VScroll.Value - Math.Sign(e.Delta) * VScroll.SmallChange * 3
        ' Clamped to the range the scroll bar itself can reach, 0 to Maximum - LargeChange + 1.
        VScroll.Value = Math.Max(0, Math.Min(VScroll.Maximum - VScroll.LargeChange + 1, v))
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' Taking focus on mouse down lets the panel receive the wheel events OnMouseWheel handles.
        Focus()
    End Sub
#End Region

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Using sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}, BoldFont As New Font(Font, FontStyle.Bold)
            For Each item As SiteBrowserItem In _Items
                Dim r As Rectangle = ItemBounds(item)
                ' Bars outside the clip are skipped. After Invalidate(SiteName) only the one bar
                ' is redrawn.
                If Not r.IntersectsWith(e.ClipRectangle) Then Continue For
                Dim site As Site = item.Site
                Dim c As Color = site.SiteNameBarColor
                If item Is HotItem Then c = ControlPaint.Light(c)
                Using b As New SolidBrush(c)
                    g.FillRectangle(b, r)
                End Using
                ' LED of the site's worst state at the left, equipment count at the right.
                Dim d As Integer = Math.Min(10, r.Height - 4)
                ' The LED is at most 10 px across, 4 px from the left edge and vertically centred.
                ' Example: a 24 px bar gives d 10 at Y + 7.
                Dim led As New Rectangle(r.X + 4, r.Y + (r.Height - d) \ 2, d, d)
                ' The fill colour is the colour named by the LedState value's name.
                Using b As New SolidBrush(Color.FromName(site.LedState.ToString))
                    g.FillEllipse(b, led)
                End Using
                g.DrawEllipse(Pens.White, led)
                Dim count As String = site.GraphicEquipments.Count.ToString
                ' The count sits right-aligned in its measured width plus 4 px.
                Dim cw As Integer = CInt(g.MeasureString(count, Font).Width) + 4
                TextRenderer.DrawText(g, count, Font, New Rectangle(r.Right - cw, r.Y, cw, r.Height), Color.White, TextFormatFlags.VerticalCenter Or TextFormatFlags.Right)
                ' The name fills the space from 2 px after the LED to the count. Example: X 0,
                ' width 200, LED right 14, cw 20 give X 16 and width 164.
                Dim tr As New RectangleF(led.Right + 2, r.Y, r.Width - (led.Right + 2 - r.X) - cw, r.Height)
                g.DrawString(site.SiteName, BoldFont, Brushes.White, tr, sf)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' One site's bar. Rect is in the panel's unscrolled coordinates.
    ''' </summary>
    Public Class SiteBrowserItem
        ''' <summary>
        ''' Set by the collection on insert. It is Nothing until the item is added.
        ''' </summary>
        Friend Owner As SiteBrowserPanel
        Private _Rect As Rectangle
        Private _Site As Site

        Public Sub New(ByVal Rect As Rectangle, ByVal Site As Site)
            _Rect = Rect
            _Site = Site
        End Sub

        Public ReadOnly Property Site As Site
            Get
                Return _Site
            End Get
        End Property

        Public Property Rect As Rectangle
            Get
                Return _Rect
            End Get
            Set(value As Rectangle)
                _Rect = value
                ' Changing the Rect of an added item updates the scroll range and repaints.
                If Owner IsNot Nothing Then Owner.CalcScroll()
            End Set
        End Property
    End Class

    Public Class SiteBrowserItemCollection
        Inherits Collections.ObjectModel.Collection(Of SiteBrowserItem)

        Private Owner As SiteBrowserPanel

        Friend Sub New(ByVal Owner As SiteBrowserPanel)
            Me.Owner = Owner
        End Sub

        ''' <summary>
        ''' The item of the site with this name, or Nothing.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal SiteName As String) As SiteBrowserItem
            Get
                ' Exact name match. With duplicate names, the first item wins.
                Return Me.FirstOrDefault(Function(i) i.Site.SiteName = SiteName)
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As SiteBrowserItem)
            ' The owner is assigned before the insert, so later Rect changes reach the panel.
            item.Owner = Owner
            MyBase.InsertItem(index, item)
            Owner.CalcScroll()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            ' Recalculates after each removal, which may hide the scroll bar.
            Owner.CalcScroll()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            ' With no items the content height is 0, so this hides the scroll bar and resets it to
            ' 0.
            Owner.CalcScroll()
        End Sub
    End Class

End Class
