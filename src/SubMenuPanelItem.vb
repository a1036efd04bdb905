''' <summary>
''' A single row control in a tree of menu items. A root row is a coloured, centred, bold header. A
''' value row pairs a label with one editor, and the variable's type picks which editor is shown.
''' Rows link to a parent and hold a Children list, and setting Hidden cascades down that tree.
''' SetWidth lays a row out again for a new label width, RefreshItem pushes an outside value into
''' whichever editor is visible, and every edit in any editor raises ValueChanged.
''' </summary>
Public Class SubMenuPanelItem
    Private _Index As Byte
    Private _Hierarchy As Integer
    ''' <summary>
    ''' Set only by the root constructor, so value rows keep 0.
    ''' </summary>
    Private _GraphicHierarchy As Integer
    Private _IsRoot As Boolean
    Private _VarName As String
    Private _ParentItem As SubMenuPanelItem
    ''' <summary>
    ''' Nothing in this class adds to the list; callers fill it through Children, and Hidden walks
    ''' it.
    ''' </summary>
    Private _Children As New List(Of SubMenuPanelItem)
    Private _Hidden As Boolean = False


    Public Sub New(ByVal labelWidth As Integer, ByVal variable As MyClasses.Mainframe.Board.MenuVariable,
                   Optional ByVal hierarchy As Integer = 0, Optional ByVal parentItem As SubMenuPanelItem = Nothing, Optional ByVal [readOnly] As Boolean = False)
        ' This call is required by the designer.
        InitializeComponent()

        ' With no variable, _VarName stays Nothing and no editor is made visible.
        If variable IsNot Nothing Then _VarName = variable.Name
        _Hierarchy = hierarchy
        _IsRoot = False
        _ParentItem = parentItem
        ' Label width plus a 2 px gap, the editor width and a 2 px margin; for example, label 150
        ' and ComboBox 120 gives 274.
        Me.Width = labelWidth + 2 + ComboBox.Width + 2
        Me.Panel.Width = labelWidth
        ' All three editors share this left edge; only the one chosen below is made visible.
        Dim leftCtrl As Integer = Me.Panel.Left + Me.Panel.Width + 2
        ComboBox.Left = leftCtrl
        NumericUpDown.Left = leftCtrl
        TextBox.Left = leftCtrl
        ' Indents the label 16 px per level, so hierarchy 2 shifts it 32 px.
        Me.lbl.Left += 16 * hierarchy

        ' Add any initialization after the InitializeComponent() call.
        If variable IsNot Nothing Then
            lbl.Text = variable.Name
            If variable.IsHidden Then lbl.Text += " (H)"

            '********************************************************************************************
            '   Modifico o aggiungo in base al tipo
            '********************************************************************************************
            Select Case variable.Type
                Case MyClasses.Mainframe.TextFile.TextFileVariable.TextFileVariableType.Continuous
                    ' Minimum and Maximum are set before Value, because NumericUpDown throws if
                    ' Value falls outside its range.
                    NumericUpDown.Minimum = variable.ContinuousProperties.BottomValue
                    NumericUpDown.Maximum = variable.ContinuousProperties.UpperValue
                    NumericUpDown.Increment = variable.ContinuousProperties.StepValue
                    NumericUpDown.DecimalPlaces = variable.ContinuousProperties.DecimalPlaces
                    ' The en-US culture makes "." the decimal separator whatever the machine
                    ' culture is; Float also accepts a sign, an exponent and surrounding spaces.
                    NumericUpDown.Value = Decimal.Parse(variable.CurrentValue.Trim(), Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"))
                    NumericUpDown.Visible = True

                Case MyClasses.Mainframe.TextFile.TextFileVariable.TextFileVariableType.Discrete
                    ' A two-entry list of "!" and "!" shows the current value as read-only text
                    ' instead of offering a choice.
                    If variable.DiscreteProperties.ValuesList.Length = 2 _
                        AndAlso variable.DiscreteProperties.ValuesList(0) = "!" AndAlso variable.DiscreteProperties.ValuesList(1) = "!" Then
                        TextBox.Text = variable.CurrentValue.Trim
                        TextBox.Visible = True
                        TextBox.ReadOnly = True
                    Else
                        ComboBox.Items.AddRange(variable.DiscreteProperties.ValuesList)
                        ' Setting these raises SelectedIndexChanged and so ValueChanged, but no
                        ' outside handler can be attached while the constructor is still running.
                        ComboBox.Text = variable.CurrentValue.Trim()
                        ComboBox.SelectedItem = variable.CurrentValue.Trim()
                        ComboBox.Visible = True
                    End If

                ' Generic and Binary share an editable TextBox; a type not listed here leaves
                ' every editor hidden.
                Case MyClasses.Mainframe.TextFile.TextFileVariable.TextFileVariableType.Generic, MyClasses.Mainframe.TextFile.TextFileVariable.TextFileVariableType.Binary
                    TextBox.Text = variable.CurrentValue.Trim()
                    TextBox.Visible = True
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Properties used only for ROOT items
    ''' </summary>
    ''' <param name="labelWidth"></param>
    ''' <param name="title"></param>
    Public Sub New(ByVal labelWidth As Integer, ByVal title As String, ByVal hierarchy As Integer, ByVal graphicHierarchy As Integer, ByVal parentItem As SubMenuPanelItem)
        ' This call is required by the designer.
        InitializeComponent()

        _Hierarchy = hierarchy
        _GraphicHierarchy = graphicHierarchy
        _IsRoot = True
        _ParentItem = parentItem
        lbl.ForeColor = Color.MediumBlue
        lbl.Font = New Font(lbl.Font, FontStyle.Bold)
        lbl.Text = title
        ' For roots, hierarchy only indents the coloured panel by 16 px per level, and values
        ' other than 0 to 2 leave its width and position unchanged.
        Me.Panel.Top += 2

        Select Case hierarchy
            Case 0
                Panel.Width = Me.Width
            Case 1
                Panel.Width = Me.Width - 16
                Me.Panel.Left += 16
            Case 2
                Panel.Width = Me.Width - 32
                Me.Panel.Left += 32
        End Select
        ' Colour follows graphicHierarchy rather than hierarchy; any other value keeps the panel's
        ' existing back colour.
        Select Case graphicHierarchy
            Case 0 ' Notebooks
                Me.Panel.BackColor = Color.FromArgb(249, 193, 89)
            Case 1 ' Tab 
                Me.Panel.BackColor = Color.FromArgb(152, 182, 238)
            Case 2 ' Tab section
                Me.Panel.BackColor = Color.FromArgb(27, 201, 160)
            Case 3 ' Container
                Me.Panel.BackColor = Color.Plum
        End Select
        ' The division yields a Double that is rounded to even on assignment; for example, panel
        ' 200 and label 75 gives 62.5, which becomes 62.
        lbl.Left = (Me.Panel.Width - lbl.Width) / 2

    End Sub

    Public ReadOnly Property Hierarchy() As Integer
        Get
            Return _Hierarchy
        End Get
    End Property
    Public ReadOnly Property GraphicHierarchy() As Integer
        Get
            Return _GraphicHierarchy
        End Get
    End Property
    Public ReadOnly Property IsRoot() As Boolean
        Get
            Return _IsRoot
        End Get
    End Property
    Public ReadOnly Property ParentItem() As SubMenuPanelItem
        Get
            Return _ParentItem
        End Get
    End Property
    Public ReadOnly Property Label() As String
        Get
            Return lbl.Text
        End Get
    End Property
    Public ReadOnly Property Children() As List(Of SubMenuPanelItem)
        Get
            Return _Children
        End Get
    End Property
    ''' <summary>
    ''' The getter reports only this item's own flag, while the setter recurses so every descendant
    ''' gets the same value; the property only stores the flag.
    ''' </summary>
    Public Property Hidden() As Boolean
        Get
            Return _Hidden
        End Get
        Set(ByVal value As Boolean)
            _Hidden = value
            For Each child As SubMenuPanelItem In _Children
                child.Hidden = value
            Next
        End Set
    End Property
    Public ReadOnly Property VarName() As String
        Get
            Return _VarName
        End Get
    End Property

    ''' <summary>
    ''' labelWidth is a String that is converted to a number implicitly, so non-numeric text throws
    ''' here.
    ''' </summary>
    Public Sub SetWidth(ByVal labelWidth As String)
        Me.Width = labelWidth + 2 + ComboBox.Width + 2
        ' Roots only resize the panel, since the constructor has already shifted its Left; value
        ' rows realign the editors exactly as the first constructor does.
        If _IsRoot Then
            Select Case Me.Hierarchy
                Case 0
                    Me.Panel.Width = Me.Width
                Case 1
                    Me.Panel.Width = Me.Width - 16
                Case 2
                    Me.Panel.Width = Me.Width - 32
            End Select
            lbl.Left = (Me.Panel.Width - lbl.Width) / 2
        Else
            Me.Panel.Width = labelWidth
            Dim leftCtrl As Integer = Me.Panel.Left + Me.Panel.Width + 2
            ComboBox.Left = leftCtrl
            NumericUpDown.Left = leftCtrl
            TextBox.Left = leftCtrl
        End If
    End Sub
    ''' <summary>
    ''' The target editor is chosen by visibility in the same order the constructor made one
    ''' visible, with TextBox as the fallback.
    ''' </summary>
    Public Sub RefreshItem(ByVal newValue As String)
        If ComboBox.Visible Then
            ComboBox.SelectedItem = newValue
        ElseIf NumericUpDown.Visible Then
            ' Unlike the constructor, this parse uses default number styles, so exponents are
            ' rejected, and a value outside Minimum and Maximum throws.
            NumericUpDown.Value = Decimal.Parse(newValue, New System.Globalization.CultureInfo("En-US"))
        Else
            TextBox.Text = newValue
        End If
    End Sub

    ''' <summary>
    ''' Carries no arguments, so listeners must read the new value themselves.
    ''' </summary>
    Public Event ValueChanged()
    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox.SelectedIndexChanged
        RaiseEvent ValueChanged()
    End Sub
    Private Sub NumericUpDown_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown.ValueChanged
        RaiseEvent ValueChanged()
    End Sub
    Private Sub TextBox_TextChanged(sender As Object, e As EventArgs) Handles TextBox.TextChanged
        RaiseEvent ValueChanged()
    End Sub
    ''' <summary>
    ''' KeyPress fires before the typed character reaches the control, so listeners see the value
    ''' from before that key.
    ''' </summary>
    Private Sub NumericUpDown_KeyPress(sender As Object, e As KeyPressEventArgs) Handles NumericUpDown.KeyPress
        RaiseEvent ValueChanged()
    End Sub
End Class
