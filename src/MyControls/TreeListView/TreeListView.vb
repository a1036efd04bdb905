' Shows a tree as rows of a details ListView. Each TreeListNode is itself a ListViewItem with a
' collection of child nodes. Inserts, removals, clears, expands and collapses all make the owning
' ContainerListView rebuild: it clears Items and re-adds the expanded part of the tree depth
' first, with indent levels and glyph images. Nodes find their view by walking up to the root,
' whose collection holds it. BeginUpdate and EndUpdate defer the rebuild until the outermost
' EndUpdate. In-place editing keeps one edited node, its column and commit and cancel callbacks in
' the view.
Imports System.ComponentModel

Namespace Global.MyControls.TreeListView

    Public Class Enums
        ''' <summary>
        ''' The values match System.Windows.Forms.BorderStyle, which the BorderStyle property relies
        ''' on when it casts between the two.
        ''' </summary>
        Public Enum BorderStyle_PA
            None = 0
            FixedSingle = 1
            Fixed3D = 2
        End Enum
    End Class

#Region "ContainerListView"
    ''' <summary>
    ''' A details ListView that shows a tree of TreeListNodes: the expanded nodes are laid out as
    ''' rows, indented by level, with a +/- glyph; a cell can be edited in place.
    ''' </summary>
    Public Class ContainerListView
        Inherits ListView

        Private _Nodes As TreeListNodeCollection
        ''' <summary>
        ''' Nesting depth of BeginUpdate calls; rows are rebuilt only while it is 0.
        ''' </summary>
        Private _UpdateCount As Integer
        Private WithEvents _Editor As TextBox
        ''' <summary>
        ''' Not Nothing exactly while an edit is open; EndCellEdit checks it so an edit is not ended
        ''' twice.
        ''' </summary>
        Private _EditedObject As TreeListNode
        Private _EditColumn As Integer
        ''' <summary>
        ''' Callbacks passed to BeginCellEdit; exactly one of them runs when the edit ends.
        ''' </summary>
        Private _EditCommit As Action(Of String)
        Private _EditCancel As Action

        Public Sub New()
            _Nodes = New TreeListNodeCollection(Me, Nothing)
            View = View.Details
            FullRowSelect = True
            HideSelection = False
            MultiSelect = False
            ' Image indices 0, 1 and 2 are the leaf, collapsed and expanded glyphs that AddRows
            ' assigns.
            SmallImageList = MakeGlyphs()
        End Sub

        Private Shared Function MakeGlyphs() As ImageList
            Dim il As New ImageList With {.ImageSize = New Size(12, 12)}
            ' Index 0 stays blank. Indices 1 and 2 get a box with a horizontal bar, and index 1
            ' also gets the vertical bar that turns it into a plus.
            For i As Integer = 0 To 2
                Dim bmp As New Bitmap(12, 12)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.Transparent)
                    If i > 0 Then
                        g.DrawRectangle(Pens.Gray, 1, 1, 9, 9)
                        g.DrawLine(Pens.Black, 3, 6, 8, 6)
                        If i = 1 Then g.DrawLine(Pens.Black, 6, 3, 6, 8)
                    End If
                End Using
                il.Images.Add(bmp)
            Next
            Return il
        End Function

