' Builds one editable configuration entry as a control. The user picks a board of the mainframe
' given to the constructor, then one of that board's writable variables, then one or more
' condition rows that each hold a target value. Choosing the board fills the variable list.
' Choosing the variable sets TargetType, which the setter pushes to every row, and it also
' prepares each row's value editor. Rows are stacked under MyPanel21, and adding or removing one
' shifts their Index and Top, changes Height and mostly raises HeightChanged so the host can
' relayout.
Imports MyClasses

Public Class ConfigurationItem
    Dim mfr As Mainframe

    Public ReadOnly Property Mainframe As Mainframe
        Get
            Return mfr
        End Get
    End Property

    Public ReadOnly Property IpAddress As String
        Get
            Return mfr.IpAddress
        End Get
    End Property

    ''' <summary>
    ''' Returns -1 when the selected text contains "MFR" or "CTR". Otherwise it takes the single
    ''' character at position 5, so "Slot 3 (X)" gives "3", which the Integer return turns into 3.
    ''' </summary>
    Public ReadOnly Property Slot As Integer
        Get
            If cmbSlot.SelectedItem.ToString.Contains("MFR") OrElse cmbSlot.SelectedItem.ToString.Contains("CTR") Then
                Return -1
            Else
                Return cmbSlot.SelectedItem.ToString.Substring(5, 1)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Rows in list order. The insert and remove methods below keep each row's Index and screen
    ''' position in step with this list.
    ''' </summary>
    Public _ConditionItems As New List(Of ConditionItem)

    Dim _TargetType As Mainframe.Board.VariableType
    ''' <summary>
    ''' Setting the type copies it to every existing row, so all rows always edit the same kind of
    ''' value.
    ''' </summary>
    Public Property TargetType As Mainframe.Board.VariableType
        Get
            Return _TargetType
        End Get
        Set(value As Mainframe.Board.VariableType)
            _TargetType = value
            For Each cond In _ConditionItems
                cond.TargetType = value
            Next
        End Set
    End Property

    Friend Sub New(ByVal mfr As Mainframe)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mfr = mfr

        cmbSlot.Items.Clear()
        ' The main board is always the first entry. Slot entries embed their slot number i in the
        ' text, and slots with no BoardName are skipped. The combo position is therefore not the
        ' slot number, so the handlers parse the number back out of the text.
        cmbSlot.Items.Add("Main (" & Me.mfr.MainBoard.BoardName & ")")

        For i = 0 To mfr.Slots.Count - 1
            If Me.mfr.Slots.Board(i).BoardName IsNot Nothing Then cmbSlot.Items.Add("Slot " & i & " (" & Me.mfr.Slots.Board(i).BoardName & ")")
        Next

    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click

        ' Only raises RemoveItem after the confirmation; taking the control away is left to
        ' whoever handles the event.
        If MsgBox("Are you sure?", vbYesNo) = MsgBoxResult.No Then Exit Sub

        RaiseEvent RemoveItem(Me)
    End Sub

    Event RemoveItem(sender As ConfigurationItem)

    Private Sub btnAddCondition_Click(sender As Object, e As EventArgs) Handles btnAddCondition.Click
        AddCondition()
    End Sub

    Private Sub ClearConditionsItems()
        ' Keeps the first row and drops all later ones, first from the list and then from the
        ' control tree.
        If _ConditionItems.Count > 1 Then
            For i = _ConditionItems.Count - 1 To 1 Step -1
                _ConditionItems.RemoveAt(i)
            Next

            ' The controls are copied to an array first, because disposing and removing them while
            ' enumerating Me.Controls would change the collection under the loop.
            Dim ctrls(Me.Controls.Count - 1) As Control
            Me.Controls.CopyTo(ctrls, 0)
            For Each X As Control In ctrls
                If TypeOf X Is ConditionItem Then
                    If DirectCast(X, ConditionItem).Index > 0 Then
                        X.Dispose()
                        Me.Controls.Remove(X)
                    End If
                End If
            Next

            ' Shrinks back to the header panel plus 24 pixels for the one remaining row.
            Me.Height = MyPanel21.Height + 24

            RaiseEvent HeightChanged()
        End If

        ' Needs at least one row; the remaining row is reset to free text entry.
        _ConditionItems.Item(0).pnlCombo.Visible = False
        _ConditionItems.Item(0).pnlNumeric.Visible = False
        _ConditionItems.Item(0).pnlText.Visible = True
    End Sub

    Private Sub cmbSlot_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSlot.SelectedIndexChanged

        ' The old variable list and every row's value choices are cleared and hidden, so nothing
        ' from the previous board stays selectable.
        cmbVariable.Items.Clear()
        cmbVariable.Text = ""

        For Each condition In _ConditionItems
            condition.cmbValue.Items.Clear()
            condition.pnlTarget.Visible = False
        Next

        ' The main entry lists the main board's variables. Any other entry is a slot entry whose
        ' number sits at text position 5, so "Slot 2 (X)" reads slot 2. Read-only variables are
        ' left out in both cases.
        If cmbSlot.Text.StartsWith("Main") Then
            For i = 0 To Mainframe.MainBoard.Variables.Count - 1
                If Not Mainframe.MainBoard.Variables(i).IsReadOnly Then cmbVariable.Items.Add(Mainframe.MainBoard.Variables(i).Name)
            Next
            If CbModule.Enable_Delay_CbAlarm_Visible Then cmbVariable.Items.Add("CB Info")
        Else
            Dim slot As Byte = CByte(cmbSlot.Text.Substring(5, 1))
            For i = 0 To Mainframe.Slots.Board(slot).Variables.Count - 1
                If Not Mainframe.Slots.Board(slot).Variables.Item(i).IsReadOnly Then cmbVariable.Items.Add(Mainframe.Slots.Board(slot).Variables(i).Name)
            Next
        End If

        cmbVariable.Enabled = True
    End Sub

    Private Sub cmbVariable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVariable.SelectedIndexChanged

        If cmbSlot.Text.StartsWith("Main") Then
            ' IndexOf yields -1 for a name the main board does not hold, which is how the added
            ' "CB Info" entry reaches the first branch.
            Dim varIndex As Integer = Mainframe.MainBoard.Variables.IndexOf(cmbVariable.Text)

            If varIndex = -1 Then
                ' "CB Info" is listed for every frame with the m2 database, also where the main
                ' board has no such variable; it then takes a free text value.
                TargetType = Mainframe.Board.VariableType.Text
                For Each cond In _ConditionItems
                    cond.txtValue.Clear()
                    cond.pnlTarget.Visible = True
                Next
            ElseIf Mainframe.MainBoard.Variables(varIndex).Type = Mainframe.TextFile.TextFileVariable.TextFileVariableType.Discrete Then
                ' A discrete variable whose value list is exactly two "!" entries is treated as a
                ' board type and edited as free text, not through a drop-down.
                If Mainframe.MainBoard.Variables(varIndex).DiscreteProperties.ValuesList.Length = 2 AndAlso Mainframe.MainBoard.Variables(varIndex).DiscreteProperties.ValuesList(0) = "!" AndAlso Mainframe.MainBoard.Variables(varIndex).DiscreteProperties.ValuesList(1) = "!" Then
                    TargetType = Mainframe.Board.VariableType.Board_

                    For Each cond In _ConditionItems
                        cond.txtValue.Clear()
                        cond.pnlTarget.Visible = True
                    Next
                Else
                    TargetType = Mainframe.Board.VariableType.Discrete

                    For Each cond In _ConditionItems
                        cond.cmbValue.Items.Clear()
                        cond.cmbValue.Text = ""
                        cond.cmbValue.Items.AddRange(Mainframe.MainBoard.Variables(varIndex).DiscreteProperties.ValuesList)
                        ' Preselects the variable's current value in each row's drop-down.
                        cond.cmbValue.SelectedItem = Mainframe.MainBoard.Variables(varIndex).CurrentValue
                        cond.pnlTarget.Visible = True
                    Next
                End If
            ElseIf Mainframe.MainBoard.Variables(varIndex).Type <> Mainframe.TextFile.TextFileVariable.TextFileVariableType.Continuous Then
                ' Text and IP parameters take a free text value.
                TargetType = Mainframe.Board.VariableType.Text
                For Each cond In _ConditionItems
                    cond.txtValue.Text = Mainframe.MainBoard.Variables(varIndex).CurrentValue
                    cond.pnlTarget.Visible = True
                Next
            Else
                TargetType = Mainframe.Board.VariableType.Continuous

                For Each cond In _ConditionItems
                    cond.cmbValue.Items.Clear()
                    ' Minimum and Maximum are set before Value, because NumericUpDown throws when
                    ' Value is assigned outside its range.
                    cond.nudValue.Minimum = Mainframe.MainBoard.Variables(varIndex).ContinuousProperties.BottomValue
                    cond.nudValue.Maximum = Mainframe.MainBoard.Variables(varIndex).ContinuousProperties.UpperValue
                    cond.nudValue.Increment = Mainframe.MainBoard.Variables(varIndex).ContinuousProperties.StepValue
                    cond.nudValue.DecimalPlaces = Mainframe.MainBoard.Variables(varIndex).ContinuousProperties.DecimalPlaces
                    cond.nudValue.Value = MyMath.CDecimal(Mainframe.MainBoard.Variables(varIndex).CurrentValue)
                    cond.lblUnit.Text = Mainframe.MainBoard.Variables(varIndex).Unit
                    cond.pnlTarget.Visible = True
                Next
            End If
        Else
            Dim slot As Byte = CByte(cmbSlot.Text.Substring(5, 1))
            ' Unlike the main board path, there is no -1 check here, so the chosen name has to be
            ' one of this slot's variables.
            Dim varIndex As Integer = Mainframe.Slots.Board(slot).Variables.IndexOf(cmbVariable.Text)
            If Mainframe.Slots.Board(slot).Variables.Item(varIndex).Type = Mainframe.TextFile.TextFileVariable.TextFileVariableType.Discrete Then
                TargetType = Mainframe.Board.VariableType.Discrete
                For Each cond In _ConditionItems
                    cond.cmbValue.Items.Clear()
                    cond.cmbValue.Items.AddRange(Mainframe.Slots.Board(slot).Variables.Item(varIndex).DiscreteProperties.ValuesList)
                    cond.cmbValue.SelectedItem = Mainframe.Slots.Board(slot).Variables.Item(varIndex).CurrentValue
                    cond.pnlTarget.Visible = True
                Next
            ElseIf Mainframe.Slots.Board(slot).Variables.Item(varIndex).Type = Mainframe.TextFile.TextFileVariable.TextFileVariableType.Continuous Then
                TargetType = Mainframe.Board.VariableType.Continuous
                For Each cond In _ConditionItems
                    cond.cmbValue.Items.Clear()
                    cond.nudValue.Minimum = Mainframe.Slots.Board(slot).Variables.Item(varIndex).ContinuousProperties.BottomValue
                    cond.nudValue.Maximum = Mainframe.Slots.Board(slot).Variables.Item(varIndex).ContinuousProperties.UpperValue
                    cond.nudValue.Increment = Mainframe.Slots.Board(slot).Variables.Item(varIndex).ContinuousProperties.StepValue
                    cond.nudValue.DecimalPlaces = Mainframe.Slots.Board(slot).Variables.Item(varIndex).ContinuousProperties.DecimalPlaces
                    cond.nudValue.Value = MyMath.CDecimal(Mainframe.Slots.Board(slot).Variables.Item(varIndex).CurrentValue)
                    cond.lblUnit.Text = Mainframe.Slots.Board(slot).Variables.Item(varIndex).Unit
                    cond.pnlTarget.Visible = True
                Next
            Else
                TargetType = Mainframe.Board.VariableType.Text
                For Each cond In _ConditionItems
                    cond.txtValue.Text = Mainframe.Slots.Board(slot).Variables.Item(varIndex).CurrentValue
                    cond.pnlTarget.Visible = True
                Next
            End If
        End If

        ' Requires at least one row; the first row becomes visible once a variable is chosen.
        _ConditionItems.Item(0).Visible = True
    End Sub

    ''' <summary>
    ''' Handles a row's RemoveCondition event, receiving that row's Index, and asks for confirmation
    ''' first.
    ''' </summary>
    Private Sub RemoveCondition_Click(ByVal index As Integer)
        If MsgBox("Are you sure?", vbYesNo) = MsgBoxResult.No Then Exit Sub

        ' Exit For ends the enumeration right after the collection changes, so only the first row
        ' with a matching Index is removed.
        For Each X As Control In Me.Controls
            If TypeOf X Is ConditionItem Then
                If DirectCast(X, ConditionItem).Index = index Then
                    X.Dispose()
                    Me.Controls.Remove(X)
                    _ConditionItems.Remove(X)
                    Exit For
                End If
            End If
        Next

        ' Rows after the removed one are renumbered down by one and moved up 24 pixels, the same
        ' 24 that is then taken from Height.
        For Each X In _ConditionItems
            If X.Index > index Then
                X.Index -= 1
                X.Top -= 24
            End If
        Next

        Me.Height -= 24
        ' With one row left, its remove command is disabled, so the last row cannot be removed
        ' this way.
        If _ConditionItems.Count = 1 Then _ConditionItems(0).tsmiRemove.Enabled = False

        RaiseEvent HeightChanged()
    End Sub

    Private Sub AddCondition_Click(ByVal index As Integer)
        ' A row asking to add at index calls InsertCondition(index - 1). The new row therefore
        ' gets Index index and goes to list position index - 1.
        InsertCondition(index - 1)
    End Sub

    ''' <summary>
    ''' The new row gets Index index + 1, list position index and a top of MyPanel21.Height plus
    ''' index row heights. For example, AddCondition with two rows calls InsertCondition(2), giving
    ''' Index 3, list position 2 and Top MyPanel21.Height + 2 * Height.
    ''' </summary>
    Private Sub InsertCondition(index As Integer)
        Dim newCondition As New ConditionItem

        newCondition.Index = index + 1
        ' Each row offers the same board entries as this control's slot combo.
        For Each itm As String In cmbSlot.Items
            newCondition.cmbSrcSlot.Items.Add(itm)
        Next

        ' Existing rows with a larger Index move down one row height to make room.
        For Each X In _ConditionItems
            If X.Index > index Then
                X.Index += 1
                X.Top += newCondition.Height
            End If
        Next

        newCondition.pnlSource.Visible = True

        AddHandler newCondition.AddCondition, AddressOf AddCondition_Click
        AddHandler newCondition.RemoveCondition, AddressOf RemoveCondition_Click
        newCondition.TargetType = _TargetType

        newCondition.Location = New Point(0, MyPanel21.Height + index * newCondition.Height)
        Me.Controls.Add(newCondition)
        Me.Height += newCondition.Height
        RaiseEvent HeightChanged()

        ' When a variable is already chosen, the new row copies the first row's range, value list,
        ' value and unit. The range is copied before the value, for the reason given above.
        If cmbVariable.SelectedIndex <> -1 Then
            newCondition.pnlTarget.Visible = True
            newCondition.nudValue.Minimum = _ConditionItems(0).nudValue.Minimum
            newCondition.nudValue.Maximum = _ConditionItems(0).nudValue.Maximum
            newCondition.nudValue.Increment = _ConditionItems(0).nudValue.Increment
            newCondition.nudValue.DecimalPlaces = _ConditionItems(0).nudValue.DecimalPlaces

            For Each itm In _ConditionItems(0).cmbValue.Items
                newCondition.cmbValue.Items.Add(itm)
            Next

            newCondition.nudValue.Value = _ConditionItems(0).nudValue.Value
            newCondition.cmbValue.SelectedIndex = _ConditionItems(0).cmbValue.SelectedIndex
            newCondition.lblUnit.Text = _ConditionItems(0).lblUnit.Text
        End If
        ' The new row enters the list only after the copy, so _ConditionItems(0) above still
        ' refers to an existing row.
        _ConditionItems.Insert(index, newCondition)

        ' With at least two rows present, every row may be removed.
        For Each cond In _ConditionItems
            cond.tsmiRemove.Enabled = True
        Next
    End Sub

    Sub AddCondition()
        ' Appends a row after the current last one.
        InsertCondition(_ConditionItems.Count)
    End Sub

    ''' <summary>
    ''' Attaches a row the caller has already built and places it at the bottom, wiring the same
    ''' handlers as InsertCondition. Unlike InsertCondition, it leaves Index as the caller set it
    ''' and raises no HeightChanged.
    ''' </summary>
    Sub AddCondition(ByVal newCondition As ConditionItem)
        AddHandler newCondition.RemoveCondition, AddressOf RemoveCondition_Click
        AddHandler newCondition.AddCondition, AddressOf AddCondition_Click

        newCondition.Location = New Point(0, MyPanel21.Height + _ConditionItems.Count * newCondition.Height)
        newCondition.TargetType = TargetType
        _ConditionItems.Add(newCondition)
        Me.Controls.Add(newCondition)
        Me.Height += newCondition.Height

        ' Once there are two or more rows, the new row gets the first row's value list. Every row
        ' after the first is enabled for removal and shows the drop-down for Discrete or the
        ' numeric box for Continuous; other target types leave visibility unchanged.
        If _ConditionItems.Count > 1 Then
            For Each itm In _ConditionItems.Item(0).cmbValue.Items
                newCondition.cmbValue.Items.Add(itm)
            Next

            For i = 1 To _ConditionItems.Count - 1
                _ConditionItems.Item(i).tsmiRemove.Enabled = True

                If _TargetType = Mainframe.Board.VariableType.Discrete Then
                    _ConditionItems.Item(i).cmbValue.Visible = True
                    _ConditionItems.Item(i).nudValue.Visible = False
                ElseIf _TargetType = Mainframe.Board.VariableType.Continuous Then
                    _ConditionItems.Item(i).cmbValue.Visible = False
                    _ConditionItems.Item(i).nudValue.Visible = True
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Raised after the remove and insert paths change Height, so the host can move the controls
    ''' around this one.
    ''' </summary>
    Event HeightChanged()
End Class
