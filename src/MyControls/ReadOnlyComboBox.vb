Namespace Global.MyControls

    ''' <summary>
    ''' A combo box whose text cannot be typed while ReadOnly: keys only pick a list item, found as
    ''' SearchingMode says. Every change of the selected index first raises SelectedIndexChanging,
    ''' with SelectedItem already at the new item; a handler that sets Cancel puts the old index
    ''' back and SelectedIndexChanged is not raised.
    ''' </summary>
    Public Class ReadOnlyComboBox
        Inherits ComboBox

        ''' <summary>
        ''' How typed keys pick an item while ReadOnly: not at all, by the first letter (repeating the
        ''' key steps through the items with that letter), or by the typed string's beginning.
        ''' NonCaseSensitive and AUTOSUGGEST_SUGGESTION compare ignoring case.
        ''' </summary>
        Public Enum ReadOnlyComboBoxSearchingMode
            DefaultMode
            None
            NoSearch
            Off
            Fixed
            BySingleKey
            ByString
            BeginsWith
            StartsWith
            StringStartsWith
            MatchBeginning
            MatchingText
            FirstLettersMatchItem
            FirstMatchingItemStartingWithString
            SelectTypedItem
            SelectsMatchingItem
            Text
            TextBased
            NumberSearch
            NonCaseSensitive
            AUTOSUGGEST_SUGGESTION
        End Enum

        Public Class SelectedIndexChangingEventArgs
            Inherits EventArgs
            Public Cancel As Boolean = False
            Public ReadOnly OldIndex As Integer
            Public ReadOnly NewIndex As Integer
            Public Sub New(ByVal oldIndex As Integer, ByVal newIndex As Integer)
                Me.OldIndex = oldIndex
                Me.NewIndex = newIndex
            End Sub
        End Class

        Public Delegate Sub SelectedIndexChangingEventHandler(ByVal sender As Object, ByRef e As SelectedIndexChangingEventArgs)
        Public Event SelectedIndexChanging As SelectedIndexChangingEventHandler

        Private _ReadOnly As Boolean = False
        Private _SearchingMode As ReadOnlyComboBoxSearchingMode = ReadOnlyComboBoxSearchingMode.DefaultMode
        Private _LastIndex As Integer = -1
        Private _Reverting As Boolean = False
        Private _Typed As String = ""
        Private _LastKeyTime As DateTime = DateTime.MinValue

        Public Property [ReadOnly]() As Boolean
            Get
                Return _ReadOnly
            End Get
            Set(ByVal value As Boolean)
                _ReadOnly = value
            End Set
        End Property

        Public Property SearchingMode() As ReadOnlyComboBoxSearchingMode
            Get
                Return _SearchingMode
            End Get
            Set(ByVal value As ReadOnlyComboBoxSearchingMode)
                _SearchingMode = value
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            If _Reverting Then Return
            Dim args As New SelectedIndexChangingEventArgs(_LastIndex, Me.SelectedIndex)
            RaiseEvent SelectedIndexChanging(Me, args)
            If args.Cancel Then
                _Reverting = True
                Try
                    Me.SelectedIndex = If(_LastIndex < Me.Items.Count, _LastIndex, -1)
                Finally
                    _Reverting = False
                End Try
                Return
            End If
            _LastIndex = Me.SelectedIndex
            MyBase.OnSelectedIndexChanged(e)
        End Sub

#Region "Read only keys"
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            ' Delete, cut and paste would edit the text.
            If _ReadOnly AndAlso (e.KeyCode = Keys.Delete OrElse (e.Control AndAlso (e.KeyCode = Keys.V OrElse e.KeyCode = Keys.X)) OrElse
                                  (e.Shift AndAlso (e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Delete))) Then
                e.Handled = True
                e.SuppressKeyPress = True
                Return
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If Not _ReadOnly Then Return
            e.Handled = True
            If Char.IsControl(e.KeyChar) Then Return
            Dim index As Integer = FindItem(e.KeyChar)
            If index <> -1 Then Me.SelectedIndex = index
        End Sub

        ''' <summary>The item that the typed key picks in the current SearchingMode, or -1.</summary>
        Protected Function FindItem(ByVal key As Char) As Integer
            Dim cmp As StringComparison = StringComparison.Ordinal
            Select Case _SearchingMode
                Case ReadOnlyComboBoxSearchingMode.None, ReadOnlyComboBoxSearchingMode.NoSearch, ReadOnlyComboBoxSearchingMode.Off, ReadOnlyComboBoxSearchingMode.Fixed
                    Return -1
                Case ReadOnlyComboBoxSearchingMode.DefaultMode, ReadOnlyComboBoxSearchingMode.BySingleKey
                    ' Steps through the items starting with the key, from the one after the selection.
                    For i As Integer = 1 To Me.Items.Count
                        Dim j As Integer = (Me.SelectedIndex + i) Mod Me.Items.Count
                        If Me.GetItemText(Me.Items(j)).StartsWith(key.ToString, StringComparison.OrdinalIgnoreCase) Then Return j
                    Next
                    Return -1
                Case ReadOnlyComboBoxSearchingMode.NonCaseSensitive, ReadOnlyComboBoxSearchingMode.AUTOSUGGEST_SUGGESTION
                    cmp = StringComparison.OrdinalIgnoreCase
            End Select
            ' String modes: keys typed within a second of each other build one search string.
            If (DateTime.Now - _LastKeyTime).TotalMilliseconds > 1000 Then _Typed = ""
            _LastKeyTime = DateTime.Now
            _Typed &= key
            For i As Integer = 0 To Me.Items.Count - 1
                If Me.GetItemText(Me.Items(i)).StartsWith(_Typed, cmp) Then Return i
            Next
            Return -1
        End Function
#End Region

    End Class

    ''' <summary>
    ''' A ReadOnlyComboBox whose drop-down list takes DropSize instead of the box's width.
    ''' </summary>
    Public Class ComboBoxResizable
        Inherits ReadOnlyComboBox

        Public Enum SizeMode
            UseComboSize
            UseDropSize
            SizeChangeable
            Windows8
        End Enum

        Private _DropDownSizeMode As SizeMode = SizeMode.UseComboSize
        Private _DropSize As New Size(200, 200)
        Private _ControlSize As New Size(1, 1)
        Private _AllowResizeDropDown As Boolean = False

        Public Property DropDownSizeMode() As SizeMode
            Get
                Return _DropDownSizeMode
            End Get
            Set(ByVal value As SizeMode)
                _DropDownSizeMode = value
            End Set
        End Property

        Public Property DropSize() As Size
            Get
                Return _DropSize
            End Get
            Set(ByVal value As Size)
                _DropSize = value
            End Set
        End Property

        ''' <summary>Smallest size the drop-down list may take.</summary>
        Public Property ControlSize() As Size
            Get
                Return _ControlSize
            End Get
            Set(ByVal value As Size)
                _ControlSize = value
            End Set
        End Property

        ''' <summary>With SizeChangeable or Windows8, the list takes DropSize only while this is True.</summary>
        Public Property AllowResizeDropDown() As Boolean
            Get
                Return _AllowResizeDropDown
            End Get
            Set(ByVal value As Boolean)
                _AllowResizeDropDown = value
            End Set
        End Property

        Protected Overrides Sub OnDropDown(ByVal e As EventArgs)
            If _DropDownSizeMode = SizeMode.UseDropSize OrElse (_DropDownSizeMode >= SizeMode.SizeChangeable AndAlso _AllowResizeDropDown) Then
                Me.DropDownWidth = Math.Max(Math.Max(_DropSize.Width, _ControlSize.Width), Me.Width)
                Me.DropDownHeight = Math.Max(_DropSize.Height, Math.Max(_ControlSize.Height, 1))
            Else
                Me.DropDownWidth = Me.Width
            End If
            MyBase.OnDropDown(e)
        End Sub

    End Class

End Namespace
