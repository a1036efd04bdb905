' Turns a ToolStrip into a tab bar. TabStripControl keeps one TabStripButton as SelectedTab. The
' selection is set by a click, by SelectedIndex or by a button's IsSelected. The SelectedTab
' setter updates the flag on every TabStripButton in Items, repaints and raises
' SelectedTabChanged. The nested renderer paints backgrounds, the selection mark and text from the
' strip's color and layout properties and from each button's IsSelected flag.
' TabStripButton.IsSelected and TabStripControl.SelectedTab assign each other, and each setter
' returns early when its value does not change, which ends the recursion.
Namespace Global.MyControls

    Public Class SelectedTabChangedEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' Nothing when the selection was cleared, for example by setting SelectedIndex out of
        ''' range.
        ''' </summary>
        Public ReadOnly SelectedTab As TabStripButton
        Public Sub New(ByVal tab As TabStripButton)
            SelectedTab = tab
        End Sub
    End Class

    Public Class SelectedTabChangingEventArgs
        Inherits EventArgs
        Public Cancel As Boolean = False
    End Class

    ''' <summary>
    ''' A tool strip whose TabStripButtons act as tabs: one is selected at a time, drawn in
    ''' SelectedTabBackColor with a SelectionColor mark, and each change raises SelectedTabChanged.
    ''' </summary>
    Public Class TabStripControl
        Inherits ToolStrip

        Public Event SelectedTabChanged(ByVal sender As Object, ByVal e As SelectedTabChangedEventArgs)

        Private _SelectedTab As TabStripButton
        ''' <summary>
        ''' Kept separately because a standard mode is applied through RenderMode, while Custom is
        ''' applied by installing a TabStripRenderer.
        ''' </summary>
        Private _RenderStyle As ToolStripRenderMode = ToolStripRenderMode.Custom

        Public Sub New()
            ' Starts with an empty item array; the custom renderer matches the default RenderStyle
            ' of Custom.
            MyBase.New(New ToolStripItem() {})
            Me.GripStyle = ToolStripGripStyle.Hidden
            Me.Renderer = New TabStripRenderer
        End Sub

#Region "Properties"
        Public Property BorderColor() As Color = SystemColors.WindowFrame
        Public Property TabBackColor() As Color = SystemColors.Control
        Public Property SelectedTabBackColor() As Color = SystemColors.Window
        Public Property DisabledTabBackColor() As Color = SystemColors.ControlDark
        Public Property SelectionColor() As Color = Color.Khaki
        Public Property ShowSelection() As Boolean = True
        ''' <summary>Puts the selection mark on the far side of the tabs.</summary>
        Public Property FlipButtons() As Boolean = False

        ''' <summary>Custom draws the tabs; any other mode uses that standard renderer.</summary>
        Public Property RenderStyle() As ToolStripRenderMode
            Get
                Return _RenderStyle
            End Get
            Set(ByVal value As ToolStripRenderMode)
                _RenderStyle = value
                ' Assigning a Renderer makes the ToolStrip's RenderMode Custom. A standard mode
                ' replaces the renderer, so the tab colors and the selection mark are then not
                ' drawn.
                If value = ToolStripRenderMode.Custom Then Me.Renderer = New TabStripRenderer Else Me.RenderMode = value
            End Set
        End Property

        Public Property SelectedTab() As TabStripButton
            Get
                Return _SelectedTab
            End Get
            Set(ByVal value As TabStripButton)
                ' Returning on the same value ends the loop with TabStripButton.IsSelected, whose
                ' setter assigns SelectedTab back, and avoids duplicate SelectedTabChanged events.
                If value Is _SelectedTab Then Return
                _SelectedTab = value
                ' Each TabStripButton gets IsSelected only if it is the new value, so at most one
                ' is marked; Nothing clears them all. Items that are not tabs are skipped.
                For Each it As ToolStripItem In Me.Items
                    Dim b As TabStripButton = TryCast(it, TabStripButton)
                    If b IsNot Nothing Then b.IsSelected = (b Is value)
                Next
                Invalidate()
                ' Raised after every flag is updated, so handlers see a consistent strip.
                RaiseEvent SelectedTabChanged(Me, New SelectedTabChangedEventArgs(value))
            End Set
        End Property

        Public Property SelectedIndex() As Integer
            Get
                ' The position counts every entry in Items, including items that are not
                ' TabStripButtons.
                Return If(_SelectedTab Is Nothing, -1, Me.Items.IndexOf(_SelectedTab))
            End Get
            Set(ByVal value As Integer)
                ' An index outside 0..Count-1 clears the selection; an index that holds a non-tab
                ' item also yields Nothing through TryCast.
                If value >= 0 AndAlso value < Me.Items.Count Then
                    SelectedTab = TryCast(Me.Items(value), TabStripButton)
                Else
                    SelectedTab = Nothing
                End If
            End Set
        End Property
