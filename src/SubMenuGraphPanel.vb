' A floating settings box wraps a SubMenuPanel. One of three constructors stores either root names
' or a variable array, along with the height left for the menu. Show builds the menu from
' whichever was stored, then sizes the box, places it and adds it to the parent. Edits in the
' inner panel enable Apply, and clicking it raises ApplyClick so the owner can apply the values
' and report success through a ByRef flag. Apply's enabled state and the Applying flag together
' decide whether RefreshItems may overwrite the shown values.
Imports MyClasses.Mainframe

Public Class SubMenuGraphPanel


  ''' <summary>
  ''' RootNames starts as an empty array, and Show takes length zero as the cue to build from Vars.
  ''' MaxHeigth holds the height left for the menu after the frame is subtracted. bMouseDown and
  ''' MouseLoc carry the drag state between mouse events.
  ''' </summary>
  Private RootNames(-1) As String, Vars() As Board.MenuVariable, MaxHeigth As Integer, _
    Excluded As List(Of String), _
    bMouseDown As Boolean, MouseLoc As Point, Applying As Boolean
  Private WithEvents pnlSetting As SubMenuPanel

#Region "Initialization"

  Public Sub New(ByVal parentSlotPanel As SlotPanel, ByVal Title As String, ByVal RootName As String, ByVal MaxHeigth As Integer, _
   Optional ByVal Excluded As List(Of String) = Nothing)

    ' This call is required by the designer.
    InitializeComponent()

    pnlTop.Text = Title
    ReDim RootNames(0)
    RootNames(0) = RootName
    ' Subtracts the frame twice the top height plus bottom and button. For example, 400 - (2*20 +
    ' 10 + 24) leaves 326 for the menu.
    Me.MaxHeigth = MaxHeigth - (2 * pnlTop.Height + pnlBottom.Height + btnApply.Height)
    Me.Excluded = Excluded
    pnlSetting = New SubMenuPanel(parentSlotPanel)
    pnlSetting.Location = New Point(pnlLeft.Right + 3, pnlTop.Bottom)
    Me.Controls.Add(pnlSetting)

  End Sub

  Public Sub New(ByVal parentSlotPanel As SlotPanel, ByVal Title As String, ByVal RootNames() As String, ByVal MaxHeigth As Integer, _
   Optional ByVal Excluded As List(Of String) = Nothing)

    ' This call is required by the designer.
    InitializeComponent()

    pnlTop.Text = Title
    ' Copies into a private array, so later changes to the caller's array do not alter the roots
    ' used by Show.
    ReDim Me.RootNames(RootNames.Length - 1)
    For i As Integer = 0 To RootNames.Length - 1
      Me.RootNames(i) = RootNames(i)
    Next
    Me.MaxHeigth = MaxHeigth - (2 * pnlTop.Height + pnlBottom.Height + btnApply.Height)
    Me.Excluded = Excluded
    pnlSetting = New SubMenuPanel(parentSlotPanel)
    pnlSetting.Location = New Point(pnlLeft.Right + 3, pnlTop.Bottom)
    Me.Controls.Add(pnlSetting)

  End Sub

  ''' <summary>
  ''' This overload leaves RootNames empty, which routes Show to the Vars branch, and Excluded stays
  ''' Nothing.
  ''' </summary>
  Public Sub New(ByVal parentSlotPanel As SlotPanel, ByVal Title As String, ByVal Variables As Board.MenuVariable(), ByVal MaxHeigth As Integer)

    ' This call is required by the designer.
    InitializeComponent()

    pnlTop.Text = Title
    Vars = Variables
    Me.MaxHeigth = MaxHeigth - (2 * pnlTop.Height + pnlBottom.Height + btnApply.Height)
    pnlSetting = New SubMenuPanel(parentSlotPanel)
    pnlSetting.Location = New Point(pnlLeft.Right + 3, pnlTop.Bottom)
    Me.Controls.Add(pnlSetting)

  End Sub

#End Region

#Region "Show/Activate/Refresh"

  Public ReadOnly Property Title() As String
    Get
      Title = pnlTop.Text
    End Get
  End Property

  ''' <summary>
  ''' Items flagged IsRoot are filtered out, so callers get only the non-root entries.
  ''' </summary>
  Public ReadOnly Property Items() As List(Of SubMenuPanelItem)
    Get
      Items = New List(Of SubMenuPanelItem)
      For Each Item As SubMenuPanelItem In pnlSetting.Items
        If Not Item.IsRoot Then Items.Add(Item)
      Next
    End Get
  End Property

  Public Overloads Sub Show(ByVal Parent As Control, ByVal Location As Point)

    Dim GoodVar As Boolean = False

    ' One root or several roots use the matching CreateMenu overload and always show Apply.
    If RootNames.Length = 1 Then

      pnlSetting.CreateMenu(RootNames(0), MaxHeigth, Excluded)
      GoodVar = True

    ElseIf RootNames.Length > 1 Then

      pnlSetting.CreateMenu(RootNames, MaxHeigth, Excluded)
      GoodVar = True

    Else

      ' Apply is shown only if some item is a root, has a hidden text box, or has an editable one.
      ' If every text box is visible and read-only, the button and its height are left out.
      pnlSetting.CreateMenu(Vars, MaxHeigth)
      For Each Item As SubMenuPanelItem In pnlSetting.Items
        If Item.IsRoot Then
          GoodVar = True
          Exit For
        End If
        If Not Item.TextBox.Visible Then
          GoodVar = True
          Exit For
        End If
        If Not Item.TextBox.ReadOnly Then
          GoodVar = True
          Exit For
        End If
      Next

    End If

    ' Width counts pnlLeft twice plus a 6 pixel gap. Height adds the button and 6 only when Apply
    ' is shown.
    Me.Size = New Size(pnlLeft.Width * 2 + pnlSetting.Width + 6, pnlTop.Height + pnlSetting.Height + pnlBottom.Height + IIf(GoodVar, btnApply.Height + 6, 0))
    ' If the box would spill past the parent's right or bottom edge, it is centred instead. For
    ' example, a 300x200 box at (600,100) in an 800x600 parent goes to (250,200).
    If Location.X + Me.Width > Parent.Width OrElse Location.Y + Me.Height > Parent.Height Then
      Me.Location = New Point((Parent.Width - Me.Width) / 2, (Parent.Height - Me.Height) / 2)
    Else
      Me.Location = Location
    End If
    ' Starts disabled because no edits exist yet.
    btnApply.Enabled = False
    btnApply.Visible = GoodVar
    Parent.Controls.Add(Me)
    Me.Visible = True
    Me.BringToFront()

    ' Processes pending messages first, so the selection reset below runs after the controls are
    ' shown.
    Application.DoEvents()

    For Each Item As SubMenuPanelItem In pnlSetting.Items
      Item.ComboBox.SelectionLength = 0
    Next

  End Sub

  Public Sub Activate()

    ' Flashes the four frame panels between khaki and dark twice, with Wait(200) between steps,
    ' and ends on ControlDarkDark.
    Me.BringToFront()
    'Activation animation starts here...
    pnlTop.BackColor = Color.Khaki : pnlTop.BorderColor = Color.Khaki : pnlLeft.BackColor = Color.Khaki : pnlLeft.BorderColor = Color.Khaki
    pnlBottom.BackColor = Color.Khaki : pnlBottom.BorderColor = Color.Khaki : pnlRight.BackColor = Color.Khaki : pnlRight.BorderColor = Color.Khaki
    pnlTop.Invalidate() : pnlLeft.Invalidate() : pnlBottom.Invalidate() : pnlRight.Invalidate() : Wait(200)
    pnlTop.BackColor = SystemColors.ControlDark : pnlTop.BorderColor = SystemColors.ControlDarkDark : pnlLeft.BackColor = SystemColors.ControlDarkDark : pnlLeft.BorderColor = SystemColors.ControlDarkDark
    pnlBottom.BackColor = SystemColors.ControlDarkDark : pnlBottom.BorderColor = SystemColors.ControlDarkDark : pnlRight.BackColor = SystemColors.ControlDarkDark : pnlRight.BorderColor = SystemColors.ControlDarkDark
    pnlTop.Invalidate() : pnlLeft.Invalidate() : pnlBottom.Invalidate() : pnlRight.Invalidate() : Wait(200)
    pnlTop.BackColor = Color.Khaki : pnlTop.BorderColor = Color.Khaki : pnlLeft.BackColor = Color.Khaki : pnlLeft.BorderColor = Color.Khaki
    pnlBottom.BackColor = Color.Khaki : pnlBottom.BorderColor = Color.Khaki : pnlRight.BackColor = Color.Khaki : pnlRight.BorderColor = Color.Khaki
    pnlTop.Invalidate() : pnlLeft.Invalidate() : pnlBottom.Invalidate() : pnlRight.Invalidate() : Wait(200)
    pnlTop.BackColor = SystemColors.ControlDarkDark : pnlTop.BorderColor = SystemColors.ControlDarkDark : pnlLeft.BackColor = SystemColors.ControlDarkDark : pnlLeft.BorderColor = SystemColors.ControlDarkDark
    pnlBottom.BackColor = SystemColors.ControlDarkDark : pnlBottom.BorderColor = SystemColors.ControlDarkDark : pnlRight.BackColor = SystemColors.ControlDarkDark : pnlRight.BorderColor = SystemColors.ControlDarkDark
    pnlTop.Invalidate() : pnlLeft.Invalidate() : pnlBottom.Invalidate() : pnlRight.Invalidate() : Application.DoEvents() : imbClose.Invalidate()

  End Sub

  Public Sub RefreshItems()

    ' Skips the refresh while there are unapplied edits or an apply is running, so pending values
    ' are not overwritten. The frame's values shown are no edits, so Apply stays off.
    If Not btnApply.Enabled AndAlso Not Applying Then pnlSetting.RefreshItems() : btnApply.Enabled = False

  End Sub

