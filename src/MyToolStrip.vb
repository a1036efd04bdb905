''' <summary>
''' Tool strip whose buttons can act as tabs: a click on a MyToolStripButton with SelectEnabled
''' makes it the SelectedTab. With RenderStyle Custom it paints itself flat in its BackColor, the
''' selected button in its SelectedBackcolor and an alarmed button in red; vertical text reads
''' bottom to top, or top to bottom with FlipButtons.
''' </summary>
Public Class MyToolStrip
    Inherits ToolStrip

    ''' <summary>
    ''' Kept in step with every button's _IsSelected flag by the SelectedTab setter; it is the only
    ''' place the strip records which tab is current.
    ''' </summary>
    Private _SelectedTab As MyToolStripButton
    Private _SelectionColor As Color = Color.Gray
    Private _ShowSelection As Boolean = True
    Private _FlipButtons As Boolean
    Private _RotateImageWithText As Boolean
    Private _UseVisualStyles As Boolean = True
    ''' <summary>
    ''' Remembers Custom as well, which RenderMode alone would not report after the renderer is
    ''' replaced.
    ''' </summary>
    Private _RenderStyle As ToolStripRenderMode = ToolStripRenderMode.ManagerRenderMode

    Public Sub New()
        MyBase.New()
        ' The grip is hidden because the strip is used as a row of tabs, not as a movable bar.
        GripStyle = ToolStripGripStyle.Hidden
    End Sub

#Region "Properties"
    Public Property RenderStyle As ToolStripRenderMode
        Get
            Return _RenderStyle
        End Get
        Set(value As ToolStripRenderMode)
            _RenderStyle = value
            If value = ToolStripRenderMode.Custom Then
                ' The custom renderer keeps a reference to this strip and reads UseVisualStyles,
                ' ShowSelection, SelectionColor, FlipButtons and RotateImageWithText at paint
                ' time. Under other render modes those properties change nothing visible.
                Renderer = New MyToolStripRenderer(Me)
            Else
                ' Any mode other than Custom is passed straight to the base RenderMode, which puts
                ' back the matching standard renderer.
                RenderMode = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' False paints the buttons flat; True gives them the system's shading.
    ''' </summary>
    Public Property UseVisualStyles As Boolean
        Get
            Return _UseVisualStyles
        End Get
        Set(value As Boolean)
            _UseVisualStyles = value
            Invalidate()
        End Set
    End Property

    Public Property FlipButtons As Boolean
        Get
            Return _FlipButtons
        End Get
        Set(value As Boolean)
            _FlipButtons = value
            Invalidate()
        End Set
    End Property

    Public Property RotateImageWithText As Boolean
        Get
            Return _RotateImageWithText
        End Get
        Set(value As Boolean)
            _RotateImageWithText = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Background of a pressed or checked button that is not the shown selected tab, painted only
    ''' by the custom renderer.
    ''' </summary>
    Public Property SelectionColor As Color
        Get
            Return _SelectionColor
        End Get
        Set(value As Color)
            _SelectionColor = value
            Invalidate()
        End Set
    End Property

    Public Property ShowSelection As Boolean
        Get
            Return _ShowSelection
        End Get
        Set(value As Boolean)
            _ShowSelection = value
            Invalidate()
        End Set
    End Property

    Public Property SelectedTab As MyToolStripButton
        Get
            Return _SelectedTab
        End Get
        Set(value As MyToolStripButton)
            ' A button that is not among Items, or Nothing, leaves every button unmarked;
            ' SelectedIndex then reports -1.
            _SelectedTab = value
            For Each b As MyToolStripButton In Items.OfType(Of MyToolStripButton)()
                ' Writes the Friend field, not IsSelected, because IsSelected's setter calls back
                ' into this setter.
                b._IsSelected = b Is value
            Next
            ' Invalidates the whole strip so both the old and the new selected button repaint.
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Index of the selected tab among the items, -1 for none.
    ''' </summary>
    Public Property SelectedIndex As Integer
        Get
            ' The index counts all items, separators included, so it matches Items and not the
            ' count of tabs.
            Return If(_SelectedTab Is Nothing, -1, Items.IndexOf(_SelectedTab))
        End Get
        Set(value As Integer)
            ' An index out of range, or one that points at an item that is not a
            ' MyToolStripButton, clears the selection. With items [A, separator, B], 2 selects B
            ' and 1 clears.
            SelectedTab = If(value >= 0 AndAlso value < Items.Count, TryCast(Items(value), MyToolStripButton), Nothing)
        End Set
    End Property
