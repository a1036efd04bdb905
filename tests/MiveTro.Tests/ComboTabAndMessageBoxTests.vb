' Checks the program's read-only combo box, tab control and message box through their events,
' selection and return values. TypeKey pushes a single key through a combo's key handling and
' reports whether the combo swallowed it. Both cancellation tests add a handler that cancels on
' one condition and check that nothing changed. They then lift that condition and check that the
' next change goes through with exactly one change notice. The message box test first has
' DialogAnswerer answer a shown box, then builds a box without showing it to check its layout.
Imports System.Reflection
Imports System.Windows.Forms
Imports MiveTro

Public Class ComboTabAndMessageBoxTests

    ''' <summary>
    ''' Calls Control's protected OnKeyPress by reflection. Invoke dispatches to the combo's own
    ''' override, so the key takes the same path as a typed one. The result is True when the combo
    ''' marked the key handled and so kept it out of its text.
    ''' </summary>
    Private Shared Function TypeKey(ByVal cmb As ComboBox, ByVal key As Char) As Boolean
        Dim e As New KeyPressEventArgs(key)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(cmb, New Object() {e})
        Return e.Handled
    End Function

    <Fact>
    Public Sub ReadOnlyComboTakesNoTypedTextButPicksTheMatchingItem()
        Using port As New BMPort
            Dim cmb = port.cmbType   ' "Output", "Input", "Bidirectional", ReadOnly, TextBased
            cmb.SelectedIndex = 0
            ' In read-only mode "B" is swallowed (Handled is True), yet it still moves the
            ' selection from "Output" to the item that starts with B.
            Assert.True(TypeKey(cmb, "B"c))
            Assert.Equal("Bidirectional", cmb.SelectedItem)
            ' A key that starts no item changes nothing.
            System.Threading.Thread.Sleep(1100)
            Assert.True(TypeKey(cmb, "z"c))
            Assert.Equal("Bidirectional", cmb.SelectedItem)
            ' Once the combo is editable it no longer swallows keys, so "O" is left to normal text
            ' entry and Handled stays False.
            cmb.ReadOnly = False
            Assert.False(TypeKey(cmb, "O"c))
        End Using
    End Sub

    <Fact>
    Public Sub CancelledIndexChangeKeepsTheOldItemAndRaisesNoChanged()
        Dim cmb As New MyControls.ReadOnlyComboBox
        cmb.Items.AddRange(New Object() {"2k", "8k", "32k"})
        cmb.SelectedIndex = 0
        Dim seenInChanging As Object = Nothing
        Dim changed As Integer = 0
        ' Inside the handler SelectedItem already shows the item being chosen ("32k" for index 2),
        ' so the cancel is decided on the new item. The assertions below show that cancelling
        ' restores "2k" and raises no SelectedIndexChanged.
        AddHandler cmb.SelectedIndexChanging, Sub(sender As Object, ByRef e As MyControls.ReadOnlyComboBox.SelectedIndexChangingEventArgs)
                                                  seenInChanging = cmb.SelectedItem
                                                  If cmb.SelectedItem = "32k" Then e.Cancel = True
                                              End Sub
        AddHandler cmb.SelectedIndexChanged, Sub() changed += 1
        cmb.SelectedIndex = 2
        Assert.Equal("32k", seenInChanging)
        Assert.Equal("2k", cmb.SelectedItem)
        Assert.Equal(0, changed)
        ' Index 1 gives "8k", which the handler does not cancel, so the change stays and
        ' SelectedIndexChanged is raised exactly once.
        cmb.SelectedIndex = 1
        Assert.Equal("8k", cmb.SelectedItem)
        Assert.Equal(1, changed)
    End Sub

    <Fact>
    Public Sub CancelledTabChangeKeepsThePageBeingLeft()
        Dim tc As New MyControls.MyTabControl
        Dim p1 As New MyControls.MyTabControl.MyTabPage With {.Title = "Main"}
        Dim p2 As New MyControls.MyTabControl.MyTabPage With {.Title = "Slot 1"}
        tc.Items.AddRange({p1, p2})
        tc.SelectedIndex = 0
        Dim leaving As MyControls.MyTabControl.MyTabPage = Nothing
        Dim changes As New List(Of MyControls.MyTabControl.MyTabPageChangeTypes)
        ' Unlike the combo, SelectedItem during TabPageSelecting is still the page being left
        ' (p1). The cancel here depends on the first page's title, so the test can lift it later
        ' by renaming that page.
        AddHandler tc.TabPageSelecting, Sub(e)
                                            leaving = tc.SelectedItem
                                            e.Cancel = (tc.Items(0).Title = "Main")
                                        End Sub
        AddHandler tc.TabPageSelectionChanged, Sub(e) changes.Add(e.ChangeType)
        tc.SelectedItem = p2
        Assert.Same(p1, leaving)
        Assert.Same(p1, tc.SelectedItem)
        Assert.Empty(changes)
        ' Renaming the first page lifts the cancel, so the switch goes through. Single then checks
        ' that exactly one change was reported and that it is PageSelectionChanged.
        p1.Title = "Slot 0"
        tc.SelectedIndex = 1
        Assert.Same(p2, tc.SelectedItem)
        Assert.Equal(MyControls.MyTabControl.MyTabPageChangeTypes.PageSelectionChanged, changes.Single)
    End Sub

    <Fact>
    Public Sub MessageBoxReturnsTheButtonClicked()
        Dim res As DialogResult
        ' DialogAnswerer is given the button text "No" for the box opened inside this Using, and
        ' Show must return the matching DialogResult.No.
        Using answers As New DialogAnswerer("No")
            res = MyControls.CMessageBox.Show("Continue?", "Test", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        End Using
        Assert.Equal(DialogResult.No, res)
        ' A text with new lines (its first paragraph wrapped into two) shows all its lines above the buttons, inside an 800x600 screen.
        Dim text = "Performing a restore process the current configuration of the EK-MFR frame 'Frame 1' (IP Address: 192.168.10.20) located on site 'Site 1' will be lost!" & vbNewLine & vbNewLine & "Continue with the restore process?"
        ' Builds the box through its non-public constructor so its controls can be inspected
        ' without showing it. The arguments are those passed to Show plus a default button.
        Using box = CType(Activator.CreateInstance(GetType(MyControls.CMessageBox), BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Object() {text, "Test", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2}, Nothing), Form)
            Dim lbl = box.Controls.OfType(Of Label).Single
            ' At least four lines are expected: two for the wrapped first paragraph, one for the
            ' empty line from the double vbNewLine and one for the question, so 2 + 1 + 1 = 4 font
            ' heights.
            Assert.True(lbl.Height >= 4 * lbl.Font.Height)
            ' The single FlowLayoutPanel that holds the buttons must start below the label's
            ' bottom edge, so no line of text sits behind the buttons.
            Assert.True(box.Controls.OfType(Of FlowLayoutPanel).Single.Top > lbl.Bottom)
            Assert.True(box.Width <= 800)
        End Using
    End Sub

End Class
