' Builds a control that shows a board's menu variables as rows of SubMenuPanelItem controls in one
' or more columns, grouping them under generated root items that follow the backslash-separated
' path of each variable. Each CreateMenu overload first measures every label it will show to find
' one shared label width. It then builds the items, adds them to Controls, and calls ArrangeMenu
' and then CalculateSize, and returns the resulting panel size to the caller. ArrangeMenu fills
' the column arrays that CalculateSize reads, so the two must run in that order. Value changes in
' any item are forwarded as ItemValueChanged, and RefreshItems pushes current board values back
' into the items.
Imports MyClasses.Mainframe

''' <summary>
''' Holds one generated menu for the board at the owning SlotPanel's BoardLocation; each CreateMenu
''' call discards the previous menu before building a new one.
''' </summary>
Public Class SubMenuPanel
    Inherits Control
    ''' <summary>
    ''' Owner used to reach the board through ParentManager.ParentMainframe.AssociatedFrame; it is
    ''' set only by the constructor, and CreateMenu and RefreshItems both dereference it.
    ''' </summary>
    Private _ParentSlotPanel As SlotPanel
    Private _ShowHiddenFields As Boolean
    ''' <summary>
    ''' Root and variable items in creation order; ArrangeMenu places them in this order, column by
    ''' column, so each root is followed by the items created after it.
    ''' </summary>
    Private MenuItems As New List(Of SubMenuPanelItem)
    ''' <summary>
    ''' Top and bottom margin in pixels; CalculateSize adds it twice to the panel height.
    ''' </summary>
    Private Const VerBlankBorder As Integer = 4
    ''' <summary>
    ''' Pixel height of one row; ArrangeMenu steps the y position by it and uses it to decide how
    ''' many rows fit in MaxHeigth.
    ''' </summary>
    Private Const RowHeight As Integer = 23
    ''' <summary>
    ''' Set by ArrangeMenu and read by CalculateSize to derive the panel height.
    ''' </summary>
    Private RowsPerColumn As Integer
    Private Columns As Integer
    ''' <summary>
    ''' Per-column arrays resized by ArrangeMenu to Columns entries: the smallest hierarchy level in
    ''' each column, the widest indented label in it, and the width given to it.
    ''' </summary>
    Private ColumnHierarchy As Integer()
    Private ColumnLabelWidth As Integer()
    Private ColumnWidth As Integer()

    Public Sub New(ByVal parentSlotPanel As SlotPanel)
        ' Only stores the owner; no items exist until a CreateMenu overload runs.
        _ParentSlotPanel = parentSlotPanel
    End Sub

    Public ReadOnly Property Items() As List(Of SubMenuPanelItem)
        Get
            Return MenuItems
        End Get
    End Property

    Public Property ShowHiddenFields() As Boolean
        Get
            Return _ShowHiddenFields
        End Get
        Set(ByVal value As Boolean)
            ' Changing the value clears Controls, so the current layout is dropped and the new
            ' setting shows only after CreateMenu runs again; setting the same value leaves the
            ' controls in place.
            Dim ChangeMade As Boolean = False
            If Not value = _ShowHiddenFields Then ChangeMade = True

            _ShowHiddenFields = value

            If ChangeMade Then
                Controls.Clear()
            End If
        End Set
    End Property

