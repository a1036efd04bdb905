' Implements a tab control whose pages are panels kept in a collection that reports every insert
' and remove back to the control. PageAdded and PageRemoved attach or detach the page, rerun
' LayoutTabs and raise TabPageSelectionChanged with the kind of change. LayoutTabs measures each
' visible title, sets the bar thickness, the tab and close-box rectangles and IsDrawn, and sizes
' the unselected pages. SelectPage makes every move to another page and shows only that page's
' panel, while SelectNext and PageRemoved clear the selection by setting the field directly.
' OnPaint draws and OnMouseClick hit-tests the rectangles LayoutTabs stored, so any change to tab
' sizes must go through LayoutTabs first.
Imports System.Collections.ObjectModel
Imports System.Drawing.Drawing2D

Namespace Global.MyControls

    ''' <summary>
    ''' A tab control that draws its own bar of titles (multi-line titles allowed, with an image
    ''' and a close button) and shows the selected MyTabPage below it. A change away from a
    ''' selected page first raises TabPageSelecting, whose Cancel keeps the old page.
    ''' </summary>
    Public Class MyTabControl
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        ' The designers bracket their settings with BeginInit/EndInit.
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            ' Layout stays suspended while a designer sets properties, so the PerformLayout calls
            ' that LayoutTabs makes are held back until EndInit resumes layout.
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            ResumeLayout()
        End Sub

#Region "Nested types"
        Public Enum MyTabControlAlignment
            Top
            Bottom
            Left
            Right
        End Enum

        ''' <summary>What the close button does to its page.</summary>
        Public Enum CloseButtonFunction
            ''' <summary>
            ''' ClosePage handles only SetInactiveAndInvisible and Minimize separately; CloseTab,
            ''' CloseTabOnly, CloseCurrentTab and AllTabs all remove just the clicked page.
            ''' </summary>
            CloseTab
            CloseTabOnly
            CloseCurrentTab
            AllTabs
            SetInactiveAndInvisible
            Minimize
        End Enum

        Public Enum MyTabPageChangeTypes
            PageAdded
            PageRemoved
            PageSelectionChanged
            PageClosed
        End Enum

        ''' <summary>
        ''' Item is the page about to become selected; a handler sets Cancel to keep the current
        ''' one.
        ''' </summary>
        Public Class MyTabPageSelectingEventArgs
            Inherits EventArgs
            Public Cancel As Boolean = False
            Public ReadOnly Item As MyTabPage
            Public Sub New(ByVal item As MyTabPage)
                Me.Item = item
            End Sub
        End Class

        Public Class MyTabPageChangedEventArgs
            Inherits EventArgs
            Public ReadOnly Item As MyTabPage
            Public ReadOnly ChangeType As MyTabPageChangeTypes
            Public Sub New(ByVal item As MyTabPage, ByVal type As MyTabPageChangeTypes)
                Me.Item = item
                Me.ChangeType = type
            End Sub
        End Class

        ''' <summary>A page: a panel with a title in the bar. Visible says whether its tab shows.</summary>
        Public Class MyTabPage
            Inherits Panel

            ''' <summary>
            ''' Owner is set by PageAdded and cleared by PageRemoved; while it is Nothing the
            ''' setters below only store their values.
            ''' </summary>
            Friend Owner As MyTabControl
            ''' <summary>
            ''' TabBounds and CloseBounds are written by LayoutTabs and read by OnPaint and
            ''' OnMouseClick.
            ''' </summary>
            Friend TabBounds As Rectangle
            Friend CloseBounds As Rectangle
            Private _Title As String = ""
            Private _CanClose As Boolean = True
            Private _ImageIndex As Integer = -1
            Private _IsDrawn As Boolean = True
            Private _TabVisible As Boolean = True

            Public Sub New()
                ' The panel starts hidden; only SelectPage and SelectNext show or hide it, through
                ' ShowPage.
                MyBase.Visible = False
            End Sub

            Public Property Title() As String
                Get
                    Return _Title
                End Get
                Set(ByVal value As String)
                    ' Nothing is stored as an empty string, and a new title relays out the bar
                    ' because tab widths come from the text.
                    _Title = If(value, "")
                    If Owner IsNot Nothing Then Owner.LayoutTabs()
                End Set
            End Property

            Public Property CanClose() As Boolean
                Get
                    Return _CanClose
                End Get
                Set(ByVal value As Boolean)
                    _CanClose = value
                    If Owner IsNot Nothing Then Owner.Invalidate()
                End Set
            End Property

            Public Property ImageIndex() As Integer
                Get
                    Return _ImageIndex
                End Get
                Set(ByVal value As Integer)
                    _ImageIndex = value
                    ' An image adds its width plus 3 pixels to the tab, hence the relayout.
                    If Owner IsNot Nothing Then Owner.LayoutTabs()
                End Set
            End Property

            ''' <summary>True while the tab has room in the bar.</summary>
            Public Property IsDrawn() As Boolean
                Get
                    Return _IsDrawn
                End Get
                Set(ByVal value As Boolean)
                    _IsDrawn = value
                End Set
            End Property

            ''' <summary>
            ''' Shadows Control.Visible: here it means whether the tab is listed in the bar, while
            ''' the panel itself is shown through ShowPage; only a MyTabPage reference reaches this
            ''' meaning.
            ''' </summary>
            Public Shadows Property Visible() As Boolean
                Get
                    Return _TabVisible
                End Get
                Set(ByVal value As Boolean)
                    _TabVisible = value
                    If Owner IsNot Nothing Then
                        ' Selection is moved off a page being hidden before the bar is relaid out.
                        If Not value AndAlso Owner.SelectedItem Is Me Then Owner.SelectNext(Me)
                        Owner.LayoutTabs()
                    End If
                End Set
            End Property

            Private _Selected As Boolean = False

            Friend ReadOnly Property SelectedFlag() As Boolean
                Get
                    Return _Selected
                End Get
            End Property

            Friend Sub ShowPage(ByVal show As Boolean)
                MyBase.Visible = show
            End Sub

            ''' <summary>
            ''' Before the page has an owner this is a stored flag, which PageAdded uses to select
            ''' the page on insertion; once owned it reflects the owner's SelectedItem.
            ''' </summary>
            Public Property Selected() As Boolean
                Get
                    Return If(Owner IsNot Nothing, Owner.SelectedItem Is Me, _Selected)
                End Get
                Set(ByVal value As Boolean)
                    _Selected = value
                    If value AndAlso Owner IsNot Nothing Then Owner.SelectedItem = Me
                End Set
            End Property
        End Class

        Public Class MyTabPageCollection
            Inherits Collection(Of MyTabPage)

            Private ReadOnly _Owner As MyTabControl

            Friend Sub New(ByVal owner As MyTabControl)
                _Owner = owner
            End Sub

            Public Sub AddRange(ByVal pages() As MyTabPage)
                For Each p As MyTabPage In pages
                    Add(p)
                Next
            End Sub

            ''' <summary>Pages whose tab is shown.</summary>
            Public ReadOnly Property VisibleCount() As Integer
                Get
                    ' p.Visible is the shadowing tab flag, not the panel's visibility, which is
                    ' false for every unselected page.
                    Return Me.Where(Function(p) p.Visible).Count
                End Get
            End Property

            ''' <summary>Pages whose tab has room in the bar.</summary>
            Public ReadOnly Property DrawnCount() As Integer
                Get
                    Return Me.Where(Function(p) p.Visible AndAlso p.IsDrawn).Count
                End Get
            End Property

            ''' <summary>
            ''' Each change reaches the owner after the list itself has changed, so PageAdded and
            ''' PageRemoved see the updated list.
            ''' </summary>
            Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As MyTabPage)
                MyBase.InsertItem(index, item)
                _Owner.PageAdded(item)
            End Sub

            Protected Overrides Sub RemoveItem(ByVal index As Integer)
                ' The page is read before removal because the index no longer refers to it
                ' afterwards.
                Dim item As MyTabPage = Me(index)
                MyBase.RemoveItem(index)
                _Owner.PageRemoved(item)
            End Sub

            Protected Overrides Sub ClearItems()
                ' A copy is taken because each page must be reported after the list is already
                ' empty; with no pages left, PageRemoved selects no replacement.
                Dim items As MyTabPage() = Me.ToArray
                MyBase.ClearItems()
                For Each p As MyTabPage In items
                    _Owner.PageRemoved(p)
                Next
            End Sub

            Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As MyTabPage)
                ' Replacing a page runs the remove and insert paths, so the old page is detached
                ' and the new one attached, each with its event.
                RemoveItem(index)
                InsertItem(index, item)
            End Sub
        End Class
#End Region

        Public Event TabPageSelecting(ByVal e As MyTabPageSelectingEventArgs)
        Public Event TabPageSelectionChanged(ByVal e As MyTabPageChangedEventArgs)

#Region "Fields"
        Private ReadOnly _Items As MyTabPageCollection
        Private _SelectedItem As MyTabPage
        Private _Alignment As MyTabControlAlignment = MyTabControlAlignment.Top
        Private _CloseButtonBehavior As CloseButtonFunction = CloseButtonFunction.CloseTab
        ''' <summary>
        ''' Thickness of the bar across its axis (a height for Top and Bottom, a width for Left and
        ''' Right); LayoutTabs overwrites this default.
        ''' </summary>
        Private _BarHeight As Integer = 20
#End Region

        Public Sub New()
            ' The collection must exist before the Font assignment below, which runs OnFontChanged
            ' and so LayoutTabs over the pages.
            _Items = New MyTabPageCollection(Me)
            Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            Me.Font = New Font("Tahoma", 8.25!)
        End Sub

#Region "Properties"
        Public Property Alignment() As MyTabControlAlignment
            Get
                Return _Alignment
            End Get
            Set(ByVal value As MyTabControlAlignment)
                _Alignment = value : LayoutTabs()
            End Set
        End Property

        Public Property CloseButtonBehavior() As CloseButtonFunction
            Get
                Return _CloseButtonBehavior
            End Get
            Set(ByVal value As CloseButtonFunction)
                _CloseButtonBehavior = value
            End Set
        End Property

        Private _CloseButtonEnabled As Boolean = True
        Public Property CloseButtonEnabled() As Boolean
            Get
                Return _CloseButtonEnabled
            End Get
            Set(ByVal value As Boolean)
                _CloseButtonEnabled = value : LayoutTabs()
            End Set
        End Property

        Private _AlwaysShowClose As Boolean = False
        ''' <summary>Close buttons on every tab, not only on the selected one.</summary>
        Public Property AlwaysShowClose() As Boolean
            Get
                Return _AlwaysShowClose
            End Get
            Set(ByVal value As Boolean)
                _AlwaysShowClose = value : LayoutTabs()
            End Set
        End Property

        Public Property AlwaysShowMenuGlyph() As Boolean
        ''' <summary>
        ''' OnPaint reads these auto-properties through their backing fields, such as _BarColor.
        ''' </summary>
        Public Property BarColor() As Color = SystemColors.Control
        Public Property BarColor2() As Color = SystemColors.ControlLight
        Public Property BarGradient() As Boolean = False
        Public Property BarForeColor() As Color = SystemColors.WindowText
        Public Property BarSelectedForeColor() As Color = SystemColors.WindowText
        Public Property BorderColor() As Color = SystemColors.ControlDark
        Public Property TabColor() As Color = SystemColors.ControlLightLight
        Public Property SelectedTabColor() As Color = SystemColors.Window
        Public Property SelectedTabColor2() As Color = SystemColors.Window
        Public Property DrawBarBorder() As Boolean = False
        ''' <summary>
        ''' DrawPageBorder also shrinks PageRectangle by one pixel on each side to make room for the
        ''' frame.
        ''' </summary>
        Public Property DrawPageBorder() As Boolean = False
        ''' <summary>Separator lines between the tabs.</summary>
        Public Property DrawPageBars() As Boolean = True

        Private _ImageList As ImageList
        Public Property ImageList() As ImageList
            Get
                Return _ImageList
            End Get
            Set(ByVal value As ImageList)
                _ImageList = value : LayoutTabs()
            End Set
        End Property

        Private _ImageSize As New Size(10, 10)
        Public Property ImageSize() As Size
            Get
                Return _ImageSize
            End Get
            Set(ByVal value As Size)
                _ImageSize = value : LayoutTabs()
            End Set
        End Property

        Private _TabItemPadding As Integer = 3
        Public Property TabItemPadding() As Integer
            Get
                Return _TabItemPadding
            End Get
            Set(ByVal value As Integer)
                _TabItemPadding = value : LayoutTabs()
            End Set
        End Property

        Public ReadOnly Property Items() As MyTabPageCollection
            Get
                Return _Items
            End Get
        End Property

        Public Property SelectedItem() As MyTabPage
            Get
                Return _SelectedItem
            End Get
            Set(ByVal value As MyTabPage)
                SelectPage(value)
            End Set
        End Property

        Public Property SelectedIndex() As Integer
            Get
                Return If(_SelectedItem Is Nothing, -1, _Items.IndexOf(_SelectedItem))
            End Get
            Set(ByVal value As Integer)
                ' An index outside the list clears the selection, which raises neither
                ' TabPageSelecting nor TabPageSelectionChanged and hides every page.
                SelectPage(If(value >= 0 AndAlso value < _Items.Count, _Items(value), Nothing))
            End Set
        End Property
