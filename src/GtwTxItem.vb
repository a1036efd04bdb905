''' <summary>
''' Holds one editable row of settings in which each checkbox enables or disables its matching
''' numeric input, label or combo box. Any click or value change on the row's inputs goes through
''' SetSelected, which marks the row selected once, repaints it and raises AfterSelect so a host can
''' track the active row. Edits also raise FieldChanged. While the row is selected, the background
''' is drawn as an aqua band that fades to transparent towards the top and bottom edges.
''' </summary>
Public Class GtwTxItem
    ''' <summary>
    ''' Backing flag read by OnPaintBackground and written by both the Selected setter and
    ''' SetSelected.
    ''' </summary>
    Private _Selected As Boolean = False

    Public Event AfterSelect(sender As GtwTxItem)
    Public Property Selected As Boolean
        Get
            Return _Selected
        End Get
        Set(value As Boolean)
            _Selected = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Carries no arguments and fires after any edit, including checkbox toggles and label text
    ''' changes.
    ''' </summary>
    Public Event FieldChanged()

    Public Property Label As String
        Get
            Return txtLabel.Text
        End Get
        Set(value As String)
            txtLabel.Text = value
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Base painting runs first and the gradient is drawn over it. Each half is CInt(Height /
        ' 2) high, which rounds half to even. With Height 25, each half is 12, so the bottom row
        ' 24 stays unpainted. With Height 27, each half is 14 and the lower rectangle runs one
        ' pixel past the edge.
        MyBase.OnPaintBackground(e)
        If _Selected Then
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

            Dim GP1 As New Drawing2D.GraphicsPath
            GP1.AddRectangle(New Rectangle(0, 0, ClientRectangle.Width, CInt(ClientRectangle.Height / 2)))

            Dim GP2 As New Drawing2D.GraphicsPath
            GP2.AddRectangle(New Rectangle(0, CInt(ClientRectangle.Height / 2), ClientRectangle.Width, CInt(ClientRectangle.Height / 2)))


            ' Gradient Rectangle
            Dim Rectangle1 As New Rectangle(0, 0, ClientRectangle.Width, CInt(ClientRectangle.Height / 2))
            ' The upper brush runs from transparent to aqua and the lower one from aqua to
            ' transparent, so the colour is strongest along the middle line.
            Dim Brush1 As New Drawing2D.LinearGradientBrush(Rectangle1, Color.Transparent, Color.Aqua, Drawing2D.LinearGradientMode.Vertical)
            e.Graphics.FillPath(Brush1, GP1)

            ' Gradient Rectangle
            Dim Rectangle2 As New Rectangle(0, CInt(ClientRectangle.Height / 2), ClientRectangle.Width, CInt(ClientRectangle.Height / 2))
            Dim Brush2 As New Drawing2D.LinearGradientBrush(Rectangle2, Color.Aqua, Color.Transparent, Drawing2D.LinearGradientMode.Vertical)
            e.Graphics.FillPath(Brush2, GP2)

            ' Brushes and paths are created fresh on every paint and released here.
            Brush1.Dispose()
            Brush2.Dispose()
            GP1.Dispose()
            GP2.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' The dependent input's Enabled state mirrors the checkbox, and toggling also selects the row
    ''' before FieldChanged fires. The four checkbox handlers below follow the same pattern.
    ''' </summary>
    Private Sub chkTimeOffset_CheckedChanged(sender As Object, e As EventArgs) Handles chkTimeOffset.CheckedChanged
        nudTimeOffset.Enabled = chkTimeOffset.Checked
        lblTimeOffset.Enabled = chkTimeOffset.Checked
        SetSelected()
        RaiseEvent FieldChanged()
    End Sub

    Private Sub chkFrequencyOffset_CheckedChanged(sender As Object, e As EventArgs) Handles chkFrequencyOffset.CheckedChanged
        nudFrequencyOffset.Enabled = chkFrequencyOffset.Checked
        lblFrequencyOffset.Enabled = chkFrequencyOffset.Checked
        SetSelected()
        RaiseEvent FieldChanged()
    End Sub

    Private Sub chkPower_CheckedChanged(sender As Object, e As EventArgs) Handles chkPower.CheckedChanged
        nudPower.Enabled = chkPower.Checked
        lblPower.Enabled = chkPower.Checked
        SetSelected()
        RaiseEvent FieldChanged()
    End Sub

    Private Sub chkCellId_CheckedChanged(sender As Object, e As EventArgs) Handles chkCellId.CheckedChanged
        nudCellId.Enabled = chkCellId.Checked
        SetSelected()
        RaiseEvent FieldChanged()
    End Sub

    Private Sub chkMisoGroup_CheckedChanged(sender As Object, e As EventArgs) Handles chkMisoGroup.CheckedChanged
        cmbMisoGroup.Enabled = chkMisoGroup.Checked
        SetSelected()
        RaiseEvent FieldChanged()
    End Sub


    ''' <summary>
    ''' Clicks on the background, labels or inputs only select the row and do not raise
    ''' FieldChanged.
    ''' </summary>
    Private Sub TxItem_Click(sender As Object, e As EventArgs) Handles Me.Click
        SetSelected()
    End Sub
    ''' <summary>
    ''' Text edits report a change but, unlike the other inputs, do not select the row.
    ''' </summary>
    Private Sub txtLabel_TextChanged(sender As Object, e As EventArgs) Handles txtLabel.TextChanged
        RaiseEvent FieldChanged()
    End Sub
    Private Sub nudTxId_Click(sender As Object, e As EventArgs) Handles nudTxId.Click
        SetSelected()
    End Sub
    ''' <summary>
    ''' NumericUpDown raises ValueChanged when Value is set from code as well, so loading values
    ''' programmatically also selects the row and raises both events.
    ''' </summary>
    Private Sub nudTxId_ValueChanged(sender As Object, e As EventArgs) Handles nudTxId.ValueChanged
        SetSelected()
        RaiseEvent FieldChanged()
    End Sub
    Private Sub nudTimeOffset_Click(sender As Object, e As EventArgs) Handles nudTimeOffset.Click
        SetSelected()
    End Sub
    Private Sub nudTimeOffset_ValueChanged(sender As Object, e As EventArgs) Handles nudTimeOffset.ValueChanged
        SetSelected()
        RaiseEvent FieldChanged()
    End Sub
    Private Sub nudFrequencyOffset_Click(sender As Object, e As EventArgs) Handles nudFrequencyOffset.Click
        SetSelected()
    End Sub
    Private Sub nudFrequencyOffset_ValueChanged(sender As Object, e As EventArgs) Handles nudFrequencyOffset.ValueChanged
        SetSelected()
        RaiseEvent FieldChanged()
    End Sub
    Private Sub nudPower_Click(sender As Object, e As EventArgs) Handles nudPower.Click
        SetSelected()
    End Sub
    Private Sub nudPower_ValueChanged(sender As Object, e As EventArgs) Handles nudPower.ValueChanged
        SetSelected()
        RaiseEvent FieldChanged()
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
    Private Sub lblPower_Click(sender As Object, e As EventArgs) Handles lblPower.Click
        SetSelected()
    End Sub
    Private Sub nudCellId_Click(sender As Object, e As EventArgs) Handles nudCellId.Click
        SetSelected()
    End Sub
    Private Sub nudCellId_ValueChanged(sender As Object, e As EventArgs) Handles nudCellId.ValueChanged
        SetSelected()
        RaiseEvent FieldChanged()
    End Sub
    Private Sub cmbMisoGroup_Click(sender As Object, e As EventArgs) Handles cmbMisoGroup.Click
        SetSelected()
    End Sub
    Private Sub cmbMisoGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMisoGroup.SelectedIndexChanged
        SetSelected()
        RaiseEvent FieldChanged()
    End Sub
    ''' <summary>
    ''' Acts only on the transition from unselected to selected. Repeated clicks raise AfterSelect
    ''' once until Selected is set back to False.
    ''' </summary>
    Private Sub SetSelected()
        If Not _Selected Then
            _Selected = True
            Invalidate()
            RaiseEvent AfterSelect(Me)
        End If
    End Sub
End Class