#End Region

        Protected Overrides Sub OnItemClicked(ByVal e As ToolStripItemClickedEventArgs)
            Dim b As TabStripButton = TryCast(e.ClickedItem, TabStripButton)
            ' Disabled tabs and other items leave the selection unchanged; the base call still
            ' raises ItemClicked for every click.
            If b IsNot Nothing AndAlso b.Enabled Then SelectedTab = b
            MyBase.OnItemClicked(e)
        End Sub

        Private Class TabStripRenderer
            Inherits ToolStripProfessionalRenderer

            Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
                ' Fills with the strip's own BackColor instead of the professional renderer's
                ' gradient.
                Using b As New SolidBrush(e.ToolStrip.BackColor)
                    e.Graphics.FillRectangle(b, e.AffectedBounds)
                End Using
            End Sub

            Protected Overrides Sub OnRenderToolStripBorder(ByVal e As ToolStripRenderEventArgs)
                Dim ts As TabStripControl = TryCast(e.ToolStrip, TabStripControl)
                If ts Is Nothing Then Return
                Using p As New Pen(ts.BorderColor)
                    ' Width-1 and Height-1 keep the right and bottom edges inside the control.
                    e.Graphics.DrawRectangle(p, 0, 0, e.ToolStrip.Width - 1, e.ToolStrip.Height - 1)
                End Using
            End Sub

            Protected Overrides Sub OnRenderButtonBackground(ByVal e As ToolStripItemRenderEventArgs)
                Dim ts As TabStripControl = TryCast(e.ToolStrip, TabStripControl)
                Dim tab As TabStripButton = TryCast(e.Item, TabStripButton)
                If ts Is Nothing OrElse tab Is Nothing Then MyBase.OnRenderButtonBackground(e) : Return
                Dim r As New Rectangle(Point.Empty, e.Item.Size)
                ' Disabled takes precedence over selected: a disabled tab that is selected is
                ' drawn in DisabledTabBackColor.
                Dim back As Color = If(Not tab.Enabled, ts.DisabledTabBackColor, If(tab.IsSelected, ts.SelectedTabBackColor, ts.TabBackColor))
                Using b As New SolidBrush(back)
                    e.Graphics.FillRectangle(b, r)
                End Using
                If tab.IsSelected AndAlso ts.ShowSelection Then
                    Dim vertical As Boolean = ts.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow OrElse ts.Orientation = Orientation.Vertical
                    ' The mark is a 3-pixel bar. A horizontal 80x25 tab gets (0,22,80,3) at the
                    ' bottom, or (0,0,80,3) with FlipButtons. A vertical tab gets the bar on its
                    ' left edge, or at x = Width-3 when flipped.
                    Dim mark As Rectangle = If(vertical, New Rectangle(If(ts.FlipButtons, r.Right - 3, 0), 0, 3, r.Height), New Rectangle(0, If(ts.FlipButtons, 0, r.Bottom - 3), r.Width, 3))
                    Using b As New SolidBrush(ts.SelectionColor)
                        e.Graphics.FillRectangle(b, mark)
                    End Using
                End If
                ' Drawn last so the outline lies over the fill and the mark.
                Using p As New Pen(ts.BorderColor)
                    e.Graphics.DrawRectangle(p, 0, 0, r.Width - 1, r.Height - 1)
                End Using
            End Sub

            Protected Overrides Sub OnRenderItemText(ByVal e As ToolStripItemTextRenderEventArgs)
                Dim tab As TabStripButton = TryCast(e.Item, TabStripButton)
                If tab IsNot Nothing Then
                    If tab.IsSelected Then
                        e.TextColor = tab.SelectedTextColor
                        ' The item's own font is kept when SelectedFont is not set.
                        If tab.SelectedFont IsNot Nothing Then e.TextFont = tab.SelectedFont
                    ElseIf tab.Selected Then
                        ' Selected here is ToolStripItem's highlight state (the pointer is over
                        ' the item), which is separate from IsSelected.
                        e.TextColor = tab.HotTextColor
                    End If
                End If
                ' The base draws the text using the TextColor and TextFont chosen above.
                MyBase.OnRenderItemText(e)
            End Sub
        End Class

    End Class

    ''' <summary>
    ''' A tab of a TabStripControl: a tool strip button that knows whether it is the selected tab
    ''' and then draws its text in SelectedFont and SelectedTextColor (HotTextColor under the mouse).
    ''' </summary>
    Public Class TabStripButton
        Inherits ToolStripButton

        Private _IsSelected As Boolean = False

        Public Property HotTextColor() As Color = SystemColors.ControlText
        Public Property SelectedTextColor() As Color = SystemColors.ControlText
        Public Property SelectedFont() As Font

        Public Property IsSelected() As Boolean
            Get
                Return _IsSelected
            End Get
            Set(ByVal value As Boolean)
                ' This early return ends the mutual recursion, because SelectedTab's loop sets
                ' this flag again to the value it already has.
                If _IsSelected = value Then Return
                _IsSelected = value
                Dim ts As TabStripControl = TryCast(Me.Owner, TabStripControl)
                ' Selecting a button hosted in a TabStripControl makes it the strip's SelectedTab,
                ' which clears every other tab's flag; outside such a strip only the flag changes.
                If value AndAlso ts IsNot Nothing AndAlso ts.SelectedTab IsNot Me Then ts.SelectedTab = Me
                ' Repaints this button so the renderer picks up the new colors.
                Invalidate()
            End Set
        End Property

    End Class

End Namespace
