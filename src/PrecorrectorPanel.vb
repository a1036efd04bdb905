' Lets the user edit six K values and six P values of a board with sliders, K in thousandths and P
' in hundredths of the range -1..1, and writes each changed value back to the board. Construction
' wires every slider and checkbox by name, fills both scale lists and loads the current values
' through SetFromTextFile. A drag or key press on a slider stops the parent manager's remote menu
' acquisition. ValueChanged marks the slider as changed and moves any linked sliders by the same
' step. The mouse release, or a debounced key release, sends every marked value and restarts
' acquisition. Each group's scale list and offset slider choose a visible window that
' tkbOffsetK_Scroll or tkbOffsetP_Scroll applies to every slider's range, and bLocal keeps
' handlers from reacting to changes the code makes itself.
Imports System.IO

Public Class PrecorrectorPanel
    Private _ParentSlotPanel As SlotPanel
    ''' <summary>
    ''' One flag per slider, indexed by slider number minus one: ValueChanged sets it, and
    ''' K_MouseOrKeyUp or P_MouseOrKeyUp clears it once that value has been sent to the board.
    ''' </summary>
    Private Kchanged(5), Pchanged(5) As Boolean
    ''' <summary>
    ''' Last value seen for each K slider; ValueChanged subtracts it from the new value to get the
    ''' step applied to linked sliders.
    ''' </summary>
    Private OldValueK(5) As Integer
    Private OldValueP(5) As Integer
    ''' <summary>
    ''' Link flags behind the checkboxes: another slider follows the moved one only while its flag
    ''' here is set, not merely when its box shows checked.
    ''' </summary>
    Private manuallyCheckedK(5), manuallyCheckedP(5) As Boolean

    Public Sub New(ByVal parent As SlotPanel)
        InitializeComponent()
        _ParentSlotPanel = parent

        Dim I As Byte
        ' Each checkbox and slider gets its number 1..6 in Tag, which every shared handler uses to
        ' find its own slider, label and text box; K sliders take tab stops 1..6 and P sliders
        ' 7..12.
        For I = 1 To 6
            With DirectCast(GetControlByName("chkK" & I.ToString), CheckBox)
                .Tag = I
                AddHandler .CheckedChanged, AddressOf chkK_CheckedChanged
            End With
            With DirectCast(GetControlByName("tkbK" & I.ToString), NoFocusCuesTrackBar)
                .TabIndex = I
                .Tag = I
                AddHandler .GotFocus, AddressOf tkbK_GotFocus
                AddHandler .ValueChanged, AddressOf tkbK_ValueChanged
                AddHandler .MouseUp, AddressOf tkbK_MouseUp
                AddHandler .KeyUp, AddressOf tkbK_KeyUp
                AddHandler .MouseDown, AddressOf tkbK_MouseDown
                AddHandler .KeyDown, AddressOf tkbK_KeyDown
            End With

            With DirectCast(GetControlByName("chkP" & I.ToString), CheckBox)
                .Tag = I
                AddHandler .CheckedChanged, AddressOf chkP_CheckedChanged
            End With
            With DirectCast(GetControlByName("tkbP" & I.ToString), NoFocusCuesTrackBar)
                .TabIndex = 6 + I
                .Tag = I
                AddHandler .GotFocus, AddressOf tkbP_GotFocus
                AddHandler .ValueChanged, AddressOf tkbP_ValueChanged
                AddHandler .MouseUp, AddressOf tkbP_MouseUp
                AddHandler .KeyUp, AddressOf tkbP_KeyUp
                AddHandler .MouseDown, AddressOf tkbP_MouseDown
                AddHandler .KeyDown, AddressOf tkbP_KeyDown
            End With
        Next

        '... Add the scale values to the combo box
        cmbScaleK.Items.Add(0.1)
        cmbScaleK.Items.Add(0.2)
        cmbScaleK.Items.Add(0.5)
        ' Later code uses SelectedItem in arithmetic and compares it with 1, so the chosen item
        ' acts as the half-height of the visible window in units of one, and 1 shows the whole
        ' -1..1 range.
        cmbScaleK.Items.Add(Format(1, "0.0"))
        'Set default scale - 1
        cmbScaleK.SelectedIndex = cmbScaleK.Items.Count - 1

        '... Add the scale values to the combo box
        cmbScaleP.Items.Add(0.1)
        cmbScaleP.Items.Add(0.2)
        cmbScaleP.Items.Add(0.5)
        cmbScaleP.Items.Add(Format(1, "0.0"))
        'Set default scale - 1
        cmbScaleP.SelectedIndex = cmbScaleP.Items.Count - 1
        ' Lays the P offset range and slider window for the default scale before the board values
        ' are loaded.
        cmbScaleP_SelectedIndexChanged(Nothing, Nothing)

        'Try to set value from text file.
        SetFromTextFile()
    End Sub

    ''' <summary>
    ''' True only while SetFromTextFile puts board values on the sliders, so ValueChanged neither
    ''' marks them changed nor moves linked sliders.
    ''' </summary>
    Private bSettingFromTextFile As Boolean

    Private Editing As Boolean

    Private _ReadOnly As Boolean = False
    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(value As Boolean)
            _ReadOnly = value

            '... Disable K Zoom & Offset adjustment
            tkbOffsetK.Enabled = Not (value) AndAlso cmbScaleK.SelectedItem <> 1
            cmbScaleK.Enabled = Not (value)
            btnResetK.Enabled = Not (value)

            '... Disable P Zoom & Offset adjustment
            tkbOffsetP.Enabled = Not (value) AndAlso cmbScaleP.SelectedItem <> 1
            cmbScaleP.Enabled = Not (value)
            btnResetP.Enabled = Not (value)

            '... Disable trackbars
            For I = 1 To 6
                GetControlByName("tkbK" & I.ToString).Enabled = Not (value)
                GetControlByName("tkbP" & I.ToString).Enabled = Not (value)
            Next
        End Set
    End Property

    Private Sub cmbScaleK_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbScaleK.MouseEnter
        ToolTip1.Show("Change vertical scale.", Me.pnlKslides, cmbScaleK.Location + New Point(5, -20), 3000)
    End Sub
    ''' <summary>
    ''' Refuses a scale change when the six K values spread wider than the window, with MaxZoom
    ''' being half the window in thousandths taken from SelectedItem as it stands when the event is
    ''' raised. Example: at scale 0.2 MaxZoom is 200, and values -150 and 300 spread 450 &gt; 400,
    ''' so e.Cancel keeps the current scale.
    ''' </summary>
    Private Sub cmbScaleK_SelectedIndexChanging(ByVal sender As Object, ByRef e As MyControls.ReadOnlyComboBox.SelectedIndexChangingEventArgs) Handles cmbScaleK.SelectedIndexChanging

        Dim MaxZoom As Integer = cmbScaleK.SelectedItem * 1000
        Dim MinMinValue As Integer = 1000
        Dim MaxMaxValue As Integer = -1000
        For I As Integer = 1 To 6
            Dim tkbK As NoFocusCuesTrackBar = GetControlByName("tkbK" & I)
            If tkbK.Value < MinMinValue Then MinMinValue = tkbK.Value
            If tkbK.Value > MaxMaxValue Then MaxMaxValue = tkbK.Value
        Next

        If Math.Abs(MaxMaxValue - MinMinValue) > 2 * MaxZoom Then
            e.Cancel = True
        End If
    End Sub
    Private Sub cmbScaleK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbScaleK.SelectedIndexChanged

        Dim MaxZoom As Integer = cmbScaleK.SelectedItem * 1000
        ' The offset range becomes ±MaxZoom thousandths, so at scale 1 (MaxZoom 1000) the offset
        ' is set to 0 and disabled; tkbOffsetK_Scroll then moves the window to fit the sliders and
        ' resizes them.
        tkbOffsetK.Maximum = MaxZoom
        tkbOffsetK.Minimum = -MaxZoom
        If MaxZoom = 1000 Then tkbOffsetK.Value = 0

        If cmbScaleK.SelectedItem = 1 Then
            tkbOffsetK.Enabled = False
        Else
            tkbOffsetK.Enabled = True
        End If
        tkbOffsetK_Scroll(Me, Nothing)
    End Sub

    Private Sub cmbScaleP_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbScaleP.MouseEnter
        ToolTip1.Show("Change vertical scale.", Me.pnlPslides, cmbScaleP.Location + New Point(5, -20), 3000)
    End Sub
    ''' <summary>
    ''' Same check as for K, in hundredths: at scale 0.5 MaxZoom is 50, so P values spread over more
    ''' than 100 cancel the change.
    ''' </summary>
    Private Sub cmbScaleP_SelectedIndexChanging(ByVal sender As Object, ByRef e As MyControls.ReadOnlyComboBox.SelectedIndexChangingEventArgs) Handles cmbScaleP.SelectedIndexChanging

        Dim MaxZoom As Integer = cmbScaleP.SelectedItem * 100
        Dim MinMinValue As Integer = Integer.MaxValue
        Dim MaxMaxValue As Integer = Integer.MinValue
        For I As Integer = 1 To 6
            Dim tkbP As NoFocusCuesTrackBar = GetControlByName("tkbP" & I)
            If tkbP.Value < MinMinValue Then MinMinValue = tkbP.Value
            If tkbP.Value > MaxMaxValue Then MaxMaxValue = tkbP.Value
        Next

        If Math.Abs(MaxMaxValue - MinMinValue) > 2 * MaxZoom Then
            e.Cancel = True
        End If
    End Sub
    Private Sub cmbScaleP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbScaleP.SelectedIndexChanged

        ' Same as the K handler in hundredths: scale 1 gives MaxZoom 100, which pins the offset at
        ' 0.
        Dim MaxZoom As Integer = cmbScaleP.SelectedItem * 100
        tkbOffsetP.Maximum = MaxZoom
        tkbOffsetP.Minimum = -MaxZoom
        If MaxZoom = 100 Then tkbOffsetP.Value = 0

        If cmbScaleP.SelectedItem = 1 Then
            tkbOffsetP.Enabled = False
        Else
            tkbOffsetP.Enabled = True
        End If
        tkbOffsetP_Scroll(Me, Nothing)
    End Sub

    Private bLocal As Boolean

    Private Sub btnResetK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetK.Click
        ' Sets every K slider and the offset to 0 and writes 0 to all six board K values; bLocal
        ' holds back the checkbox and linked-move handlers so each slider is set on its own.
        bLocal = True

        'Stop Remote Menu Acquisition while doing stuff
        _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()

        'Reset global K to 0
        tkbOffsetK.Maximum = cmbScaleK.SelectedItem * 1000
        tkbOffsetK.Minimum = -tkbOffsetK.Maximum
        tkbOffsetK.Value = 0

        ' Each slider is opened to the full range so 0 fits, and the window is laid again after.
        For I As Integer = 1 To 6
            Dim tkbK As NoFocusCuesTrackBar = GetControlByName("tkbK" & I)
            tkbK.Minimum = -1000
            tkbK.Maximum = 1000
            tkbK.Value = 0
            OldValueK(I - 1) = 0
        Next
        ' With every slider and the offset at 0 the window stays centred on 0, for example
        ' -100..100 at scale 0.1, so no slider is pushed away from 0 before SetK reads it.
        tkbOffsetK_Scroll(Me, EventArgs.Empty)
        ' Sends all six values, not only those flagged in Kchanged.
        For I As Integer = 1 To 6
            SetK(I)
        Next

        'Restart Remote Menu Acquisition
        _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
        bLocal = False
    End Sub

    Private Sub btnResetP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetP.Click
        bLocal = True

        'Stop Remote Menu Acquisition while doing stuff
        _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()

        'Reset global P to 0
        tkbOffsetP.Maximum = cmbScaleP.SelectedItem * 100
        tkbOffsetP.Minimum = -tkbOffsetP.Maximum
        tkbOffsetP.Value = 0

        ' Same reset for P, in hundredths.
        For I As Integer = 1 To 6
            Dim tkbP As NoFocusCuesTrackBar = GetControlByName("tkbP" & I)
            tkbP.Minimum = -100
            tkbP.Maximum = 100
            tkbP.Value = 0
            OldValueP(I - 1) = 0
        Next
        tkbOffsetP_Scroll(Me, EventArgs.Empty)
        For I As Integer = 1 To 6
            SetP(I)
        Next

        'Restart Remote Menu Acquisition
        _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
        bLocal = False
    End Sub

    Private Sub btnResetK_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetK.MouseEnter
        ToolTip1.Show("Reset to flat correction.", Me.pnlKslides, btnResetK.Location + New Point(0, -20), 3000)
    End Sub
    Private Sub btnResetP_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetP.MouseEnter
        ToolTip1.Show("Reset to flat correction.", Me.pnlPslides, btnResetP.Location + New Point(0, -20), 3000)
    End Sub

    Private Sub tkbOffsetK_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbOffsetK.MouseEnter
        ToolTip1.Show("Change vertical offset.", Me.pnlKslides, Me.pnlKslides.PointToClient(Control.MousePosition + New Point(0, -20)), 3000)
    End Sub

    ''' <summary>
    ''' Recomputes the visible window of the K sliders, with the offset as the window centre and
    ''' MaxZoom as its half-height, both in thousandths. It runs on user scrolls and after scale
    ''' changes, resets and loads.
    ''' </summary>
    Private Sub tkbOffsetK_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbOffsetK.Scroll

        Dim MinValue As Integer = 1000
        Dim MaxValue As Integer = -1000
        For I As Integer = 1 To 6
            Dim tkbK As NoFocusCuesTrackBar = GetControlByName("tkbK" & I)
            If tkbK.Value < MinValue Then MinValue = tkbK.Value
            If tkbK.Value > MaxValue Then MaxValue = tkbK.Value
        Next

        Dim MaxZoom As Integer = cmbScaleK.SelectedItem * 1000
        '... If scale was changed, update values so they are centered in the
        'visible area
        If MaxZoom > 0 Then
            ' If the lowest slider lies below the window, the window is moved down so that its
            ' bottom edge sits on that value. For example, scale 0.2 (MaxZoom 200), offset 300 and
            ' lowest slider -50 give an offset range of -50..350 and an offset of 150. Otherwise,
            ' if the highest slider lies above the window, its top edge is put on that value.
            If (tkbOffsetK.Value - MaxZoom) > MinValue Then
                tkbOffsetK.Maximum = MinValue + 2 * MaxZoom
                tkbOffsetK.Minimum = MinValue
                tkbOffsetK.Value = MinValue + MaxZoom
            Else
                If (tkbOffsetK.Value + MaxZoom) < MaxValue Then
                    tkbOffsetK.Maximum = MaxValue
                    tkbOffsetK.Minimum = MaxValue - 2 * MaxZoom
                    tkbOffsetK.Value = MaxValue - MaxZoom
                End If
            End If
        End If

        'Do not exit current slide boundaries scale and offset
        If MaxZoom < 1000 Then
            If (tkbOffsetK.Minimum / 1000 - cmbScaleK.SelectedItem) < -1 Then
                tkbOffsetK.Minimum = -1000 + MaxZoom
                tkbOffsetK.Maximum = tkbOffsetK.Minimum + 2 * MaxZoom
            End If
            If (tkbOffsetK.Maximum / 1000 + cmbScaleK.SelectedItem) > 1 Then
                tkbOffsetK.Maximum = 1000 - MaxZoom
                tkbOffsetK.Minimum = tkbOffsetK.Maximum - 2 * MaxZoom
            End If
        End If

        ' Labels show the window's centre, top and bottom in units of one, and each slider's ends
        ' are read back from the top and bottom labels, so they match the labels exactly.
        ' LargeChange is a fiftieth of the range, for example 40 for the full 2000. A slider value
        ' outside its new ends is moved to the nearest end, which raises ValueChanged and marks
        ' that slider changed.
        lblZeroK.Text = Format(tkbOffsetK.Value / 1000, "0.000")
        lblMaxK.Text = Format((tkbOffsetK.Value / 1000 + cmbScaleK.SelectedItem), "0.000")
        lblMinK.Text = Format((tkbOffsetK.Value / 1000 - cmbScaleK.SelectedItem), "0.000")
        For I As Integer = 1 To 6
            Dim tkbK As NoFocusCuesTrackBar = GetControlByName("tkbK" & I)
            tkbK.Maximum = lblMaxK.Text * 1000
            tkbK.Minimum = lblMinK.Text * 1000
            tkbK.LargeChange = (tkbK.Maximum - tkbK.Minimum) / 50
        Next
    End Sub
    Private Sub tkbOffsetP_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbOffsetP.MouseEnter
        ToolTip1.Show("Change vertical offset.", Me.pnlPslides, Me.pnlPslides.PointToClient(Control.MousePosition) + New Point(0, -20), 3000)
    End Sub

    ''' <summary>
    ''' Same window logic as tkbOffsetK_Scroll, in hundredths, with two-decimal labels.
    ''' </summary>
    Private Sub tkbOffsetP_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbOffsetP.Scroll

        Dim MinValue As Integer = Integer.MaxValue
        Dim MaxValue As Integer = Integer.MinValue
        For I As Integer = 1 To 6
            Dim tkbK As NoFocusCuesTrackBar = GetControlByName("tkbP" & I)
            If tkbK.Value < MinValue Then MinValue = tkbK.Value
            If tkbK.Value > MaxValue Then MaxValue = tkbK.Value
        Next

        Dim MaxZoom As Integer = cmbScaleP.SelectedItem * 100
        '... If scale was changed, update values so they are centered in the
        'visible area
        If MaxZoom > 0 Then
            If (tkbOffsetP.Value - MaxZoom) > MinValue Then
                tkbOffsetP.Maximum = MinValue + 2 * MaxZoom
                tkbOffsetP.Minimum = MinValue
                tkbOffsetP.Value = MinValue + MaxZoom
            Else
                If (tkbOffsetP.Value + MaxZoom) < MaxValue Then
                    tkbOffsetP.Maximum = MaxValue
                    tkbOffsetP.Minimum = MaxValue - 2 * MaxZoom
                    tkbOffsetP.Value = MaxValue - MaxZoom
                End If
            End If
        End If

        'Do not exit current slide boundaries scale and offset
        If MaxZoom < 100 Then
            If (tkbOffsetP.Minimum / 100 - cmbScaleP.SelectedItem) < -1 Then
                tkbOffsetP.Minimum = -100 + MaxZoom
                tkbOffsetP.Maximum = tkbOffsetP.Minimum + 2 * MaxZoom
            End If
            If (tkbOffsetP.Maximum / 100 + cmbScaleP.SelectedItem) > 1 Then
                tkbOffsetP.Maximum = 100 - MaxZoom
                tkbOffsetP.Minimum = tkbOffsetP.Maximum - 2 * MaxZoom
            End If
        End If

        lblZeroP.Text = Format(tkbOffsetP.Value / 100, "0.00")
        lblMaxP.Text = Format((tkbOffsetP.Value / 100 + cmbScaleP.SelectedItem), "0.00")
        lblMinP.Text = Format((tkbOffsetP.Value / 100 - cmbScaleP.SelectedItem), "0.00")
        For I As Integer = 1 To 6
            Dim tkbP As NoFocusCuesTrackBar = GetControlByName("tkbP" & I)

            tkbP.Maximum = lblMaxP.Text * 100
            tkbP.Minimum = lblMinP.Text * 100
            tkbP.LargeChange = (tkbP.Maximum - tkbP.Minimum) / 50
        Next
    End Sub

    ''' <summary>
    ''' Links or unlinks a K slider. An uncheck that arrives while the link flag is clear is turned
    ''' back into a check, and the nested CheckedChanged then sets the flag, so such a box ends up
    ''' checked and linked. An uncheck while the flag is set clears it.
    ''' </summary>
    Private Sub chkK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bLocal Then Exit Sub

        If Not manuallyCheckedK(sender.Tag - 1) And Not sender.Checked Then sender.Checked = True
        manuallyCheckedK(sender.tag - 1) = sender.Checked

        ' Focus goes to the slider just linked; after an unlink it goes to the first slider whose
        ' box is still checked, or else back to this one.
        If sender.Checked Then
            GetControlByName("tkbK" & sender.Tag).Focus()
        Else
            For I As Integer = 1 To 6
                If DirectCast(GetControlByName("chkK" & I), CheckBox).Checked Then
                    GetControlByName("tkbK" & I).Focus()
                    Exit Sub
                End If
            Next
            GetControlByName("tkbK" & sender.Tag).Focus()
        End If
    End Sub

    ''' <summary>
    ''' Frames the label of the focused slider only; K_MouseOrKeyUp later uses that frame to find
    ''' which slider to refocus.
    ''' </summary>
    Private Sub tkbK_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        For I As Integer = 1 To 6
            If I = sender.Tag Then
                DirectCast(GetControlByName("lblK" & I), Label).BorderStyle = BorderStyle.FixedSingle
            Else
                DirectCast(GetControlByName("lblK" & I), Label).BorderStyle = BorderStyle.None
            End If
        Next
    End Sub
    Private Sub tkbK_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The text box follows the slider in units of one even while loading; for example, 250
        ' shows 0.250.
        GetControlByName("txtK" & sender.Tag).Text = Format(sender.Value / 1000, "0.000")
        If bSettingFromTextFile Then Exit Sub
        Kchanged(sender.Tag - 1) = True

        ' Only a change not made by this loop moves linked sliders. Each other linked slider moves
        ' by the same step from this slider's last value, clamped to its own ends: a step from 100
        ' to 150 moves a linked slider at 980 with maximum 1000 to 1000. The moved sliders' own
        ' ValueChanged runs with bLocal set, so it only updates their text and marks them changed.
        If Not bLocal Then
            bLocal = True
            For channel As Integer = 1 To 6
                If (channel <> sender.Tag) And manuallyCheckedK(channel - 1) Then
                    Dim MoveValue As Integer = sender.Value - OldValueK(sender.Tag - 1)
                    Dim Tk As NoFocusCuesTrackBar = GetControlByName("tkbK" & channel)
                    If Tk.Value + MoveValue > Tk.Maximum Then
                        Tk.Value = Tk.Maximum
                    ElseIf Tk.Value + MoveValue < Tk.Minimum Then
                        Tk.Value = Tk.Minimum
                    Else
                        Tk.Value += MoveValue
                    End If
                    OldValueK(channel - 1) = Tk.Value
                End If
            Next
            ' The next step is measured from this value; linked sliders get theirs stored inside
            ' the loop, and changes made while bLocal is set store nothing here.
            OldValueK(sender.Tag - 1) = sender.Value
            bLocal = False
        End If

    End Sub
    ''' <summary>
    ''' Holds off remote acquisition for the whole drag; the matching restart is at the end of
    ''' K_MouseOrKeyUp.
    ''' </summary>
    Private Sub tkbK_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
    End Sub
    Private Sub tkbK_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        K_MouseOrKeyUp()
    End Sub
    Private Sub tkbK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
    End Sub
    Private Sub tkbK_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Each key release restarts the timer, so a run of key presses sends to the board only
        ' once, when the timer elapses after the last release.
        tmrKKeyUp.Stop()
        tmrKKeyUp.Start()
    End Sub

    ''' <summary>
    ''' Same linking rules as chkK_CheckedChanged, for the P sliders.
    ''' </summary>
    Private Sub chkP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bLocal Then Exit Sub

        If Not manuallyCheckedP(sender.Tag - 1) And Not sender.Checked Then sender.Checked = True
        manuallyCheckedP(sender.tag - 1) = sender.Checked
        If sender.Checked Then
            GetControlByName("tkbP" & sender.Tag).Focus()
        Else
            For I As Integer = 1 To 6
                If DirectCast(GetControlByName("chkP" & I), CheckBox).Checked Then
                    GetControlByName("tkbP" & I).Focus()
                    Exit Sub
                End If
            Next
            GetControlByName("tkbP" & sender.Tag).Focus()
        End If
    End Sub

    Private Sub tkbP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        For I As Integer = 1 To 6
            If I = sender.Tag Then
                DirectCast(GetControlByName("lblP" & I), Label).BorderStyle = BorderStyle.FixedSingle
            Else
                DirectCast(GetControlByName("lblP" & I), Label).BorderStyle = BorderStyle.None
            End If
        Next
    End Sub

    Private Sub tkbP_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Same as tkbK_ValueChanged in hundredths: 25 shows 0.25, and linked P sliders move by the
        ' same step.
        GetControlByName("txtP" & sender.Tag).Text = Format(sender.Value / 100, "0.00")
        If bSettingFromTextFile Then Exit Sub
        Pchanged(sender.Tag - 1) = True

        If Not bLocal Then
            bLocal = True
            For channel As Integer = 1 To 6
                If (channel <> sender.Tag) And manuallyCheckedP(channel - 1) Then
                    Dim MoveValue As Integer = sender.Value - OldValueP(sender.Tag - 1)
                    Dim Tk As NoFocusCuesTrackBar = GetControlByName("tkbP" & channel)
                    If Tk.Value + MoveValue > Tk.Maximum Then
                        Tk.Value = Tk.Maximum
                    ElseIf Tk.Value + MoveValue < Tk.Minimum Then
                        Tk.Value = Tk.Minimum
                    Else
                        Tk.Value += MoveValue
                    End If
                    OldValueP(channel - 1) = Tk.Value
                End If
            Next
            OldValueP(sender.Tag - 1) = sender.Value
            bLocal = False
        End If
    End Sub
    Private Sub tkbP_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
    End Sub
    Private Sub tkbP_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        P_MouseOrKeyUp()
    End Sub
    Private Sub tkbP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
    End Sub
    Private Sub tkbP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        tmrPKeyUp.Stop()
        tmrPKeyUp.Start()
    End Sub

    Private Sub tmrKKeyUp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrKKeyUp.Tick
        ' The timer stops itself, so each burst of key releases ends in one send.
        tmrKKeyUp.Stop()
        K_MouseOrKeyUp()
    End Sub
    Private Sub tmrPKeyUp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPKeyUp.Tick
        tmrPKeyUp.Stop()
        P_MouseOrKeyUp()
    End Sub

    ''' <summary>
    ''' Sends every K value marked changed, including linked sliders moved along with the dragged
    ''' one. While any value is sent both slider panels are disabled, so no slider of either group
    ''' moves during the writes. Focus then returns to the slider whose label GotFocus framed, and
    ''' acquisition restarts.
    ''' </summary>
    Private Sub K_MouseOrKeyUp()
        'We are assuming you can only move one slide at a time, but the other slides
        'may also move in parallel
        For I As Integer = 0 To 5
            If Kchanged(I) Then
                pnlKslides.Enabled = False
                pnlPslides.Enabled = False
                ' The flag is cleared even if the write failed, because SetBoardValue only shows a
                ' message box; that value is not sent again until the slider changes.
                SetK(I + 1)
                Kchanged(I) = False
            End If
        Next
        pnlKslides.Enabled = True
        pnlPslides.Enabled = True

        For I As Integer = 1 To 6
            If DirectCast(GetControlByName("lblK" & I), Label).BorderStyle = BorderStyle.FixedSingle Then
                GetControlByName("tkbK" & I).Focus()
                Exit For
            End If
        Next

        _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
    End Sub

    ''' <summary>
    ''' Same sending for P; it clears only the P flags, so K values still marked wait for the next K
    ''' release.
    ''' </summary>
    Private Sub P_MouseOrKeyUp()
        'We are assuming you can only move one slide at a time, but the other slides
        'may also move in parallel
        For I As Integer = 0 To 5
            If Pchanged(I) Then
                pnlPslides.Enabled = False
                pnlKslides.Enabled = False
                SetP(I + 1)
                Pchanged(I) = False
            End If
        Next
        pnlPslides.Enabled = True
        pnlKslides.Enabled = True

        For I As Integer = 1 To 6
            If DirectCast(GetControlByName("lblP" & I), Label).BorderStyle = BorderStyle.FixedSingle Then
                GetControlByName("tkbP" & I).Focus()
                Exit For
            End If
        Next

        _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
    End Sub

    ''' <summary>
    ''' Finds a control through the instance field whose name is an underscore plus Name, public or
    ''' not and ignoring case, and returns Nothing when no such field exists; a misspelled name
    ''' therefore fails at the caller's first member access, such as .Tag.
    ''' </summary>
    Private Function GetControlByName(ByVal Name As String) As Control
        Dim Info As System.Reflection.FieldInfo = Me.GetType().GetField("_" & Name, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic)
        If Info Is Nothing Then
            Return Nothing
        Else
            Return CType(Info.GetValue(Me), Control)
        End If
    End Function

#Region " Board values "

    ''' <summary>
    ''' Puts the board's K1..K6 (amplitude) and P1..P6 (phase) on the sliders; nothing is then
    ''' left to send. (While a slider is dragged the remote menu acquisition, which calls this, is
    ''' stopped.) A board without these variables throws, so SlotPanel shows no Precorrection tab.
    ''' </summary>
    Public Sub SetFromTextFile()
        ' The board is looked up again at each load and each write rather than kept, so both
        ' follow BoardLocation as it stands at that moment.
        Dim Board As MyClasses.Mainframe.Board = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_ParentSlotPanel.BoardLocation)
        ' Finally clears the flag even when a variable is missing or cannot be parsed; the
        ' exception still reaches the caller, and the changed flags and the window are then left
        ' as they were.
        bSettingFromTextFile = True
        Try
            For I As Integer = 1 To 6
                ' The stored old values are the clamped slider values, so the first linked step
                ' after a load is measured from what the slider shows.
                OldValueK(I - 1) = SetSlider(GetControlByName("tkbK" & I), Board.Variables("K" & I), 1000)
                OldValueP(I - 1) = SetSlider(GetControlByName("tkbP" & I), Board.Variables("P" & I), 100)
            Next
        Finally
            bSettingFromTextFile = False
        End Try
        ' Also drops flags from edits not yet sent, since the board's values have just replaced
        ' them.
        Array.Clear(Kchanged, 0, 6)
        Array.Clear(Pchanged, 0, 6)
        ' The window follows the values: the offset is moved when one lies outside it.
        tkbOffsetK_Scroll(Me, EventArgs.Empty)
        tkbOffsetP_Scroll(Me, EventArgs.Empty)
    End Sub

    ''' <summary>The slider is opened to the full range (-1..1) so any value fits until the window is laid again.</summary>
    Private Function SetSlider(ByVal Slider As NoFocusCuesTrackBar, ByVal Variable As MyClasses.Mainframe.Board.MenuVariable, ByVal UnitsPerOne As Integer) As Integer
        ' Surrounding blanks and any leading ! characters are removed, and the number is read in
        ' invariant culture, then scaled, rounded to slider units and clamped to the full range.
        ' For example, "!0.25" with 1000 gives 250, and 1.7 gives 1700, clamped to 1000. Text that
        ' cannot be parsed throws a FormatException to SetFromTextFile's caller.
        Dim Value As Double = Double.Parse(Variable.CurrentValue.Trim.TrimStart("!"c), Globalization.CultureInfo.InvariantCulture)
        Slider.Minimum = -UnitsPerOne
        Slider.Maximum = UnitsPerOne
        Slider.Value = CInt(Math.Max(-UnitsPerOne, Math.Min(UnitsPerOne, Math.Round(Value * UnitsPerOne))))
        Return Slider.Value
    End Function

    ''' <summary>
    ''' Converts slider units back to the board's units of one, so 250 becomes 0.25; SetP divides by
    ''' 100, so -30 becomes -0.3.
    ''' </summary>
    Private Sub SetK(ByVal Index As Integer)
        SetBoardValue("K" & Index, DirectCast(GetControlByName("tkbK" & Index), NoFocusCuesTrackBar).Value / 1000)
    End Sub

    Private Sub SetP(ByVal Index As Integer)
        SetBoardValue("P" & Index, DirectCast(GetControlByName("tkbP" & Index), NoFocusCuesTrackBar).Value / 100)
    End Sub

    ''' <summary>
    ''' Writes one board variable; any failure is shown as a message box and swallowed, so callers
    ''' that loop over the channels go on with the next one.
    ''' </summary>
    Private Sub SetBoardValue(ByVal Name As String, ByVal Value As Double)
        Try
            _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_ParentSlotPanel.BoardLocation).Variables(Name).Set(Value, True)
        Catch ex As Exception
            MyControls.CMessageBox.Show(Name & " not set: " & ex.Message, "Precorrection", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