#Region "Properties"
        ''' <summary>The top-level nodes.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Nodes As TreeListNodeCollection
            Get
                Return _Nodes
            End Get
        End Property

        Public Shadows Property BorderStyle As Enums.BorderStyle_PA
            Get
                Return CType(MyBase.BorderStyle, Enums.BorderStyle_PA)
            End Get
            Set(ByVal value As Enums.BorderStyle_PA)
                MyBase.BorderStyle = CType(value, System.Windows.Forms.BorderStyle)
            End Set
        End Property

        ''' <summary>How a click activates a row (ListView.Activation).</summary>
        Public Property ActivationType As ItemActivation
            Get
                Return Activation
            End Get
            Set(ByVal value As ItemActivation)
                Activation = value
            End Set
        End Property

        Public Property ColumnTrackingColor As Color = Color.Gainsboro
        Public Property RowTrackingColor As Color = Color.Gainsboro
        Public Property VisualStyles As Boolean

        ''' <summary>The node whose cell is being edited, or Nothing.</summary>
        <Browsable(False)>
        Public ReadOnly Property EditedObject As TreeListNode
            Get
                Return _EditedObject
            End Get
        End Property

        Friend ReadOnly Property EditColumn As Integer
            Get
                Return _EditColumn
            End Get
        End Property
#End Region

#Region "Layout"
        Public Shadows Sub BeginUpdate()
            _UpdateCount += 1
            MyBase.BeginUpdate()
        End Sub

        Public Shadows Sub EndUpdate()
            ' The count never goes below 0, so an unmatched EndUpdate still rebuilds.
            If _UpdateCount > 0 Then _UpdateCount -= 1
            ' Only the outermost EndUpdate rebuilds, once, for every change made since the first
            ' BeginUpdate.
            If _UpdateCount = 0 Then RebuildRows()
            MyBase.EndUpdate()
        End Sub

        ''' <summary>Lays the visible nodes out as rows.</summary>
        Friend Sub RebuildRows()
            If _UpdateCount > 0 Then Exit Sub
            ' The rows are the nodes themselves, so the selected node is re-selected if it is
            ' re-added. A node hidden by a collapse has no ListView after Clear and stays
            ' unselected.
            Dim sel As ListViewItem = If(SelectedItems.Count > 0, SelectedItems(0), Nothing)
            ' MyBase calls bypass the nesting counter, which is 0 at this point.
            MyBase.BeginUpdate()
            Items.Clear()
            AddRows(_Nodes, 0)
            If sel IsNot Nothing AndAlso sel.ListView Is Me Then sel.Selected = True
            MyBase.EndUpdate()
        End Sub

        Private Sub AddRows(ByVal nodes As TreeListNodeCollection, ByVal level As Integer)
            For Each n As TreeListNode In nodes
                ' Preorder walk: each node's row comes before its descendants. Descendants appear
                ' only under expanded nodes, with level+1 indents.
                n.IndentCount = level
                n.ImageIndex = If(n.Nodes.Count = 0, 0, If(n.IsExpanded, 2, 1))
                Items.Add(n)
                If n.IsExpanded Then AddRows(n.Nodes, level + 1)
            Next
        End Sub

        Public Sub PerformeAutoSizeOfColumn(ByVal index As Integer)
            If index < 0 OrElse index >= Columns.Count Then Exit Sub
            ' The width is the widest of the header and cell texts plus 12. Column 0 adds 16
            ' pixels per indent level plus one slot for the glyph, so a 50-pixel text at indent 2
            ' needs 50 + 12 + 48 = 110.
            Dim w As Integer = TextRenderer.MeasureText(Columns(index).Text, Font).Width + 12
            For Each it As ListViewItem In Items
                If it.SubItems.Count > index Then w = Math.Max(w, TextRenderer.MeasureText(it.SubItems(index).Text, Font).Width + 12 + If(index = 0, 16 * (it.IndentCount + 1), 0))
            Next
            Columns(index).Width = w
        End Sub

        Public Overloads Function GetItemAt(ByVal p As Point) As TreeListNode
            Return TryCast(GetItemAt(p.X, p.Y), TreeListNode)
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Dim n As TreeListNode = TryCast(GetItemAt(e.X, e.Y), TreeListNode)
            ' The glyph hit area spans the indent plus one 16-pixel slot from the row's left edge.
            ' At IndentCount 1 and Bounds.Left 0, a click with X below 32 toggles. Leaf rows and
            ' other mouse buttons only select.
            If n IsNot Nothing AndAlso n.Nodes.Count > 0 AndAlso e.X < n.Bounds.Left + 16 * (n.IndentCount + 1) AndAlso e.Button = MouseButtons.Left Then
                ' Toggling rebuilds the rows before the base handler processes the click.
                n.Toggle()
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If SelectedItems.Count > 0 Then
                Dim n As TreeListNode = TryCast(SelectedItems(0), TreeListNode)
                ' Keys.Add and Keys.Subtract are the numeric keypad plus and minus keys.
                If n IsNot Nothing AndAlso e.KeyCode = Keys.Add Then n.Expand()
                If n IsNot Nothing AndAlso e.KeyCode = Keys.Subtract Then n.Collapse()
            End If
            MyBase.OnKeyDown(e)
        End Sub
#End Region

