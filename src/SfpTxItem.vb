' A user control for entering one transmitter's settings: an ID plus optional time offset,
' frequency offset and power, each with its own check box. GetInitInfo turns these inputs into a
' TransmitterInformations object. Every click or edit inside the control goes through SetSelected,
' which marks the item selected, repaints it with a highlight and raises AfterSelect. Clearing the
' selection happens only through the Selected property, which raises no event.
Imports System.Drawing.Drawing2D

Imports MyClasses.DTVStream.DVBTables.MIP

<Serializable()> _
Public Class SfpTxItem

    ''' <summary>
    ''' Backing flag read by OnPaintBackground and by SetSelected.
    ''' </summary>
    Private _Selected As Boolean = False
    ''' <summary>
    ''' Setting this repaints the control but never raises AfterSelect, so code outside the control
    ''' can deselect it quietly.
    ''' </summary>
    Property Selected As Boolean
        Set(value As Boolean)
            _Selected = value
            Invalidate()
        End Set
        Get
            Return _Selected
        End Get
    End Property

    ''' <summary>
    ''' No separate field; the text lives in the txtLabel box.
    ''' </summary>
    Public Property Label As String
        Set(value As String)
            txtLabel.Text = value
        End Set
        Get
            Return txtLabel.Text
        End Get
    End Property

    ''' <summary>
    ''' Adds a function only for each checked option, in the order time, frequency, power, and
    ''' scales each value to an integer: time 1.5 gives 15, frequency 2.5 gives 2500, power 12.3
    ''' gives 123.
    ''' </summary>
    Public Function GetInitInfo() As TransmitterInformations

        ' CUShort throws OverflowException if the value falls outside 0 to 65535; the same applies
        ' to the Short, Integer and UShort conversions below.
        Dim TxInitInfo As New TransmitterInformations(CUShort(nudTxId.Value))

        If chkTimeOffset.Checked Then
            Dim TransFunTimeOfs As New TransmitterInformations.TimeOffsetFunction(CShort(nudTimeOffset.Value * 10))
            TxInitInfo.Functions.Add(TransFunTimeOfs)
        End If

        If chkFrequencyOffset.Checked Then
            Dim TransFunFrequencyOfs As New TransmitterInformations.FrequencyOffsetFunction(CInt(nudFrequencyOffset.Value * 1000))
            TxInitInfo.Functions.Add(TransFunFrequencyOfs)
        End If

        If chkERP.Checked Then
            Dim TransFunTxPower As New TransmitterInformations.TransmitterPowerFunction(CUShort(nudERP.Value * 10))
            TxInitInfo.Functions.Add(TransFunTxPower)
        End If

        Return TxInitInfo

    End Function

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' The top half fades from transparent to aqua, and the bottom half fades from aqua back to
        ' transparent. The result is a band that is strongest across the middle.
        If _Selected Then

            'Draw a pretty gradient hilight
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias

            ' Despite its name, GroundPath covers the top half and is filled with SkyBrush.
            Dim GroundPath As New GraphicsPath
            GroundPath.AddRectangle(New Rectangle(0, 0, ClientRectangle.Width, CInt(ClientRectangle.Height / 2)))
            Dim SkyPath As New GraphicsPath
            SkyPath.AddRectangle(New Rectangle(0, CInt(ClientRectangle.Height / 2), ClientRectangle.Width, CInt(ClientRectangle.Height / 2)))
            Dim Rect1 As New Rectangle(0, 0, ClientRectangle.Width, CInt(ClientRectangle.Height / 2))
            Dim SkyBrush As New LinearGradientBrush(Rect1, Color.Transparent, Color.Aqua, LinearGradientMode.Vertical)

            e.Graphics.FillPath(SkyBrush, GroundPath)
            Dim Rect2 As New Rectangle(0, CInt(ClientRectangle.Height / 2), ClientRectangle.Width, CInt(ClientRectangle.Height / 2))

            Dim GroundBrush As New LinearGradientBrush(Rect2, Color.Aqua, Color.Transparent, LinearGradientMode.Vertical)

            e.Graphics.FillPath(GroundBrush, SkyPath)
            ' The brushes and paths hold GDI+ handles, so they are released after every paint.
            SkyBrush.Dispose()
            GroundBrush.Dispose()
            GroundPath.Dispose()
            SkyPath.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Toggling an option enables or disables its input and label together, and also counts as
    ''' selecting the item.
    ''' </summary>
    Private Sub chkTimeOffset_CheckedChanged(sender As Object, e As EventArgs) Handles chkTimeOffset.CheckedChanged
        nudTimeOffset.Enabled = chkTimeOffset.Checked
        lblTimeOffset.Enabled = chkTimeOffset.Checked
        SetSelected()
    End Sub

    Private Sub chkFrequencyOffset_CheckedChanged(sender As Object, e As EventArgs) Handles chkFrequencyOffset.CheckedChanged
        nudFrequencyOffset.Enabled = chkFrequencyOffset.Checked
        lblFrequencyOffset.Enabled = chkFrequencyOffset.Checked
        SetSelected()
    End Sub

    Private Sub chkERP_CheckedChanged(sender As Object, e As EventArgs) Handles chkERP.CheckedChanged
        nudERP.Enabled = chkERP.Checked
        lblERP.Enabled = chkERP.Checked
        SetSelected()
    End Sub

    ''' <summary>
    ''' Clicks on child controls do not reach the parent's Click event, so each child below needs
    ''' its own handler to select the item.
    ''' </summary>
    Private Sub TxItem_Click(sender As Object, e As EventArgs) Handles Me.Click
        SetSelected()
    End Sub

    Private Sub nudTxId_Click(sender As Object, e As EventArgs) Handles nudTxId.Click
        SetSelected()
    End Sub

    ''' <summary>
    ''' ValueChanged also catches keyboard and spin-button edits, not just clicks.
    ''' </summary>
    Private Sub nudTxId_ValueChanged(sender As Object, e As EventArgs) Handles nudTxId.ValueChanged
        SetSelected()
    End Sub

    Private Sub nudTimeOffset_Click(sender As Object, e As EventArgs) Handles nudTimeOffset.Click
        SetSelected()
    End Sub

    Private Sub nudTimeOffset_ValueChanged(sender As Object, e As EventArgs) Handles nudTimeOffset.ValueChanged
        SetSelected()
    End Sub

    Private Sub nudFrequencyOffset_Click(sender As Object, e As EventArgs) Handles nudFrequencyOffset.Click
        SetSelected()
    End Sub

    Private Sub nudFrequencyOffset_ValueChanged(sender As Object, e As EventArgs) Handles nudFrequencyOffset.ValueChanged
        SetSelected()
    End Sub

    Private Sub nudERP_Click(sender As Object, e As EventArgs) Handles nudERP.Click
        SetSelected()
    End Sub

    Private Sub nudERP_ValueChanged(sender As Object, e As EventArgs) Handles nudERP.ValueChanged
        SetSelected()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        SetSelected()
    End Sub

    Private Sub lblTimeOffset_Click(sender As Object, e As EventArgs) Handles lblTimeOffset.Click
        SetSelected()
    End Sub

    Private Sub lblFrequencyOffset_Click(sender As Object, e As EventArgs) Handles lblFrequencyOffset.Click
        SetSelected()
    End Sub

    Private Sub lblERP_Click(sender As Object, e As EventArgs) Handles lblERP.Click
        SetSelected()
    End Sub

    ''' <summary>
    ''' Acts only when the item changes from unselected to selected, so AfterSelect fires once and
    ''' later calls do nothing.
    ''' </summary>
    Private Sub SetSelected()
        If Not _Selected Then
            _Selected = True
            Invalidate()
            RaiseEvent AfterSelect(Me)
        End If
    End Sub

    ''' <summary>
    ''' Passes the item that was just selected.
    ''' </summary>
    Public Event AfterSelect(ByVal sender As SfpTxItem)
End Class
