' Parses alarm logs on a BackgroundWorker, keeps them in a list and paints them as bars against a
' date axis. A parse runs from AddLogAsync or RefreshLogAsync through StartParse and DoWork to
' RunWorkerCompleted, which appends the log or puts it in place of an old one, then calls
' UpdateDateRange to recompute the date range and maybe the scale. _SecondsPerPixel and
' _FirstVisibleDate together define the mapping between dates and pixels. DateToX and XToDate use
' that mapping, and painting, zoom, dragging and the balloon all go through them.
Imports System.ComponentModel

Namespace Global.LogViewer

    ''' <summary>
    ''' Shows the frames' alarm logs on one time line: under each log's title bar, one row per location
    ''' and variable, each value drawn from its event to the next one (green for None/Off/OK, red
    ''' otherwise). Drag or scroll to move in time; ZoomIn and ZoomOut halve and double the scale.
    ''' </summary>
    Public Class LogViewer
        Inherits Control

        ''' <summary>
        ''' The time line starts at x = LabelWidth, so _FirstVisibleDate is drawn at x = 220 and the
        ''' label column stays to its left.
        ''' </summary>
        Private Const LabelWidth As Integer = 220
        Private Const AxisHeight As Integer = 22
        Private Const RowHeight As Integer = 18
        Private Const TitleHeight As Integer = 20

        Private _Logs As New List(Of StructuredLog)
        ''' <summary>
        ''' Scale of the time line: 60 means one pixel per minute. Zoom keeps it between 0.5 s and
        ''' 30 days, and UpdateDateRange keeps it at 0.5 s or more.
        ''' </summary>
        Private _SecondsPerPixel As Double = 60
        Private _FirstVisibleDate As Date
        ''' <summary>
        ''' Number of rows scrolled past at the top, where both title bars and visible items count
        ''' as rows, in the order OnPaint counts them.
        ''' </summary>
        Private _FirstRow As Integer
        ''' <summary>
        ''' X of the last mouse position during a left-button drag; Nothing when no drag is in
        ''' progress.
        ''' </summary>
        Private _DragX As Integer?
        Private WithEvents _Worker As BackgroundWorker
        ''' <summary>
        ''' A value of -1 makes RunWorkerCompleted add the parsed log as a new one; any other value
        ''' is the index of the log it replaces.
        ''' </summary>
        Private _RefreshIndex As Integer

        Public Event AddProgressChanged(ByVal progressPercent As Integer)
        Public Event AddComplete()

        Public Property MinimumDate As Date
        Public Property MaximumDate As Date
        ''' <summary>When False the first log's title bar is not drawn (the panel shows its name already).</summary>
        Public Property ShowFirstTitleBar As Boolean = True

        Public Sub New()
            ' Double buffering with user paint lets OnPaint draw the whole control at once, and
            ' ResizeRedraw repaints it on resize. Selectable lets Focus in OnMouseDown take the
            ' focus, so wheel events reach the control.
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property Logs As List(Of StructuredLog)
            Get
                Return _Logs
            End Get
        End Property

        ''' <summary>The date at the left edge of the time line.</summary>
        Public Property FirstVisibleDate As Date
            Get
                Return _FirstVisibleDate
            End Get
            Set(ByVal value As Date)
                _FirstVisibleDate = value
                ' Drag and Zoom set this property, so each change of the left edge repaints the
                ' control.
                Invalidate()
            End Set
        End Property

#Region "Adding logs"
        ''' <summary>
        ''' Parses the read_log lines on a worker; AddProgressChanged and AddComplete are raised on the
        ''' UI thread. mainLocation is where the frame's controller logs its own events.
        ''' </summary>
        Public Sub AddLogAsync(ByVal lines() As String, ByVal currentDate As Date, ByVal name As String, ByVal datesHaveYear As Boolean, ByVal mainLocation As String)
            Dim log As New StructuredLog(name) With {.DatesHaveYear = datesHaveYear, .MainLocation = mainLocation}
            StartParse(log, lines, currentDate, -1)
        End Sub

        ''' <summary>Parses the log again from new lines and puts it in place of Logs(index), keeping the filter.</summary>
        Public Sub RefreshLogAsync(ByVal index As Integer, ByVal lines() As String, ByVal currentDate As Date, ByVal name As String)
            Dim old As StructuredLog = _Logs(index)
            ' A refresh keeps the old log's year handling and main location, so the same lines
            ' parse the same way.
            Dim log As New StructuredLog(name) With {.DatesHaveYear = old.DatesHaveYear, .MainLocation = old.MainLocation}
            StartParse(log, lines, currentDate, index)
        End Sub

        Private Sub StartParse(ByVal log As StructuredLog, ByVal lines() As String, ByVal currentDate As Date, ByVal refreshIndex As Integer)
            _RefreshIndex = refreshIndex
            ' Assigning the WithEvents field attaches the Handles methods below to the new worker.
            _Worker = New BackgroundWorker With {.WorkerReportsProgress = True}
            _Worker.RunWorkerAsync(Tuple.Create(log, lines, currentDate))
        End Sub

        Private Sub _Worker_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles _Worker.DoWork
            Dim args = CType(e.Argument, Tuple(Of StructuredLog, String(), Date))
            Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
            ' Parse runs off the UI thread. Its progress goes through ReportProgress so that
            ' ProgressChanged, and with it AddProgressChanged, is raised on the thread that
            ' started the worker.
            args.Item1.Parse(args.Item2, args.Item3, Sub(p) worker.ReportProgress(p))
            e.Result = args.Item1
        End Sub

        Private Sub _Worker_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles _Worker.ProgressChanged
            RaiseEvent AddProgressChanged(e.ProgressPercentage)
        End Sub

        Private Sub _Worker_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles _Worker.RunWorkerCompleted
            ' When parsing fails, no log is added or replaced, but AddComplete is still raised.
            If e.Error Is Nothing Then
                Dim log As StructuredLog = CType(e.Result, StructuredLog)
                If _RefreshIndex < 0 Then
                    AddLog(log, True)
                Else
                    For Each item As StructuredLog.StructuredLogItem In log.Items
                        ' Rows are matched by Slot and Variable, so rows the user hid stay hidden.
                        ' New rows keep the default Visible = True.
                        Dim old = _Logs(_RefreshIndex).Items.Find(Function(x) x.Slot = item.Slot AndAlso x.Variable = item.Variable)
                        If old IsNot Nothing Then item.Visible = old.Visible
                    Next
                    ' UpdateDateRange(False) keeps the current scale unless the view has fallen
                    ' more than a day before the earliest event.
                    _Logs(_RefreshIndex) = log
                    UpdateDateRange(False)
                End If
            End If
            RaiseEvent AddComplete()
        End Sub

        ''' <summary>Adds a parsed or loaded log; with fit the time line is scaled to show all the logs whole.</summary>
        Public Sub AddLog(ByVal log As StructuredLog, ByVal fit As Boolean)
            _Logs.Add(log)
            ' A log without events never rescales the view, even when fit is asked for.
            UpdateDateRange(fit AndAlso log.TotalEvents > 0)
        End Sub

        ''' <summary>Empties Logs(index), as after the frame's log memory is erased.</summary>
        Public Sub ClearLog(ByVal index As Integer)
            _Logs(index).Items.Clear()
            _Logs(index).TotalEvents = 0
            UpdateDateRange(False)
        End Sub

        Private Sub UpdateDateRange(ByVal fit As Boolean)
            ' Empty logs are left out; their FirstDate of Date.MinValue would drag the minimum
            ' back.
            Dim filled = _Logs.Where(Function(l) l.TotalEvents > 0).ToList()
            If filled.Count > 0 Then
                MinimumDate = filled.Min(Function(l) l.FirstDate)
                MaximumDate = filled.Max(Function(l) l.LastDate)
                ' The view also rescales when its left edge lies more than a day before the
                ' earliest event. That includes the first log, when _FirstVisibleDate still holds
                ' its default Date.MinValue.
                If fit OrElse _FirstVisibleDate < MinimumDate.AddDays(-1) Then
                    ' Example: a 10-day range is 864000 s; at Width 1060 that gives 1060 - 220 -
                    ' 40 = 800 px and 1080 s per pixel. The 100 px floor bounds the scale on
                    ' narrow controls.
                    _SecondsPerPixel = Math.Max(0.5, (MaximumDate - MinimumDate).TotalSeconds / Math.Max(100, Width - LabelWidth - 40))
                    ' Leaves a 10-pixel margin before the earliest event.
                    _FirstVisibleDate = MinimumDate.AddSeconds(-10 * _SecondsPerPixel)
                End If
            End If
            Invalidate()
        End Sub
