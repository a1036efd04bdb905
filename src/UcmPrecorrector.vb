' Lets the user shape two sets of precorrection sliders, G and P, and writes each slider's value
' to a board variable of the parent slot panel. In each set, a scale combo and an offset slider
' together fix the minimum and maximum of every slider, and a scale is refused when the sliders'
' spread would not fit. Moving one slider drags the other checked sliders of its set by the same
' step. A value reaches the board only on mouse or key release, and the manager's remote menu
' acquisition is stopped from press until release.
Option Explicit On

Public Class UcmPrecorrector
    'Parent 
    Dim _ParentSlotPanel As SlotPanel

    'Array of Trackbars
    Friend tkbG() As CustomTrackBar
    Friend tkbP() As CustomTrackBar

    'Dirty bit, (assume array is 0 based)
    Dim Gchanged() As Boolean
    Dim Pchanged() As Boolean
    ''' <summary>
    ''' Last known value per slider, used to work out the step that linked sliders follow.
    ''' </summary>
    Dim OldValueG() As Integer
    Dim OldValueP() As Integer
    ''' <summary>
    ''' Marks which sliders follow the step of another slider in the same set.
    ''' </summary>
    Dim manuallyCheckedG() As Boolean
    Dim manuallyCheckedP() As Boolean

    'Boolean for controlling events and save operations
    Dim bLocal As Boolean   'Modification originated in the code
    ''' <summary>
    ''' While True, value changes neither mark sliders dirty nor propagate.
    ''' </summary>
    Dim bSettingFromTextFile As Boolean 'Modification originated in the code while loading from txt file
    Dim Editing As Boolean

    ''' <summary>
    ''' Board variable names, indexed like the slider arrays.
    ''' </summary>
    Dim GVarNames() As String
    Dim PVarNames() As String

    Dim _ReadOnly As Boolean

    Public Sub New()
        InitializeComponent()
        AddHandler tkbOffsetP.Scroll, AddressOf tkbOffsetP_Scroll
        AddHandler cmbScaleP.SelectedIndexChanging, AddressOf cmbScaleP_SelectedIndexChanging
        AddHandler tkbOffsetG.Scroll, AddressOf tkbOffsetG_Scroll
        AddHandler cmbScaleG.SelectedIndexChanging, AddressOf cmbScaleG_SelectedIndexChanging
    End Sub

    Public Property [ReadOnly] As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(value As Boolean)
            ' tkbG and tkbP must already be built, because their lengths are read below.
            _ReadOnly = value
            cmbScaleG.Enabled = Not value
            cmbScaleP.Enabled = Not value
            tkbOffsetG.Enabled = Not value
            tkbOffsetP.Enabled = Not value
            btnResetK.Enabled = Not value
            btnResetP.Enabled = Not value
            For i As Integer = 0 To tkbG.Length - 1
                tkbG(i).Enabled = Not _ReadOnly
            Next
            For i As Integer = 0 To tkbP.Length - 1
                tkbP(i).Enabled = Not _ReadOnly
            Next
        End Set
    End Property

    Private Sub cmbScaleG_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbScaleG.SelectedIndexChanged
        ' Ticks are spaced by (1 / scale) * 5, so a scale of 0.5 gives 10 and 0.25 gives 20.
        tkbOffsetG.TickFrequency = 1 / cmbScaleG.SelectedItem * 5
        ' At scale 1 the half window is 1000, so SetWindow narrows the offset range to 0..0 and
        ' the offset slider has nothing to do.
        If cmbScaleG.SelectedItem = 1 Then tkbOffsetG.Enabled = False Else tkbOffsetG.Enabled = True
        ' Reapplies the window so the slider limits match the new scale.
        tkbOffsetG_Scroll(Me, Nothing)
    End Sub

    Private Sub cmbScaleP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbScaleP.SelectedIndexChanged
        tkbOffsetP.TickFrequency = 1 / cmbScaleP.SelectedItem * 5
        If cmbScaleP.SelectedItem = 1 Then tkbOffsetP.Enabled = False Else tkbOffsetP.Enabled = True
        tkbOffsetP_Scroll(Me, Nothing)
    End Sub

    Private Sub btnResetK_Click(sender As Object, e As EventArgs) Handles btnResetK.Click
        ' bLocal stops the zeroing from dragging linked sliders, and acquisition stays stopped
        ' until every value has been written.
        bLocal = True
        _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
        tkbOffsetG.Value = 0
        ' Centres the window on 0 before the sliders are zeroed.
        tkbOffsetG_Scroll(Me, EventArgs.Empty)
        For i = 0 To tkbG.Length - 1
            tkbG(i).Value = 0
            OldValueG(i) = 0
        Next
        ' Each board variable is written only after all sliders are zeroed; a failed write is
        ' reported by SetBoardValue and the loop goes on.
        For i = 0 To tkbG.Length - 1
            SetK(i)
        Next
        _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
        bLocal = False
    End Sub

    Private Sub btnResetP_Click(sender As Object, e As EventArgs) Handles btnResetP.Click
        bLocal = True
        _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
        tkbOffsetP.Value = 0
        tkbOffsetP_Scroll(Me, EventArgs.Empty)
        For i = 0 To tkbP.Length - 1
            tkbP(i).Value = 0
            OldValueP(i) = 0
        Next
        For i = 0 To tkbP.Length - 1
            SetP(i)
        Next
        _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
        bLocal = False
    End Sub

    Private Sub btnResetK_MouseEnter(sender As Object, e As EventArgs) Handles btnResetK.MouseEnter
        ToolTip1.Show("Reset to flat correction.", pnlKslides, btnResetK.Location + New Size(0, -20), 3000)
    End Sub

    Private Sub btnResetP_MouseEnter(sender As Object, e As EventArgs) Handles btnResetP.MouseEnter
        ToolTip1.Show("Reset to flat correction.", pnlPslides, btnResetP.Location + New Size(0, -20), 3000)
    End Sub

    ''' <summary>
    ''' Example: if slider 1 is checked and slider 0 moves from its old value 100 to 150, the step
    ''' is 50, so slider 1 at 980 is clamped to its maximum of 1000 and both old values are updated.
    ''' </summary>
    Private Sub tkbG_ValueChanged(sender As Object, e As EventArgs)
        If bSettingFromTextFile = False Then
            Gchanged(sender.Tag) = True
            If bLocal = False Then
                bLocal = True
                ' Only indices 0 to 2 are considered here.
                For i = 0 To 2
                    If i <> sender.Tag And manuallyCheckedG(i) Then
                        Dim difference As Integer = sender.Value - OldValueG(sender.Tag)
                        If (tkbG(i).Value + difference) > tkbG(i).Maximum Then
                            tkbG(i).Value = tkbG(i).Maximum
                        ElseIf (tkbG(i).Value + difference) < tkbG(i).Minimum Then
                            tkbG(i).Value = tkbG(i).Minimum
                        Else
                            tkbG(i).Value += difference
                        End If
                        ' Reentrant calls made while bLocal is True do not update old values, so
                        ' each moved slider's old value is stored here.
                        OldValueG(i) = tkbG(i).Value
                    End If
                Next
                OldValueG(sender.Tag) = sender.Value
                bLocal = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acquisition is stopped on press and restarted in the matching release handler.
    ''' </summary>
    Private Sub tkbG_MouseDown(sender As Object, e As MouseEventArgs)
        _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
    End Sub

    Private Sub tkbG_MouseUp(sender As Object, e As MouseEventArgs)
        ' Nothing is sent if the value did not change between press and release.
        If Gchanged(sender.Tag) = True Then
            SetK(sender.Tag)
            Gchanged(sender.Tag) = False
        End If
        _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
    End Sub

    Private Sub tkbG_KeyDown(sender As Object, e As KeyEventArgs)
        _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
    End Sub

    Private Sub tkbG_KeyUp(sender As Object, e As KeyEventArgs)
        If Gchanged(sender.Tag) = True Then
            SetK(sender.Tag)
            Gchanged(sender.Tag) = False
        End If
        _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
    End Sub

    ''' <summary>
    ''' Same propagation as tkbG_ValueChanged, applied to the P set.
    ''' </summary>
    Private Sub tkbP_ValueChanged(sender As Object, e As EventArgs)
        If bSettingFromTextFile = False Then
            Pchanged(sender.Tag) = True
            If bLocal = False Then
                bLocal = True
                For i = 0 To 2
                    If i <> sender.Tag And manuallyCheckedP(i) Then
                        Dim difference As Integer = sender.Value - OldValueP(sender.Tag)
                        If (tkbP(i).Value + difference) > tkbP(i).Maximum Then
                            tkbP(i).Value = tkbP(i).Maximum
                        ElseIf (tkbP(i).Value + difference) < tkbP(i).Minimum Then
                            tkbP(i).Value = tkbP(i).Minimum
                        Else
                            tkbP(i).Value += difference
                        End If
                        OldValueP(i) = tkbP(i).Value
                    End If
                Next
                OldValueP(sender.Tag) = sender.Value
                bLocal = False
            End If

        End If
    End Sub

    Private Sub tkbP_MouseDown(sender As Object, e As MouseEventArgs)
        _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
    End Sub

    ''' <summary>
    ''' Writes the released P slider's value if it changed, then restarts acquisition.
    ''' </summary>
    Private Sub tkbP_MouseUp(sender As Object, e As MouseEventArgs)
        If Pchanged(sender.Tag) = True Then
            SetP(sender.Tag)
            Pchanged(sender.Tag) = False
        End If
        _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
    End Sub

    Private Sub tkbP_KeyDown(sender As Object, e As KeyEventArgs)
        _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
    End Sub

    Private Sub tkbP_KeyUp(sender As Object, e As KeyEventArgs)
        If Pchanged(sender.Tag) = True Then
            SetP(sender.Tag)
            Pchanged(sender.Tag) = False
        End If
        _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
        _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
    End Sub

    ''' <summary>
    ''' Writes a slider's value (shown value = Value / ValuesRatio) to its board variable, named in
    ''' GVarNames or PVarNames at the slider's index.
    ''' </summary>
    Private Sub SetK(ByVal Index As Integer)
        SetBoardValue(GVarNames(Index), tkbG(Index))
    End Sub

    Private Sub SetP(ByVal Index As Integer)
        SetBoardValue(PVarNames(Index), tkbP(Index))
    End Sub

    ''' <summary>
    ''' Errors are shown in a message box and not rethrown, so callers carry on.
    ''' </summary>
    Private Sub SetBoardValue(ByVal Name As String, ByVal Slider As CustomTrackBar)
        Try
            _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_ParentSlotPanel.BoardLocation).Variables(Name).Set(Slider.Value / Slider.ValuesRatio, True)
        Catch ex As Exception
            MyControls.CMessageBox.Show(Name & " not set: " & ex.Message, "Precorrection", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The scale is the half-width of the sliders' window as a share of the full range
    ''' (-1000..1000 slider units); the offset slider is the window's centre.
    ''' </summary>
    Private Sub tkbOffsetG_Scroll(sender As Object, e As EventArgs)
        SetWindow(tkbG, tkbOffsetG, cmbScaleG)
    End Sub

    Private Sub tkbOffsetP_Scroll(sender As Object, e As EventArgs)
        SetWindow(tkbP, tkbOffsetP, cmbScaleP)
    End Sub

    ''' <summary>
    ''' Example: a scale of 0.25 gives a half window of 250, so the offset range is -750..750, and
    ''' with the offset at 300 every slider spans 50..550.
    ''' </summary>
    Private Sub SetWindow(ByVal Sliders As CustomTrackBar(), ByVal Offset As NoFocusCuesTrackBar, ByVal Scale As MyControls.ReadOnlyComboBox)
        ' Exits while the slider array is not yet built or while no scale is selected.
        If Sliders Is Nothing OrElse Scale.SelectedItem Is Nothing Then Exit Sub
        Dim HalfWindow As Integer = CInt(Scale.SelectedItem * 1000)
        Offset.Minimum = -1000 + HalfWindow
        Offset.Maximum = 1000 - HalfWindow
        For Each Slider As CustomTrackBar In Sliders
            Slider.Minimum = Offset.Value - HalfWindow
            Slider.Maximum = Offset.Value + HalfWindow
        Next
    End Sub

    ' A scale whose window cannot hold all the sliders' values is refused.
    Private Sub cmbScaleG_SelectedIndexChanging(sender As Object, ByRef e As MyControls.ReadOnlyComboBox.SelectedIndexChangingEventArgs)
        e.Cancel = Not Fits(tkbG, cmbScaleG.Items(e.NewIndex))
    End Sub

    Private Sub cmbScaleP_SelectedIndexChanging(sender As Object, ByRef e As MyControls.ReadOnlyComboBox.SelectedIndexChangingEventArgs)
        e.Cancel = Not Fits(tkbP, cmbScaleP.Items(e.NewIndex))
    End Sub

    ''' <summary>
    ''' Example: slider values -200 and 300 span 500, so a scale of 0.25 (window 500) is accepted
    ''' and 0.2 (window 400) is refused.
    ''' </summary>
    Private Function Fits(ByVal Sliders As CustomTrackBar(), ByVal NewScale As Object) As Boolean
        If Sliders Is Nothing Then Return True
        ' Only the spread of the current values is compared, not their position relative to the
        ' offset.
        Return Sliders.Max(Function(s) s.Value) - Sliders.Min(Function(s) s.Value) <= 2 * CInt(NewScale * 1000)
    End Function

End Class