#End Region

#Region "Moving graph setting and closing"

  ''' <summary>
  ''' Only raises Closing, so removing or disposing the box is left to the handler.
  ''' </summary>
  Private Sub imbClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles imbClose.Click

    RaiseEvent Closing(Me)

  End Sub

  Private Sub pnlTop_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
  Handles pnlTop.MouseDown

    If e.Button = Windows.Forms.MouseButtons.Left Then
      Me.Cursor = Cursors.SizeAll
      Me.BringToFront()
      ' MouseLoc is the grab point in pnlTop coordinates.
      bMouseDown = True : MouseLoc = e.Location
    End If

  End Sub

  Private Sub pnlTop_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
  Handles pnlTop.MouseMove

    ' pnlTop moves with the box, so the offset from the grab point is the shift to apply. For
    ' example, a grab at (10,5) with the mouse at (14,7) moves the box by (4,2).
    If bMouseDown Then Me.Location += e.Location - MouseLoc

  End Sub

  Private Sub pnlTop_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
  Handles pnlTop.MouseUp

    bMouseDown = False : Me.Cursor = Cursors.Default

    ' Clamps the box back inside the parent after the drop. The right and bottom checks run last,
    ' so they win when the box is larger than its parent.
    If Me.Top < 0 Then Me.Top = 0
    If Me.Left < 0 Then Me.Left = 0
    If Me.Right > Me.Parent.Width Then Me.Left = Me.Parent.Width - Me.Width
    If Me.Bottom > Me.Parent.Height Then Me.Top = Me.Parent.Height - Me.Height

  End Sub

#End Region

#Region "Apply"

  Private Sub pnlSetting_ItemValueChanged() Handles pnlSetting.ItemValueChanged

    btnApply.Enabled = True

  End Sub

  Private Sub btnApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnApply.Click

    ' Applying makes RefreshItems skip while handlers run, and disabling the button stops a second
    ' click.
    Applying = True : btnApply.Enabled = False
    Dim SetResult As Boolean
    RaiseEvent ApplyClick(Me, SetResult)
    ' SetResult starts False. If no handler sets it True, Apply is re-enabled, so the edits stay
    ' pending and refreshes keep skipping.
    If Not SetResult Then btnApply.Enabled = True
    Applying = False

  End Sub

#End Region

#Region "Events"

  ''' <summary>
  ''' Handlers set setResult to True once the values were applied successfully.
  ''' </summary>
  Public Event ApplyClick(ByVal sender As SubMenuGraphPanel, ByRef setResult As Boolean)
  Public Event Closing(ByVal sender As SubMenuGraphPanel)

#End Region

End Class