#End Region

#Region "Zoom and scroll"
        Public Sub ZoomIn()
            Zoom(0.5)
        End Sub

        Public Sub ZoomOut()
            Zoom(2)
        End Sub

        ''' <summary>Changes the scale keeping the date at the middle of the time line in place.</summary>
        Private Sub Zoom(ByVal factor As Double)
            Dim s As Double = Math.Max(0.5, Math.Min(86400 * 30, _SecondsPerPixel * factor))
            ' The middle date is taken with the old scale, before _SecondsPerPixel changes.
            Dim middle As Date = XToDate(LabelWidth + (Width - LabelWidth) \ 2)
            _SecondsPerPixel = s
            ' Example: with an 800 px plot the middle is 400 px in, so the new left edge is the
            ' middle date minus 400 times the new scale.
            FirstVisibleDate = middle.AddSeconds(-_SecondsPerPixel * ((Width - LabelWidth) \ 2))
        End Sub

        Private Function DateToX(ByVal d As Date) As Single
            Return CSng(LabelWidth + (d - _FirstVisibleDate).TotalSeconds / _SecondsPerPixel)
        End Function

        Private Function XToDate(ByVal x As Integer) As Date
            Return _FirstVisibleDate.AddSeconds((x - LabelWidth) * _SecondsPerPixel)
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If e.Button = MouseButtons.Left Then _DragX = e.X
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _DragX.HasValue Then
                ' Dragging right moves the left edge earlier, so the bars follow the mouse. At 60
                ' s per pixel, a 10 px drag shifts the view 600 s.
                FirstVisibleDate = _FirstVisibleDate.AddSeconds((_DragX.Value - e.X) * _SecondsPerPixel)
                _DragX = e.X
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _DragX = Nothing
        End Sub

        ''' <summary>The wheel scrolls the rows; with Ctrl it zooms.</summary>
        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If (ModifierKeys And Keys.Control) = Keys.Control Then
                If e.Delta > 0 Then ZoomIn() Else ZoomOut()
            Else
                ' Only the sign of Delta counts: each wheel event scrolls three rows, and the
                ' value cannot go below zero.
                _FirstRow = Math.Max(0, _FirstRow - Math.Sign(e.Delta) * 3)
                Invalidate()
            End If
        End Sub
