' Records values read from serial-device menu variables and SNMP alarm fields into one ZedGraph
' pane per item, one table column per item and a binary capture file, and reloads such files for
' viewing. Configuring a capture clears and rebuilds panes, table columns and side-panel
' CaptureItem controls in the same order, so one index ties a pane to its column, item and buffer
' slot. Each acquisition timer tick starts a background worker that reads every item, pumps
' messages until the worker finishes, then plots each value, adds one table row and appends one
' record per pane to the file. Textual values are plotted as the 1-based position of the text in
' the pane's list of distinct values, and a legend listing those texts is drawn on the pane.
' Opening a file rebuilds the same panes, columns and items from its header and replays its
' records.
Imports ZedGraph
Imports MyClasses.CommunicationProtocols.SnmpManager.Manager
Imports MyControls

''' <summary>
''' A pane's index in Graph.MasterPane.PaneList is also its table column minus one, its
''' CaptureItem.Index and its slot in buffer, so panes are cleared and rebuilt together rather than
''' changed one at a time.
''' </summary>
Public Class LoggerPanel

#Region "Properties"

    '*
    '* Sites Collection
    '*
    Public Sites As SiteCollection

    '*
    '* SNMP Buffer
    '*
    Private buffer As String() = New String() {}

    '*
    '* Indicates if a capture is currently in progress
    '*
    Private _IsCaptureActive As Boolean = False
    Friend ReadOnly Property IsCaptureActive() As Boolean
        Get
            Return _IsCaptureActive
        End Get
    End Property

    ''' <summary>
    ''' Path that records are appended to; set when a capture is configured or saved with Save As,
    ''' and reused when a stopped capture is restarted.
    ''' </summary>
    Private CaptureFilePath As String

    '*
    '* bgwSnmpGet related stuff
    '*
    Private bgwCompleted As Boolean
    Private bgwResult As String()

    '*
    '* Index of the clicked column, selected with right clic
    '* on the DatagridView table 
    '*
    Private ClickedColumnIndex As Integer = -1

    '*
    '* Debug Mode is active
    '*
    Private DebugMode As Boolean = False

#End Region

#Region "Enums"

    ''' <summary>
    ''' Byte-backed so the type byte of a capture file (0 for Numeric, 1 for Textual) converts
    ''' straight into it when a file is opened.
    ''' </summary>
    Friend Enum CurveType As Byte
        Numeric
        Textual
    End Enum

#End Region

#Region "Structs"

    ''' <summary>
    ''' Stored in each GraphPane.Tag: Tag is the source the worker reads (a MenuVariable or a
    ''' TpeNodeTag), and DiscreteValues lists each distinct text seen on a textual pane, the text at
    ''' position i being plotted as Y = i + 1.
    ''' </summary>
    Friend Structure PaneTag
        Dim Type As CurveType
        Dim Tag As Object
        Dim DiscreteValues As List(Of String)
    End Structure

    ''' <summary>
    ''' Source of an SNMP-read item: the worker calls mfr.SnmpGet with AlarmItem.OID, and
    ''' AlarmItem.Type decides whether the pane is numeric.
    ''' </summary>
    Public Structure TpeNodeTag
        Dim mfr As GraphicEquipment
        Dim AlarmItem As ThirdPartsAlarmField
    End Structure

#End Region

#Region "Initialization"

    Public Sub New()

        InitializeComponent()
        ' Hooks the tooltip callback so hovering a point shows its time and its captured value.
        AddHandler Graph.PointValueEvent, AddressOf Graph_PointValueEvent

    End Sub

    ''' <summary>
    ''' Has to run before the panel is used: it stores the site collection and sets up the chart and
    ''' toolbar through InitPanel.
    ''' </summary>
    Public Sub Init(ByVal Sites As SiteCollection)

        Me.Sites = Sites
        InitPanel()

    End Sub

#End Region

