' A custom-drawn settings panel that shows a board's menu variables as a collapsible tree, flowed
' down and across columns, with each value drawn in a box that can be clicked to edit it.
' CreateMenu turns the slash-separated variable paths into root items and value items in one flat
' list, and Calculate and DoLayout then size the columns and place every visible item.
' RefreshLayout collapses or expands roots until the centred columns fit the width. A click on a
' value opens a floating EditControl whose kind depends on the variable type. The result is
' reported through ValueChanged or NetworkChanged and is not written back by the panel itself.
#Region " IMPORTS "

Imports System.ComponentModel
Imports System.CodeDom.Compiler
Imports MyClasses

#End Region

Public Class ControlSettingPanel : Inherits Control

#Region " DECLARATIONS "

	''' <summary>
	''' Single floating editor reused for every value; it holds a numeric box, a list or a text box,
	''' and ShowDropDown makes only one of them visible.
	''' </summary>
	Private EditCtrl As EditControl

	''' <summary>
	''' True only between ShowDropDown placing the editor and HideDropDown removing it, so EndEdit
	''' is raised at most once per popup.
	''' </summary>
	Private PopupDroppedDown As Boolean = False
	''' <summary>
	''' Created lazily on the first drop-down and reused; it keeps trying to focus the editor until
	''' the editor takes focus.
	''' </summary>
	Private PopupAutoFocusTimer As Timer
	Private PopupListMouseOverIndex As Integer = -1

	Private _Board As Mainframe.Board
	Private _DebugMode As Boolean = True
	Private _ReadOnly As Boolean = False

	''' <summary>
	''' Set once CreateMenu has finished building the item list.
	''' </summary>
	Private created As Boolean = False
	''' <summary>
	''' Flat list in creation order; each root is followed by its sub-roots and values, and this
	''' order is the paint order and the column flow order.
	''' </summary>
	Private MenuItems As New List(Of ControlSettingPanelItem)

	Private ItemCount As Integer
	Private ItemWidth As Integer
	Private RowsPerColumn As Integer

	''' <summary>
	''' Top and bottom padding in pixels, counted twice when rows per column are computed.
	''' </summary>
	Private VerBlankBorder As Integer = 4
	Private RowHeight As Integer

	''' <summary>
	''' Width of sixteen zeros in the panel font, used as the width of every value box.
	''' </summary>
	Private TextBoxWidth As Integer

	Private Const DropDownButtonWidth As Integer = 24

	''' <summary>
	''' Half of the width left over after all columns, which centres the block; below
	''' MIN_LEFT_BLANK_SPACING the layout is treated as too wide.
	''' </summary>
	Private LeftBlankSpacing As Integer = 62
	Private Const MIN_LEFT_BLANK_SPACING As Integer = 6
	''' <summary>
	''' Per-column arrays sized by Calculate: the smallest indent level in each column (capped at
	''' 2), the widest indented label, and the full column width.
	''' </summary>
	Private ColumnHierarchy() As Integer
	Private ColumnLabelWidth() As Integer
	Private ColumnWidth() As Integer
	Private Columns As Integer

	''' <summary>
	''' Union of editable value boxes, used only to show the hand cursor.
	''' </summary>
	Private TextBoxMouseSensibleRegion As New Region
	''' <summary>
	''' Union of the small expand/collapse squares of the roots, used for hover highlighting.
	''' </summary>
	Private RootMouseSensibleRegion As New Region

	''' <summary>
	''' Root whose collapse square is currently under the mouse; it is cleared when the mouse leaves
	''' every square.
	''' </summary>
	Private ActiveRootItem As ControlSettingPanelItem
	''' <summary>
	''' Value being edited; Nothing when no edit is in progress, which is what the Editing property
	''' reports.
	''' </summary>
	Private EditingItem As ControlSettingPanelItem

	''' <summary>
	''' Closes an open editor after 15 seconds unless the editor asks for a restart.
	''' </summary>
	Private TimeoutTimer As Timer
	Private CharHeight As Integer

#End Region

#Region " CONSTRUCTORS "

	Public Sub New()
		MyBase.New()

		Initialize()
	End Sub

	Public Sub New(ByVal board As Mainframe.Board)
		MyBase.New()

		_Board = board

		Initialize()
	End Sub

#End Region