#End Region

#Region "Balloon"
        Private _Balloon As New ToolTip With {.IsBalloon = True}

        ''' <summary>A click on the time line shows the date under the cursor in a balloon.</summary>
        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            ' Clicks in the label column show no balloon.
            If e.Button = MouseButtons.Left AndAlso e.X >= LabelWidth Then
                _Balloon.Show(XToDate(e.X).ToString("yyyy/MM/dd HH:mm:ss"), Me, e.X, e.Y)
            End If
        End Sub

        Public Sub CloseBaloon()
            _Balloon.Hide(Me)
        End Sub
#End Region

#Region "Drawing"
        Private Shared Function IsQuiet(ByVal value As String) As Boolean
            Dim v As String = value.ToLowerInvariant()
            ' The comparison ignores case; "normal" and "0" also count as quiet and are drawn
            ' green.
            Return v = "none" OrElse v = "off" OrElse v = "ok" OrElse v = "normal" OrElse v = "0"
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim plotWidth As Integer = Width - LabelWidth
            ' A control no wider than the label column draws nothing, not even the axis.
            If plotWidth <= 0 Then Return
            DrawAxis(g)
            Dim y As Integer = AxisHeight
            Dim row As Integer = 0
            Using quiet As New SolidBrush(Color.FromArgb(150, 220, 150)), alarm As New SolidBrush(Color.FromArgb(240, 120, 110)), _
                  title As New SolidBrush(Color.FromArgb(41, 57, 85)), grid As New Pen(Color.Gainsboro)
                For l As Integer = 0 To _Logs.Count - 1
                    Dim log As StructuredLog = _Logs(l)
                    ' A drawn title bar counts as one row and is skipped while its index is below
                    ' _FirstRow, by the same test the item rows use.
                    If l > 0 OrElse ShowFirstTitleBar Then
                        If row >= _FirstRow Then
                            g.FillRectangle(title, 0, y, Width, TitleHeight)
                            g.DrawString(log.Name & "  (" & log.TotalEvents & " events)", Font, Brushes.White, 4, y + 3)
                            y += TitleHeight
                        End If
                        row += 1
                    End If
                    For Each item As StructuredLog.StructuredLogItem In log.Items
                        If Not item.Visible Then Continue For
                        row += 1
                        If row <= _FirstRow Then Continue For
                        ' Stops drawing this log's rows once y passes the bottom of the control.
                        If y > Height Then Exit For
                        g.DrawString(item.Slot & " - " & item.Variable, Font, Brushes.Black, New RectangleF(2, y + 2, LabelWidth - 4, RowHeight - 2))
                        For i As Integer = 0 To item.Events.Count - 1
                            Dim ev As StructuredLog.LogEvent = item.Events(i)
                            Dim x1 As Single = DateToX(ev.Date)
                            ' Each value lasts until the next event. The last one lasts until
                            ' LastDate, which includes ReadDate, so the final state reaches the
                            ' time the log was read.
                            Dim x2 As Single = If(i < item.Events.Count - 1, DateToX(item.Events(i + 1).Date), DateToX(log.LastDate))
                            ' Bars lying wholly outside the time line are skipped.
                            If x2 < LabelWidth OrElse x1 > Width Then Continue For
                            ' Clipping at LabelWidth keeps bars off the label column.
                            x1 = Math.Max(x1, LabelWidth)
                            ' An event with an empty value draws only its tick. A value's text is
                            ' drawn only when it fits inside the bar.
                            If ev.Value.Length > 0 AndAlso x2 > x1 Then
                                g.FillRectangle(If(IsQuiet(ev.Value), quiet, alarm), x1, y + 3, x2 - x1, RowHeight - 6)
                                If x2 - x1 > g.MeasureString(ev.Value, Font).Width Then g.DrawString(ev.Value, Font, Brushes.Black, x1 + 1, y + 2)
                            End If
                            g.DrawLine(Pens.Black, x1, y + 2, x1, y + RowHeight - 2)
                        Next
                        g.DrawLine(grid, 0, y + RowHeight - 1, Width, y + RowHeight - 1)
                        y += RowHeight
                    Next
                Next
            End Using
            g.DrawLine(Pens.Gray, LabelWidth - 1, 0, LabelWidth - 1, Height)
        End Sub

        ''' <summary>Date marks along the top, spaced at least 120 px apart.</summary>
        Private Sub DrawAxis(ByVal g As Graphics)
            g.FillRectangle(SystemBrushes.Control, 0, 0, Width, AxisHeight)
            Dim steps() As Double = {1, 5, 15, 60, 300, 900, 3600, 3 * 3600, 6 * 3600, 86400, 7 * 86400, 30 * 86400, 365 * 86400.0}
            ' Picks the first step that spans at least 120 px. At 60 s per pixel, 3600 s gives
            ' only 60 px, while 3 hours gives 180 px, so marks fall every 3 hours.
            Dim stepSeconds As Double = steps.FirstOrDefault(Function(s) s / _SecondsPerPixel >= 120)
            ' FirstOrDefault returns 0 when no step spans 120 px (beyond 262800 s per pixel); the
            ' largest step is used then.
            If stepSeconds = 0 Then stepSeconds = steps.Last()
            ' Marks fall on multiples of the step counted from Date.MinValue, a midnight, so hour
            ' and day steps land on whole hours and midnights. The first mark is at or after the
            ' left edge of the time line.
            Dim first As Double = Math.Ceiling((_FirstVisibleDate - Date.MinValue).TotalSeconds / stepSeconds) * stepSeconds
            Dim d As Date = Date.MinValue.AddSeconds(first)
            ' Steps of a day or longer show the date only.
            Dim fmt As String = If(stepSeconds >= 86400, "yyyy/MM/dd", "MM/dd HH:mm:ss")
            While DateToX(d) < Width
                Dim x As Single = DateToX(d)
                g.DrawLine(Pens.Gray, x, AxisHeight - 5, x, AxisHeight)
                g.DrawString(d.ToString(fmt), Font, Brushes.Black, x + 2, 3)
                d = d.AddSeconds(stepSeconds)
            End While
            g.DrawLine(Pens.Gray, 0, AxisHeight - 1, Width, AxisHeight - 1)
        End Sub
#End Region

    End Class

End Namespace
