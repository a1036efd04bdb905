' Implements one condition row of a WinForms configuration editor, hosted inside a
' ConfigurationItem. The user picks a source slot, then a variable, then a comparison value in one
' of three panels (a combo, a from/to numeric range or free text), and an "If"/"If Not" toggle.
' Picking a slot fills the variable list from Parent.Mainframe, and picking a variable decides the
' source type and which value panel is shown. IsForceItem switches the row to a force mode that
' shows only the target panel and a checkbox. The _SourceType field is shared between the variable
' handler and the IsForceItem setter.
Imports MyClasses.Mainframe

Public Class ConditionItem

#Region "Constructor"
    Public Sub New()
        InitializeComponent()
        ' pnlTarget starts behind the source panels and is only brought to the front when the row
        ' becomes a force item.
        pnlTarget.SendToBack()
    End Sub
#End Region

#Region "Public Properties"
    Public ReadOnly Property Parent As ConfigurationItem
        Get
            ' Hides Control.Parent and casts the container to ConfigurationItem, which the
            ' condition handlers use to reach Mainframe. DirectCast throws if the control sits in
            ' any other container type.
            Return DirectCast(MyBase.Parent, ConfigurationItem)
        End Get
    End Property

    Private _Index As Integer
    ''' <summary>
    ''' The Index is sent with AddCondition and RemoveCondition so the owner knows which row raised
    ''' them.
    ''' </summary>
    Public Property Index As Integer
        Get
            Return _Index
        End Get
        Set(value As Integer)
            _Index = value
        End Set
    End Property

    Private _SourceType As Board.VariableType
    Property SourceType As Board.VariableType
        Get
            Return _SourceType
        End Get
        Set(value As Board.VariableType)
            _SourceType = value

            ' Each case shows pnlSource and exactly one value panel, and makes the menu button and
            ' description visible again. Setting SourceType after IsForceItem is True therefore
            ' re-shows the menu button.
            Select Case value
                Case Board.VariableType.Discrete
                    pnlSource.Visible = True
                    pnlCombo.Visible = True
                    pnlNumeric.Visible = False
                    pnlText.Visible = False

                    btnMenu.Visible = True
                    txtDescription.Visible = True

                Case Board.VariableType.Continuous
                    pnlSource.Visible = True
                    pnlCombo.Visible = False
                    pnlNumeric.Visible = True
                    pnlText.Visible = False

                    btnMenu.Visible = True
                    txtDescription.Visible = True

                Case Board.VariableType.Text
                    pnlSource.Visible = True
                    pnlCombo.Visible = False
                    pnlNumeric.Visible = False
                    pnlText.Visible = True

                    btnMenu.Visible = True
                    txtDescription.Visible = True
            End Select
        End Set
    End Property

    Private _TargetType As Board.VariableType
    Property TargetType As Board.VariableType
        Get
            Return _TargetType
        End Get
        Set(value As Board.VariableType)
            _TargetType = value

            ' Picks the single target value widget for the type. The unit label appears only for
            ' continuous targets.
            Select Case value
                Case Board.VariableType.Discrete
                    nudValue.Visible = False
                    cmbValue.Visible = True
                    lblUnit.Visible = False
                    txtValue.Visible = False

                Case Board.VariableType.Continuous
                    nudValue.Visible = True
                    cmbValue.Visible = False
                    lblUnit.Visible = True
                    txtValue.Visible = False

                Case Board.VariableType.Text
                    nudValue.Visible = False
                    cmbValue.Visible = False
                    lblUnit.Visible = False
                    txtValue.Visible = True
            End Select
        End Set
    End Property

    Private _IsForceItem As Boolean
    Property IsForceItem As Boolean
        Get
            ' Returns the last value set, whether or not the row is currently shown.
            Return _IsForceItem
        End Get
        Set(value As Boolean)
            _IsForceItem = value
            ' The menu button and the force checkbox are mutually exclusive, so a force row cannot
            ' raise add or remove events.
            btnMenu.Visible = (Not value)
            chkForce.Visible = value
            If value Then 'Hide all modify widgets and leave only unit target value
                pnlSource.Visible = False
                pnlCombo.Visible = False
                pnlNumeric.Visible = False
                pnlText.Visible = False

                Me.Label4.Text = "The default/no alarm value is"
                Me.txtDescription.Visible = False
                pnlTarget.Visible = True
                pnlTarget.BringToFront()
            Else
                pnlSource.Visible = True
                ' Restores the value panel from the stored _SourceType, which the variable handler
                ' may have set without calling the SourceType setter.
                Select Case _SourceType
                    Case Board.VariableType.Discrete
                        pnlCombo.Visible = True
                        pnlCombo.BringToFront()
                        pnlNumeric.Visible = False
                        pnlText.Visible = False
                    Case Board.VariableType.Continuous
                        pnlCombo.Visible = False
                        pnlNumeric.Visible = True
                        pnlText.Visible = False
                        pnlNumeric.BringToFront()
                    Case Board.VariableType.Text
                        pnlCombo.Visible = False
                        pnlNumeric.Visible = False
                        pnlText.Visible = True
                        pnlText.BringToFront()
                End Select

                Me.Label4.Text = "Set Target to"
                Me.txtDescription.Visible = True
            End If
        End Set
    End Property

    Property IsForced As Boolean
        Get
            ' Setting this changes chkForce, and a real change fires chkForce_CheckedChanged,
            ' which enables or disables pnlTarget.
            Return chkForce.Checked
        End Get
        Set(value As Boolean)
            chkForce.Checked = value
        End Set
    End Property
