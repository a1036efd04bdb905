' Implements one capture entry: a label, a show check box whose icon marks chart or table mode,
' and a vertical-scale button for the ZedGraph pane it was given. Toggling the check box raises
' ChartVisibleChanged. The scale button fills the dlgVerticalScaleSetup dialog from the pane's Y
' axis and, when the pane's tag carries a positive value range, bounds the dialog's inputs around
' that range. Only a non-cancelled dialog raises VerticalScaleChanged with the chosen log,
' autoscale, minimum and maximum, and nothing here writes those back to the pane. The
' constructor's scale flag is kept so that leaving table mode restores the button's earlier state.
Imports ZedGraph

Public Class CaptureItem

    Private Pane As GraphPane
    ''' <summary>
    ''' Remembers the constructor's flag so that Mode can re-enable the button after table mode has
    ''' forced it off.
    ''' </summary>
    Private VertScaleEnabled As Boolean = True
    Private _Index As Integer
    Private _Mode As ItemMode = ItemMode.Chart

    Public Sub New(ByVal pane As GraphPane, ByVal vertScaleEnabled As Boolean, ByVal index As Integer)
        ' This call is required by the designer.
        InitializeComponent()

        Me.Pane = pane
        Me.VertScaleEnabled = vertScaleEnabled
        _Index = index

        btnVerticalScale.Enabled = vertScaleEnabled
    End Sub

    Public Property Text As String
        Get
            Return lblText.Text
        End Get
        Set(value As String)
            lblText.Text = value
            ' Places the check box 3 pixels under the label's bottom edge so that a taller label
            ' never overlaps it, and keeps the button on the same row.
            chkShow.Top = lblText.Top + lblText.Height + 3
            btnVerticalScale.Top = chkShow.Top
        End Set
    End Property

    Public ReadOnly Property Index As Integer
        Get
            Return _Index
        End Get
    End Property

    Public Property Mode As ItemMode
        Get
            Return _Mode
        End Get
        Set(value As ItemMode)
            _Mode = value

            ' Table mode always disables the scale button, whatever flag was passed to the
            ' constructor.
            If value = ItemMode.Table Then
                chkShow.Image = My.Resources.table_small
                btnVerticalScale.Enabled = False
            Else
                chkShow.Image = My.Resources.chart
                btnVerticalScale.Enabled = VertScaleEnabled
            End If
        End Set
    End Property

    Private Sub chkShow_CheckedChanged(sender As Object, e As EventArgs) Handles chkShow.CheckedChanged
        'reason this is here is because if chart is hidden and remove button is pressed, then the chart rebuilds, but nothing changes 
        'so the changed event doesn't fire. this user control regains focus when chart rebuilds so this changed event fires so that chart rebuilds
        'and it will update correctly
        lblText.Focus()

        RaiseEvent ChartVisibleChanged(Me, chkShow.Checked)
    End Sub

    Private Sub btnVerticalScale_Click(sender As Object, e As EventArgs) Handles btnVerticalScale.Click
        dlgVerticalScaleSetup.chkLog.Checked = Pane.YAxis.Scale.IsLog

        ' Pane.Tag is expected to hold a PaneTag, and the bounded branch needs its inner tag to
        ' have a positive upper-minus-bottom range.
        Dim pt As LoggerPanel.PaneTag = CType(Pane.Tag, LoggerPanel.PaneTag)

        If pt.Tag IsNot Nothing AndAlso pt.Tag.ContinuousProperties IsNot Nothing AndAlso pt.Tag.ContinuousProperties.UpperValue - pt.Tag.ContinuousProperties.BottomValue > 0 Then
            Dim menuVar As MyClasses.Mainframe.Board.MenuVariable = CType(pt.Tag, MyClasses.Mainframe.Board.MenuVariable)

            dlgVerticalScaleSetup.chkAutoscale.Checked = Pane.YAxis.Scale.MaxAuto

            ' Both inputs may go half a range past each end; for example, bottom 0 and upper 100
            ' give a range of 100, so each box accepts -50 to 150.
            Dim range As Decimal = menuVar.ContinuousProperties.UpperValue - menuVar.ContinuousProperties.BottomValue

            dlgVerticalScaleSetup.nudMinimum.Minimum = menuVar.ContinuousProperties.BottomValue - range / 2
            dlgVerticalScaleSetup.nudMinimum.Maximum = menuVar.ContinuousProperties.UpperValue + range / 2
            dlgVerticalScaleSetup.nudMinimum.DecimalPlaces = menuVar.ContinuousProperties.DecimalPlaces
            dlgVerticalScaleSetup.nudMaximum.Minimum = menuVar.ContinuousProperties.BottomValue - range / 2
            dlgVerticalScaleSetup.nudMaximum.Maximum = menuVar.ContinuousProperties.UpperValue + range / 2
            dlgVerticalScaleSetup.nudMaximum.DecimalPlaces = menuVar.ContinuousProperties.DecimalPlaces
            ' The axis Min and Max must fall inside that window, because a NumericUpDown throws
            ' when its Value is set outside Minimum and Maximum.
            dlgVerticalScaleSetup.nudMinimum.Value = Pane.YAxis.Scale.Min
            dlgVerticalScaleSetup.nudMaximum.Value = Pane.YAxis.Scale.Max
        Else
            ' Without a usable range, the precision comes from the axis minimum printed in en-US,
            ' so the separator is always '.'. For example, -2.25 gives 2 decimal places for both
            ' boxes. A whole number gives 0. The autoscale box is not set on this path and keeps
            ' its last state.
            Dim decimalPlaces As Integer = 0
            Dim minText As String = Pane.YAxis.Scale.Min.ToString(New Globalization.CultureInfo("En-US"))

            If minText.Contains(".") Then
                decimalPlaces = minText.Split("."c)(1).Length
            End If

            dlgVerticalScaleSetup.nudMinimum.Minimum = -999999999
            dlgVerticalScaleSetup.nudMinimum.Maximum = 999999999
            dlgVerticalScaleSetup.nudMinimum.DecimalPlaces = decimalPlaces
            dlgVerticalScaleSetup.nudMinimum.Value = Pane.YAxis.Scale.Min
            dlgVerticalScaleSetup.nudMaximum.Minimum = -999999999
            dlgVerticalScaleSetup.nudMaximum.Maximum = 999999999
            dlgVerticalScaleSetup.nudMaximum.DecimalPlaces = decimalPlaces
            dlgVerticalScaleSetup.nudMaximum.Value = Pane.YAxis.Scale.Max
        End If

        ' Any result other than Cancel is taken as acceptance, and the Decimal inputs are
        ' converted to Double for the event.
        If dlgVerticalScaleSetup.ShowDialog() <> DialogResult.Cancel Then
            RaiseEvent VerticalScaleChanged(Me, New VerticalScaleChangedEventArgs(dlgVerticalScaleSetup.chkLog.Checked, dlgVerticalScaleSetup.chkAutoscale.Checked,
                                                                                  CDbl(dlgVerticalScaleSetup.nudMinimum.Value), CDbl(dlgVerticalScaleSetup.nudMaximum.Value)))
        End If
    End Sub

    Public Event ChartVisibleChanged(ByVal sender As CaptureItem, ByVal ChartVisible As Boolean)

    ''' <summary>
    ''' Carries the dialog's choices as read-only values. Its Protected Friend constructor limits
    ''' creation to this assembly and derived types.
    ''' </summary>
    Public Class VerticalScaleChangedEventArgs
        Private _IsLog As Boolean
        Private _AutoScale As Boolean
        Private _Minimum As Double
        Private _Maximum As Double

        Protected Friend Sub New(ByVal isLog As Boolean, ByVal autoScale As Boolean, ByVal minimum As Double, ByVal maximum As Double)
            _IsLog = isLog
            _AutoScale = autoScale
            _Minimum = minimum
            _Maximum = maximum
        End Sub

        Public ReadOnly Property IsLog As Boolean
            Get
                Return _IsLog
            End Get
        End Property

        Public ReadOnly Property AutoScale As Boolean
            Get
                Return _AutoScale
            End Get
        End Property

        Public ReadOnly Property Minimum As Double
            Get
                Return _Minimum
            End Get
        End Property

        Public ReadOnly Property Maximum As Double
            Get
                Return _Maximum
            End Get
        End Property
    End Class

    Public Event VerticalScaleChanged(ByVal sender As CaptureItem, ByVal VerticalScale As VerticalScaleChangedEventArgs)

    Public Enum ItemMode
        Chart = 0
        Table = 1
    End Enum
End Class