#Region " PROPERTIES "

	Public Property Board As Mainframe.Board
		Get
			Return _Board
		End Get
		Set(value As Mainframe.Board)
			' Nothing is ignored and the current board is kept; any other board rebuilds the whole
			' menu, then recalculates, lays out and repaints.
			If value IsNot Nothing Then
				_Board = value
				CreateMenu()
				Calculate()
				DoLayout()
				Invalidate()
			End If
		End Set
	End Property

	''' <summary>
	''' Read only when CreateMenu runs, so a change shows only after the menu is rebuilt.
	''' </summary>
	Public Property DebugMode As Boolean
		Get
			Return _DebugMode
		End Get
		Set(value As Boolean)
			_DebugMode = value
		End Set
	End Property

	''' <summary>
	''' Copied into each value item's ReadOnly during CreateMenu, so it also applies only from the
	''' next rebuild.
	''' </summary>
	Public Property [ReadOnly] As Boolean
		Get
			Return _ReadOnly
		End Get
		Set(value As Boolean)
			_ReadOnly = value
		End Set
	End Property

	Public ReadOnly Property Editing As Boolean
		Get
			Return EditingItem IsNot Nothing
		End Get
	End Property

#End Region

#Region " METHODS "

	''' <summary>
	''' Paints every visible item from the positions set by DoLayout: roots as a coloured label bar
	''' with a triangle, values as a label plus a bordered value box.
	''' </summary>
	Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
		MyBase.OnPaint(e)

		e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

		Dim sf As New StringFormat
		sf.Alignment = StringAlignment.Center
		sf.LineAlignment = StringAlignment.Center

		Dim TextBrush As New SolidBrush(Color.Empty)
		Dim RootTextBrush As New SolidBrush(Color.MediumBlue)
		Dim TextBoxBrush As New SolidBrush(Color.Empty)
		Dim TextBoxTextBrush As New SolidBrush(Color.Empty)

		' Root labels use a bold copy of the control font.
		Dim boldFont As New Font(Me.Font, FontStyle.Bold)

		For Each item As ControlSettingPanelItem In Me.MenuItems
			If Not item.Hidden Then
				If item.IsRoot Then
					' The bar colour depends on nesting depth for levels 0 to 3; the same brush is
					' reused for every root.
					Select Case item.Hierarchy
						Case 0
							TextBrush.Color = Color.FromArgb(249, 193, 89)

						Case 1
							TextBrush.Color = Color.FromArgb(152, 182, 238)

						Case 2
							TextBrush.Color = Color.FromArgb(27, 201, 160)

						Case 3
							TextBrush.Color = Color.Plum
					End Select

					' The bar starts after a 16-pixel indent per level and stops short of the
					' drop-down button area. Example: level 1 with width 300 gives x offset 16 and
					' width 300 - 16 - 24 = 260.
					Dim r As New Rectangle(item.Location.X + item.Hierarchy * 16, item.Location.Y + 1, item.Width - item.Hierarchy * 16 - DropDownButtonWidth, Me.RowHeight - 2)

					e.Graphics.FillRectangle(TextBrush, r)
					e.Graphics.DrawString(item.Label, boldFont, RootTextBrush, r, sf)

					If Not item.IsRootCollapsed Then
						' If not collapsed, draw shape pointing up
						Dim triangle As New Drawing2D.GraphicsPath
						triangle.AddPolygon(New Point() {
							New Point(item.MouseSensibleRectangle.Right - 1, item.MouseSensibleRectangle.Bottom - 2),
							New Point(item.MouseSensibleRectangle.X + 1, item.MouseSensibleRectangle.Bottom - 2),
							New Point(item.MouseSensibleRectangle.X + item.MouseSensibleRectangle.Width / 2, item.MouseSensibleRectangle.Y + 2)
						})
						e.Graphics.FillPath(RootTextBrush, triangle)
					Else
						' If collapsed, draw shape pointing down
						Dim triangle As New Drawing2D.GraphicsPath
						triangle.AddPolygon(New Point() {
							New Point(item.MouseSensibleRectangle.X + 1, item.MouseSensibleRectangle.Y + 2),
							New Point(item.MouseSensibleRectangle.Right - 1, item.MouseSensibleRectangle.Y + 2),
							New Point(item.MouseSensibleRectangle.X + item.MouseSensibleRectangle.Width / 2, item.MouseSensibleRectangle.Bottom - 2)
						})
						e.Graphics.FillPath(RootTextBrush, triangle)
					End If

					' Hover outline around the collapse square, driven by OnMouseMove.
					If item.MouseOverSensibleArea Then
						e.Graphics.DrawRectangle(Pens.MediumBlue, item.MouseSensibleRectangle)
					End If
				Else
					Dim tb As SolidBrush = New SolidBrush(Me.ForeColor)
					e.Graphics.DrawString(item.Label, Me.Font, tb, item.Location.X + 2 + item.Hierarchy * 16, item.Location.Y + 4)

					' Box colouring priority: the item being edited wins, then alarmed, then
					' editable, and read-only last.
					If EditingItem IsNot Nothing AndAlso EditingItem Is item Then
						TextBoxBrush.Color = SystemColors.Highlight
						TextBoxTextBrush.Color = SystemColors.Window
					ElseIf item.Alarmed Then
						TextBoxBrush.Color = Color.Red
						TextBoxTextBrush.Color = Color.Yellow
					ElseIf Not item.[ReadOnly] Then
						TextBoxBrush.Color = SystemColors.Window
						TextBoxTextBrush.Color = Me.ForeColor
					Else
						TextBoxBrush.Color = SystemColors.Control
						TextBoxTextBrush.Color = Me.ForeColor
					End If

					e.Graphics.FillRectangle(TextBoxBrush, item.TextBoxRectangle)
					ControlPaint.DrawVisualStyleBorder(e.Graphics, item.TextBoxRectangle)
					e.Graphics.DrawString(item.Text, Me.Font, TextBoxTextBrush, item.TextBoxRectangle, sf)
				End If
			End If
		Next

		' Dispose all brushes
		TextBrush.Dispose()
		RootTextBrush.Dispose()
		TextBoxBrush.Dispose()
		TextBoxTextBrush.Dispose()
	End Sub

	''' <summary>
	''' Any resize closes an open editor and drops the edit, because the item positions it was
	''' placed against are about to change.
	''' </summary>
	Protected Overrides Sub OnResize(e As System.EventArgs)
		MyBase.OnResize(e)

		HideDropDown()
		CancelEditing()
	End Sub

	Protected Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)
		MyBase.OnSizeChanged(e)

		' A zero-size control is skipped; otherwise the layout may also re-expand collapsed roots
		' to use the new space.
		If Me.Height > 0 AndAlso Me.Width > 0 Then
			RefreshLayout(True)
		End If
	End Sub

	Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
		MyBase.OnMouseMove(e)

		' Only editable value boxes are in this region, so read-only values keep the default
		' cursor.
		If Me.TextBoxMouseSensibleRegion.IsVisible(e.Location) Then
			Me.Cursor = Cursors.Hand
		Else
			Me.Cursor = Cursors.Default
		End If

		If Me.RootMouseSensibleRegion.IsVisible(e.Location) Then
			Dim NewRootItem As ControlSettingPanelItem = GetItemFromMouseLocation()
			' Redraws only the old and the new hovered square, each inflated by one pixel so the
			' outline is cleared too.
			If NewRootItem IsNot Nothing AndAlso NewRootItem IsNot ActiveRootItem Then
				If Me.ActiveRootItem IsNot Nothing Then
					Me.ActiveRootItem.MouseOverSensibleArea = False
					Me.Invalidate(ActiveRootItem.GetInvalidationRectangle())
				End If

				Me.ActiveRootItem = NewRootItem
				Me.ActiveRootItem.MouseOverSensibleArea = True
				Me.Invalidate(ActiveRootItem.GetInvalidationRectangle())
			End If
		Else
			If Me.ActiveRootItem IsNot Nothing Then
				Me.ActiveRootItem.MouseOverSensibleArea = False
				Me.Invalidate(ActiveRootItem.GetInvalidationRectangle())
				Me.ActiveRootItem = Nothing
			End If
		End If
	End Sub

	Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
		MyBase.OnMouseDown(e)

		' Hit-tests against each item's MouseSensibleRectangle: the collapse square for roots and
		' the value box for editable values.
		Dim item As ControlSettingPanelItem = GetItemFromMouseLocation()

		If item Is Nothing Then
			' A click on empty space ends the edit; AutoDropDown then hides an open editor, and
			' with no edited item ShowDropDown does nothing.
			CancelEditing()
			AutoDropDown()
			Return
		End If

		If item.IsRoot Then
			item.IsRootCollapsed = Not item.IsRootCollapsed

			' An expansion is tried first and undone if it pushes LeftBlankSpacing under the
			' minimum, so a click never produces a layout that does not fit.
			If Not item.IsRootCollapsed Then ' Check for space before expanding
				Calculate()

				If LeftBlankSpacing < MIN_LEFT_BLANK_SPACING Then
					item.IsRootCollapsed = Not item.IsRootCollapsed
					Return
				End If
			End If

			' False keeps RefreshLayout from re-expanding other roots right after the user chose a
			' state.
			RefreshLayout(False)
		Else ' Click on a value
			' Values whose path no longer resolves on the board are not editable.
			Dim var As Mainframe.Board.MenuVariable = _Board.Variables(item.VarPath)

			If var IsNot Nothing Then
				Me.Cursor = Cursors.Default

				Me.EditingItem = item
				Me.Invalidate(EditingItem.TextBoxRectangle)

				' A second click on the value being edited closes the editor, because AutoDropDown
				' toggles it.
				AutoDropDown()
			End If
		End If
	End Sub

	''' <summary>
	''' Builds the items in two passes over the board variables: the first measures the widest
	''' indented label and the second creates the items.
	''' </summary>
	Public Sub CreateMenu()
		MenuItems.Clear()

		Dim HierarchyList As New List(Of String)

		Dim maxLabelWidth As Single
		Dim g As Graphics = Me.CreateGraphics()

		For Each var As Mainframe.Board.MenuVariable In _Board.Variables
			' Variables whose path contains "Passwords" are never listed, and hidden variables
			' only appear in DebugMode, tagged " (H)".
			If var IsNot Nothing AndAlso Not var.Path.Contains("Passwords") Then ' Check that item is not hidden before adding
				If Not var.IsHidden OrElse Me.DebugMode Then
					Dim labelText As String = var.Name
					If var.IsHidden Then
						labelText &= " (H)" ' Shows in title which variables are hidden (GUI only)
					End If
					'● Measure the width of the label plus the indent of its hierarchy level
					Dim CalculatedWidth As Single = g.MeasureString(labelText, Me.Font, 200).Width
					' Adds 16 pixels per path separator. Example: "A\B\Gain" has two separators,
					' so 32 pixels are added to the measured label.
					CalculatedWidth += 16 * (var.Path.Split(New Char() {"\"}).Length - 1)
					If CalculatedWidth > maxLabelWidth Then
						maxLabelWidth = CalculatedWidth
					End If
				End If
			End If
		Next

		TextBoxWidth = g.MeasureString(StrDup(16, "0"), Me.Font).Width

		g.Dispose()

		' Font height plus 4 pixels above and 4 below.
		RowHeight = Me.Font.Height + 4 + 4

		Dim parentItem As ControlSettingPanelItem

		' If enumerating the board variables throws InvalidOperationException, the partial item
		' list and the name list are cleared and the whole pass starts again, until one pass
		' completes.
		Do
			Try
				For Each var As Mainframe.Board.MenuVariable In _Board.Variables
					If var IsNot Nothing AndAlso Not var.Path.Contains("Passwords") Then 'Check if item is not hidden before adding
						If Not var.IsHidden OrElse Me.DebugMode Then
							Dim label As String = var.Name
							If var.IsHidden Then
								label &= " (H)"
							End If
							Dim components() As String = var.Path.Split(New Char() {"\"})
							Dim ParentLevel As String
							' Each path component becomes a root the first time its text is seen.
							' Roots are keyed by component text alone, so the same name under two
							' different parents yields a single root.
							For i As Byte = 0 To (components.Length - 1)
								If Not HierarchyList.Contains(components(i)) Then
									Dim item As ControlSettingPanelItem

									If i = 0 Then
										' Create root for submenu
										item = New ControlSettingPanelItem(maxLabelWidth, components(i), i, Nothing, True)

										' Add root to menu
										MenuItems.Add(item)
									Else
										'● Create branch for submenu
										ParentLevel = components(i - 1)

										' Search for the root item of the parent level, which becomes the parent of the new branch
										For Each branch As ControlSettingPanelItem In MenuItems
											' The parent is the first root whose label equals the
											' preceding component.
											If branch.IsRoot AndAlso branch.Label = ParentLevel Then
												parentItem = branch
												Exit For ' End after found
											End If
										Next

										item = New ControlSettingPanelItem(maxLabelWidth, components(i), i, parentItem, True)

										'● Add branch to the children of its parent
										parentItem.Children.Add(item)

										' Add branch to menu
										MenuItems.Add(item)
									End If

									HierarchyList.Add(components(i))
								End If
							Next

							' A value attaches to the root named by its last path component, at a
							' depth equal to the number of components minus one.
							ParentLevel = components(components.Length - 1)

							' Search for the root item of the last path level and make it parent of current item
							For Each branch As ControlSettingPanelItem In MenuItems
								If branch.IsRoot AndAlso branch.Label = ParentLevel Then
									parentItem = branch
									Exit For ' End after found
								End If
							Next

							Dim val As New ControlSettingPanelItem(maxLabelWidth, label, components.Length - 1, parentItem, False)
							val.VarName = var.Name
							val.ReadOnly = _ReadOnly OrElse var.IsReadOnly
							' Fills Text and Alarmed from the board's current value, so items are
							' ready to paint as soon as they are created.
							SetAdjustedCurrentValue(val)

							'● Add item to the children of its parent
							parentItem.Children.Add(val)

							' Add item to menu
							MenuItems.Add(val)
						End If
					End If
				Next
			Catch ex As InvalidOperationException
				MenuItems.Clear()
				HierarchyList.Clear()
				Continue Do
			End Try

			Exit Do
		Loop

		Me.created = True

		' Layout is deferred while the control has no width; OnSizeChanged runs it later.
		If Me.Size.Width > 0 Then
			Calculate()
			DoLayout()
		End If
	End Sub

	''' <summary>
	''' Recalculates columns and adjusts root collapse states so the columns fit, then lays out and
	''' repaints.
	''' </summary>
	Public Sub RefreshLayout(ByVal EnableExpanding As Boolean)
		Calculate()

		' Too narrow: nested roots are collapsed first, starting from the last child of the last
		' root, with a re-check after each step. Then, while it still does not fit, top-level roots
		' are collapsed from the last one.
		If LeftBlankSpacing < MIN_LEFT_BLANK_SPACING Then
			Dim roots As List(Of ControlSettingPanelItem) = GetRoots()

			For i As Integer = roots.Count - 1 To 0 Step -1
				For j As Integer = roots(i).Children.Count - 1 To 0 Step -1
					If roots(i).Children(j).IsRoot Then
						roots(i).Children(j).IsRootCollapsed = True
					End If

					Calculate()
					If LeftBlankSpacing >= MIN_LEFT_BLANK_SPACING Then Exit For
				Next
				If LeftBlankSpacing >= MIN_LEFT_BLANK_SPACING Then Exit For
			Next

			For i As Integer = roots.Count - 1 To 0 Step -1
				If LeftBlankSpacing >= MIN_LEFT_BLANK_SPACING Then Exit For
				roots(i).IsRootCollapsed = True

				Calculate()
				If LeftBlankSpacing >= MIN_LEFT_BLANK_SPACING Then Exit For
			Next
		ElseIf EnableExpanding AndAlso ColumnWidth IsNot Nothing AndAlso ColumnWidth.Length <> 0 AndAlso LeftBlankSpacing > ColumnWidth(ColumnWidth.Length - 1) Then
			Dim roots As List(Of ControlSettingPanelItem) = GetRoots()
			If roots.Count <> 0 Then
				' Collapsed top-level roots are reopened in order, and the first one that no
				' longer fits is closed again and ends the attempt.
				For i As Integer = 0 To roots.Count - 1
					If roots(i).IsRootCollapsed Then
						roots(i).IsRootCollapsed = False
						Calculate()

						If LeftBlankSpacing < MIN_LEFT_BLANK_SPACING Then
							roots(i).IsRootCollapsed = True
							Exit For
						End If
					End If
				Next

				' Recomputes after the loop so the arrays match the final collapse states.
				Calculate()
			End If
		End If

		DoLayout()
		Me.Invalidate()
	End Sub

	''' <summary>
	''' Re-reads the current values of all value items from the board without rebuilding or
	''' re-laying out the tree.
	''' </summary>
	Public Sub RefreshItems()
		For Each item As ControlSettingPanelItem In Me.MenuItems
			If Not item.IsRoot Then
				SetAdjustedCurrentValue(item)
			End If
		Next

		Me.Invalidate()
	End Sub

	Public Sub CancelEditing()
		If EditingItem IsNot Nothing Then
			' The rectangle is saved first, because the item reference is cleared before the
			' repaint request.
			Dim rect As Rectangle = EditingItem.TextBoxRectangle

			EditingItem = Nothing
			Me.Invalidate(rect)
		End If
	End Sub

	''' <summary>
	''' Shared by both constructors. The editor is created hidden and receives the character height
	''' it uses for its own sizing.
	''' </summary>
	Private Sub Initialize()
		' Initialize
		Me.DoubleBuffered = True
		Me.BackColor = SystemColors.Control

		' Create controls
		TimeoutTimer = New Timer
		TimeoutTimer.Interval = 15000
		AddHandler TimeoutTimer.Tick, AddressOf TimeoutTimer_Tick

		'● Calculate text height
		Using g As Graphics = Me.CreateGraphics
			CharHeight = g.MeasureString("0", Me.Font).Height
		End Using

		EditCtrl = New EditControl(CharHeight)
		AddHandler EditCtrl.SetClick, AddressOf EditCtrl_SetClick
		AddHandler EditCtrl.CancelClick, AddressOf EditCtrl_CancelClick
		AddHandler EditCtrl.RestartTimeout, AddressOf EditCtrl_RestartTimeout
		Me.Controls.Add(EditCtrl)
		EditCtrl.Visible = False
	End Sub

	''' <summary>
	''' Works out how visible items flow into columns and the resulting centred margin, without
	''' moving any item.
	''' </summary>
	Private Sub Calculate()
		If MenuItems.Count = 0 OrElse Height <= 0 OrElse Width <= 0 Then Return

		' Example: Height 200 and RowHeight 21 give Int(192 / 21) = 9 rows; even a very short
		' control gets 1 row.
		RowsPerColumn = Math.Max(1, Int((Height - VerBlankBorder * 2) / RowHeight))
		Dim visibleCount As Integer = 0

		For Each item As ControlSettingPanelItem In MenuItems
			If Not item.Hidden Then visibleCount += 1
		Next

		' Example: 20 visible items over 9 rows give Ceiling(2.22) = 3 columns.
		Columns = Math.Ceiling(visibleCount / RowsPerColumn)

		Array.Resize(ColumnHierarchy, Columns)
		Array.Resize(ColumnLabelWidth, Columns)
		Array.Resize(ColumnWidth, Columns)

		Dim g As Graphics = CreateGraphics()

		' Tracks the smallest indent level in the current column, starting from the cap of 2, so a
		' column never shifts left by more than two indents.
		Dim hierarchy As Integer = 2
		Dim labelwidth As Integer
		Dim row As Byte
		Dim column As Byte
		Dim hasitem As Boolean = False

		For Each item As ControlSettingPanelItem In MenuItems
			If Not item.Hidden Then
				If item.Hierarchy < hierarchy Then
					hierarchy = item.Hierarchy
				End If

				Dim itemLabelWidth As Integer = g.MeasureString(item.Label, Me.Font, 200).Width
				itemLabelWidth += 16 * item.Hierarchy

				If Not item.IsRoot Then
					hasitem = True
				End If

				If itemLabelWidth > labelwidth Then
					' Save width if wider
					labelwidth = itemLabelWidth
				End If

				' Filling the last row closes the column: its indent level and widest label are
				' stored and the counters reset.
				If row < RowsPerColumn - 1 Then
					row += 1
				Else
					If Not hasitem Then
						itemLabelWidth += 30
					End If

					' Save hierarchy and label width of this column and start the next column
					ColumnHierarchy(column) = hierarchy
					hierarchy = 2

					ColumnLabelWidth(column) = labelwidth
					labelwidth = 0
					hasitem = False

					row = 0
					column += 1
				End If
			End If
		Next

		' Stores the trailing column that did not fill every row.
		If column < Columns Then
			ColumnHierarchy(column) = hierarchy
			ColumnLabelWidth(column) = labelwidth
		End If

		g.Dispose()

		Dim totalwidth As Integer

		For i As Integer = 0 To ColumnLabelWidth.Length - 1
			' Calculate column width and total width of all columns for this number of columns
			ColumnWidth(i) = 2 + ColumnLabelWidth(i) + 2 + TextBoxWidth + DropDownButtonWidth
			totalwidth += ColumnWidth(i)
		Next

		' Find left blank spacing width for this number of columns so we can use it to determine if the present number of columns is acceptable
		LeftBlankSpacing = (Me.Width - totalwidth) / 2
	End Sub

	''' <summary>
	''' Places visible items column by column using the arrays from Calculate, and rebuilds both hit
	''' regions from scratch.
	''' </summary>
	Private Sub DoLayout()
		If MenuItems.Count = 0 OrElse Height <= 0 Then Return

		RootMouseSensibleRegion.MakeEmpty()
		TextBoxMouseSensibleRegion.MakeEmpty()

		Dim columnOffset As Integer = 0
		Dim rowOffset As Integer = 0
		Dim row As Integer = 0
		Dim column As Integer = 0

		Dim x_adjustment As Integer
		Dim x_itemplacement As Integer = 0

		For Each item As ControlSettingPanelItem In MenuItems
			If Not item.Hidden Then
				' Position item
				item.Location = New Point(LeftBlankSpacing + columnOffset * column + x_itemplacement - x_adjustment, VerBlankBorder + (rowOffset + RowHeight) * row)
				item.LabelWidth = ColumnLabelWidth(column)

				item.Width = 2 + ColumnLabelWidth(column) + 2 + TextBoxWidth + DropDownButtonWidth

				If row < RowsPerColumn - 1 Then
					' Incrementally move down the rows
					row += 1
				Else
					ColumnWidth(column) = item.Width

					row = 0

					' Incrementally move to the next column
					column += 1

					' Last row processed so prepare for the first row of the next column
					If column < Columns Then
						' Each new column shifts left by 16 pixels per indent level of its
						' shallowest item.
						x_adjustment += ColumnHierarchy(column) * 16
					End If

					x_itemplacement += ColumnWidth(column - 1)
				End If

				If item.IsRoot Then
					'● Add dropdown button sensible region for root items
					item.MouseSensibleRectangle = New Rectangle(item.Location.X + item.Width - DropDownButtonWidth - 3 - 10, CInt(Math.Floor(item.Location.Y + (Me.RowHeight - 10) / 2)), 10, 10)
					Me.RootMouseSensibleRegion.Union(item.MouseSensibleRectangle)
				Else
					'● Add textbox sensible region for item value
					item.TextBoxRectangle = New Rectangle(item.Location.X + 2 + item.LabelWidth + 2, item.Location.Y + 2, TextBoxWidth, RowHeight - 4)
					' Read-only values get no new hit rectangle here, so they stay out of the
					' hand-cursor region.
					If Not item.[ReadOnly] Then
						item.MouseSensibleRectangle = item.TextBoxRectangle
						TextBoxMouseSensibleRegion.Union(item.MouseSensibleRectangle)
					End If
				End If
			End If
		Next
	End Sub

	Private Function GetRoots() As List(Of ControlSettingPanelItem)
		Dim roots As New List(Of ControlSettingPanelItem)

		For Each item As ControlSettingPanelItem In Me.MenuItems
			' Only top-level roots; nested roots are reached through Children.
			If item.IsRoot AndAlso item.Hierarchy = 0 Then
				roots.Add(item)
			End If
		Next

		Return roots
	End Function

	Private Function GetItemFromMouseLocation() As ControlSettingPanelItem
		For Each item As ControlSettingPanelItem In MenuItems
			' Uses the current screen mouse position rather than event coordinates, and returns
			' the first visible item in list order whose rectangle contains it.
			If Not item.Hidden AndAlso item.MouseSensibleRectangle.Contains(Me.PointToClient(MousePosition)) Then
				Return item
			End If
		Next

		Return Nothing
	End Function

	''' <summary>
	''' Produces the display text for a value item and sets its alarm flag.
	''' </summary>
	Private Sub SetAdjustedCurrentValue(ByVal Item As ControlSettingPanelItem)
		Dim var As Mainframe.Board.MenuVariable = _Board.Variables(Item.VarPath)

		If var IsNot Nothing Then
			Dim value As String = var.CurrentValue.Trim
			' A leading or trailing "!" in the board value marks an alarm; the marks are stripped
			' before display.
			Item.Alarmed = value.StartsWith("!") OrElse value.EndsWith("!")
			value = value.Trim("!"c).Trim

			Dim ValidValue As Boolean = False
			Dim ContinuousValue As Decimal

			' Check if within alarm bounds
			If var.Path.Trim <> "Revision" AndAlso var.Type <> Mainframe.TextFile.TextFileVariable.TextFileVariableType.TYPE_IP_ADDRESS AndAlso var.Type <> Mainframe.TextFile.TextFileVariable.TextFileVariableType.TYPE_TEXT AndAlso Common.IsNumeric(value) Then
				Try
					ContinuousValue = Decimal.Parse(value, System.Globalization.NumberStyles.Float, New System.Globalization.CultureInfo("En-US"))
					ValidValue = True
				Catch ex As Exception
				End Try

				If var.Type = Mainframe.TextFile.TextFileVariable.TextFileVariableType.TYPE_CONTINUOUS Then
					' An out-of-range continuous value is also alarmed. Example: "!12.5!" with
					' bounds 0–10, one decimal place and unit "V" is alarmed and shown as "12.5
					' V".
					If ContinuousValue < var.ContinuousProperties.BottomValue OrElse ContinuousValue > var.ContinuousProperties.UpperValue Then
						Item.Alarmed = True
					End If
					' Format value to enforce decimal places
					value = Format(ContinuousValue, "0." & StrDup(var.ContinuousProperties.DecimalPlaces, "0"))
				End If
			End If

			' Add unit
			If var.Unit.Length > 0 Then
				' A unit is appended only when the value parsed, and never for the units "U" or
				' "Nr".
				If ValidValue Then
					If var.Unit <> "U" AndAlso var.Unit <> "Nr" Then
						value = value & " " & var.Unit
					End If
				End If
			End If

			Item.Text = value
		End If
	End Sub

	''' <summary>
	''' Prepares the editor for the edited variable's type, sizes it, places it under the value box
	''' and starts the idle timeout.
	''' </summary>
	Private Sub ShowDropDown()
		If EditingItem IsNot Nothing Then
			RaiseEvent BeforeEdit()

			Dim var As Mainframe.Board.MenuVariable = _Board.Variables(Me.EditingItem.VarPath)

			Dim dropDownWidth, dropDownHeight As Integer

			If var IsNot Nothing Then
				' Initialize dropdown size
				Select Case var.Type
					Case Mainframe.TextFile.TextFileVariable.TextFileVariableType.TYPE_CONTINUOUS
						EditCtrl.NumericUpDown1.Minimum = var.ContinuousProperties.BottomValue
						EditCtrl.NumericUpDown1.Maximum = var.ContinuousProperties.UpperValue
						EditCtrl.NumericUpDown1.Increment = var.ContinuousProperties.StepValue
						EditCtrl.NumericUpDown1.DecimalPlaces = var.ContinuousProperties.DecimalPlaces

						' The displayed text carries the unit, so the unit is removed before
						' parsing. A failed parse leaves 0, which is then clamped into the allowed
						' range.
						Dim valueText As String = EditingItem.Text
						'@ Remove unit from value to avoid error
						If var.Unit.Length <> 0 Then valueText = valueText.Replace(var.Unit, "").Trim

						Dim TextAsDecimal As Decimal
						Decimal.TryParse(valueText, TextAsDecimal)

						If TextAsDecimal < EditCtrl.NumericUpDown1.Minimum Then
							TextAsDecimal = EditCtrl.NumericUpDown1.Minimum
						End If

						If TextAsDecimal > EditCtrl.NumericUpDown1.Maximum Then
							TextAsDecimal = EditCtrl.NumericUpDown1.Maximum
						End If

						EditCtrl.NumericUpDown1.Value = TextAsDecimal

						EditCtrl.NumericUpDown1.Visible = True
						EditCtrl.ListBox1.Visible = False
						EditCtrl.TextBox1.Visible = False

						dropDownWidth = TextBoxWidth - 1
						dropDownHeight = EditCtrl.NumericUpDown1.Top + EditCtrl.NumericUpDown1.Height + 2 + CharHeight + 6

						TimeoutTimer.Start()

					Case Mainframe.TextFile.TextFileVariable.TextFileVariableType.TYPE_DISCRETE
						EditCtrl.ListBox1.Items.Clear()
						EditCtrl.ListBox1.Items.AddRange(var.DiscreteProperties.ValuesList)

						EditCtrl.ListBox1.SelectedItem = EditingItem.Text
						EditCtrl.ListBox1.Visible = True
						EditCtrl.NumericUpDown1.Visible = False
						EditCtrl.TextBox1.Visible = False

						' Nine or more choices add room for a vertical scrollbar, since the list
						' shows at most eight rows.
						dropDownWidth = If(var.DiscreteProperties.ValuesList.Length < 9, TextBoxWidth - 1, TextBoxWidth - 1 + SystemInformation.VerticalScrollBarWidth)
						dropDownHeight = EditCtrl.ListBox1.Top + Math.Min(EditCtrl.ListBox1.ItemHeight * 8, EditCtrl.ListBox1.ItemHeight * EditCtrl.ListBox1.Items.Count) + SystemInformation.Border3DSize.Height * 2 + CharHeight + 6

						TimeoutTimer.Start()

					Case Mainframe.TextFile.TextFileVariable.TextFileVariableType.TYPE_IP_ADDRESS
						' The three network variables are edited together in a modal dialog
						' instead of the drop-down.
						If var.Name = "IP address" OrElse var.Name = "IP netmask" OrElse var.Name = "GW address" Then
							Dim ipVariable As Mainframe.Board.MenuVariable = _Board.Variables("IP address")
							Dim netmaskVariable As Mainframe.Board.MenuVariable = _Board.Variables("IP netmask")
							Dim gatewayVariable As Mainframe.Board.MenuVariable = _Board.Variables("GW address")

							If ipVariable IsNot Nothing AndAlso netmaskVariable IsNot Nothing AndAlso gatewayVariable IsNot Nothing Then
								Dim originalIp As String = ipVariable.CurrentValue.Trim
								Dim originalMask As String = netmaskVariable.CurrentValue.Trim
								Dim originalGw As String = gatewayVariable.CurrentValue.Trim

								dlgEditNetwork.txtIpAddress.Text = _Board.Variables("IP address").CurrentValue.Trim
								dlgEditNetwork.txtNetmask.Text = _Board.Variables("IP netmask").CurrentValue.Trim
								dlgEditNetwork.txtGw.Text = _Board.Variables("GW address").CurrentValue.Trim

								If dlgEditNetwork.ShowDialog() = DialogResult.Cancel Then
									RaiseEvent EndEdit()
									CancelEditing()
									Exit Sub
								End If

								Dim newIp As String = dlgEditNetwork.txtIpAddress.Text
								Dim newMask As String = dlgEditNetwork.txtNetmask.Text
								Dim newGw As String = dlgEditNetwork.txtGw.Text

								Dim counter As Int32 = 0

								If newIp <> originalIp Then counter += 1
								If newMask <> originalMask Then counter += 1
								If newGw <> originalGw Then counter += 1

								' A single changed field is reported as a normal ValueChanged. Two
								' or three changed fields are reported together through
								' NetworkChanged. With no change only EndEdit is raised.
								If counter = 1 Then
									If newIp <> originalIp Then
										RaiseEvent ValueChanged(_Board.Variables("IP address"), newIp)
									End If

									If newMask <> originalMask Then
										RaiseEvent ValueChanged(_Board.Variables("IP netmask"), newMask)
									End If

									If newGw <> originalGw Then
										RaiseEvent ValueChanged(_Board.Variables("GW address"), newGw)
									End If
								ElseIf counter > 1 Then
									RaiseEvent NetworkChanged(newIp, newMask, newGw)
								End If

								RaiseEvent EndEdit()
								CancelEditing()
								Exit Sub
							End If
						End If
						' Other IP-type variables fall through to plain text editing.
						EditCtrl.TextBox1.Text = EditingItem.Text
						EditCtrl.NumericUpDown1.Visible = False
						EditCtrl.ListBox1.Visible = False
						EditCtrl.TextBox1.Visible = True

						dropDownWidth = TextBoxWidth - 1
						dropDownHeight = EditCtrl.TextBox1.Top + EditCtrl.TextBox1.Height + 2 + CharHeight + 6 ' TextBoxHeight

						TimeoutTimer.Start()


					Case Mainframe.TextFile.TextFileVariable.TextFileVariableType.TYPE_TEXT
						EditCtrl.TextBox1.Text = EditingItem.Text
						EditCtrl.NumericUpDown1.Visible = False
						EditCtrl.ListBox1.Visible = False
						EditCtrl.TextBox1.Visible = True

						dropDownWidth = TextBoxWidth - 1
						dropDownHeight = EditCtrl.TextBox1.Top + EditCtrl.TextBox1.Height + 2 + CharHeight + 6 ' TextBoxHeight

						TimeoutTimer.Start()

				End Select

				EditCtrl.Width = dropDownWidth
				EditCtrl.Height = dropDownHeight

				' Always recomputed, so an emptied list after a non-discrete edit collapses to its
				' border height.
				EditCtrl.ListBox1.Height = Math.Min(EditCtrl.ListBox1.ItemHeight * 8, EditCtrl.ListBox1.ItemHeight * EditCtrl.ListBox1.Items.Count) + SystemInformation.Border3DSize.Height * 2

				EditCtrl.Location = New Point(EditingItem.MouseSensibleRectangle.X, EditingItem.MouseSensibleRectangle.Bottom)
				' The editor opens above the value box when opening below would pass the control's
				' bottom edge.
				If EditCtrl.Bottom > Me.Height Then
					EditCtrl.Location = New Point(EditingItem.MouseSensibleRectangle.X, EditingItem.MouseSensibleRectangle.Top - EditCtrl.Height)
				End If
				EditCtrl.Visible = True
				PopupDroppedDown = True

				If PopupAutoFocusTimer Is Nothing Then
					PopupAutoFocusTimer = New Timer
					PopupAutoFocusTimer.Interval = 10
					AddHandler PopupAutoFocusTimer.Tick, AddressOf AutoFocusTimer_Tick
				End If

				' Focus is given on a later tick of the 10 ms timer rather than right away.
				PopupAutoFocusTimer.Enabled = True
			End If
		End If
	End Sub

	''' <summary>
	''' Does nothing unless a popup is open. It hides the editor, stops both timers and raises
	''' EndEdit, but leaves EditingItem for CancelEditing to clear.
	''' </summary>
	Private Sub HideDropDown()
		If PopupDroppedDown Then
			EditCtrl.Visible = False

			Me.PopupDroppedDown = False

			If PopupAutoFocusTimer IsNot Nothing AndAlso PopupAutoFocusTimer.Enabled Then
				PopupAutoFocusTimer.Enabled = False
			End If

			TimeoutTimer.Stop()

			RaiseEvent EndEdit()
		End If
	End Sub

	''' <summary>
	''' Toggles the editor on the visible state of EditCtrl.
	''' </summary>
	Private Sub AutoDropDown()
		If EditCtrl.Visible Then
			HideDropDown()
		Else
			ShowDropDown()
		End If
	End Sub

	''' <summary>
	''' Applies the editor's Set action by reporting the new value; the board itself is not changed
	''' here.
	''' </summary>
	Private Sub EditCtrl_SetClick(ByVal newValue As Object)
		' Saves data to menu

		If EditingItem IsNot Nothing Then
			TimeoutTimer.Stop()
			Dim var As Mainframe.Board.MenuVariable = _Board.Variables(EditingItem.VarPath)

			' Bandwidth warnings are skipped when Common.Internal is set. Otherwise they depend on
			' substrings of the board name together with patterns in the variable name.
			If Not Common.Internal Then ' No warning messages for internal use
				Dim WarnBancwidth As Boolean = False

				' Bandwidth warning messages
				If _Board.BoardName.Contains("UNM/3") Then
					If var.Name = "WAN Bit Rate" Or var.Name = "GbE to" Or (var.Name.StartsWith("ASI ") And (var.Name.EndsWith(" to") Or var.Name.EndsWith(" BW"))) Or (var.Name.StartsWith("INT ") And (var.Name.EndsWith(" to") Or var.Name.EndsWith(" BW"))) Then
						WarnBancwidth = True
					End If
				End If
				If _Board.BoardName.Contains("SFP") Then
					If var.Name.StartsWith("MPA In") Or (var.Name.StartsWith("Rx") And var.Name.EndsWith(" Bw Lim")) Or (var.Name.StartsWith("Int ") And var.Name.EndsWith(" Bw Lim")) Or (var.Name.StartsWith("In ") And var.Name.EndsWith(" VC")) Then
						WarnBancwidth = True
					End If
				End If
				If _Board.BoardName.Contains("MPX/8") Then
					If var.Name.StartsWith("Enable In ") Then
						WarnBancwidth = True
					End If
				End If

				If WarnBancwidth Then
					' Choosing Cancel returns before ValueChanged is raised, with the editor still
					' shown.
					If MsgBox("Multiplexed signal rate could will be increased." & vbCrLf & "Be sure you have enough output rate before proceed.", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation) = MsgBoxResult.Cancel Then Exit Sub
				End If
			End If

			If var IsNot Nothing Then
				RaiseEvent ValueChanged(var, newValue)
			End If

			Me.HideDropDown()
			CancelEditing()
		End If
	End Sub

	Private Sub EditCtrl_CancelClick()
		' User has cancelled edit
		HideDropDown()
		CancelEditing()

		Me.Focus()
	End Sub

	''' <summary>
	''' Restarting the timer gives the user another full 15 seconds.
	''' </summary>
	Private Sub EditCtrl_RestartTimeout()
		TimeoutTimer.Stop()
		TimeoutTimer.Start()
	End Sub

	''' <summary>
	''' Drops the edit only for clicks elsewhere in the app, a focus change or a keyboard close.
	''' </summary>
	Private Sub DropDown_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs)
		' Hides dropdown
		If e.CloseReason = ToolStripDropDownCloseReason.AppClicked OrElse e.CloseReason = ToolStripDropDownCloseReason.AppFocusChange OrElse e.CloseReason = ToolStripDropDownCloseReason.Keyboard Then
			Me.CancelEditing()
		End If
	End Sub

	''' <summary>
	''' Stops polling once the editor is visible and not yet focused, then focuses it.
	''' </summary>
	Private Sub AutoFocusTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
		If EditCtrl.Visible AndAlso Not EditCtrl.Focused Then
			Me.PopupAutoFocusTimer.Enabled = False
			EditCtrl.Focus()
		End If
	End Sub

	''' <summary>
	''' Closes the editor and drops the edit when the user leaves it idle for the timeout interval.
	''' </summary>
	Private Sub TimeoutTimer_Tick(sender As Object, e As System.EventArgs)
		HideDropDown()
		CancelEditing()
		TimeoutTimer.Stop()
	End Sub

#End Region

#Region " EVENTS "

	''' <summary>
	''' BeforeEdit is raised when the editor opens. EndEdit is raised when the popup hides or the
	''' network dialog closes.
	''' </summary>
	Public Event BeforeEdit()
	Public Event EndEdit()
	Public Event ValueChanged(ByVal var As Mainframe.Board.MenuVariable, ByVal value As Object)
	Public Event NetworkChanged(ByVal newIp As String, ByVal newMask As String, ByVal newGw As String)

	Public Event DropDownShown()

#End Region

#Region " SUBCLASSES "

	''' <summary>
	''' One row of the panel: either a root that groups children or a value bound to a board
	''' variable.
	''' </summary>
	Public Class ControlSettingPanelItem

		''' <summary>
		''' Nothing for top-level roots. It is used by VarPath to rebuild the board path.
		''' </summary>
		Public ParentItem As ControlSettingPanelItem
		Public VarName As String

		Public Hierarchy As Integer
		Public Label As String

		''' <summary>
		''' Starts as the global maximum label width; DoLayout overwrites it with the width of the
		''' item's column.
		''' </summary>
		Public LabelWidth As Integer
		Public Text As String

		Public Location As Point
		Public Width As Integer
		Public [ReadOnly] As Boolean

		Private _IsRoot As Boolean
		Private _Children As List(Of ControlSettingPanelItem)
		Private _IsRootCollapsed As Boolean

		Private _Hidden As Boolean

		Public Alarmed As Boolean = False

		Public TextBoxRectangle As Rectangle
		Public MouseSensibleRectangle As Rectangle
		Public MouseOverSensibleArea As Boolean = False

		Public Sub New(ByVal labelWidth As Integer, ByVal label As String, ByVal hierarchy As Integer, ByVal parentItem As ControlSettingPanelItem, ByVal isRoot As Boolean)
			Me.LabelWidth = labelWidth
			Me.Label = label
			Me.Hierarchy = hierarchy
			Me.ParentItem = parentItem
			Me._IsRoot = isRoot
			Me._Children = New List(Of ControlSettingPanelItem)
		End Sub

		Public ReadOnly Property IsRoot As Boolean
			Get
				Return _IsRoot
			End Get
		End Property

		''' <summary>
		''' Example: VarName "Gain" under root "Audio", which sits under root "Inputs", yields
		''' "Inputs\Audio\Gain". Roots have no VarName, so their path starts from Nothing.
		''' </summary>
		Public ReadOnly Property VarPath As String
			Get
				Dim path As String = Me.VarName
				Dim node As ControlSettingPanelItem = Me

				Do Until node.ParentItem Is Nothing
					node = node.ParentItem
					path = path.Insert(0, node.Label & "\")
				Loop

				Return path
			End Get
		End Property

		Public ReadOnly Property Children As List(Of ControlSettingPanelItem)
			Get
				Return Me._Children
			End Get
		End Property

		''' <summary>
		''' Hiding or showing cascades down the tree, except that a collapsed root keeps its
		''' children hidden when it is shown.
		''' </summary>
		Public Property Hidden As Boolean
			Get
				Return _Hidden
			End Get
			Set(ByVal value As Boolean)
				_Hidden = value

				If _IsRoot AndAlso _IsRootCollapsed Then
					Exit Property
				End If

				For Each node As ControlSettingPanelItem In _Children
					node.Hidden = value
				Next
			End Set
		End Property

		''' <summary>
		''' Setting this hides or shows the direct children, and through their Hidden setters their
		''' descendants, except below nested collapsed roots.
		''' </summary>
		Public Property IsRootCollapsed As Boolean
			Get
				Return _IsRootCollapsed
			End Get
			Set(ByVal value As Boolean)
				_IsRootCollapsed = value

				For Each node As ControlSettingPanelItem In _Children
					node.Hidden = value
				Next
			End Set
		End Property

		''' <summary>
		''' Adds one pixel on every side so a repaint also covers the hover outline drawn on the
		''' rectangle's edge.
		''' </summary>
		Protected Friend Function GetInvalidationRectangle() As Rectangle
			Dim Rect As Rectangle = Me.MouseSensibleRectangle
			Rect.Inflate(1, 1)
			Return Rect
		End Function
	End Class

#End Region

End Class