#End Region

#Region "Add/Remove Condition Item"
    Private Sub btnAddCondition_Click(sender As Object, e As EventArgs) Handles tsmiAddCondition.Click
        RaiseEvent AddCondition(_Index)
    End Sub
    Private Sub tsmiRemove_Click(sender As Object, e As EventArgs) Handles tsmiRemove.Click
        RaiseEvent RemoveCondition(_Index)
    End Sub
    '
    Public Event AddCondition(Index As Integer)
    '
    Public Event RemoveCondition(index As Integer)
#End Region

#Region "Configuration Item UI"
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnMenu.Click
        ' Opens the add/remove context menu just below the button, with its top-left corner at the
        ' button's bottom-left.
        ContextMenuStrip1.Show(btnMenu, 0, btnMenu.Height)
    End Sub

    ''' <summary>
    ''' Enables/Disables configuration target widgets
    ''' </summary>
    Private Sub chkForce_CheckedChanged(sender As Object, e As EventArgs) Handles chkForce.CheckedChanged
        ' Target widgets are editable only while the force box is checked.
        pnlTarget.Enabled = chkForce.Checked
    End Sub
#End Region

#Region "Conditions"
    Private Sub cmbSrcSlot_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSrcSlot.SelectedIndexChanged
        ' Clears the previous slot's variables and any typed text, so a stale name cannot be
        ' looked up against the new slot.
        cmbSrcVariable.Items.Clear()
        cmbSrcVariable.Text = ""

        ' Text starting with "Main" selects the main board; any other text is treated as a slot
        ' entry.
        If cmbSrcSlot.Text.StartsWith("Main") Then
            For i = 0 To Parent.Mainframe.MainBoard.Variables.Count - 1
                cmbSrcVariable.Items.Add(Parent.Mainframe.MainBoard.Variables(i).Name)
            Next
        Else
            ' The single character at index 5 of the slot text is converted to the slot number.
            ' For example, a sixth character of '3' selects Slots(3). Only one digit is read, and
            ' a non-digit there makes CByte throw.
            Dim slot As Byte = CByte(cmbSrcSlot.Text.Substring(5, 1))
            For i = 0 To Parent.Mainframe.Slots(slot).Variables.Count - 1
                cmbSrcVariable.Items.Add(Parent.Mainframe.Slots(slot).Variables(i).Name)
            Next
            ' Adds a pseudo-variable after the real ones. cmbSrcVariable_SelectedIndexChanged
            ' compares against this exact string.
            cmbSrcVariable.Items.Add("Slot" & slot.ToString & " Empty")
        End If
        cmbSrcVariable.Enabled = True

        ' The value panels stay hidden until a variable is chosen, since their contents depend on
        ' it.
        pnlCombo.Visible = False
        pnlNumeric.Visible = False
        pnlText.Visible = False
    End Sub

    Sub cmbSrcVariable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSrcVariable.SelectedIndexChanged
        Dim Var As Board.MenuVariable

        If cmbSrcSlot.Text.StartsWith("Main") Then
            ' Looks up the variable by the name shown in the combo, using the Variables name
            ' indexer.
            Var = Parent.Mainframe.MainBoard.Variables(cmbSrcVariable.Text)
        Else
            Dim slot As Byte = CByte(cmbSrcSlot.Text.Substring(5, 1))
            If cmbSrcVariable.SelectedItem = "Slot" & slot.ToString & " Empty" Then
                ' Assigns the field rather than the property, so the setter's visibility switching
                ' is skipped and the panels are set by hand below. The only comparison value
                ' offered is the empty-slot string itself.
                _SourceType = Board.VariableType.Discrete
                cmbSrcValue.Items.Clear()
                cmbSrcValue.Items.Add("Slot" & slot.ToString & " Empty")
                cmbSrcValue.SelectedIndex = 0
                pnlCombo.Visible = True
                pnlNumeric.Visible = False
                pnlText.Visible = False
                Exit Sub
            Else
                Var = Parent.Mainframe.Slots(slot).Variables(cmbSrcVariable.Text)
            End If
        End If

        ' Discrete and Text variables go to the combo or text branch. Every other type is handled
        ' as continuous.
        If Var.Type = TextFile.TextFileVariable.TextFileVariableType.Discrete OrElse Var.Type = TextFile.TextFileVariable.TextFileVariableType.Text Then
            'If it is a text variable list of Choices will be empty;  Otherwise, Choices(0)="!" and Choices(1)="!"
            'It was designed original that way to trick the form. 
            'So we have to account for it because conditional value showing for Variable Type 3 works differently
            If Var.Type = TextFile.TextFileVariable.TextFileVariableType.Text OrElse Var.DiscreteProperties.ValuesList.Length = 2 AndAlso Var.DiscreteProperties.ValuesList(0) = "!" AndAlso Var.DiscreteProperties.ValuesList(1) = "!" Then
                'Text Variable
                _SourceType = Board.VariableType.Text
                txtSrcValue.Text = ""
                pnlCombo.Visible = False
                pnlNumeric.Visible = False
                pnlText.Visible = True
            Else
                _SourceType = Board.VariableType.Discrete
                cmbSrcValue.Items.Clear()
                cmbSrcValue.Items.AddRange(Var.DiscreteProperties.ValuesList)
                ' Preselects the variable's current value when it is in the list. Otherwise the
                ' combo has no selection.
                cmbSrcValue.SelectedItem = Var.CurrentValue
                pnlCombo.Visible = True
                pnlNumeric.Visible = False
                pnlText.Visible = False
            End If
        Else
            _SourceType = Board.VariableType.Continuous
            ' Min, max, increment and decimal places are set before any Value assignment, so the
            ' values below always fall inside the new range.
            nudFrom.Minimum = Var.ContinuousProperties.BottomValue
            nudFrom.Maximum = Var.ContinuousProperties.UpperValue
            nudFrom.Increment = Var.ContinuousProperties.StepValue
            nudFrom.DecimalPlaces = Var.ContinuousProperties.DecimalPlaces
            nudTo.Minimum = Var.ContinuousProperties.BottomValue
            nudTo.Maximum = Var.ContinuousProperties.UpperValue
            nudTo.Increment = Var.ContinuousProperties.StepValue
            nudTo.DecimalPlaces = Var.ContinuousProperties.DecimalPlaces
            lblSrcUnit.Text = Var.Unit
            ' The range starts at the full span. For example, with bottom 0 and upper 100, From
            ' becomes 0 and To becomes 100.
            nudFrom.Value = nudFrom.Minimum
            nudTo.Value = nudTo.Maximum
            pnlCombo.Visible = False
            pnlNumeric.Visible = True
            pnlText.Visible = False
        End If
    End Sub

    Private Sub btnIfC_Click(sender As Object, e As EventArgs) Handles btnIfC.Click
        ' The button's own text holds the negation state and is flipped on each click. The text is
        ' the only place this state is kept.
        If btnIfC.Text = "If" Then
            btnIfC.Text = "If Not"
        Else
            btnIfC.Text = "If"
        End If
    End Sub
    ''' <summary>
    ''' Same toggle for the numeric panel's button.
    ''' </summary>
    Private Sub btnIfD_Click(sender As Object, e As EventArgs) Handles btnIfD.Click
        If btnIfD.Text = "If" Then
            btnIfD.Text = "If Not"
        Else
            btnIfD.Text = "If"
        End If
    End Sub
    ''' <summary>
    ''' Same toggle for the text panel's button.
    ''' </summary>
    Private Sub btnIfT_Click(sender As Object, e As EventArgs) Handles btnIfT.Click
        If btnIfT.Text = "If" Then
            btnIfT.Text = "If Not"
        Else
            btnIfT.Text = "If"
        End If
    End Sub
#End Region

End Class