#Region "In-place editing"
        ''' <summary>Shows a text box over the cell; Enter commits, Escape cancels.</summary>
        Protected Sub BeginCellEdit(ByVal node As TreeListNode, ByVal column As Integer, ByVal initialText As String, ByVal commit As Action(Of String), ByVal cancel As Action)
            ' An open edit is committed first, even if the new request is then rejected.
            If _EditedObject IsNot Nothing Then EndCellEdit(True)
            ' Nodes that are not currently rows of this view, and columns past the last one, are
            ' ignored.
            If node.ListView IsNot Me OrElse column >= Columns.Count Then Exit Sub
            _EditedObject = node
            _EditColumn = column
            _EditCommit = commit
            _EditCancel = cancel
            ' The editor's left edge is the row's left edge plus the widths of all earlier columns
            ' in collection order; columns of 100 and 80 put column 2 at Left + 180.
            Dim x As Integer = node.Bounds.Left
            For i As Integer = 0 To column - 1
                x += Columns(i).Width
            Next
            ' A single text box is created on first use and reused for later edits.
            If _Editor Is Nothing Then _Editor = New TextBox With {.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
            _Editor.SetBounds(x, node.Bounds.Top, Columns(column).Width, node.Bounds.Height + 2)
            _Editor.Text = initialText
            ' Hosted as a child of the list view, so its bounds are in the list's client
            ' coordinates, the same as node.Bounds.
            Controls.Add(_Editor)
            _Editor.Visible = True
            _Editor.Focus()
            _Editor.SelectAll()
        End Sub

        Friend Sub EndCellEdit(ByVal commit As Boolean)
            If _EditedObject Is Nothing Then Exit Sub
            ' Text and callbacks are read before the state is cleared, so a callback sees no open
            ' edit and may start a new one.
            Dim text As String = _Editor.Text
            Dim c As Action(Of String) = _EditCommit, k As Action = _EditCancel
            ' Cleared before the editor is hidden and removed. Losing focus there raises
            ' LostFocus, and the handler then sees no open edit and does not commit a second time.
            _EditedObject = Nothing
            _Editor.Visible = False
            Controls.Remove(_Editor)
            If commit Then
                c?.Invoke(text)
            Else
                k?.Invoke()
            End If
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' The editor is removed from Controls after each edit, so disposing the list's child
            ' controls would not reach it; it is disposed here instead.
            If disposing AndAlso _Editor IsNot Nothing Then _Editor.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Private Sub _Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _Editor.KeyDown
            If e.KeyCode = Keys.Enter Then
                ' Suppressing the key press keeps Enter from reaching the text box as input.
                e.SuppressKeyPress = True
                EndCellEdit(True)
            ElseIf e.KeyCode = Keys.Escape Then
                e.SuppressKeyPress = True
                EndCellEdit(False)
            End If
        End Sub

        Private Sub _Editor_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles _Editor.LostFocus
            ' Leaving the editor commits the edit, the same as pressing Enter.
            If _EditedObject IsNot Nothing Then EndCellEdit(True)
        End Sub
#End Region

    End Class
#End Region

#Region "TreeListNode"
    ''' <summary>One row of a ContainerListView, with child nodes.</summary>
    Public Class TreeListNode
        Inherits ListViewItem

        Private _Nodes As TreeListNodeCollection
        Private _IsExpanded As Boolean
        ''' <summary>
        ''' Set to the view only for top-level nodes; child nodes get Nothing and reach the view
        ''' through OwnerView.
        ''' </summary>
        Friend _Owner As ContainerListView
        ''' <summary>
        ''' Nothing for top-level nodes.
        ''' </summary>
        Friend _ParentNode As TreeListNode

        Public Sub New()
            _Nodes = New TreeListNodeCollection(Nothing, Me)
        End Sub

        Public Sub New(ByVal text As String)
            Me.New()
            Me.Text = text
        End Sub

        Public ReadOnly Property Nodes As TreeListNodeCollection
            Get
                Return _Nodes
            End Get
        End Property

        Public ReadOnly Property ParentNode As TreeListNode
            Get
                Return _ParentNode
            End Get
        End Property

        Public ReadOnly Property IsExpanded As Boolean
            Get
                Return _IsExpanded
            End Get
        End Property

        ''' <summary>The view the node belongs to, through its ancestors.</summary>
        Friend ReadOnly Property OwnerView As ContainerListView
            Get
                ' Walks up to the root; a subtree not attached to a view returns Nothing.
                Dim n As TreeListNode = Me
                Do While n._ParentNode IsNot Nothing
                    n = n._ParentNode
                Loop
                Return n._Owner
            End Get
        End Property

        ''' <summary>Position among its siblings.</summary>
        Public Shadows ReadOnly Property Index As Integer
            Get
                ' Unlike ListViewItem.Index, which is the row position, this is the position in
                ' the parent's Nodes or in the view's top-level Nodes; -1 when the node is not
                ' attached.
                If _ParentNode IsNot Nothing Then Return _ParentNode.Nodes.IndexOf(Me)
                If _Owner IsNot Nothing Then Return _Owner.Nodes.IndexOf(Me)
                Return -1
            End Get
        End Property

        Public Shadows ReadOnly Property SubItems As TreeListSubItemCollection
            Get
                ' A new wrapper on each call; it reads and writes the item's own subitems.
                Return New TreeListSubItemCollection(Me)
            End Get
        End Property

        Friend ReadOnly Property BaseSubItems As ListViewSubItemCollection
            Get
                Return MyBase.SubItems
            End Get
        End Property

        Public Sub Expand()
            SetExpanded(True)
        End Sub

        Public Sub Collapse()
            SetExpanded(False)
        End Sub

        Public Sub Toggle()
            SetExpanded(Not _IsExpanded)
        End Sub

        Private Sub SetExpanded(ByVal value As Boolean)
            ' Only a real change rebuilds. A node not attached to a view just records the state
            ' for its next layout.
            If _IsExpanded = value Then Exit Sub
            _IsExpanded = value
            OwnerView?.RebuildRows()
        End Sub

        ''' <summary>Ends an in-place edit of this node's cell.</summary>
        Public Sub EndEdit(ByVal commit As Boolean)
            Dim v As ContainerListView = OwnerView
            ' Ends the edit only when this node is the one being edited.
            If v IsNot Nothing AndAlso v.EditedObject Is Me Then v.EndCellEdit(commit)
        End Sub
    End Class

    Public Class TreeListSubItem
        Private _Node As TreeListNode
        Private _Index As Integer

        Friend Sub New(ByVal node As TreeListNode, ByVal index As Integer)
            _Node = node
            _Index = index
        End Sub

        Public Property Text As String
            Get
                ' Subitem 0 is the row's own text. The index must already exist, which the
                ' TreeListSubItemCollection indexer ensures.
                Return _Node.BaseSubItems(_Index).Text
            End Get
            Set(ByVal value As String)
                _Node.BaseSubItems(_Index).Text = value
            End Set
        End Property

        ''' <summary>True while this cell is being edited in place.</summary>
        Public ReadOnly Property IsEditing As Boolean
            Get
                Dim v As ContainerListView = _Node.OwnerView
                ' Both the node and the column must match the view's open edit.
                Return v IsNot Nothing AndAlso v.EditedObject Is _Node AndAlso v.EditColumn = _Index
            End Get
        End Property
    End Class

    Public Class TreeListSubItemCollection
        Private _Node As TreeListNode

        Friend Sub New(ByVal node As TreeListNode)
            _Node = node
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As TreeListSubItem
            Get
                ' Pads with empty subitems up to the index, so reads and writes never go out of
                ' range; with Count 1 and index 3, three are added, leaving Count 4.
                Do While _Node.BaseSubItems.Count <= index
                    _Node.BaseSubItems.Add("")
                Loop
                Return New TreeListSubItem(_Node, index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _Node.BaseSubItems.Count
            End Get
        End Property

        Public Sub Add(ByVal text As String)
            _Node.BaseSubItems.Add(text)
        End Sub
    End Class

    ''' <summary>Child nodes of a node, or the top-level nodes of a view.</summary>
    Public Class TreeListNodeCollection
        Inherits System.Collections.ObjectModel.Collection(Of TreeListNode)

        Private _View As ContainerListView
        Private _Parent As TreeListNode

        Friend Sub New(ByVal view As ContainerListView, ByVal parent As TreeListNode)
            _View = view
            _Parent = parent
        End Sub

        ''' <summary>The first node whose Name is the key, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As TreeListNode
            Get
                ' Linear search; when names are duplicated, the first match wins.
                For Each n As TreeListNode In Me
                    If n.Name = key Then Return n
                Next
                Return Nothing
            End Get
        End Property

        Private Sub Changed()
            ' Top-level collections hold the view directly; child collections reach it through the
            ' parent node, and a detached collection rebuilds nothing.
            Dim v As ContainerListView = If(_View, _Parent?.OwnerView)
            v?.RebuildRows()
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As TreeListNode)
            ' The ownership links are set before the insert and rebuild, so OwnerView already
            ' resolves for the new node.
            item._Owner = _View
            item._ParentNode = _Parent
            MyBase.InsertItem(index, item)
            Changed()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            ' Every change rebuilds all rows unless it happens inside BeginUpdate.
            MyBase.RemoveItem(index)
            Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Changed()
        End Sub
    End Class
#End Region

End Namespace
