' Lists output-rate controls as 23-pixel rows inside a scrollable panel that starts 30 pixels
' down, with an optional total-rate control pinned in that top strip. Add and Insert re-post
' themselves to the control's thread with BeginInvoke, so a call from another thread returns
' before the item appears. OnPaint recomputes each row's Top from its list index and the scroll
' value. Scroll, key and wheel input change that value, and OnScroll turns each change into a
' repaint. Between BeginUpdate and EndUpdate that repositioning is skipped; EndUpdate then resizes
' the scroll range and gives all rows the width of the widest one.
Namespace OutRatesCtrl
Public Class OutRatesCtrl
    Inherits Control

    #Region " Variables "
    ''' <summary>
    ''' While True, OnPaint leaves row positions alone; BeginUpdate sets it and EndUpdate clears it.
    ''' </summary>
    Private updating As Boolean = False
    Private VScrollBar As VScrollBar
    Private _Items As New List(Of OutRate)
    Private _TotRateItem As OutRate
    Private pnlItems As Panel
    Private Delegate Sub AddDelegate(ByVal newItem As OutRate)
    Private Delegate Sub InsertDelegate(ByVal index As Integer, ByVal item As OutRate)
    #End Region

    #Region " Constructor "
    Public Sub New()
        Me.SetStyle(ControlStyles.Selectable Or ControlStyles.UserPaint Or ControlStyles.UserMouse Or ControlStyles.ResizeRedraw Or ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.Size = New Size(200, 150)
        Me.BackColor = SystemColors.Control
        Me.ForeColor = SystemColors.WindowText

        ' pnlItems
        pnlItems = New Panel
        ' The panel starts at y 30 so the total-rate control, placed at Top 0 directly on this
        ' control, stays above the scrolling rows; the anchors keep that gap when the control
        ' resizes.
        pnlItems.Location = New Point(0, 30)
        pnlItems.Size = New Size(Me.Width, Me.Height - 30)
        pnlItems.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        Me.Controls.Add(pnlItems)

        ' VScrollBar
        VScrollBar = New VScrollBar
        With VScrollBar
            .Parent = pnlItems
            .Minimum = 0
            .Maximum = 0
            ' SmallChange equals the 23-pixel row height used by OnPaint and adjustVScroll, so one
            ' arrow step or wheel notch moves exactly one row; Maximum stays 0 until adjustVScroll
            ' runs.
            .SmallChange = 23
            .Dock = DockStyle.Right
        End With
        AddHandler VScrollBar.ValueChanged, AddressOf OnScroll
        pnlItems.Controls.Add(VScrollBar)
    End Sub
    #End Region

    #Region " Getter/Setter "
    Public ReadOnly Property TotRateItem As OutRate
        Get
            Return _TotRateItem
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As OutRate
        Get
            Return _Items(index)
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Return _Items.Count
        End Get
    End Property
    #End Region

    #Region " Methods "
    ''' <summary>
    ''' Creates the total-rate control once, and later calls do nothing. adjustVScroll exits while
    ''' this item is Nothing, so scroll sizing and width alignment only start after this call.
    ''' </summary>
    Public Sub AddTotRateItem()
        If _TotRateItem Is Nothing Then
            _TotRateItem = New OutRate
            _TotRateItem.Label = "Total Rate"
            _TotRateItem.Top = 0
            Me.Controls.Add(_TotRateItem)
        End If
    End Sub

    Public Sub Add(ByVal newItem As OutRate)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New AddDelegate(AddressOf Add), newItem)
            Exit Sub
        End If

        ' The initial Top is provisional: the next OnPaint outside an update batch reassigns it to
        ' index times 23 minus the scroll value.
        newItem.Location = New Point((Me.Width - newItem.Width) / 2, 30 + _Items.Count * newItem.Height)
        _Items.Add(newItem)
        pnlItems.Controls.Add(_Items.Item(_Items.Count - 1))
    End Sub

    Public Sub Insert(ByVal index As Integer, ByVal item As OutRate)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New InsertDelegate(AddressOf Insert), index, item)
            Exit Sub
        End If

        ' Rows after the insertion point are pushed down by their own height to open a gap, and
        ' OnPaint later recomputes every position from the indexes.
        item.Location = New Point((Me.Width - item.Width) / 2, index * item.Height)
        _Items.Insert(index, item)
        pnlItems.Controls.Add(_Items.Item(index))
        For i As Integer = index + 1 To _Items.Count - 1
            _Items.Item(i).Top += _Items.Item(i).Height
        Next
    End Sub

    Public Sub Remove(ByVal item As OutRate)
        ' The index is read before removal so the loop starts at the first item that slid up into
        ' the removed slot.
        Dim Index As Integer = _Items.IndexOf(item)
        pnlItems.Controls.Remove(item)
        _Items.Remove(item)
        For i As Integer = Index To _Items.Count - 1
            _Items.Item(i).Top -= _Items.Item(i).Height
        Next
    End Sub

    Public Sub RemoveAt(ByVal index As Integer)
        ' The removed row's Top is kept so that only rows positioned below it move up, whatever
        ' their list order.
        Dim Offset As Integer = _Items.Item(index).Top
        pnlItems.Controls.Remove(_Items.Item(index))
        _Items.RemoveAt(index)
        For Each rateItem As OutRate In _Items
            If rateItem.Top > Offset Then
                rateItem.Top -= rateItem.Height
            End If
        Next
    End Sub

    Public Function GetItem(ByVal PMT As MyClasses.DTVStream.MPEGTables.PMT) As Object
        For Each rateItem As OutRate In _Items
            ' Matches by reference, returning the row whose Tag is this same PMT instance, or
            ' Nothing when none is.
            If CType(rateItem.Tag, MyClasses.DTVStream.MPEGTables.PMT) Is PMT Then
                Return rateItem
            End If
        Next
        Return Nothing
    End Function

    Public Function GetFrom(ByVal from As String) As OutRate()
        Dim outRateList As New List(Of OutRate)
        For Each rate As OutRate In _Items
            ' Each item's Tag is cast to PMT here; matching rows come back in list order, and an
            ' empty array comes back when none match.
            If DirectCast(rate.Tag, MyClasses.DTVStream.MPEGTables.PMT).Tag.From = from Then
                outRateList.Add(rate)
            End If
        Next
        Return outRateList.ToArray
    End Function

    Public Sub Clear()
        _Items.Clear()
        ' Walks backwards so that removing a control does not shift indexes still to be visited;
        ' only OutRate controls are removed, so the scroll bar stays in the panel.
        For i As Integer = pnlItems.Controls.Count - 1 To 0 Step -1
            If TypeOf pnlItems.Controls(i) Is OutRate Then
                pnlItems.Controls.RemoveAt(i)
            End If
        Next
    End Sub

    Public Sub BeginUpdate()
        updating = True
    End Sub

    Public Sub EndUpdate()
        updating = False
        ' Recomputes the scroll range and widths once for the whole batch, then repaints so that
        ' OnPaint repositions every row.
        adjustVScroll
        Invalidate
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        ' OnResize already fires while the constructor sets Size, before the scroll bar exists.
        If Not VScrollBar Is Nothing Then
            adjustVScroll
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Not updating Then
            For i As Integer = 0 To _Items.Count - 1
                ' Row i sits at i times 23 minus the scroll offset; with Value 46 the third row (i
                ' 2) gets Top 0 and the first two rows move above the visible area.
                _Items.Item(i).Top = i * 23 - VScrollBar.Value
            Next
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        Select Case e.KeyCode
            ' Each key moves the scroll value within Minimum and Maximum, and the resulting
            ' ValueChanged repaints through OnScroll.
            Case Keys.Up : VScrollBar.Value = Math.Max(VScrollBar.Minimum, VScrollBar.Value - VScrollBar.SmallChange)
            Case Keys.Down : VScrollBar.Value = Math.Min(VScrollBar.Maximum, VScrollBar.Value + VScrollBar.SmallChange)
            Case Keys.PageUp : VScrollBar.Value = Math.Max(VScrollBar.Minimum, VScrollBar.Value - VScrollBar.LargeChange)
            Case Keys.PageDown : VScrollBar.Value = Math.Min(VScrollBar.Maximum, VScrollBar.Value + VScrollBar.LargeChange)
            Case Keys.Home : VScrollBar.Value = 0
            Case Keys.End : VScrollBar.Value = VScrollBar.Maximum
        End Select
    End Sub

    Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
        ' A standard wheel notch of 120 gives CInt(1.2) = 1, one 23-pixel row; a delta of -240
        ' gives -2, which raises the value by 46.
        Dim newValue As Integer = VScrollBar.Value - VScrollBar.SmallChange * CInt(e.Delta / 100)
        If e.Delta > 0 Then
            If VScrollBar.Visible Then
                If newValue < 0 Then
                    VScrollBar.Value = 0
                Else
                    VScrollBar.Value = newValue
                End If
            End If
        ElseIf e.Delta < 0 Then
            ' Scrolling down stops at Maximum minus LargeChange, the last offset at which a full
            ' page still shows, and wheel input is ignored while the bar is hidden.
            Dim maxValue As Integer = VScrollBar.Maximum - VScrollBar.LargeChange
            If VScrollBar.Visible Then
                If newValue > maxValue Then
                    VScrollBar.Value = maxValue
                Else
                    VScrollBar.Value = newValue
                End If
            End If
        End If
    End Sub

    Private Sub adjustVScroll()
        ' Returns early while the control has no height or before AddTotRateItem, leaving the
        ' scroll bar and widths unchanged.
        If Me.Height = 0 Then Exit Sub

        If _TotRateItem Is Nothing Then Exit Sub

        With VScrollBar
            .Maximum = _Items.Count * 23
            ' LargeChange is the panel height rounded down to whole rows: a 120-pixel panel gives
            ' 120 - 5 = 115, five rows.
            .LargeChange = pnlItems.Height - (pnlItems.Height Mod 23)
            ' The bar is shown only when all rows at 23 pixels each are taller than the panel.
            If _Items.Count * 23 > pnlItems.Height Then
                .Visible = True
            Else
                .Visible = False
            End If
        End With

        ' All rows, the total row included, get the widest PerfectWidth, capped at the space
        ' beside the scroll bar, and are centred in that space.
        Dim largestWidth As Integer = _TotRateItem.PerfectWidth
        For Each rateItem As OutRate In _Items
            If rateItem.PerfectWidth > largestWidth Then
                largestWidth = rateItem.PerfectWidth
            End If
        Next

        Dim l As Integer
        If VScrollBar.Visible Then
            If largestWidth > Me.Width - VScrollBar.Width Then
                largestWidth = Me.Width - VScrollBar.Width
                l = 0
            Else
                ' With a width of 200, a bar width of 17 and a widest row of 150 this gives 16.5,
                ' which is stored as 16 because Visual Basic rounds halves to even.
                l = (Me.Width - VScrollBar.Width - largestWidth) / 2
            End If
        Else
            If largestWidth > Me.Width Then
                largestWidth = Me.Width
                l = 0
            Else
                l = (Me.Width - largestWidth) / 2
            End If
        End If

        _TotRateItem.Width = largestWidth
        _TotRateItem.Left = l
        For Each rateItem As OutRate In _Items
            rateItem.Width = largestWidth
            rateItem.Left = l
        Next
    End Sub

    Private Sub OnScroll(ByVal aSender As Object, ByVal aE As EventArgs)
        Invalidate
    End Sub
    #End Region
End Class
End Namespace