#End Region

#Region "Selection"
        ''' <summary>
        ''' Moves the selection to page. TabPageSelecting is raised only when a page is being
        ''' left, before the move, and its Cancel keeps that page.
        ''' </summary>
        Private Function SelectPage(ByVal page As MyTabPage) As Boolean
            If page Is _SelectedItem Then Return True
            ' A page not in Items returns False without any change.
            If page IsNot Nothing AndAlso Not _Items.Contains(page) Then Return False
            ' The event is raised before any state changes, so handlers still see the old
            ' SelectedItem.
            If _SelectedItem IsNot Nothing AndAlso page IsNot Nothing Then
                Dim e As New MyTabPageSelectingEventArgs(page)
                RaiseEvent TabPageSelecting(e)
                If e.Cancel Then Return False
            End If
            _SelectedItem = page
            ' Only the new page's panel is shown, and BringToFront then puts it at the front of
            ' the z-order among the docked pages.
            For Each p As MyTabPage In _Items
                p.ShowPage(p Is page)
            Next
            If page IsNot Nothing Then page.BringToFront()
            Invalidate()
            If page IsNot Nothing Then RaiseEvent TabPageSelectionChanged(New MyTabPageChangedEventArgs(page, MyTabPageChangeTypes.PageSelectionChanged))
            Return True
        End Function

        Friend Sub SelectNext(ByVal leaving As MyTabPage)
            Dim i As Integer = _Items.IndexOf(leaving)
            ' Searches forward from the leaving page for a visible one, then backward: with A, B,
            ' C where C is hidden, leaving B selects A. An index of -1 searches the whole list
            ' forward and nothing backward.
            Dim nxt As MyTabPage = _Items.Skip(i + 1).FirstOrDefault(Function(p) p.Visible)
            If nxt Is Nothing Then nxt = _Items.Take(Math.Max(0, i)).LastOrDefault(Function(p) p.Visible)
            If nxt IsNot Nothing Then
                SelectPage(nxt)
            ElseIf _SelectedItem Is leaving Then
                _SelectedItem = Nothing
                leaving.ShowPage(False)
            End If
        End Sub

        Friend Sub PageAdded(ByVal page As MyTabPage)
            ' Owner is set first so the page's setters and Selected work against this control for
            ' the rest of the insert; Dock Fill makes the page fill DisplayRectangle, the page
            ' area.
            page.Owner = Me
            page.Dock = DockStyle.Fill
            Me.Controls.Add(page)
            LayoutTabs()
            If page.SelectedFlag AndAlso page.Visible Then SelectPage(page)
            ' The PageAdded event comes after any selection, so handlers see the final
            ' SelectedItem.
            RaiseEvent TabPageSelectionChanged(New MyTabPageChangedEventArgs(page, MyTabPageChangeTypes.PageAdded))
        End Sub

        Friend Sub PageRemoved(ByVal page As MyTabPage)
            ' The page is already out of _Items here, so the search cannot pick it; because the
            ' field is cleared first, SelectPage raises no TabPageSelecting and the move cannot be
            ' cancelled.
            If page Is _SelectedItem Then
                _SelectedItem = Nothing
                Dim nxt As MyTabPage = _Items.FirstOrDefault(Function(p) p.Visible)
                If nxt IsNot Nothing Then SelectPage(nxt)
            End If
            page.Owner = Nothing
            Me.Controls.Remove(page)
            LayoutTabs()
            RaiseEvent TabPageSelectionChanged(New MyTabPageChangedEventArgs(page, MyTabPageChangeTypes.PageRemoved))
        End Sub