#Region "Open & Save Capture Functions"

    ''' <summary>
    ''' Copies of the capture window as it was read from a file or set when a capture was
    ''' configured.
    ''' </summary>
    Dim TrueBeginFrom As DateTime
    Dim TrueEndTo As DateTime

    ''' <summary>
    ''' Layout read here: bytes 0-7 and 8-15 are the begin and end times as OLE Automation dates,
    ''' byte 16 is the pane count, bytes 17-31 are filler, then 256 bytes per pane (a 255-byte UTF-8
    ''' title and one type byte), then records cycling through the panes in order.
    ''' </summary>
    Private Sub tsbOpenCapture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOpenCapture.Click

        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim bytes As Byte() = My.Computer.FileSystem.ReadAllBytes(OpenFileDialog.FileName)

        Dim datebuffer(7) As Byte ' BeginFrom and EndTo are Double - 8 bytes each
        Array.Copy(bytes, 0, datebuffer, 0, 8)
        LoggerCommon.BeginFrom = DateTime.FromOADate(BitConverter.ToDouble(datebuffer, 0))
        Array.Copy(bytes, 8, datebuffer, 0, 8)
        LoggerCommon.EndTo = DateTime.FromOADate(BitConverter.ToDouble(datebuffer, 0))
        TrueBeginFrom = LoggerCommon.BeginFrom
        TrueEndTo = LoggerCommon.EndTo

        ' The count is a single byte, so a file can describe at most 255 panes.
        Dim NumberOfPanes As Byte = bytes(16)

        ' Everything from the previous capture is dropped first (panes, rows, every column except
        ' the time column 0, and the CaptureItems), so new indexes start again at 0.
        Graph.MasterPane.PaneList.Clear()
        Table.Rows.Clear()

        For x As Integer = Table.ColumnCount - 1 To 1 Step -1
            Table.Columns.RemoveAt(x)
        Next

        Panel1.Controls.Clear()

        ' Each pane gets 300 px, but the chart is never shorter than the visible panel; for
        ' example 4 panes give 1200 px.
        Dim GraphHeight As Integer = NumberOfPanes * 300
        If GraphHeight < SplitContainer1.Panel2.Height Then
            GraphHeight = SplitContainer1.Panel2.Height
        End If
        Graph.Height = GraphHeight

        Dim TopLocation As Integer = 0
        Dim MaxWidth As Integer = 0
        Dim ColorRotator As New ColorSymbolRotator()

        ' Pane headers start at offset 32; with 3 panes the first record starts at 32 + 3 * 256 =
        ' 800.
        Dim BufferIndex As Integer = 32
        Dim CurveTypes As New List(Of CurveType)

        For i As Integer = 0 To NumberOfPanes - 1

            Dim titlebuffer(254) As Byte
            Array.Copy(bytes, BufferIndex, titlebuffer, 0, 255)
            ' Trim drops the space padding added when the title was written out to 255 bytes.
            Dim PaneTitle As String = System.Text.Encoding.UTF8.GetString(titlebuffer).Trim

            Dim Type As CurveType = bytes(BufferIndex + 255)
            Dim NewPane As GraphPane = AddCapturePane(PaneTitle, ColorRotator.NextColor, Type)
            Dim NewItem As CaptureItem = AddCaptureItem(NewPane, TopLocation)
            TopLocation += NewItem.Height
            If MaxWidth < NewItem.Width Then
                MaxWidth = NewItem.Width
            End If
            CurveTypes.Add(Type)

            BufferIndex += 256

        Next

        Dim PaneIndex As Integer = 0
        Dim DateTimeBuffer(7) As Byte
        Dim ValueBuffer() As Byte = Array.CreateInstance(GetType(Byte), 0)

        ' One record per pane per sample, in pane order. A numeric record is an 8-byte double
        ' value plus an 8-byte time; a textual record is 16 bytes of padded UTF-8 text plus an
        ' 8-byte time. A record that would run past the end of the file ends the replay.
        Do
            Dim Type As CurveType = CurveTypes(PaneIndex)
            Dim num As Double
            Dim txt As String

            If Type = CurveType.Numeric Then
                If bytes.Length < BufferIndex + 8 + 8 Then
                    Exit Do
                End If
                Array.Resize(ValueBuffer, 8)
            Else
                If bytes.Length < BufferIndex + 16 + 8 Then
                    Exit Do
                End If
                Array.Resize(ValueBuffer, 16)
            End If

            ' Value first and time second, the order both AppendDataToCaptureFile overloads write.
            Array.Copy(bytes, BufferIndex, ValueBuffer, 0, ValueBuffer.Length)
            BufferIndex += ValueBuffer.Length
            Array.Copy(bytes, BufferIndex, DateTimeBuffer, 0, 8)
            BufferIndex += 8

            Dim PointTime As Double = BitConverter.ToDouble(DateTimeBuffer, 0)

            If Type = CurveType.Numeric Then
                num = BitConverter.ToDouble(ValueBuffer, 0)
                Graph.MasterPane.PaneList(PaneIndex).CurveList(0).AddPoint(PointTime, num)
            Else
                txt = System.Text.Encoding.UTF8.GetString(ValueBuffer).Trim
                Dim TextualPane As GraphPane = Graph.MasterPane.PaneList(PaneIndex)
                Dim CurrentTag As PaneTag = TextualPane.Tag
                Dim DiscreteValues As List(Of String) = CurrentTag.DiscreteValues

                If DiscreteValues.Count <> 0 Then
                    For ix As Integer = 0 To DiscreteValues.Count - 1
                        If txt = DiscreteValues(ix) Then
                            num = ix + 1
                            TextualPane.CurveList(0).AddPoint(PointTime, num)
                            GoTo [Continue]
                        End If
                    Next
                End If
                DiscreteValues.Add(txt)
                num = DiscreteValues.Count
                TextualPane.CurveList(0).AddPoint(PointTime, num)
                ' The object list was just cleared, so the rebuilt legend becomes its only object,
                ' placed with its bottom edge near the lower left of the chart area.
                TextualPane.GraphObjList.Clear()
                Dim msg As String = ""
                For ix As Integer = 0 To DiscreteValues.Count - 1
                    msg &= CStr(ix + 1) & " -> " & DiscreteValues(ix) & ControlChars.Lf
                Next
                Dim TextBox As New TextObj(msg, 0.005F, 0.95F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
                TextBox.FontSpec.StringAlignment = System.Drawing.StringAlignment.Near
                If TextualPane.GraphObjList.Count = 0 Then
                    TextualPane.GraphObjList.Add(TextBox)
                Else
                    TextualPane.GraphObjList(0) = TextBox
                End If
            End If

[Continue]:

            ' The first pane of each sample opens a new table row holding its time, and later
            ' panes fill column PaneIndex + 1 of that row; this works because every sample has one
            ' record per pane in order.
            If PaneIndex = 0 Then
                Table.Rows.Add()
                Table.Rows(Table.Rows.Count - 1).Cells(0).Value = Date.FromOADate(PointTime).ToString
            End If
            If Type = CurveType.Numeric Then
                Table.Rows(Table.Rows.Count - 1).Cells(PaneIndex + 1).Value = num
            Else
                Table.Rows(Table.Rows.Count - 1).Cells(PaneIndex + 1).Value = txt
            End If

            ' Clearing right after the first row keeps the grid from showing that row as selected.
            If Table.Rows.Count = 1 Then
                Table.ClearSelection()
            End If
            ' Auto-scroll keeps the newest row in view, but not while the parent form is
            ' minimized.
            If tsbAutoScrollTable.Checked AndAlso _
            ParentForm.WindowState <> FormWindowState.Minimized Then
                Table.FirstDisplayedScrollingRowIndex = Table.RowCount - 1
            End If

            ' PaneIndex wraps to 0 after the last pane, so with 3 panes records are read for panes
            ' 0, 1, 2, 0, 1, 2 and so on.
            If PaneIndex < CurveTypes.Count - 1 Then
                PaneIndex += 1
            Else
                PaneIndex = 0
            End If

        Loop While BufferIndex < bytes.Length

        ' The capture list width follows the widest CaptureItem, capped at 200 px.
        If MaxWidth > 200 Then MaxWidth = 200
        SplitContainer1.SplitterDistance = MaxWidth
        ' if not ??? problems if Table is allready displayed and open a new capture - wrong layout
        Using g As Graphics = CreateGraphics()
            LayoutPanes(g)
        End Using
        RefreshGraphAxis()
        ' When neither view is showing yet, the chart is shown.
        If Graph.Visible = False And Table.Visible = False Then
            Graph.Visible = True
        End If
        tsbSwitchView.Visible = True
        tsbSwitchView.Enabled = True
        ' tsbSwitchView.Tag names the view the button would switch to, so "Table" means the chart
        ' is on screen and the chart tools apply.
        If tsbSwitchView.Tag = "Table" Then
            ShowChartToolButtons()
        Else
            ShowTableTollButtons()
        End If
        ' Gives buffer one slot per pane, matching PaneList indexes.
        System.Array.Resize(Of String)(buffer, Graph.MasterPane.PaneList.Count)

    End Sub

    ''' <summary>
    ''' Writes the data currently in the table to a newly chosen file, which also becomes
    ''' CaptureFilePath.
    ''' </summary>
    Private Sub tsbSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveAs.Click

        SaveFileDialog.Title = "Save Capture As ..."
        If SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        CreateCaptureFileFromGUI(SaveFileDialog.FileName)

    End Sub

#End Region

#Region "Print Functions"

    Private Sub tsbPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPageSetup.Click

        ' Page settings go to the chart's print document, the same one the preview and print
        ' buttons use.
        PageSetupDialog.Document = Graph.PrintDocument
        PageSetupDialog.ShowDialog()

    End Sub

    Private Sub tsbPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintPreview.Click

        PrintPreviewDialog.Document = Graph.PrintDocument
        ' The preview window takes the panel's size and is placed at the screen origin.
        PrintPreviewDialog.SetBounds(0, 0, Width, Height)
        PrintPreviewDialog.Width = Width
        PrintPreviewDialog.ShowDialog()

    End Sub

    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click

        ' The chart is printed only when the dialog is confirmed, with the settings chosen in it
        ' applied to the chart's print document.
        Dim PrintDialog As New PrintDialog() With {.Document = Me.Graph.PrintDocument}
        If PrintDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Graph.PrintDocument.Print()

    End Sub

#End Region

#Region "Copy to Clipboard, Save Image Chart"

    '*
    '* Copy Chart or Table to Clipboard
    '*
    Private Sub tsbCopyToClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCopyToClipboard.Click

        ' Tag "Table" means the chart is showing, so the chart image is copied; otherwise the
        ' selected table cells are copied.
        If tsbSwitchView.Tag = "Table" Then

            Graph.Copy(False)

        Else

            If Table.GetClipboardContent Is Nothing Then Exit Sub
            Clipboard.SetDataObject(Table.GetClipboardContent)

        End If

    End Sub
    Private Sub tsmiCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCopy.Click

        ' Copies the selected table cells; with nothing to copy the clipboard is left as it is.
        Dim Content As Object = Table.GetClipboardContent
        If Content Is Nothing Then Exit Sub
        Clipboard.SetDataObject(Content)

    End Sub

    Private Sub Table_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Table.CellClick
    End Sub
    Private Sub Table_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Table.CellMouseClick
    End Sub
    Private Sub Table_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Table.CellMouseDown

        ' A right click shows the table menu at the cursor and records the column for Select
        ' Column.
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub

        ContextMenuStrip1.Show(Windows.Forms.Control.MousePosition)
        ClickedColumnIndex = e.ColumnIndex

    End Sub

    Private Sub Table_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Table.Click
    End Sub

    Private Sub tsmiSelectColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSelectColumn.Click

        ' Selects every cell of the right-clicked column without clearing the current selection.
        For i As Integer = 0 To Table.RowCount - 1
            Table.Rows(i).Cells(ClickedColumnIndex).Selected = True
        Next

    End Sub
    Private Sub tsmiSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSelectAll.Click
        Table.SelectAll()
    End Sub

    Private Sub tsbSaveChartImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveChartImage.Click

        ' Uses ZedGraph's own save dialog for the chart image.
        Graph.SaveAs()

    End Sub

#End Region

#Region "Capture Config Dialog"

    Private Sub tsbDebugMode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDebugMode.CheckedChanged
        ' Debug mode is only passed on to the capture config dialog.
        DebugMode = tsbDebugMode.Checked
    End Sub

    ''' <summary>
    ''' Builds a live capture from the nodes chosen in the config dialog, asks for a file, writes
    ''' its header and starts polling. The config button is disabled here and re-enabled if the file
    ''' dialog is cancelled or the header can't be written.
    ''' </summary>
    Private Sub tsbCaptureConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCaptureConfig.Click

        If dlgCaptureConfig.ShowDialog(Me, DebugMode) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        tsbCaptureConfig.Enabled = False

        Graph.MasterPane.PaneList.Clear()
        Table.Rows.Clear()

        For x As Integer = Table.ColumnCount - 1 To 1 Step -1
            Table.Columns.RemoveAt(x)
        Next

        Panel1.Controls.Clear()

        Dim CurveNodes As CaptureTreeNode() = dlgCaptureConfig.CaptureNodes
        Dim GraphHeight As Integer = CurveNodes.Length * 300
        If GraphHeight < SplitContainer1.Panel2.Height Then
            GraphHeight = SplitContainer1.Panel2.Height
        End If
        Graph.Height = GraphHeight

        Dim TopLocation As Integer = 0
        Dim MaxWidth As Integer = 0
        Dim ColorRotator As New ColorSymbolRotator()

        For i As Integer = 0 To CurveNodes.Length - 1

            ' Tree path separators become ':' so GetTwoLinesTitle can split the title into parts.
            Dim PaneTitle As String = CurveNodes(i).FullPath.Replace("\", ":")
            Dim Type As CurveType
            Dim NewPane As GraphPane
            ' A menu variable with a unit, or one marked numeric in the dialog, is plotted as
            ' numbers with the unit added to its title; any other menu variable has its text
            ' mapped to levels.
            If TypeOf CurveNodes(i).OriginTreeNode.Tag Is MyClasses.Mainframe.Board.MenuVariable Then

                Dim VariableNode As MyClasses.Mainframe.Board.MenuVariable = CurveNodes(i).OriginTreeNode.Tag
                If VariableNode.Unit.Length <> 0 Then PaneTitle &= " [" & VariableNode.Unit & "]"
                If VariableNode.Unit.Length <> 0 OrElse CurveNodes(i).TreatAsNumeric Then
                    Type = CurveType.Numeric
                Else
                    Type = CurveType.Textual
                End If
                NewPane = AddCapturePane(PaneTitle, ColorRotator.NextColor, Type, VariableNode)

            Else

                ' Any other node is taken as an SNMP alarm item, numeric when its field type is
                ' Int or it is marked numeric.
                Dim AlarmNode As TpeNodeTag = CurveNodes(i).OriginTreeNode.Tag
                If AlarmNode.AlarmItem.Type = ThirdPartsAlarmFieldType.Int OrElse CurveNodes(i).TreatAsNumeric Then
                    Type = CurveType.Numeric
                Else
                    Type = CurveType.Textual
                End If
                NewPane = AddCapturePane(PaneTitle, ColorRotator.NextColor, Type, AlarmNode)

            End If
            Dim NewItem As CaptureItem = AddCaptureItem(NewPane, TopLocation)
            TopLocation += NewItem.Height
            If MaxWidth < NewItem.Width Then
                MaxWidth = NewItem.Width
            End If

        Next

        TrueBeginFrom = LoggerCommon.BeginFrom
        TrueEndTo = LoggerCommon.EndTo

        If MaxWidth > 200 Then MaxWidth = 200
        SplitContainer1.SplitterDistance = MaxWidth
        ' if not ??? problems if Table is allready displayed and open a new capture - wrong layout
        Using g As Graphics = CreateGraphics()
            LayoutPanes(g)
        End Using
        RefreshGraphAxis()

        ' Panes and columns already exist at this point, so cancelling leaves them on screen
        ' without starting acquisition.
        SaveFileDialog.Title = "Save Capture ..."
        If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            tsbCaptureConfig.Enabled = True
            Exit Sub
        End If
        CaptureFilePath = SaveFileDialog.FileName
        If CreateCaptureFile(CaptureFilePath) = False Then
            tsbCaptureConfig.Enabled = True
            Exit Sub
        End If

        If Graph.Visible = False And Table.Visible = False Then
            Graph.Visible = True
        End If
        tsbSwitchView.Visible = True
        tsbSwitchView.Enabled = True
        tsbPause.Enabled = True
        tsbPause.Image = My.Resources.pause
        tsbPause.ToolTipText = "Pause"
        tsbPause.Tag = "Pause"
        tsbStopCapture.Enabled = True
        If tsbSwitchView.Tag = "Table" Then
            ShowChartToolButtons()
        Else
            ShowTableTollButtons()
        End If
        ' buffer needs one slot per pane before the first tick, because the worker sizes its
        ' result from it.
        System.Array.Resize(Of String)(buffer, Graph.MasterPane.PaneList.Count)
        _IsCaptureActive = True
        ' The first sample is taken at once rather than one interval later.
        tmrAcquisition_Tick(Nothing, Nothing)
        ' The first two characters of the chosen text are read as seconds; for example "10 sec"
        ' gives 10 * 1000 = 10000 ms and "5 sec" reads "5 " as 5.
        tmrAcquisition.Interval = CInt(Microsoft.VisualBasic.Left(dlgCaptureConfig.cmbInterval.Text, 2)) * 1000
        tmrAcquisition.Start()

    End Sub

#End Region

#Region "CaptureItem Show Chart & Change Vertical scale Events"

    ' Panes whose chart is switched off: they keep their place in PaneList (the table columns and
    ' the buffers follow its indexes) but get no room in the layout.
    Private HiddenPanes As New List(Of GraphPane)

    ' One column of the visible panes; only the last visible one shows the time scale.
    Private Sub LayoutPanes(ByVal g As Graphics)
        ' SetLayout only sizes the panes that are in the list, so hidden ones are taken out for
        ' that call, and the saved full list is put back in its original order afterwards.
        Dim All As New List(Of GraphPane)(Graph.MasterPane.PaneList)
        Graph.MasterPane.PaneList.RemoveAll(Function(p) HiddenPanes.Contains(p))
        Graph.MasterPane.SetLayout(g, PaneLayout.SingleColumn)
        For i As Integer = 0 To Graph.MasterPane.PaneList.Count - 1
            Graph.MasterPane.PaneList(i).XAxis.Scale.IsVisible = (i = Graph.MasterPane.PaneList.Count - 1)
        Next
        Graph.MasterPane.PaneList.Clear()
        Graph.MasterPane.PaneList.AddRange(All)
        For Each p As GraphPane In HiddenPanes
            ' An empty rectangle keeps a hidden pane from taking any room on screen.
            p.Rect = RectangleF.Empty
        Next
    End Sub

    Private Sub Graph_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Graph.Resize
        ' Pane rectangles are recomputed on every resize so hidden panes stay out of the layout.
        Using g As Graphics = Graph.CreateGraphics
            LayoutPanes(g)
        End Using
    End Sub

    ' The tooltip of a point: its time and the value as captured (the text on a textual pane).
    Private Function Graph_PointValueEvent(ByVal sender As ZedGraphControl, ByVal pane As GraphPane, ByVal curve As CurveItem, ByVal iPt As Integer) As String
        Dim pt As PointPair = curve(iPt)
        Dim tag As PaneTag = pane.Tag
        Dim value As String = pt.Y.ToString()
        ' On a textual pane a Y between 1 and DiscreteValues.Count is shown as its text (Y = 2
        ' with values OK, FAIL shows FAIL); any other Y, such as NaN, is shown as a number.
        If tag.Type = CurveType.Textual AndAlso pt.Y >= 1 AndAlso pt.Y <= tag.DiscreteValues.Count Then value = tag.DiscreteValues(CInt(pt.Y) - 1)
        Return DateTime.FromOADate(pt.X).ToString("G") & vbCrLf & value
    End Function

    Private Sub CaptureItem_ChartVisibleChanged(ByVal sender As CaptureItem, ByVal ChartVisible As Boolean)

        ' sender.Index equals the pane's position because items and panes are created in the same
        ' order; the pane is added to or removed from HiddenPanes and the layout is redone.
        If ChartVisible Then HiddenPanes.Remove(Graph.MasterPane.PaneList(sender.Index)) Else HiddenPanes.Add(Graph.MasterPane.PaneList(sender.Index))

        Dim g As Graphics = Graph.CreateGraphics
        LayoutPanes(g)
        Graph.Invalidate()

        ' The matching table column, offset by the time column, is hidden or shown together with
        ' the chart.
        Table.Columns(1 + sender.Index).Visible = ChartVisible

    End Sub

    Private Sub CaptureItem_VerticalScaleChanged(ByVal sender As CaptureItem, ByVal VerticalScale As CaptureItem.VerticalScaleChangedEventArgs)

        Dim PaneToChange As GraphPane = Graph.MasterPane.PaneList(sender.Index)
        ' Pushing the current state first lets Undo Zoom bring back the previous vertical scale.
        PaneToChange.ZoomStack.Push(PaneToChange, ZoomState.StateType.Zoom)
        If VerticalScale.IsLog = False Then
            PaneToChange.YAxis.Type = AxisType.Linear
        Else
            PaneToChange.YAxis.Type = AxisType.Log
        End If
        ' With autoscale on, AxisChange in RefreshGraphAxis works out the range; otherwise the
        ' given minimum and maximum are set.
        PaneToChange.YAxis.Scale.MaxAuto = VerticalScale.AutoScale
        PaneToChange.YAxis.Scale.MinAuto = VerticalScale.AutoScale
        If Not VerticalScale.AutoScale Then
            Dim Min As Double = VerticalScale.Minimum
            Dim Max As Double = VerticalScale.Maximum
            PaneToChange.YAxis.Scale.Min = Min
            PaneToChange.YAxis.Scale.Max = Max
        End If
        RefreshGraphAxis()

    End Sub

#End Region

#Region "Capture Functions: Pause, Stop, SwitchViews, ShowCaptureList"

#Region "Pause & Restart"

    Private Sub tsbPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPause.Click

        ' Tag "Pause" means the timer is running: a click stops it and turns the button into
        ' Restart, and the next click starts the timer again.
        If tsbPause.Tag = "Pause" Then
            tsbPause.Image = My.Resources.start
            tsbPause.ToolTipText = "Restart"
            tsbPause.Tag = "Play"
            tmrAcquisition.Stop()
        Else

            tsbPause.Image = My.Resources.pause
            tsbPause.ToolTipText = "Pause"
            tsbPause.Tag = "Pause"

            tmrAcquisition.Start()

            If _IsCaptureActive = False Then
                ' After a stop or the end of the window, restarting rewrites the header at
                ' CaptureFilePath, so the earlier records in that file are dropped, and every
                ' curve, level list and legend is cleared.
                If Not CreateCaptureFile(CaptureFilePath) Then
                    tsbCaptureConfig.Enabled = True
                    Exit Sub
                End If

                For Each Pane As GraphPane In Graph.MasterPane.PaneList
                    For Each Curve As CurveItem In Pane.CurveList
                        Curve.Clear()
                    Next
                    ' PaneTag is a structure, but DiscreteValues is a list reference, so clearing
                    ' it through this copy clears the pane's own list.
                    Dim CurrentTag As PaneTag = Pane.Tag
                    CurrentTag.DiscreteValues.Clear()
                    Pane.GraphObjList.Clear()
                Next

                tsbStopCapture.Enabled = True
                _IsCaptureActive = True

            End If

        End If


    End Sub

#End Region
    Private Sub tsbStopCapture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbStopCapture.Click

        ' Stops polling but keeps the plotted data and the table; the Pause button becomes Start,
        ' and clicking it restarts into a freshly written file.
        tsbStopCapture.Enabled = False
        tsbPause.Enabled = True
        tsbPause.Image = My.Resources.start
        tsbPause.ToolTipText = "Start"
        tsbPause.Tag = "Play"
        tsbSaveAs.Enabled = True
        tsbCaptureConfig.Enabled = True
        tmrAcquisition.Stop()
        _IsCaptureActive = False
        OnCaptureStateChanged("")

    End Sub

    Private Sub tsbSwitchView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSwitchView.Click

        ' The Tag holds the view the button switches to next, and every CaptureItem is switched to
        ' the matching mode.
        If tsbSwitchView.Tag = "Table" Then

            Graph.Visible = False
            Table.Visible = True
            tsbSwitchView.Image = My.Resources.chart
            tsbSwitchView.Tag = "Chart"
            tsbSwitchView.ToolTipText = "Show Chart"
            tsbAutoScrollTable.Enabled = True
            For Each ChartItm As CaptureItem In Panel1.Controls
                ChartItm.Mode = CaptureItem.ItemMode.Table
            Next
            ShowTableTollButtons()

        Else

            Table.Visible = False
            Graph.Visible = True
            tsbSwitchView.Image = My.Resources.table
            tsbSwitchView.Tag = "Table"
            tsbSwitchView.ToolTipText = "Show Table"
            tsbAutoScrollTable.Enabled = False
            For Each ChartItm As CaptureItem In Panel1.Controls
                ChartItm.Mode = CaptureItem.ItemMode.Chart
            Next
            ShowChartToolButtons()

        End If

    End Sub
  
#Region "Show Capture List"

    Private Sub tsbCaptureList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCaptureList.Click

        ' Shows the capture list and hides the toolbar; ImageButton1 does the reverse.
        SplitContainer1.Panel1Collapsed = False
        MyToolStrip1.Visible = False

    End Sub
    Private Sub ImageButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageButton1.Click

        SplitContainer1.Panel1Collapsed = True
        MyToolStrip1.Visible = True

    End Sub

#End Region

#End Region

#Region "Graph ContextMenuBuilder"

    ''' <summary>
    ''' Adapts ZedGraph's built-in chart menu by position: it renames the copy, save, undo zoom and
    ''' undo all entries, removes four entries near the end and then appends Reset Time Scale. The
    ''' indexes depend on the order of the built-in menu.
    ''' </summary>
    Private Sub Graph_ContextMenuBuilder(ByVal sender As ZedGraphControl, ByVal menuStrip As System.Windows.Forms.ContextMenuStrip, _
    ByVal mousePt As System.Drawing.Point, ByVal objState As ZedGraph.ZedGraphControl.ContextMenuObjectState) Handles Graph.ContextMenuBuilder

        ' Icons
        menuStrip.Items(0).Text = "Copy"
        menuStrip.Items(0).Image = My.Resources.clipboard
        menuStrip.Items(1).Text = "Save Image As ..."
        menuStrip.Items(1).Image = My.Resources.save_chart_image

        ' Labels
        menuStrip.Items(5).Text = "Undo Zoom"
        menuStrip.Items(6).Text = "Undo All"

        ' Separators
        menuStrip.Items.RemoveAt(menuStrip.Items.Count - 1)
        ' Together with the removal above, this takes out the last original entry and the three
        ' entries ending three places before it, keeping the two entries between them.
        menuStrip.Items.RemoveAt(menuStrip.Items.Count - 3)
        menuStrip.Items.RemoveAt(menuStrip.Items.Count - 3)
        menuStrip.Items.RemoveAt(menuStrip.Items.Count - 3)

        ' Add Reset Time Scale Item
        Dim ResetTimeScaleItem As New System.Windows.Forms.ToolStripMenuItem("Reset Time Scale")
        AddHandler ResetTimeScaleItem.Click, AddressOf ResetTimeScale_Click
        menuStrip.Items.Add(ResetTimeScaleItem)

    End Sub

    Private Sub ResetTimeScale_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Turning auto range back on for every time axis lets AxisChange fit all points again,
        ' undoing scrolling and zooming on the time scale.
        For Each p As GraphPane In Graph.MasterPane.PaneList
            p.XAxis.Scale.MinAuto = True
            p.XAxis.Scale.MaxAuto = True
        Next
        Graph.AxisChange()
        Graph.Invalidate()

        Dim YMax As Double = Graph.MasterPane.PaneList(0).YAxis.Scale.Max

    End Sub

#End Region

#Region "bgwSnmpGet EventHandlers"

    ''' <summary>
    ''' Runs on the worker thread and reads every pane's source once, in PaneList order, into a new
    ''' array the size of buffer. A failed read stores an empty string, and an SNMP value that is
    ''' neither an integer nor an ASCII string stays Nothing, which the tick turns into an empty
    ''' string.
    ''' </summary>
    Private Sub bgwSnmpGet_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwSnmpGet.DoWork

        Dim NewBuffer(buffer.Length - 1) As String
        Dim NumberOfCurves As Byte = Graph.MasterPane.PaneList.Count - 1
        For CounterIndex As Byte = 0 To NumberOfCurves

            Dim ItemTag As PaneTag = Graph.MasterPane.PaneList(CounterIndex).Tag
            If TypeOf ItemTag.Tag Is MyClasses.Mainframe.Board.MenuVariable Then

                ' Serial device Variable
                Dim VariableNode As MyClasses.Mainframe.Board.MenuVariable = ItemTag.Tag

                Try


                    ' Spaces are trimmed first and then '!' at either end, so " 12.5! " becomes
                    ' "12.5".
                    NewBuffer(CounterIndex) = VariableNode.Get(False).Trim.Trim("!")
                    ' VariableNode.Get => (...)! trim('!')

                Catch ex As Exception

                    ' stop polling if blank network card
                    '   - comm Error
                    NewBuffer(CounterIndex) = ""
                    Continue For

                End Try

            Else

                ' Third Parts Device Variable
                Dim AlarmNode As TpeNodeTag = ItemTag.Tag

                Dim Result As SnmpVariable
                Try
                    ' A failed query leaves this pane's value empty and moves on to the next pane.
                    Result = AlarmNode.mfr.SnmpGet(AlarmNode.AlarmItem.OID)
                Catch ex As Exception
                    NewBuffer(CounterIndex) = ""
                    Continue For
                End Try

                ' Both kinds of value are kept as text; numeric panes parse it later in the tick.
                If Result.ValueType = SnmpValueType.IntegerValue Then
                    ' should be Range type alarm item, but could be "Textual without Alarm" type too
                    NewBuffer(CounterIndex) = CStr(Result.Value)
                ElseIf Result.ValueType = SnmpValueType.AsciiString Then
                    ' should be Discrete type alarm item
                    NewBuffer(CounterIndex) = CStr(Result.Value)
                End If

            End If

        Next

        e.Result = NewBuffer

    End Sub
    Private Sub bgwSnmpGet_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwSnmpGet.RunWorkerCompleted

        ' This handler runs on the UI thread, where the tick's wait loop sees bgwCompleted and
        ' then reads buffer.
        buffer = e.Result
        bgwCompleted = True

    End Sub

#End Region

    '
    ' Acquisition of data
    '
    Private Sub tmrAcquisition_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAcquisition.Tick

        ' Before the window opens a tick only reports Waiting; at or after its end the capture is
        ' closed the way Stop closes it, except that Pause is disabled.
        If Now <= BeginFrom Then
            OnCaptureStateChanged("Waiting")
            Exit Sub
        ElseIf Now >= EndTo Then
            tmrAcquisition.Stop()
            tsbCaptureConfig.Enabled = True
            tsbPause.Enabled = False
            tsbPause.Image = My.Resources.pause
            tsbPause.ToolTipText = "Pause"
            tsbPause.Tag = "Pause"
            tsbStopCapture.Enabled = False
            tsbSaveAs.Enabled = True
            _IsCaptureActive = False
            OnCaptureStateChanged("")
            Exit Sub
        End If

        OnCaptureStateChanged("Acquiring")

        Dim CurrentDateTime As Date = Now
        Dim DbgMsg As String = String.Concat(Today, ControlChars.Tab, Format(Now, "HH:mm:ss"), ControlChars.Tab, ControlChars.Tab)

        ' The flag and buffer are reset before the worker starts so the wait below cannot end on
        ' an earlier result. If the worker is still busy from a previous tick, cancellation is
        ' requested and this tick takes no sample.
        bgwCompleted = False
        System.Array.Clear(buffer, 0, buffer.Length)
        If bgwSnmpGet.IsBusy Then
            Try
                bgwSnmpGet.CancelAsync()
            Catch ex As Exception
            End Try
            Exit Sub
        Else
            bgwSnmpGet.RunWorkerAsync()
        End If

        ' Pumps window messages until RunWorkerCompleted sets bgwCompleted, so the UI keeps
        ' responding while this tick waits.
        Do
            Application.DoEvents()
        Loop Until bgwCompleted

        '
        ' if n is Nothing Then buffer(n) = ""
        '
        For n As Integer = 0 To buffer.Length - 1
            If buffer(n) Is Nothing Then buffer(n) = ""
        Next

        Dim NumberOfCurves As Byte = Graph.MasterPane.PaneList.Count - 1

        ' Each pane's value goes to its curve, to the file and to cell CounterIndex + 1 of the row
        ' opened for this tick.
        For CounterIndex As Byte = 0 To NumberOfCurves

            Dim TextBox As TextObj
            Dim Msg As String
            Dim PaneDiscreteValues As List(Of String)
            Dim Value As Object
            Dim Tag As PaneTag = Graph.MasterPane.PaneList(CounterIndex).Tag
            PaneDiscreteValues = Tag.DiscreteValues
            Dim RelatedPane As GraphPane = Graph.MasterPane.PaneList(CounterIndex)

            ' Numeric Curve Type
            If Tag.Type = CurveType.Numeric Then

                Dim Pair As New PointPair()
                ' All panes of one tick share the time taken before the worker ran.
                Pair.X = CurrentDateTime.ToOADate
                Dim key As String = buffer(CounterIndex)
                ' An LT prefix is removed before parsing, so "LT 0.5" becomes "0.5"; Replace
                ' removes every LT in the text, not only the first.
                If key.StartsWith("LT") Then
                    key = key.Replace("LT", "").TrimStart()
                End If

                Try
                    ' Parsing uses en-US, so '.' is the decimal separator on any machine; an empty
                    ' or non-numeric value becomes NaN and is saved as NaN.
                    Value = Convert.ToDouble(key, New System.Globalization.CultureInfo("En-US"))
                Catch ex As Exception
                    Value = Double.NaN
                End Try
                Pair.Y = Value
                RelatedPane.CurveList(0).AddPoint(Pair)

                AppendDataToCaptureFile(Pair.Y, Pair.X)

            Else

                Dim Pair As New PointPair()

                ' Textual Curve Type
                If PaneDiscreteValues.Count <> 0 Then
                    For i As Integer = 0 To PaneDiscreteValues.Count - 1
                        If buffer(CounterIndex) = PaneDiscreteValues(i) Then
                            Pair.X = CurrentDateTime.ToOADate
                            Value = buffer(CounterIndex)
                            Pair.Y = i + 1
                            RelatedPane.CurveList(0).AddPoint(Pair)

                            AppendDataToCaptureFile(buffer(CounterIndex), Pair.X)

                            GoTo [Continue]

                        End If
                    Next
                End If
                ' A new text becomes the next level and the legend is rebuilt to list every level.
                PaneDiscreteValues.Add(buffer(CounterIndex))
                Pair.X = CurrentDateTime.ToOADate
                Value = buffer(CounterIndex)
                Pair.Y = PaneDiscreteValues.Count
                RelatedPane.CurveList(0).AddPoint(Pair)

                AppendDataToCaptureFile(buffer(CounterIndex), Pair.X)

                RelatedPane.GraphObjList.Clear()
                Msg = ""
                For i As Integer = 0 To PaneDiscreteValues.Count - 1
                    Msg &= CStr(i + 1) & " -> " & PaneDiscreteValues(i) & ControlChars.Lf
                Next
                TextBox = New TextObj(Msg, 0.005F, 0.95F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
                TextBox.FontSpec.StringAlignment = System.Drawing.StringAlignment.Near
                If RelatedPane.GraphObjList.Count = 0 Then
                    RelatedPane.GraphObjList.Add(TextBox)
                Else
                    RelatedPane.GraphObjList(0) = TextBox
                End If

            End If

[Continue]:
            '
            ' Add value to DataTable
            '
            If CounterIndex = 0 Then
                Table.Rows.Add()
                Table.Rows(Table.Rows.Count - 1).Cells(0).Value = CurrentDateTime.ToString
            End If
            ' The table keeps the raw trimmed text even for numeric panes, so
            ' CreateCaptureFileFromGUI parses it again when saving.
            Table.Rows(Table.Rows.Count - 1).Cells(CounterIndex + 1).Value = buffer(CounterIndex).TrimStart.TrimEnd

            If Table.Rows.Count = 1 Then
                Table.ClearSelection()
            End If
            If tsbAutoScrollTable.Checked AndAlso _
            ParentForm.WindowState <> FormWindowState.Minimized Then
                Table.FirstDisplayedScrollingRowIndex = Table.RowCount - 1
            End If

        Next
        RefreshGraphAxis()

        OnCaptureStateChanged("")

    End Sub

#Region "Inizialization Function"

    ''' <summary>
    ''' Sets master pane spacing, keeps font sizes fixed on resize, synchronises the X axes,
    ''' collapses the capture list and hides the view tools until a capture exists. The debug-mode
    ''' button is shown only for certain logged-in user names or when the machine has joined a
    ''' specific domain.
    ''' </summary>
    Private Sub InitPanel()

        Graph.MasterPane.Margin.All = 10
        Graph.MasterPane.InnerPaneGap = 5
        Graph.MasterPane.IsCommonScaleFactor = True

        Graph.MasterPane.Fill = New Fill(SystemColors.Control)

        'Cosi ZedGraph non ridimensiona il font degli assi quando viene ridimensionato il componente
        'il testo rimane a 12pt anche quando ridimensiono il componente e lo diventa più piccolo
        Graph.MasterPane.IsFontsScaled = False

        ' Synchronized X axes, with the time scale shown only on the last visible pane, make all
        ' panes share one time axis, so zooming or scrolling one moves them all.
        ' Abilito la sincronizzazione degli assi X
        Graph.IsSynchronizeXAxes = True

        'Nascondo la Capture List
        SplitContainer1.Panel1Collapsed = True

        'Chart Tool Buttons
        tsbSwitchView.Visible = False
        tsbAutoScrollTable.Visible = False
        tsbPageSetup.Visible = False
        tsbPrintPreview.Visible = False
        tsbPrint.Visible = False
        tsbCopyToClipboard.Visible = False
        tsbSaveChartImage.Visible = False

        Dim MachineInfo As MyClasses.NetworkInformation = MyClasses.NetworkInformation.LocalComputer

        If Common.LoggedUser.Username = "root" OrElse _
        Common.LoggedUser.Username = Common.SyremexUsername OrElse _
        (MachineInfo.Status = MyClasses.NetworkInformation.JoinStatus.Domain AndAlso _
        MachineInfo.DomainName = "OBROLIO") Then
            tsbDebugMode.Visible = True
        End If

    End Sub

#End Region

#Region "Creating Capure Chart and Capture Item Controls"

    ''' <summary>
    ''' Creates a pane for one item with its PaneTag, styled axes and one empty curve, then adds the
    ''' pane to the master pane and a matching column to the table. The rectangle is a placeholder
    ''' that LayoutPanes replaces.
    ''' </summary>
    Private Function AddCapturePane(ByVal PaneTitle As String, ByVal CurveColor As Color, ByVal Type As CurveType, Optional ByVal Tag As Object = Nothing) As GraphPane

        Dim NewPane As GraphPane = New GraphPane(New Rectangle(10, 10, 10, 10), PaneTitle, "Time", "")
        With NewPane

            .Tag = New PaneTag With {.Type = Type, .Tag = Tag, .DiscreteValues = New List(Of String)}

            .IsFontsScaled = False
            .Title.FontSpec = New FontSpec("Miscrosoft Sans Serif", 12, Color.Black, True, False, False)
            .Title.FontSpec.Fill = New Fill(SystemColors.Control)
            .Title.FontSpec.Border.IsVisible = True
            .Fill = New Fill(SystemColors.Control)
            .BaseDimension = 2
            .Legend.IsVisible = False
            .Border.IsVisible = False
            .Title.IsVisible = True
            .Margin.Left = 0
            .Margin.Right = 0
            .Margin.Top = 0
            .Margin.Bottom = 3

            Dim MyAxis As XAxis = .XAxis
            With MyAxis
                .Title.IsVisible = False
                .Type = AxisType.Date
                .MajorTic.IsOutside = False
                .MinorTic.IsOutside = False
                .MajorGrid.IsVisible = True
                .Scale.FontSpec = New FontSpec("Miscrosoft Sans Serif", 12, Color.Black, False, False, False)
                .Scale.FontSpec.Fill.Color = SystemColors.Control
                .Scale.FontSpec.Angle = 0
                .Scale.FontSpec.Border.IsVisible = False
                .Scale.LabelGap = 0.5
                Dim Format As String
                Try
                    ' The date labels use the culture's short date pattern without the year,
                    ' trimmed of one leftover separator at each end: dd/MM/yyyy gives dd/MM/ and
                    ' then dd/MM, and yyyy-MM-dd gives -MM-dd and then MM-dd. Any error while
                    ' trimming falls back to dd/MM.
                    Format = Application.CurrentCulture.DateTimeFormat.ShortDatePattern.Replace("y", "").Replace("Y", "")
                    If Format(0) <> "M" AndAlso Format(0) <> "d" Then
                        Format = Format.Substring(1)
                    End If
                    If Format(Format.Length - 1) <> "M" AndAlso Format(Format.Length - 1) <> "d" Then
                        Format = Format.Substring(0, Format.Length - 1)
                    End If
                Catch ex As Exception
                    Format = "dd/MM"
                End Try
                ' Each label shows the date on the first line and hours and minutes on the second.
                .Scale.Format = Format & ControlChars.CrLf & "HH:mm"
                ' The time axis starts out spanning the capture window.
                .Scale.Min = BeginFrom.ToOADate
                .Scale.Max = EndTo.ToOADate

            End With
            MyAxis = Nothing

            Dim MyYAxes As YAxis = .YAxis
            With MyYAxes
                .Title.IsVisible = False
                .Scale.FontSpec = New FontSpec("Miscrosoft Sans Serif", 12, Color.Black, False, False, False)
                .Scale.FontSpec.Fill.Color = SystemColors.Control
                .Scale.FontSpec.Angle = 90
                .Scale.FontSpec.Border.IsVisible = False
                .MinSpace = 80
                ' Textual panes step by 1 so every level gets its own label.
                If Type = CurveType.Textual Then
                    .Scale.MajorStep = 1
                    .Scale.MinorStep = 1
                End If
                ' No power-of-ten multiplier is applied to the Y labels.
                .Scale.MagAuto = False

            End With
            MyYAxes = Nothing

            Dim Symbol As New Symbol(SymbolType.Circle, CurveColor)
            Symbol.Size = 5
            ' The curve starts empty and is filled by the tick or by file replay; points are drawn
            ' as size-5 circles with a white fill.
            Dim Curve As LineItem = .AddCurve("", New PointPairList, CurveColor, SymbolType.None)
            Curve.Symbol = Symbol
            Curve.Symbol.Fill = New Fill(Color.White)

            Dim LabelFont As New FontSpec()
            LabelFont.IsBold = True
            Curve.Label.FontSpec = LabelFont
            
        End With

        Graph.MasterPane.Add(NewPane)

        ' The column header, also used as the column name, is the two-line form of the title, so
        ' titles need at least three ':'-separated parts.
        Table.Columns.Add(GetTwoLinesTitle(PaneTitle), GetTwoLinesTitle(PaneTitle))
        Table.Columns(Table.Columns.Count - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Return NewPane

    End Function
    Private Function AddCaptureItem(ByVal Pane As GraphPane, ByVal TopLocation As Integer) As CaptureItem

        ' The item's Index is the number of items already in Panel1, which matches the pane's
        ' index because Panel1 is cleared along with the pane list and items are added in pane
        ' order.
        Dim NewItem As New CaptureItem(Pane, Pane.Tag.Type = CurveType.Numeric, Panel1.Controls.Count)
        AddHandler NewItem.ChartVisibleChanged, AddressOf CaptureItem_ChartVisibleChanged
        AddHandler NewItem.VerticalScaleChanged, AddressOf CaptureItem_VerticalScaleChanged
        With NewItem
            .Text = GetTwoLinesTitle(Pane.Title.Text)
            .Location = New Point(0, TopLocation)
        End With
        Panel1.Controls.Add(NewItem)

        Return NewItem

    End Function
    Public Sub RefreshGraphAxis()

        ' The horizontal scroll bar is turned on, AxisChange recomputes the automatic axis ranges
        ' from the current points, and the control is repainted.
        If Graph.IsShowHScrollBar = False Then
            Graph.IsShowHScrollBar = True
        End If
        Graph.AxisChange()
        Graph.Invalidate()

    End Sub


#End Region

#Region "CreateCaptureFile & AppendDataToCaptureFile"

    '
    ' Create a new capture file with the format:
    ' Begin and End Time and Dates
    ' Number of Panes
    ' 255 bytes for the Capturating Item Bla
    ' Each pane type
    '
    Private Function CreateCaptureFile(ByVal FilePath As String) As Boolean
        ' An existing file is deleted so the header starts a new file; if it can't be deleted the
        ' user is told and False is returned.
        If IO.File.Exists(FilePath) Then
            Try : IO.File.Delete(FilePath) : Catch ex As Exception
                CMessageBox.Show(FilePath & " - Error deleting existing file: " & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End Try
        End If

        Try

            ' Every write after the first appends, building the header: two 8-byte OLE Automation
            ' dates, one count byte, fifteen filler bytes up to offset 32, then per pane a
            ' 255-byte title and a type byte. For 2 panes the header is 32 + 2 * 256 = 544 bytes.
            My.Computer.FileSystem.WriteAllBytes(FilePath, BitConverter.GetBytes(LoggerCommon.BeginFrom.ToOADate), False)
            My.Computer.FileSystem.WriteAllBytes(FilePath, BitConverter.GetBytes(LoggerCommon.EndTo.ToOADate), True)
            ' The pane count has to fit in this single byte.
            My.Computer.FileSystem.WriteAllBytes(FilePath, New Byte() {Graph.MasterPane.PaneList.Count}, True)
            My.Computer.FileSystem.WriteAllBytes(FilePath, New Byte() {255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255}, True)
            For i As Integer = 0 To Graph.MasterPane.PaneList.Count - 1
                Dim Pane As GraphPane = Graph.MasterPane.PaneList(i)
                ' The title is padded with spaces and its UTF-8 bytes cut at 255, so a title with
                ' multi-byte characters can lose its tail.
                My.Computer.FileSystem.WriteAllBytes(FilePath, System.Text.Encoding.UTF8.GetBytes(Pane.Title.Text.PadRight(255)).Take(255).ToArray, True)
                If Pane.Tag.Type = CurveType.Textual Then
                    My.Computer.FileSystem.WriteAllBytes(FilePath, New Byte() {1}, True)
                Else
                    ' New Byte(0) {} is one zero byte, which marks a numeric pane.
                    My.Computer.FileSystem.WriteAllBytes(FilePath, New Byte(0) {}, True)
                End If
            Next

        Catch ex As Exception
            CMessageBox.Show(FilePath & " - Error creating stream: " & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try

        Return True

    End Function
    '
    ' Append data to existing capture file
    '
    Private Sub AppendDataToCaptureFile(ByVal YValue As Double, ByVal XValue As Double)

        ' A numeric record is 16 bytes: the value as a double, then the time as an OLE Automation
        ' date. Write errors are ignored, so a failed append loses only that record.
        Dim bytes(15) As Byte
        Array.Copy(BitConverter.GetBytes(YValue), 0, bytes, 0, 8)
        Array.Copy(BitConverter.GetBytes(XValue), 0, bytes, 8, 8)

        Try
            My.Computer.FileSystem.WriteAllBytes(CaptureFilePath, bytes, True)
        Catch ex As Exception
        End Try

    End Sub
    Private Sub AppendDataToCaptureFile(ByVal YValue As String, ByVal XValue As Double)

        Dim bytes(23) As Byte
        ' A textual record is 24 bytes: the text padded to 16 characters and cut to its first 16
        ' UTF-8 bytes, then the time; a 20-character text keeps only its first 16 bytes.
        Array.Copy(System.Text.Encoding.UTF8.GetBytes(YValue.PadRight(16)), 0, bytes, 0, 16)
        Array.Copy(BitConverter.GetBytes(XValue), 0, bytes, 16, 8)

        Try
            My.Computer.FileSystem.WriteAllBytes(CaptureFilePath, bytes, True)
        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region "Create Capture File From GUI Logic"

    '
    ' Create the capture file with data from GUI
    '
    Private Sub CreateCaptureFileFromGUI(ByVal FilePath As String)
        ' The chosen file becomes the capture file and gets a new header from the current panes;
        ' each table row is then written as one record per pane column, in column order, as the
        ' open handler reads them.
        CaptureFilePath = FilePath
        If CreateCaptureFile(FilePath) = False Then Exit Sub

        For x As Integer = 0 To Table.RowCount - 1
            ' The time is parsed back from the text in column 0, so it relies on the current
            ' culture reading its own date format.
            Dim Time As Double = CDate(Table.Rows(x).Cells(0).Value).ToOADate
            For y As Integer = 1 To Table.Columns.Count - 1
                Dim CurrentTag As PaneTag = Graph.MasterPane.PaneList(y - 1).Tag
                If CurrentTag.Type = CurveType.Textual Then
                    AppendDataToCaptureFile(Table.Rows(x).Cells(y).Value.ToString.PadRight(16), Time)
                Else
                    Dim NumericValue As Double
                    Try
                        ' A numeric cell holds a Double after file replay or the raw text after
                        ' capture; both are converted with en-US, and anything that can't be
                        ' parsed is saved as NaN.
                        NumericValue = Convert.ToDouble(Table.Rows(x).Cells(y).Value, New System.Globalization.CultureInfo("En-US"))
                    Catch ex As Exception
                        NumericValue = Double.NaN
                    End Try
                    AppendDataToCaptureFile(NumericValue, Time)
                End If

            Next
        Next
    End Sub

#End Region

#Region "Helpers Functions"

    Private Function GetTwoLinesTitle(ByVal Title As String) As String
        ' Parts 0 and 1 go on the first line, and part 2 with the last part on the second,
        ' dropping any parts between: A:B:C:D:E gives A:B and C:E, and A:B:C gives A:B and C:C. A
        ' title with fewer than three parts throws.
        Dim NewTitle() As String = Title.Split(":"c)
        Return NewTitle(0) & ":" & NewTitle(1) & ControlChars.CrLf & _
               NewTitle(2) & ":" & NewTitle(NewTitle.Length - 1)
    End Function

#End Region

#Region "Capture ChartTools Show and Hide"

    Private Sub ShowChartToolButtons()

        ' Chart view shows the print, copy and image tools and hides table auto-scroll.
        tsbAutoScrollTable.Visible = False
        tsbPageSetup.Visible = True
        tsbPrintPreview.Visible = True
        tsbPrint.Visible = True
        tsbCopyToClipboard.Visible = True
        tsbSaveChartImage.Visible = True

    End Sub
    Private Sub ShowTableTollButtons()

        ' Table view keeps only Copy and auto-scroll.
        tsbAutoScrollTable.Visible = True
        tsbPageSetup.Visible = False
        tsbPrintPreview.Visible = False
        tsbPrint.Visible = False
        tsbCopyToClipboard.Visible = True
        tsbSaveChartImage.Visible = False

    End Sub

#End Region

#Region "CaptureStateChanged Event"

    Private Sub OnCaptureStateChanged(ByVal NewState As String)
        ' Updates the status label and lets it repaint before listeners run; an empty state means
        ' idle.
        tslState.Text = NewState
        Application.DoEvents()
        RaiseEvent CaptureStateChanged(NewState)
    End Sub

    ''' <summary>
    ''' Raised with "Waiting", "Acquiring" or an empty string.
    ''' </summary>
    Public Event CaptureStateChanged(ByVal NewState As String)

#End Region


End Class
