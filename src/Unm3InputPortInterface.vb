''' <summary>
''' A port panel whose properties write straight into its child controls, so setters are used for
''' display and getters mostly read back from those controls. VcFilter turns an integer's decimal
''' digits into on/off colours across eight LED panels, found through GetControlByName by building
''' their names. The two buttons only raise events carrying this instance; the handlers decide what
''' to do with it. ReadOnly and BtsEnable change which of those buttons can be clicked or seen.
''' </summary>
Public Class Unm3InputPortInterface
    Private _ReadOnly As Boolean = False
    Private _VcFilter As Integer

    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            ' Only the two set buttons are disabled, so the displayed values can still be changed
            ' through code.
            _ReadOnly = value

            imbSetVcFilter.Enabled = Not value
            sbtSet.Enabled = Not value
        End Set
    End Property

    Public Property InterfaceName() As String
        Get
            Return pnlPort.Text
        End Get
        Set(ByVal Value As String)
            pnlPort.Text = Value
        End Set
    End Property

    Private _BtsEnable As Boolean? = Nothing
    Public Property BtsEnable() As Boolean
        Get
            ' Once the setter has run, the stored value wins; before that, the mode panel's
            ' current visibility is reported.
            If _BtsEnable.HasValue Then Return _BtsEnable.Value
            Return pnlMode.Visible
        End Get
        Set(ByVal Value As Boolean)
            _BtsEnable = Value
            pnlMode.Visible = Value
            sbtSet.Visible = Value

            _ShapeControl14.Visible = Value
            If Value Then
                ' The middle shape is narrowed when the mode section is shown and widened when it
                ' is hidden, in both cases relative to the control's current width.
                _ShapeControl13.Width = Me.Width / 3.9444444444444446
            Else
                _ShapeControl13.Width = Me.Width / 2.3666666666666667

            End If
        End Set
    End Property

    Public Property StreamType() As String
        Get
            Return pnlStreamType.Text
        End Get
        Set(ByVal value As String)
            pnlStreamType.Text = value
        End Set
    End Property

    Public Property VcFilter() As Integer
        Get
            Return Me._VcFilter
        End Get
        Set(ByVal Value As Integer)
            Dim Redraw As Boolean
            ' Invalidate is skipped when the same value is set again.
            If Me._VcFilter <> Value Then
                Redraw = True
            End If
            Me._VcFilter = Value

            Dim i As Integer

            ' Zero hides all eight LEDs and shows the off label, returning before any repaint.
            If Value = 0 Then
                For i = 1 To 8
                    Dim ctrl As MyControls.MyPanel = CType(GetControlByName("pnlFilterLed" & i), MyControls.MyPanel)
                    ctrl.Visible = False
                Next
                lblOff.Visible = True

                Exit Property
            End If

            lblOff.Visible = False

            Dim ValueStr As String = CStr(Value)
            Dim vc_filter_values As Generic.List(Of Integer) = New Generic.List(Of Integer)

            ' Each decimal digit becomes one entry, so 135 gives 1, 3 and 5.
            For i = 0 To ValueStr.Length - 1
                vc_filter_values.Add(CInt(ValueStr.Substring(i, 1)))
            Next

            For i = 1 To 8
                Dim ctrl As MyControls.MyPanel = CType(GetControlByName("pnlFilterLed" & i), MyControls.MyPanel)

                ctrl.Visible = True
                ' With 135, LEDs 1, 3 and 5 turn khaki and the rest grey; digits 0 and 9 match no
                ' LED.
                If vc_filter_values.Contains(i) Then
                    CType(GetControlByName("pnlFilterLed" & i), MyControls.MyPanel).BackColor = Color.Khaki
                Else
                    CType(GetControlByName("pnlFilterLed" & i), MyControls.MyPanel).BackColor = Color.Gainsboro
                End If

            Next
            If Redraw Then
                pnlVcFilter.Invalidate()
            End If

        End Set
    End Property

    Public Property Enabled() As Boolean
        Get
            Return pnlMode.Enabled
        End Get
        Set(ByVal Value As Boolean)
            pnlMode.Enabled = Value
        End Set
    End Property

    Public Event ModeSetClick(ByVal sender As Unm3InputPortInterface)
    Public Event VcFilterSetClick(ByVal sender As Unm3InputPortInterface)

    Private Sub sbtSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtSet.Click
        RaiseEvent ModeSetClick(Me)

    End Sub

    Private Sub imbSetVcFilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles imbSetVcFilter.Click
        RaiseEvent VcFilterSetClick(Me)
    End Sub

    Private Function GetControlByName(ByVal Name As String) As Control
        Dim ctrlField As Reflection.FieldInfo
        ' Looks up the instance field named with a leading underscore, ignoring case, and returns
        ' Nothing when no such field exists.
        ctrlField = Me.GetType.GetField("_" & Name, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)

        If ctrlField Is Nothing Then
            Return Nothing
        Else
            Return CType(ctrlField.GetValue(Me), Control)

        End If
    End Function
End Class