#End Region

#Region "Layout and painting"
        Private ReadOnly Property Horizontal() As Boolean
            Get
                Return _Alignment = MyTabControlAlignment.Top OrElse _Alignment = MyTabControlAlignment.Bottom
            End Get
        End Property

        Private Function ShowsClose(ByVal p As MyTabPage) As Boolean
            ' The close box shows and takes clicks only when close buttons are enabled, the page
            ' allows closing, and either AlwaysShowClose is set or the tab is selected.
            Return _CloseButtonEnabled AndAlso p.CanClose AndAlso (_AlwaysShowClose OrElse p Is _SelectedItem)
        End Function

        Private Function HasImage(ByVal p As MyTabPage) As Boolean
            Return _ImageList IsNot Nothing AndAlso p.ImageIndex >= 0 AndAlso p.ImageIndex < _ImageList.Images.Count
        End Function

        ''' <summary>Places the tabs in the bar and the pages in the rest of the control.</summary>
        Friend Sub LayoutTabs()
            Dim pad As Integer = _TabItemPadding
            Dim sizes As New Dictionary(Of MyTabPage, Size)
            Dim barSize As Integer = 0
            For Each p As MyTabPage In _Items
                If Not p.Visible Then Continue For
                ' An empty title is measured as a space so the tab keeps a text height.
                Dim ts As Size = TextRenderer.MeasureText(If(p.Title = "", " ", p.Title), Me.Font)
                ' Width is the text, padding on both sides, 4 pixels, the image plus 3, and 14 for
                ' a close box that is reserved even when ShowsClose is false, so widths stay put
                ' as the selection moves. For text 40 by 13, padding 3, no image and a closable
                ' page: w = 40 + 6 + 4 + 14 = 64, h = max(13, 10) + 6 + 2 = 21.
                Dim w As Integer = ts.Width + 2 * pad + 4 + If(HasImage(p), _ImageSize.Width + 3, 0) + If(_CloseButtonEnabled AndAlso p.CanClose, 14, 0)
                Dim h As Integer = Math.Max(ts.Height, _ImageSize.Height) + 2 * pad + 2
                sizes(p) = New Size(w, h)
                ' The bar is as thick as the largest tab across it: the tallest for Top and
                ' Bottom, the widest for Left and Right.
                barSize = Math.Max(barSize, If(Horizontal, h, w))
            Next
            ' With no visible tab the bar still takes the height of one line of the font.
            If barSize = 0 Then barSize = Me.Font.Height + 2 * pad + 2
            _BarHeight = barSize
            Dim pos As Integer = 2
            For Each p As MyTabPage In _Items
                ' Hidden tabs keep their old TabBounds; OnPaint and OnMouseClick skip them by
                ' Visible.
                If Not p.Visible Then p.IsDrawn = False : Continue For
                Dim s As Size = sizes(p)
                Select Case _Alignment
                    Case MyTabControlAlignment.Top : p.TabBounds = New Rectangle(pos, 0, s.Width, barSize)
                    Case MyTabControlAlignment.Bottom : p.TabBounds = New Rectangle(pos, Me.Height - barSize, s.Width, barSize)
                    Case MyTabControlAlignment.Left : p.TabBounds = New Rectangle(0, pos, barSize, s.Height)
                    Case Else : p.TabBounds = New Rectangle(Me.Width - barSize, pos, barSize, s.Height)
                End Select
                pos += If(Horizontal, s.Width, s.Height)
                ' IsDrawn turns false once a tab's far edge passes the control's length along the
                ' bar.
                p.IsDrawn = pos <= If(Horizontal, Me.Width, Me.Height)
                ' The 10 by 10 close box runs from pad + 12 to pad + 2 pixels before the tab's
                ' right edge and is centred across the tab.
                p.CloseBounds = New Rectangle(p.TabBounds.Right - pad - 12, p.TabBounds.Top + (p.TabBounds.Height - 10) \ 2, 10, 10)
            Next
            ' Hidden pages take no part in docking, so they are sized here too.
            For Each p As MyTabPage In _Items
                ' Selected here is the owner-based test, so every page except the selected one
                ' gets the page rectangle; PerformLayout then docks the selected page.
                If Not p.Selected Then p.Bounds = Me.PageRectangle
            Next
            Me.PerformLayout()
            Invalidate()
        End Sub

        ''' <summary>The area that the selected page fills.</summary>
        Public ReadOnly Property PageRectangle() As Rectangle
            Get
                Dim b As Integer = If(_DrawPageBorder, 1, 0)
                Select Case _Alignment
                    ' Math.Max keeps sizes from going negative when the control is smaller than
                    ' the bar. On a 200 by 150 control with Top alignment, a page border and a
                    ' 21-pixel bar, this gives (1, 22, 198, 127).
                    Case MyTabControlAlignment.Top : Return New Rectangle(b, _BarHeight + b, Me.Width - 2 * b, Math.Max(0, Me.Height - _BarHeight - 2 * b))
                    Case MyTabControlAlignment.Bottom : Return New Rectangle(b, b, Me.Width - 2 * b, Math.Max(0, Me.Height - _BarHeight - 2 * b))
                    Case MyTabControlAlignment.Left : Return New Rectangle(_BarHeight + b, b, Math.Max(0, Me.Width - _BarHeight - 2 * b), Me.Height - 2 * b)
                    Case Else : Return New Rectangle(b, b, Math.Max(0, Me.Width - _BarHeight - 2 * b), Me.Height - 2 * b)
                End Select
            End Get
        End Property

        ''' <summary>Docked pages fill the page area only, never the bar.</summary>
        Public Overrides ReadOnly Property DisplayRectangle() As Rectangle
            Get
                Return Me.PageRectangle
            End Get
        End Property

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            ' Bottom and Right tabs are placed from the control's size, and IsDrawn depends on it,
            ' so a resize relays out.
            LayoutTabs()
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            LayoutTabs()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim bar As Rectangle
            Select Case _Alignment
                Case MyTabControlAlignment.Top : bar = New Rectangle(0, 0, Me.Width, _BarHeight)
                Case MyTabControlAlignment.Bottom : bar = New Rectangle(0, Me.Height - _BarHeight, Me.Width, _BarHeight)
                Case MyTabControlAlignment.Left : bar = New Rectangle(0, 0, _BarHeight, Me.Height)
                Case Else : bar = New Rectangle(Me.Width - _BarHeight, 0, _BarHeight, Me.Height)
            End Select
            If bar.Width < 1 OrElse bar.Height < 1 Then Return
            ' For a horizontal bar the gradient runs top to bottom (90 degrees); for a vertical
            ' bar it runs left to right.
            Using b As Brush = If(_BarGradient, CType(New LinearGradientBrush(bar, _BarColor, _BarColor2, If(Horizontal, 90.0!, 0.0!)), Brush), New SolidBrush(_BarColor))
                g.FillRectangle(b, bar)
            End Using
            Using border As New Pen(_BorderColor)
                For Each p As MyTabPage In _Items
                    If Not p.Visible OrElse p.TabBounds.Width < 1 OrElse p.TabBounds.Height < 1 Then Continue For
                    Dim r As Rectangle = p.TabBounds
                    Dim sel As Boolean = p Is _SelectedItem
                    Using tb As Brush = If(sel, CType(New LinearGradientBrush(r, _SelectedTabColor, _SelectedTabColor2, 90.0!), Brush), New SolidBrush(_TabColor))
                        g.FillRectangle(tb, r)
                    End Using
                    ' The selected tab always gets a frame; other tabs get one only with
                    ' DrawPageBars.
                    If sel OrElse _DrawPageBars Then g.DrawRectangle(border, r.X, r.Y, r.Width - 1, r.Height - 1)
                    Dim x As Integer = r.X + _TabItemPadding + 2
                    If HasImage(p) Then
                        g.DrawImage(_ImageList.Images(p.ImageIndex), New Rectangle(x, r.Y + (r.Height - _ImageSize.Height) \ 2, _ImageSize.Width, _ImageSize.Height))
                        x += _ImageSize.Width + 3
                    End If
                    ' The text area ends at the close box when one is shown, otherwise at the
                    ' right padding, and the title is centred in it.
                    Dim textRect As New Rectangle(x, r.Y, If(ShowsClose(p), p.CloseBounds.Left, r.Right - _TabItemPadding) - x, r.Height)
                    TextRenderer.DrawText(g, p.Title, If(sel, New Font(Me.Font, FontStyle.Bold), Me.Font), textRect,
                                          If(Not p.Enabled, SystemColors.GrayText, If(sel, _BarSelectedForeColor, _BarForeColor)),
                                          TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
                    If ShowsClose(p) Then
                        Dim c As Rectangle = p.CloseBounds
                        Using xp As New Pen(If(sel, _BarSelectedForeColor, _BarForeColor), 1.5!)
                            g.DrawLine(xp, c.Left + 2, c.Top + 2, c.Right - 2, c.Bottom - 2)
                            g.DrawLine(xp, c.Right - 2, c.Top + 2, c.Left + 2, c.Bottom - 2)
                        End Using
                    End If
                Next
                If _DrawBarBorder Then g.DrawRectangle(border, bar.X, bar.Y, bar.Width - 1, bar.Height - 1)
                If _DrawPageBorder Then
                    Dim pr As Rectangle = Me.PageRectangle
                    ' The frame is drawn one pixel outside PageRectangle, in the margin that
                    ' DrawPageBorder reserved.
                    g.DrawRectangle(border, pr.X - 1, pr.Y - 1, pr.Width + 1, pr.Height + 1)
                End If
            End Using
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If e.Button <> MouseButtons.Left Then Return
            ' A copy is iterated because ClosePage can remove the page from Items during the loop;
            ' only the first tab under the pointer is handled.
            For Each p As MyTabPage In _Items.ToArray
                If Not p.Visible OrElse Not p.TabBounds.Contains(e.Location) Then Continue For
                ' Within a tab the close box wins over selection; a disabled page is not selected
                ' by a click.
                If ShowsClose(p) AndAlso p.CloseBounds.Contains(e.Location) Then
                    ClosePage(p)
                ElseIf p.Enabled Then
                    SelectPage(p)
                End If
                Exit For
            Next
        End Sub

        ''' <summary>What the close button does, by CloseButtonBehavior.</summary>
        Private Sub ClosePage(ByVal p As MyTabPage)
            Select Case _CloseButtonBehavior
                Case CloseButtonFunction.SetInactiveAndInvisible
                    ' Hiding goes through the Visible setter, which moves the selection and relays
                    ' out; the page stays in Items.
                    p.Visible = False
                Case CloseButtonFunction.Minimize
                    Dim f As Form = Me.FindForm
                    ' Minimize leaves the page untouched and minimizes the containing form, if
                    ' there is one.
                    If f IsNot Nothing Then f.WindowState = FormWindowState.Minimized
                Case Else
                    ' Removal raises PageRemoved through the collection and then this PageClosed
                    ' event, so handlers see two changes for one close.
                    _Items.Remove(p)
                    RaiseEvent TabPageSelectionChanged(New MyTabPageChangedEventArgs(p, MyTabPageChangeTypes.PageClosed))
            End Select
        End Sub
#End Region

    End Class

End Namespace