#End Region

    Protected Overrides Sub OnItemClicked(e As ToolStripItemClickedEventArgs)
        Dim b As MyToolStripButton = TryCast(e.ClickedItem, MyToolStripButton)
        ' The selection changes before the base raises ItemClicked, so ItemClicked handlers
        ' already see the new SelectedTab. A button with SelectEnabled False leaves the current
        ' tab as it was.
        If b IsNot Nothing AndAlso b.SelectEnabled Then SelectedTab = b
        MyBase.OnItemClicked(e)
    End Sub

    Public Class MyToolStripButton
        Inherits ToolStripButton

        ''' <summary>
        ''' Friend so the owning strip can set it without going through IsSelected, which would loop
        ''' back into SelectedTab.
        ''' </summary>
        Friend _IsSelected As Boolean
        Private _AlarmState As Boolean

        ''' <summary>
        ''' The renderer draws this border only when its alpha is above 0, so a transparent colour
        ''' turns the frame off.
        ''' </summary>
        Public Property BorderColor As Color = SystemColors.AppWorkspace
        Public Property HotTextColor As Color = SystemColors.ControlText
        Public Property SelectedBackcolor As Color = SystemColors.Control
        Public Property SelectedTextColor As Color = SystemColors.ControlText
        ''' <summary>
        ''' When Nothing, a selected button keeps the strip's text font.
        ''' </summary>
        Public Property SelectedFont As Font
        ''' <summary>
        ''' False leaves the button a plain button that never becomes the selected tab.
        ''' </summary>
        Public Property SelectEnabled As Boolean = True

        Public Property IsSelected As Boolean
            Get
                Return _IsSelected
            End Get
            Set(value As Boolean)
                ' Inside a MyToolStrip the change goes through SelectedTab, so at most one button
                ' is marked. Setting False on a button that is not the current tab keeps the
                ' strip's current tab.
                Dim strip As MyToolStrip = TryCast(Owner, MyToolStrip)
                If strip IsNot Nothing Then
                    strip.SelectedTab = If(value, Me, If(strip.SelectedTab Is Me, Nothing, strip.SelectedTab))
                Else
                    ' Without a MyToolStrip owner, only the button's own flag changes.
                    _IsSelected = value
                End If
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Vertical text makes the button tall rather than wide.
        ''' </summary>
        Public Overrides Function GetPreferredSize(constrainingSize As Size) As Size
            Dim s As Size = MyBase.GetPreferredSize(constrainingSize)
            ' A 60 by 22 size becomes 22 by 60, so vertical text gets a tall button; a size
            ' already taller than wide is left alone.
            If TextDirection <> ToolStripTextDirection.Horizontal AndAlso s.Width > s.Height Then Return New Size(s.Height, s.Width)
            Return s
        End Function

        Public Property AlarmState As Boolean
            Get
                Return _AlarmState
            End Get
            Set(value As Boolean)
                ' The renderer paints an alarmed button red before any selection or hover colour.
                _AlarmState = value
                Invalidate()
            End Set
        End Property
    End Class

    Private Class MyToolStripRenderer
        Inherits ToolStripProfessionalRenderer

        Private Strip As MyToolStrip

        Public Sub New(ByVal Strip As MyToolStrip)
            Me.Strip = Strip
            ' Square corners, to match the flat background painted below.
            RoundedEdges = False
        End Sub

        Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
            ' Fills only AffectedBounds with the strip's BackColor, which replaces the
            ' professional renderer's shading.
            Using b As New SolidBrush(e.ToolStrip.BackColor)
                e.Graphics.FillRectangle(b, e.AffectedBounds)
            End Using
        End Sub

        ''' <summary>
        ''' Left empty so no border is drawn around the strip.
        ''' </summary>
        Protected Overrides Sub OnRenderToolStripBorder(e As ToolStripRenderEventArgs)
        End Sub

        Protected Overrides Sub OnRenderButtonBackground(e As ToolStripItemRenderEventArgs)
            Dim b As MyToolStripButton = TryCast(e.Item, MyToolStripButton)
            ' The base renderer handles other item types, and also handles this button when visual
            ' styles are on and it is neither alarmed nor the shown selected tab. With visual
            ' styles on, only alarm and selection therefore reach the custom code below.
            If b Is Nothing OrElse Strip.UseVisualStyles AndAlso Not b.AlarmState AndAlso Not (b.IsSelected AndAlso Strip.ShowSelection) Then
                MyBase.OnRenderButtonBackground(e)
                Return
            End If
            ' The rectangle starts at the origin and covers the item's own size, so the fill
            ' covers the whole button.
            Dim r As New Rectangle(Point.Empty, e.Item.Size)
            Dim c As Color = b.BackColor
            ' Precedence: alarm, then the shown selected tab, then pressed or checked, then hover
            ' (Selected), then the button's BackColor. The last three matter only when
            ' UseVisualStyles is False.
            If b.AlarmState Then
                c = Color.Red
            ElseIf b.IsSelected AndAlso Strip.ShowSelection Then
                c = b.SelectedBackcolor
            ElseIf b.Pressed OrElse b.Checked Then
                c = Strip.SelectionColor
            ElseIf b.Selected Then
                c = ControlPaint.Light(b.BackColor)
            End If
            Using br As New SolidBrush(c)
                e.Graphics.FillRectangle(br, r)
            End Using
            If b.BorderColor.A > 0 Then
                Using p As New Pen(b.BorderColor)
                    ' Width - 1 and Height - 1 keep the right and bottom edges of the frame inside
                    ' the button.
                    e.Graphics.DrawRectangle(p, 0, 0, r.Width - 1, r.Height - 1)
                End Using
            End If
        End Sub

        Protected Overrides Sub OnRenderItemText(e As ToolStripItemTextRenderEventArgs)
            Dim b As MyToolStripButton = TryCast(e.Item, MyToolStripButton)
            If b Is Nothing Then
                MyBase.OnRenderItemText(e)
                Return
            End If
            Dim color As Color = b.ForeColor
            Dim font As Font = e.TextFont
            ' Text colour follows the same order as the background, minus the alarm: selected tab,
            ' then hover, then ForeColor.
            If b.IsSelected AndAlso Strip.ShowSelection Then
                color = b.SelectedTextColor
                If b.SelectedFont IsNot Nothing Then font = b.SelectedFont
            ElseIf b.Selected Then
                color = b.HotTextColor
            End If
            Dim g As Graphics = e.Graphics
            ' The whole button, since vertical text is laid out across it.
            Dim r As RectangleF = New RectangleF(PointF.Empty, e.Item.Size)
            Using br As New SolidBrush(color), sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                If e.TextDirection = ToolStripTextDirection.Horizontal Then
                    g.DrawString(e.Text, font, br, r, sf)
                Else
                    ' Vertical text is drawn turned about the centre of its rectangle.
                    Dim state As Drawing2D.GraphicsState = g.Save()
                    ' Moves the origin to the button's centre so the rotation below turns the text
                    ' about that point.
                    g.TranslateTransform(r.X + r.Width / 2, r.Y + r.Height / 2)
                    ' Vertical90 gives 90 degrees and Vertical270 gives 270; FlipButtons swaps the
                    ' two through Xor.
                    g.RotateTransform(If(e.TextDirection = ToolStripTextDirection.Vertical90 Xor Strip.FlipButtons, 90, 270))
                    ' Width and height are swapped and centred on the origin, so after the turn
                    ' the text spans the button's height.
                    g.DrawString(e.Text, font, br, New RectangleF(-r.Height / 2, -r.Width / 2, r.Height, r.Width), sf)
                    ' Restores the transform so items painted afterwards are not rotated.
                    g.Restore(state)
                End If
            End Using
        End Sub

        Protected Overrides Sub OnRenderItemImage(e As ToolStripItemImageRenderEventArgs)
            ' Images stay upright unless RotateImageWithText is on and the button's text is
            ' vertical.
            If e.Image Is Nothing OrElse Not Strip.RotateImageWithText OrElse e.Item.TextDirection = ToolStripTextDirection.Horizontal Then
                MyBase.OnRenderItemImage(e)
                Return
            End If
            Dim g As Graphics = e.Graphics
            Dim r As Rectangle = e.ImageRectangle
            Dim state As Drawing2D.GraphicsState = g.Save()
            g.TranslateTransform(r.X + r.Width / 2.0F, r.Y + r.Height / 2.0F)
            ' Uses the same angle rule as the text, so the image and the text turn together.
            g.RotateTransform(If(e.Item.TextDirection = ToolStripTextDirection.Vertical90 Xor Strip.FlipButtons, 90, 270))
            g.DrawImage(e.Image, -r.Width / 2.0F, -r.Height / 2.0F, r.Width, r.Height)
            g.Restore(state)
        End Sub
    End Class

End Class