#Region " - Construction Subs "

    ''' <summary>
    ''' Builds the menu for variables whose path contains RootName, dropping any variable whose name
    ''' or path segment is in Excluded, and returns the new panel size, or an empty Size when
    ''' nothing was added. Example: with root "Net", a variable at path "A\Net\IP" produces a root
    ''' item "IP" at level 1, with the variable item under it at H = 1.
    ''' </summary>
    Public Function CreateMenu(ByVal RootName As String, ByVal MaxHeigth As Integer, Optional ByVal Excluded As List(Of String) = Nothing) As Size
        ' Old items are unhooked and disposed before both lists are emptied, so no discarded item
        ' still raises ItemValueChanged through this panel.
        DisposeMenuItems()
        Controls.Clear()
        MenuItems.Clear()

        Dim NewSize As Size
        Dim MaxLabelWidth As Single
        Dim existingRoots As New List(Of String)

        ' Used only to measure label text in the first pass, and disposed once that pass ends.
        Dim Graphic As Graphics = Me.CreateGraphics

        ' The board is looked up once; both passes walk its Variables collection.
        Dim Board As Board = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_ParentSlotPanel.BoardLocation)

        Dim H As Integer = 0

        ' Establish the size of the Menu (need to exclude unwanted items).
        For Each variable As Board.MenuVariable In Board.Variables

            ' First pass only measures. It applies the same filters as the build pass, so
            ' MaxLabelWidth matches the items that will actually be created.
            If Not variable Is Nothing Then
                ' A variable qualifies when any segment equals RootName exactly.
                Dim Path As String() = variable.Path.Split("\")
                Dim hasRoot As Boolean = False

                For Each r As String In Path
                    If r = RootName Then
                        hasRoot = True
                        Exit For
                    End If
                Next

                If hasRoot Then
                    ' A match on any path segment jumps to SkipVariable at the end of the loop
                    ' body, which moves on to the next variable.
                    If Excluded IsNot Nothing Then
                        For Each s As String In Path
                            If Excluded.Contains(s) Then
                                GoTo SkipVariable
                            End If
                        Next

                        ' A match on the variable's own name skips it with Continue For, with the
                        ' same effect as the path case.
                        If Excluded.Contains(variable.Name) Then
                            Continue For
                        End If
                    End If

                    ' The root variable itself, read-only variables and any path containing
                    ' "Passwords" as a substring are left out, as are hidden ones unless
                    ' ShowHiddenFields is set.
                    If Not variable.Name = RootName AndAlso Not variable.IsReadOnly AndAlso Not variable.Path.Contains("Passwords") Then
                        If Not variable.IsHidden OrElse _ShowHiddenFields Then
                            Dim Variabletext As String = variable.Name
                            ' Hidden names are measured with the " (H)" suffix appended.
                            If variable.IsHidden Then Variabletext &= " (H)"

                            ' Width is measured with the control's default font and a 200 px
                            ' layout width.
                            Dim textWidth As Single = Graphic.MeasureString(Variabletext, DefaultFont, 200).Width

                            ' Must add the hierarchical size to the calculation to ensure the size is huge enough. This is important when displaying the menu.
                            Dim lastMatch As Integer = Array.IndexOf(Path, RootName)
                            ' Depth below the root. For example, path "A\Net\IP" with root "Net"
                            ' gives lastMatch 1 of 3 segments, giving H = 1 and a 16 px indent.
                            H = Path.Length - 1 - lastMatch
                            ' Each level adds 16 px of indent, so a 60 px name at H = 2 counts as
                            ' 92 px.
                            textWidth += (16 * H)

                            ' Keeps the widest indented label seen so far; it starts at 0, so with
                            ' no qualifying variable it stays 0.
                            If textWidth > MaxLabelWidth Then
                                MaxLabelWidth = textWidth
                            End If
                        End If
                    End If
                End If
            End If
SkipVariable:
        Next

        Graphic.Dispose()

        ' Add roots and then variables to the panel.
        Dim error_triggered As Boolean = True

        ' The build pass is repeated from scratch whenever InvalidOperationException is thrown
        ' during it. A collection enumerator throws this exception when its collection changes
        ' during enumeration. The catch clears MenuItems and existingRoots so the retry starts
        ' without partial items.
        While error_triggered
            Try
                Dim root As SubMenuPanelItem

                For Each variable As Board.MenuVariable In Board.Variables

                    If Not variable Is Nothing Then
                        Dim Path As String() = variable.Path.Split("\")
                        Dim hasRoot As Boolean = False

                        For Each r As String In Path
                            If r = RootName Then
                                hasRoot = True
                                Exit For
                            End If
                        Next

                        If hasRoot Then
                            If Excluded IsNot Nothing Then
                                For Each s As String In Path
                                    If Excluded.Contains(s) Then
                                        GoTo SkipItem
                                    End If
                                Next

                                If Excluded.Contains(variable.Name) Then
                                    Continue For
                                End If
                            End If

                            ' Same filters as the measuring pass, so each created item fits within
                            ' MaxLabelWidth.
                            If Not variable.IsReadOnly AndAlso Not variable.Path.Contains("Passwords") Then
                                If Not variable.Name = RootName Then
                                    If Not variable.IsHidden OrElse _ShowHiddenFields Then
                                        Dim lastMatch As Integer = Array.IndexOf(Path, RootName)
                                        H = Path.Length - 1 - lastMatch
                                        root = Nothing

                                        ' Paths with a single segment, or ending with RootName,
                                        ' get no generated roots, and the item is then added with
                                        ' root Nothing at the top level.
                                        If Not Path.Length = 1 AndAlso Not Path(Path.Length - 1) = RootName Then
                                            Dim RootIndex As Integer = Array.IndexOf(Path, RootName)
                                            If Not RootIndex = -1 Then
                                                ' Creates a root item for each segment after
                                                ' RootName that is not yet in existingRoots. The
                                                ' first segment after RootName becomes a top-level
                                                ' root, and deeper segments become children of the
                                                ' root labelled with the previous segment.
                                                ' existingRoots is matched by text only, so equal
                                                ' segments anywhere share one root.
                                                For i As Integer = RootIndex To Path.Length - 1
                                                    If Not Path(i) = RootName AndAlso Not existingRoots.Contains(Path(i)) Then
                                                        If i = RootIndex + 1 Then
                                                            ' The first argument is the depth below RootName (1
                                                            ' here), and the second is the segment's index in
                                                            ' the path.
                                                            Dim newRoot As SubMenuPanelItem = GetNewRoot(i - RootIndex, i, Path(i), MaxLabelWidth)
                                                            MenuItems.Add(newRoot)
                                                        Else
                                                            Dim rootLabel As String = Path(i - 1)
                                                            For Each m As SubMenuPanelItem In MenuItems
                                                                If m.IsRoot AndAlso m.Label = rootLabel Then
                                                                    root = m
                                                                    Exit For
                                                                End If
                                                            Next
                                                            Dim newRoot As SubMenuPanelItem = GetNewRoot(i - RootIndex, i, Path(i), MaxLabelWidth, root)
                                                            ' The new root is recorded both in its parent's
                                                            ' Children and in the flat MenuItems list.
                                                            root.Children.Add(newRoot)
                                                            MenuItems.Add(newRoot)
                                                        End If

                                                        ' Recording the label stops later variables on the
                                                        ' same path from creating a duplicate root.
                                                        existingRoots.Add(Path(i))
                                                    End If
                                                Next
                                            End If

                                            ' Finds the last root element in the loop above
                                            Dim rootLabel2 As String = Path(Path.Length - 1)
                                            ' The variable's parent is the root whose label is the
                                            ' last segment of its path.
                                            For Each m As SubMenuPanelItem In MenuItems
                                                If m.IsRoot AndAlso m.Label = rootLabel2 Then
                                                    root = m
                                                    Exit For
                                                End If
                                            Next
                                        End If

                                        ' Every item gets the same MaxLabelWidth, so all labels
                                        ' share one width; H is the depth computed above.
                                        Dim newMenu As New SubMenuPanelItem(MaxLabelWidth, variable, H, root)
                                        AddHandler newMenu.ValueChanged, AddressOf MenuItem_ValueChanged

                                        ' Items under a root are recorded in its Children as well
                                        ' as in MenuItems, and top-level items only in MenuItems.
                                        If Not root Is Nothing Then root.Children.Add(newMenu)
                                        MenuItems.Add(newMenu)
                                    End If
                                End If
                            End If
                        End If
                    End If
SkipItem:
                Next
                ' Set only after a full walk finishes without an InvalidOperationException.
                error_triggered = False
            Catch exp As InvalidOperationException
                existingRoots.Clear()
                MenuItems.Clear()
                Continue While
            End Try
        End While

        ' Items are added to Controls in MenuItems order. ArrangeMenu relies on this when it walks
        ' Controls to size the columns and MenuItems to place the items.
        Controls.AddRange(MenuItems.ToArray)

        ' Arrange the menuitems and determine the size of the Menu.
        ArrangeMenu(MaxHeigth)
        CalculateSize()

        ' Me.Size is read only when something was added; otherwise the default empty Size is
        ' returned.
        If Not Controls.Count = 0 Then NewSize = Me.Size
        Return NewSize
    End Function

    ''' <summary>
    ''' Same as the single-root overload, but a variable qualifies when any name in RootNames
    ''' appears in its path. The first matching name in RootNames is the one used. Exclusion is
    ''' checked before the root test, the root variable itself is not filtered out, and the root
    ''' segment itself gets its own top-level root item.
    ''' </summary>
    Public Function CreateMenu(ByVal RootNames As String(), ByVal MaxHeigth As Integer, Optional ByVal Excluded As List(Of String) = Nothing) As Size
        DisposeMenuItems()
        Controls.Clear()
        MenuItems.Clear()

        Dim NewSize As Size
        Dim MaxLabelWidth As Single
        Dim existingRoots As New List(Of String)

        Dim Graphic As Graphics = Me.CreateGraphics

        Dim Board As Board = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_ParentSlotPanel.BoardLocation)

        Dim H, RootIndex As Integer
        ' Holds the matched root name after the jump to Check or Create.
        Dim RootName As String = ""
        Dim rootLabel As String
        H = 0

        ' Establish the size of the Menu (need to exclude unwanted items).
        For Each variable As Board.MenuVariable In Board.Variables

            If Not variable Is Nothing Then
                Dim Path As String() = variable.Path.Split("\")

                ' Exclusion runs before the root test, so an excluded variable is never measured
                ' even when it contains a root name.
                If Excluded IsNot Nothing Then
                    For Each s As String In Path
                        If Excluded.Contains(s) Then
                            GoTo SkipVariable
                        End If
                    Next

                    If Excluded.Contains(variable.Name) Then
                        Continue For
                    End If
                End If

                ' Check if any root is in path for variable
                For x As Integer = 0 To RootNames.Length - 1

                    ' Each root name is tried in order, and the first one found in any segment
                    ' jumps to Check with RootName set to that name.
                    RootName = RootNames(x)
                    For Each s As String In Path
                        If s = RootName Then
                            GoTo Check
                        End If
                    Next
                Next

                ' Reached only when no root name matched, so the variable is skipped.
                Continue For
Check:
                If Not variable.IsReadOnly AndAlso Not variable.Path.Contains("Passwords") Then
                    If Not variable.IsHidden OrElse _ShowHiddenFields Then
                        Dim Variabletext As String = variable.Name
                        If variable.IsHidden Then Variabletext &= " (H)"

                        Dim textWidth As Single = Graphic.MeasureString(Variabletext, DefaultFont, 200).Width

                        ' Must add the hierarchical size to the calculation to ensure the size is huge enough. This is important when displaying the menu.
                        Dim lastMatch As Integer = Array.LastIndexOf(Path, RootName)
                        ' Depth below the last root segment, as in the creation pass. "A\Net\IP"
                        ' with root "Net" gives lastMatch 1 of 3 segments, giving H = 1.
                        H = Path.Length - 1 - lastMatch
                        textWidth += (16 * H)

                        If textWidth > MaxLabelWidth Then
                            MaxLabelWidth = textWidth
                        End If
                    End If
                End If
            End If
SkipVariable:
        Next

        Graphic.Dispose()

        ' Add roots and then variables to the panel.
        Dim error_triggered As Boolean = True

        While error_triggered
            Try
                Dim root As SubMenuPanelItem

                For Each variable As Board.MenuVariable In Board.Variables

                    If Not variable Is Nothing Then
                        Dim Path As String() = variable.Path.Split("\")
                        If Excluded IsNot Nothing Then
                            For Each s As String In Path
                                If Excluded.Contains(s) Then
                                    GoTo SkipItem
                                End If
                            Next

                            If Excluded.Contains(variable.Name) Then
                                Continue For
                            End If
                        End If

                        ' Check if any root is in path for variable
                        For x As Integer = 0 To RootNames.Length - 1

                            ' Same root search as the measuring pass, jumping to Create with
                            ' RootName set to the first matching name.
                            RootName = RootNames(x)
                            For Each s As String In Path
                                If s = RootName Then
                                    GoTo Create
                                End If
                            Next
                        Next

                        Continue For
Create:
                        If Not variable.IsReadOnly AndAlso Not variable.Path.Contains("Passwords") Then
                            If Not variable.IsHidden OrElse _ShowHiddenFields Then
                                ' Get the last index of the root
                                For z As Integer = 0 To Path.Length - 1
                                    ' RootIndex ends at the last occurrence of the root; for
                                    ' "Net\A\Net\IP" with root "Net", RootIndex is 2 and H is 4 -
                                    ' 1 - 2 = 1.
                                    If Path(z) = RootName Then
                                        RootIndex = z
                                    End If
                                Next

                                H = Path.Length - 1 - RootIndex

                                ' Find all new roots
                                For i As Byte = RootIndex To Path.Length - 1
                                    If Not existingRoots.Contains(Path(i)) Then
                                        ' The root segment itself becomes a top-level root item
                                        ' with hierarchy 0, since RootIndex - i is 0 here, and
                                        ' graphic index RootIndex.
                                        If Path(i) = RootName Then
                                            Dim newRoot As SubMenuPanelItem = GetNewRoot(RootIndex - i, RootIndex, Path(i), MaxLabelWidth)
                                            MenuItems.Add(newRoot)
                                        Else
                                            ' Deeper segments hang under the root labelled with
                                            ' the preceding segment, created earlier in this walk
                                            ' or for an earlier variable.
                                            rootLabel = Path(i - 1)
                                            For Each m As SubMenuPanelItem In MenuItems
                                                If m.IsRoot AndAlso m.Label = rootLabel Then
                                                    root = m
                                                    Exit For
                                                End If
                                            Next
                                            Dim newRoot As SubMenuPanelItem = GetNewRoot(i - RootIndex, i, Path(i), MaxLabelWidth, root)
                                            root.Children.Add(newRoot)
                                            MenuItems.Add(newRoot)
                                        End If

                                        ' Recording each label, including the root name, stops
                                        ' later variables from creating it again.
                                        existingRoots.Add(Path(i))
                                    End If
                                Next

                                ' Find the last root element in the loop above
                                rootLabel = Path(Path.Length - 1)
                                For Each m As SubMenuPanelItem In MenuItems
                                    If m.IsRoot AndAlso m.Label = rootLabel Then
                                        root = m
                                        Exit For
                                    End If
                                Next

                                ' Finally create the variable item
                                Dim newMenu As New SubMenuPanelItem(MaxLabelWidth, variable, H, root)
                                AddHandler newMenu.ValueChanged, AddressOf MenuItem_ValueChanged

                                If Not root Is Nothing Then root.Children.Add(newMenu)
                                MenuItems.Add(newMenu)
                            End If
                        End If
                    End If
SkipItem:
                Next
                ' Set only after a full walk finishes without an InvalidOperationException.
                error_triggered = False
            Catch exp As InvalidOperationException
                existingRoots.Clear()
                MenuItems.Clear()
                Continue While
            End Try
        End While

        Controls.AddRange(MenuItems.ToArray)

        ' Arrange the menuitems and determine the size of the Menu.
        ArrangeMenu(MaxHeigth)
        CalculateSize()

        If Not Controls.Count = 0 Then NewSize = Me.Size
        Return NewSize
    End Function

    ''' <summary>
    ''' Builds a flat menu from an explicit variable list, with no root items and no path or
    ''' exclusion filtering; only Nothing entries are skipped, and hidden ones unless
    ''' ShowHiddenFields is set. Names are measured without the " (H)" suffix or indentation.
    ''' </summary>
    Public Function CreateMenu(ByVal Variables As Board.MenuVariable(), ByVal MaxHeigth As Integer) As Size
        DisposeMenuItems()
        Controls.Clear()
        MenuItems.Clear()

        Dim NewSize As Size
        Dim MaxLabelWidth As Single

        Dim Graphic As Graphics = Me.CreateGraphics

        For Each variable As Board.MenuVariable In Variables
            If Not variable Is Nothing Then
                If Not variable.IsHidden OrElse _ShowHiddenFields Then
                    Dim Variabletext As String = variable.Name

                    Dim textWidth As Single = Graphic.MeasureString(Variabletext, DefaultFont, 200).Width

                    If textWidth > MaxLabelWidth Then
                        MaxLabelWidth = textWidth
                    End If
                End If
            End If
        Next

        Graphic.Dispose()

        ' Add all variables to the panel.
        While True
            ' Retries the whole list after InvalidOperationException, clearing the partial items
            ' first; Exit While ends the loop once a walk completes.
            Try
                For Each variable As Board.MenuVariable In Variables
                    If Not variable Is Nothing Then
                        If Not variable.IsHidden OrElse _ShowHiddenFields Then
                            Dim newMenu As New SubMenuPanelItem(MaxLabelWidth, variable)
                            AddHandler newMenu.ValueChanged, AddressOf MenuItem_ValueChanged
                            MenuItems.Add(newMenu)
                        End If
                    End If
                Next
                Exit While
            Catch exp As InvalidOperationException
                MenuItems.Clear()
                Continue While
            End Try
        End While

        Controls.AddRange(MenuItems.ToArray)

        ' Arrange the menuitems and determine the size of the Menu.
        ArrangeMenu(MaxHeigth)
        CalculateSize()

        If Not Controls.Count = 0 Then NewSize = Me.Size
        Return NewSize
    End Function
#End Region

#Region " - Reflect Changes "

    ''' <summary>
    ''' Looks up each item's board variable by its label and passes the trimmed current value to it;
    ''' root items are skipped, as are items whose lookup gives Nothing. SuspendLayout and
    ''' ResumeLayout batch the resulting layout work.
    ''' </summary>
    Public Sub RefreshItems()
        SuspendLayout()

        For Each entry As Control In Controls
            If TypeOf entry Is SubMenuPanelItem Then
                Dim item As SubMenuPanelItem = entry
                Dim variable As Board.MenuVariable = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_ParentSlotPanel.BoardLocation).Variables(item.Label)

                If Not variable Is Nothing AndAlso Not item.IsRoot Then
                    item.RefreshItem(variable.CurrentValue.Trim)
                End If
            End If
        Next

        ResumeLayout()
    End Sub
#End Region

#Region " - Private Subs "

    ''' <summary>
    ''' Forwards any item's ValueChanged as this panel's ItemValueChanged, so the owner needs one
    ''' handler for all items.
    ''' </summary>
    Private Sub MenuItem_ValueChanged()
        RaiseEvent ItemValueChanged()
    End Sub

    ''' <summary>
    ''' Unhooks and disposes each item from a ToArray snapshot of MenuItems; the callers clear the
    ''' list itself afterwards.
    ''' </summary>
    Private Sub DisposeMenuItems()
        For Each item As SubMenuPanelItem In MenuItems.ToArray
            RemoveHandler item.ValueChanged, AddressOf MenuItem_ValueChanged
            item.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Hierarchy is the logical depth below the root and GraphicHierarchy the segment's index in
    ''' the path; parentItem is Nothing for top-level roots.
    ''' </summary>
    Private Function GetNewRoot(ByVal Hierarchy As Byte, ByVal GraphicHierarchy As Integer, ByVal title As String, ByVal maxWidth As Integer, Optional ByVal parentItem As SubMenuPanelItem = Nothing) As SubMenuPanelItem
        Dim root As New SubMenuPanelItem(maxWidth, title, Hierarchy, GraphicHierarchy, parentItem)
        Return root
    End Function

    ''' <summary>
    ''' Lays out visible items in columns no taller than MaxHeigth and fills the per-column arrays.
    ''' A first walk over Controls finds each column's widest indented label and smallest hierarchy.
    ''' A second walk over MenuItems places each item, shifting later columns left by 16 px per
    ''' level of that column's smallest hierarchy.
    ''' </summary>
    Private Sub ArrangeMenu(ByVal MaxHeigth As Integer)
        If Not Controls.Count = 0 Then
            SuspendLayout()

            ' The first thing that is done is to establish how many rows will be displayed per column. This will be used
            ' to determine how many columns are required and is important when the parent control is larger than
            ' required and needs some form of resizeing.

            Dim RowCount As Integer = 0
            For Each item As SubMenuPanelItem In MenuItems
                If Not item.Hidden Then RowCount += 1
            Next

            RowsPerColumn = 0
            ' Starts at 8 px, two VerBlankBorder margins, and adds one RowHeight per row until the
            ' next row would exceed MaxHeigth. Example: with MaxHeigth 100 and at least 5 rows,
            ' four rows give 100, the fifth gives 123, so RowsPerColumn is 4.
            Dim menuHeight As Integer = 8
            For i As Integer = 1 To RowCount
                menuHeight += RowHeight
                RowsPerColumn += 1

                If menuHeight > MaxHeigth Then
                    menuHeight -= RowHeight
                    RowsPerColumn -= 1
                    Exit For
                End If
            Next

            ' For example, 10 rows at 4 per column gives Ceiling(2.5) = 3 columns. MaxHeigth below
            ' 31 leaves RowsPerColumn at 0, so each column then holds one row. No visible item
            ' gives no columns.
            If RowsPerColumn = 0 AndAlso RowCount > 0 Then RowsPerColumn = 1
            If RowCount = 0 Then
                Columns = 0
            Else
                Columns = Math.Ceiling(RowCount / RowsPerColumn)
            End If
            ' Array.Resize creates each array on its first use and sets its length to Columns.
            Array.Resize(Of Integer)(ColumnHierarchy, Columns)
            Array.Resize(Of Integer)(ColumnLabelWidth, Columns)
            Array.Resize(Of Integer)(ColumnWidth, Columns)

            Dim root As Boolean = False
            Dim MaxLabelWidth As Integer = 0

            Dim Graphic As Graphics = Me.CreateGraphics

            Dim row As Byte = 0
            Dim column As Byte = 0
            ' Reset to 2 at each column start, so each column records the smaller of 2 and its
            ' lowest item hierarchy.
            Dim MinColumnHierarchy As Integer = 2

            For Each ctrl As Control In Controls
                If TypeOf ctrl Is SubMenuPanelItem Then
                    Dim item As SubMenuPanelItem = ctrl

                    If Not item.Hidden Then
                        If item.Hierarchy < MinColumnHierarchy Then MinColumnHierarchy = item.Hierarchy
                        ' Measured here with no layout width limit, unlike in CreateMenu, and
                        ' indented by 16 px per level.
                        Dim textSize As SizeF = Graphic.MeasureString(item.lbl.Text, DefaultFont)
                        Dim labelWidth As Integer = textSize.Width
                        labelWidth += (16 * item.Hierarchy)

                        If Not item.IsRoot Then root = True
                        If labelWidth > MaxLabelWidth Then MaxLabelWidth = labelWidth

                        ' When the row counter reaches RowsPerColumn - 1, the column is closed:
                        ' its smallest hierarchy and widest label are stored and the counters
                        ' reset.
                        If row < (RowsPerColumn - 1) Then
                            row += 1
                        Else
                            If Not root Then
                                labelWidth += 30
                            End If

                            ColumnHierarchy(column) = MinColumnHierarchy
                            MinColumnHierarchy = 2

                            ColumnLabelWidth(column) = MaxLabelWidth
                            MaxLabelWidth = 0
                            root = False
                            row = 0
                            column += 1
                        End If
                    End If
                End If
            Next

            Graphic.Dispose()

            ' Stores the last, partly filled column, which the loop did not close.
            If column < Columns Then
                ColumnHierarchy(column) = MinColumnHierarchy
                ColumnLabelWidth(column) = MaxLabelWidth
            End If

            Dim x As Integer = 0
            Dim y As Byte = 0
            column = 0
            ' SK adds up 16 px per level of each following column's smallest hierarchy. Example:
            ' if column 1's smallest level is 1, its items start 16 px left of the end of column
            ' 0.
            Dim SK As Integer = 0

            For Each item As SubMenuPanelItem In MenuItems
                If Not item.Hidden Then
                    ' Set Item Location
                    item.Location = New Point(x - SK, VerBlankBorder + (RowHeight * y))

                    ' Set item labelwidth
                    item.SetWidth(ColumnLabelWidth(column))

                    ' Show item
                    item.Visible = True

                    If y < (RowsPerColumn - 1) Then
                        y += 1
                    Else
                        ' A column's width is taken from its last item, after SetWidth, and
                        ' becomes the x offset for the next column.
                        ColumnWidth(column) = item.Width
                        y = 0
                        column += 1

                        If column < Columns Then
                            SK += (ColumnHierarchy(column) * 16)
                        End If

                        x += ColumnWidth((column - 1))
                    End If
                Else
                    ' Hidden items stay in Controls but are not shown and take no row.
                    item.Visible = False
                End If
            Next

            ResumeLayout()
        End If
    End Sub

    ''' <summary>
    ''' Must run after ArrangeMenu, whose ColumnLabelWidth it reads. Each column width becomes its
    ''' label width plus 4 px padding plus a combo box width. The panel is set to the summed width
    ''' and a height of RowsPerColumn rows plus both margins; for example, 4 rows give 4 * 23 + 8 =
    ''' 100 px.
    ''' </summary>
    Private Sub CalculateSize()
        If Not Controls.Count = 0 Then
            Dim TotalWidth As Integer

            For i As Integer = 0 To ColumnLabelWidth.Length - 1
                ' Every column uses the ComboBox width of the last control in Controls.
                ColumnWidth(i) = 2 + ColumnLabelWidth(i) + 2 + DirectCast(Controls.Item((Controls.Count - 1)), SubMenuPanelItem).ComboBox.Width
                TotalWidth += ColumnWidth(i)
            Next

            Dim TotalHeigth As Integer = RowsPerColumn * RowHeight
            TotalHeigth += VerBlankBorder * 2

            Me.Size = New Size(TotalWidth, TotalHeigth)
        End If
    End Sub
#End Region

#Region " - events "

    ''' <summary>
    ''' Raised through MenuItem_ValueChanged whenever any current item reports ValueChanged.
    ''' </summary>
    Public Event ItemValueChanged()

#End Region

End Class
