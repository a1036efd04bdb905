Imports System.Runtime.Serialization.Formatters.Binary
Imports MyClasses
Imports MyControls
Imports MyControls.MyMath
Imports Telnet
Imports Telnet.CommandInterpreter
Imports System.Threading
Public Class LogPanel
    Public Structure ButtonTag
        Public Index As Integer
        Public Mfr As GraphicMainframe
    End Structure
    Private mainForm As frmMain
    Private parentMfr As GraphicMainframe

    Private addComplete As Boolean
    Private bgwComplete As Boolean
    Private bgwMessage As String
    Private dlgDownloadLog As dlgDownloadLog
    Private _Downloading As Boolean

    Private _CancelDownload As Boolean
    Private _StopDownload As Boolean
    Private GetLogThread As Thread

    Private _ReadOnly As Boolean = False
    Private Lines As String()
    Private Refreshing As Boolean = False

    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value

            Me.tsbEraseLog.Enabled = Not value
        End Set
    End Property

    Public ReadOnly Property Viewer() As LogViewer.LogViewer
        Get
            Return _Viewer
        End Get
    End Property

    Public ReadOnly Property Downloading() As Boolean
        Get
            Return _Downloading
        End Get
    End Property

    Public Property StopDownload() As Boolean
        Get
            Return _StopDownload
        End Get
        Set(ByVal value As Boolean)
            _StopDownload = value
        End Set
    End Property

    Public Sub New(ByVal mainForm As frmMain, ByVal parent As frmManager)
        InitializeComponent()

        Me.mainForm = mainForm
        parentMfr = parent.ParentMainframe
    End Sub

    Public Sub New()
        InitializeComponent()

    End Sub

    Public Sub AddLog(ByVal mfr As GraphicMainframe)
        'Create the waiting dialog ---------------------------------------------------

        Dim pt As Point = Me.PointToScreen(New Point(0, 0))
        Me.dlgDownloadLog = New dlgDownloadLog
        Me.dlgDownloadLog.Text = mfr.GraphProperties.Label & " - " & mfr.GraphProperties.ParentSite.OneLineSiteName
        Me.dlgDownloadLog.Left = pt.X + (Me.Width - Me.dlgDownloadLog.Width) / 2
        Me.dlgDownloadLog.Top = pt.Y + (Me.Height - Me.dlgDownloadLog.Height) / 2

        Me.dlgDownloadLog.pct.Visible = True
        Me.dlgDownloadLog.pBar.Visible = False
        Me.dlgDownloadLog.pBar.Maximum = 100
        Me.dlgDownloadLog.pBar.Value = 0
        Me.dlgDownloadLog.pct.Image = My.Resources.wait

        Me.dlgDownloadLog.lbl.Text = "Requesting Log ..."
        Me.dlgDownloadLog.Show(Me, Me)
        Me.Enabled = False
        Application.DoEvents()

        'Add structured log button if it's the first
        If _Viewer.Logs.Count = 0 Then
            Dim btnTag As New ButtonTag
            btnTag.Index = _Viewer.Logs.Count
            btnTag.Mfr = mfr
            Me.tsbSave.Tag = btnTag
            Me.tsbRefresh.Tag = btnTag
            Me.tsbEraseLog.Tag = btnTag
            Me.tsbFilter.Tag = btnTag
        End If

        'Start server---------------------------------------------------------------

        _CancelDownload = False
        _StopDownload = False
        Dim ip As String = mfr.AssociatedFrame.IpAddress
        _Downloading = True
        Me.bgwComplete = False
        Me.GetLogThread = New Thread(AddressOf GetLog)
        Me.GetLogThread.Start(mfr)

        Do
            Application.DoEvents()
        Loop While Me.bgwComplete = False AndAlso _CancelDownload = False

        If _CancelDownload = True Then
            Exit Sub
        End If

        _Downloading = False

        If bgwMessage.Length > 0 Then
            'Connection error
            Me.Enabled = True
            Me.dlgDownloadLog.Close()
            If _CancelDownload = False Then
                Throw New System.Exception("Error downloading Log: " & bgwMessage)
            End If
            Exit Sub
        Else
            'Check if there is data or error
            If Lines.Length = 1 AndAlso Lines(0).Contains("No data") Then
                Me.Enabled = True
                Me.dlgDownloadLog.Close()
                Throw New System.Exception(Lines(0))
            End If
        End If

        'Get current date --------------------------------------------------------------
        'This is to know current year if not provided by mfr

        Wait(600)
        Me.dlgDownloadLog.pBar.Visible = False
        Me.dlgDownloadLog.lbl.Text = "Requesting current date ..."
        Application.DoEvents()

        Dim currentDate As String
        Dim currentDateCheck As DateTime
        Dim firstTimeTry As Boolean = True

        Do
            If mfr.AssociatedFrame.UseEmp Then
                Try
                    currentDate = mfr.AssociatedFrame.SendSystemCommand("date", 5000, Nothing).TrimEnd(vbLf)
                Catch ex As Exception
                    Me.Enabled = True
                    Me.dlgDownloadLog.Close()
                    Throw New System.Exception("Error requesting current date to " & ip & ": " & ex.Message)
                End Try
            Else
                Try
                    If Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
                        mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect(Common.SyremexUsername, Common.Mfr2SyremexPassword)
                    End If
                    currentDate = mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("date", 5000).Replace("#", "").Trim

                Catch ex As Exception
                    Me.Enabled = True
                    Me.dlgDownloadLog.Close()
                    mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Throw New System.Exception("Error requesting current date to " & ip & ": " & ex.Message)
                End Try
            End If

            If currentDate IsNot Nothing Then

                If DateTime.TryParseExact(currentDate.Trim, "ddd MMM dd HH:mm:ss UTC yyyy", New System.Globalization.CultureInfo("en-US"), Globalization.DateTimeStyles.None, currentDateCheck) OrElse
                        DateTime.TryParseExact(currentDate, "ddd MMM  d HH:mm:ss UTC yyyy", New System.Globalization.CultureInfo("en-US"), Globalization.DateTimeStyles.None, currentDateCheck) Then

                    Exit Do
                Else
                    If firstTimeTry = True Then
                        firstTimeTry = False
                    Else
                        'Connection error
                        Me.Enabled = True
                        Me.dlgDownloadLog.Close()
                        If Not mfr.AssociatedFrame.UseEmp Then
                            mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                        End If
                        Throw New System.Exception("Error parsing current date (" & currentDate & ")")
                    End If
                End If
            End If
        Loop

        If Not mfr.AssociatedFrame.UseEmp Then
            mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
        End If

        'Process data ------------------------------------------------------------
        Me.dlgDownloadLog.pBar.Visible = True
        Me.dlgDownloadLog.pBar.Value = 0
        Me.dlgDownloadLog.lbl2.Text = ""
        Me.dlgDownloadLog.lbl.Text = "Processing data ..."
        Application.DoEvents()

        Try
            Me.addComplete = False

            Dim mfrType As String
            If mfr.AssociatedFrame.IsMfr1 OrElse (mfr.AssociatedFrame.MainBoard.BoardName.Contains("MFR/2") AndAlso mfr.AssociatedFrame.SwRev.IsLowerThen("1.138")) Then
                mfrType = "Slot 6"
            ElseIf mfr.AssociatedFrame.MainBoard.BoardName = "EK-CTR/5" OrElse mfr.AssociatedFrame.MainBoard.BoardName = "EK-CTR/5B" OrElse
                    (mfr.AssociatedFrame.MainBoard.BoardName.Contains("MFR/2") AndAlso mfr.AssociatedFrame.SwRev.IsGreaterOrEqualsTo("1.138")) Then

                mfrType = "Main"
            Else
                mfrType = "Controller"
            End If

            _Viewer.AddLogAsync(Me.Lines, currentDateCheck, Me.GetLogName(mfr), Not mfr.AssociatedFrame.IsMfr1, mfrType)
            Do
                Application.DoEvents()
            Loop While Me.addComplete = False
        Catch ex As Exception
            Me.Enabled = True
            Me.dlgDownloadLog.Close()
            Throw New System.Exception("Error processing data: " & ex.Message)
        End Try

        Dim eventCount As Integer = _Viewer.Logs(_Viewer.Logs.Count - 1).TotalEvents

        Me.Enabled = True
        Me.dlgDownloadLog.Close()

        If (_Viewer.Logs.Count = 1 AndAlso Me.tsbSave.Visible = False) _
            Or _Viewer.Logs.Count > 1 Then

            Me.AddMfrMenu(mfr, Me.GetLogName(mfr), _Viewer.Logs.Count - 1, True)
        End If
        'Show widgets if it's the first log
        If _Viewer.Logs.Count = 1 Then
            Me.tsbFilter.Enabled = True
            Me.tsbSave.Enabled = True
            Me.tsbEraseLog.Enabled = Not _ReadOnly
        End If

        RaiseEvent AfterLogAdd(mfr, eventCount)
    End Sub

    Public Sub RefreshLog(ByVal index As Integer, ByVal mfr As GraphicMainframe)
        'Create the waiting dialog ---------------------------------------------------
        Refreshing = True
        Me.dlgDownloadLog = New dlgDownloadLog
        Me.dlgDownloadLog.Left = Me.ParentForm.Left + (Me.ParentForm.Width - Me.dlgDownloadLog.Width) / 2
        Me.dlgDownloadLog.Top = Me.ParentForm.Top + (Me.ParentForm.Height - Me.dlgDownloadLog.Height) / 2

        Me.dlgDownloadLog.pct.Visible = True
        Me.dlgDownloadLog.pBar.Visible = False
        Me.dlgDownloadLog.pBar.Maximum = 100
        Me.dlgDownloadLog.pBar.Value = 0
        Me.dlgDownloadLog.pct.Image = My.Resources.wait

        Me.dlgDownloadLog.lbl.Text = "Requesting Log ..."
        Me.dlgDownloadLog.Show(Me.ParentForm, Me)
        Me.Enabled = False
        Application.DoEvents()

        'Start server---------------------------------------------------------------

        _CancelDownload = False
        _StopDownload = False

        Dim ip As String = mfr.AssociatedFrame.IpAddress
        _Downloading = True
        Me.bgwComplete = False
        Me.GetLogThread = New Thread(AddressOf GetLog)
        Me.GetLogThread.Start(mfr)


        Do
            Application.DoEvents()
            If _CancelDownload = True Then
                _Downloading = False
                Refreshing = False
                Exit Sub
            End If
        Loop While Me.bgwComplete = False

        _Downloading = False

        If bgwMessage.Length > 0 Then
            'Connection error
            Me.Enabled = True
            Me.dlgDownloadLog.Close()
            If _CancelDownload = False Then
                Throw New System.Exception("Error downloading Log: " & bgwMessage)
            End If
            Refreshing = False
            Exit Sub
        End If

        'Get current date --------------------------------------------------------------
        'This is to know current year if not provided by mfr

        Wait(500)
        Me.dlgDownloadLog.lbl2.Text = ""
        Me.dlgDownloadLog.pBar.Visible = False
        Me.dlgDownloadLog.lbl.Text = "Requesting current date ..."
        Application.DoEvents()

        Dim currentDate As String
        Dim currentDateCheck As DateTime
        Dim firstTimeTry As Boolean = True
        Do
            If mfr.AssociatedFrame.UseEmp Then
                Try
                    currentDate = mfr.AssociatedFrame.SendSystemCommand("date", 5000, Nothing).TrimEnd(vbLf)
                Catch ex As Exception
                    Me.Enabled = True
                    Me.dlgDownloadLog.Close()
                    Throw New System.Exception("Error requesting current date to " & ip & ": " & ex.Message)
                End Try
            Else
                Try
                    If Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
                        mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect(Common.SyremexUsername, Common.Mfr2SyremexPassword)
                    End If
                    currentDate = mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("date", 5000).Replace("#", "").Trim

                Catch ex As Exception
                    Me.Enabled = True
                    Me.dlgDownloadLog.Close()
                    mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Throw New System.Exception("Error requesting current date to " & ip & ": " & ex.Message)
                End Try
            End If

            If currentDate IsNot Nothing Then


                If DateTime.TryParseExact(currentDate.Trim, "ddd MMM dd HH:mm:ss UTC yyyy", New System.Globalization.CultureInfo("en-US"), Globalization.DateTimeStyles.None, currentDateCheck) OrElse
                        DateTime.TryParseExact(currentDate, "ddd MMM  d HH:mm:ss UTC yyyy", New System.Globalization.CultureInfo("en-US"), Globalization.DateTimeStyles.None, currentDateCheck) Then

                    Exit Do
                Else
                    If firstTimeTry = True Then
                        firstTimeTry = False
                    Else
                        'Connection error
                        Me.Enabled = True
                        Me.dlgDownloadLog.Close()
                        If Not mfr.AssociatedFrame.UseEmp Then
                            mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                        End If
                        Throw New System.Exception("Error parsing current date (" & currentDate & ")")
                    End If
                End If
            End If
        Loop

        If Not mfr.AssociatedFrame.UseEmp Then
            mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
        End If

        'Process data ------------------------------------------------------------
        Me.dlgDownloadLog.pBar.Visible = True
        Me.dlgDownloadLog.pBar.Value = 0
        Me.dlgDownloadLog.lbl.Text = "Processing data ..."
        Application.DoEvents()

        Try
            Me.addComplete = False
            _Viewer.RefreshLogAsync(index, Me.Lines, currentDateCheck, Me.GetLogName(mfr))
            Do
                Application.DoEvents()
            Loop While Me.addComplete = False
        Catch ex As Exception
            Me.Enabled = True
            Me.dlgDownloadLog.Close()
            Throw New System.Exception("Error processing data: " & ex.Message)
        End Try

        Dim eventCount As Integer = _Viewer.Logs(index).TotalEvents

        Me.Enabled = True
        Me.dlgDownloadLog.Close()
        Refreshing = False
    End Sub

    Public Sub Clear()
        _Viewer.Logs.Clear()
    End Sub

    Public Sub CancelDownload()
        _CancelDownload = True

        Me.dlgDownloadLog.Close()
        Me.Enabled = True
        _Downloading = False

        If Refreshing = False AndAlso AddingOtherFrames = False Then
            RaiseEvent LogAddAbort()
        End If
        If AddingOtherFrames Then
            AddingOtherFrames = False
        End If
    End Sub

    Private Sub LogPanel_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        If e.Delta > 0 Then
            _Viewer.ZoomIn()
        Else
            _Viewer.ZoomOut()
        End If
    End Sub

    Private Sub _Viewer_AddProgressChanged(ByVal progressPercent As Integer) Handles _Viewer.AddProgressChanged
        Me.dlgDownloadLog.pBar.Value = progressPercent
        Application.DoEvents()
    End Sub

    Private Sub _Viewer_AddComplete() Handles _Viewer.AddComplete
        Me.addComplete = True
    End Sub

    Private Sub tsbRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbRefresh.Click
        Dim btnTag As ButtonTag = sender.Tag
        Dim mfr As GraphicMainframe = btnTag.Mfr
        Dim index As Integer = btnTag.Index
        Try
            Me.RefreshLog(index, mfr)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub tsbRefreshAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbRefreshAll.Click
        Try
        Me.RefreshLog(0, tsbRefresh.Tag.Mfr)

        For i As Integer = 11 To ToolStrip1.Items.Count - 1
            If TypeOf ToolStrip1.Items(i) Is ToolStripDropDownButton AndAlso CType(ToolStrip1.Items(i), ToolStripDropDownButton).DropDownItems(0).Text = "Refresh" Then
                With CType(ToolStrip1.Items(i), ToolStripDropDownButton)
                    Me.RefreshLog(.DropDownItems(0).Tag.Index, .DropDownItems(0).Tag.Mfr)
                End With
            End If
        Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Me.SaveFileDialog1.Filter = "Log Viewer Files (*.lvf)|*.lvf"
        Me.SaveFileDialog1.FileName = ""

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim path As String = SaveFileDialog1.FileName

            Dim index As Integer = CType(sender.Tag, ButtonTag).Index

            _Viewer.Logs(index).Save(path)

            MsgBox("Log data successfully saved.", MsgBoxStyle.OkOnly)
        End If
    End Sub
    Private Sub tsbAddFromFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAddFromFile.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim fs As IO.FileStream = IO.File.Open(OpenFileDialog1.FileName, System.IO.FileMode.Open)
            Dim bf As New BinaryFormatter
            bf.Binder = New OwnTypesBinder

            Dim log As LogViewer.StructuredLog
            Try
                log = bf.Deserialize(fs)
            Catch ex As Exception
                MsgBox("File is corrupted.", MsgBoxStyle.Exclamation)
                Exit Sub
            Finally
                fs.Close()
            End Try

            _Viewer.AddLog(log, True)

            Me.AddMfrMenu(Nothing, log.Name, _Viewer.Logs.Count - 1, False)

        End If
    End Sub
    Private Sub tsbEraseLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEraseLog.Click
        Dim btnTag As ButtonTag = sender.Tag
        Dim mfr As GraphicMainframe = btnTag.Mfr

        'Ask confirmation
        If MsgBox("The Log data of " & Me.GetLogName(mfr) & " will be erased." & vbNewLine & "Continue?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            'Create the waiting dialog ---------------------------------------------------
            Dim progress As New dlgStatus
            progress.Left = Me.ParentForm.Left + (Me.ParentForm.Width - progress.Width) / 2
            progress.Top = Me.ParentForm.Top + (Me.ParentForm.Height - progress.Height) / 2

            progress.pct.Visible = True
            progress.pBar.Visible = False
            progress.pct.Image = My.Resources.wait

            progress.lbl.Text = "Erasing Log data memory ..."
            progress.Show(Me.ParentForm)

            Me.Enabled = False
            Application.DoEvents()

            Try
                EraseLog.Erase(mfr)
            Catch ex As Exception
                Me.Enabled = True
                progress.Close()
                MsgBox("Error while erasing Log data memory: " & ex.Message, MsgBoxStyle.Exclamation)
                Me.tsbEraseLog.Enabled = Not _ReadOnly
                Exit Sub
            End Try

            Me.Enabled = True
            progress.Close()
            _Viewer.ClearLog(btnTag.Index)
            _Viewer.Invalidate()

            RaiseEvent LogErased()
            CMessageBox.Show("Log memory erased.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub tsbAddOtherFrames_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAddOtherFrames.Click
        Dim currentMfr As New List(Of GraphicEquipment)
        For i As Integer = 11 To ToolStrip1.Items.Count - 1
            If TypeOf ToolStrip1.Items(i) Is ToolStripDropDownButton AndAlso CType(ToolStrip1.Items(i), ToolStripDropDownButton).DropDownItems(0).Text = "Refresh" Then
                With CType(ToolStrip1.Items(i), ToolStripDropDownButton)
                    currentMfr.Add(.DropDownItems(0).Tag.Mfr)
                End With
            End If
        Next

        If Not dlgFrameList.ShowDialog(Me.mainForm, Me.parentMfr, currentMfr) = Windows.Forms.DialogResult.Cancel Then

            AddingOtherFrames = True
            For Each mfrNode As TreeNode In dlgFrameList.TreeView1.Nodes
                For Each node As TreeNode In mfrNode.Nodes
                    If node.Checked = True Then
                        Dim mfr As GraphicMainframe = CType(node.Tag, ButtonTag).Mfr
                        Try
                            Me.AddLog(mfr)
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                        End Try
                    End If
                Next
            Next
            AddingOtherFrames = False
        End If
    End Sub

    Private Sub tsbFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFilter.Click
        frmFiltering.Left = Me.Left + (Me.Width - frmFiltering.Width) / 2
        frmFiltering.Top = Me.Top + (Me.Height - frmFiltering.Height) / 2

        Dim index As Integer = sender.tag.Index
        If _Viewer.Logs(index).Items.Count = 0 Then
            CMessageBox.Show("No events on log.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        frmFiltering.ListView1.Items.Clear()
        For Each Item As LogViewer.StructuredLog.StructuredLogItem In _Viewer.Logs(sender.Tag.Index).Items
            Dim li As New ListViewItem(Item.Slot & " - " & Item.Variable)
            li.Checked = Item.Visible
            frmFiltering.ListView1.Items.Add(li)
        Next

        If frmFiltering.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            For i As Integer = 0 To _Viewer.Logs(index).Items.Count - 1
                _Viewer.Logs(index).Items(i).Visible = frmFiltering.ListView1.Items(i).Checked
            Next
            _Viewer.Invalidate()
        End If
    End Sub

    Private Function GetLogName(ByVal mfr As GraphicMainframe) As String
        Return mfr.GraphProperties.ParentSite.SiteName.Replace(vbCr, "").Replace(vbLf, " ") & " - " & mfr.GraphProperties.Label & " (" & mfr.AssociatedFrame.IpAddress & ")"
    End Function

    Private Sub AddMfrMenu(ByVal mfr As GraphicMainframe, ByVal label As String, ByVal logIndex As Integer, ByVal IsOnLine As Boolean)
        Dim i As Integer = label.IndexOf("(")
        Dim logTitle As String = label.Substring(0, i - 1)
        Dim logIp As String = label.Substring(i + 1, label.Length - i - 2)

        Dim tsddb As New ToolStripDropDownButton(label)
        tsddb.ToolTipText = label
        tsddb.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.ToolStrip1.Items.Add(tsddb)

        Dim btnTag As ButtonTag
        btnTag.Index = logIndex
        btnTag.Mfr = mfr

        If IsOnLine Then
            Dim item1 As New ToolStripMenuItem("Refresh", My.Resources.download2, AddressOf tsbRefresh_Click)
            item1.Tag = btnTag
            tsddb.DropDownItems.Add(item1)
            tsddb.DropDown.Items.Add(New ToolStripSeparator)
        End If

        Dim item2 As New ToolStripMenuItem("Save Log", My.Resources.Floppy16, AddressOf tsbSave_Click)
        item2.Tag = btnTag
        tsddb.DropDown.Items.Add(item2)

        If IsOnLine Then
            Dim item3 As New ToolStripMenuItem("Clear Log memory", My.Resources.eraser, AddressOf tsbEraseLog_Click)
            item3.Tag = btnTag
            tsddb.DropDown.Items.Add(item3)
        End If

        tsddb.DropDown.Items.Add(New ToolStripSeparator)
        Dim item4 As New ToolStripMenuItem("Filtering", My.Resources.filter, AddressOf tsbFilter_Click)
        item4.Tag = btnTag
        tsddb.DropDown.Items.Add(item4)

        If IsOnLine Then
            tsbRefreshAll.Visible = True
        End If
    End Sub

    Private Sub GetLog(ByVal mfr As GraphicMainframe)
        bgwMessage = ""
        Dim logLines As String() = Array.CreateInstance(GetType(String), 0)

        If mfr.AssociatedFrame.UseEmp Then
            Me.SetText(Me.dlgDownloadLog.lbl, "Downloading Log data ...")
            SetPBarType(Me.dlgDownloadLog.pBar, ProgressBarStyle.Marquee)
            Me.SetVisible(Me.dlgDownloadLog.pBar, True)
            Me.SetVisible(Me.dlgDownloadLog.btnCancel, False)
            Application.DoEvents()

            Try
                logLines = mfr.AssociatedFrame.SendSystemCommand("read_log", 10000, Nothing).Split(New Char() {vbLf})
                Array.Resize(logLines, logLines.Length - 1)
                Lines = logLines
                Me.bgwComplete = True
            Catch ex As Exception
                bgwMessage = ex.Message
                Me.bgwComplete = True
            End Try

        Else
            Dim showProgress As Boolean
            Dim eventCount As Integer
            Dim eventIndex As Integer
            Dim lastPctFinished As Integer
            Dim noEvents As Boolean = False

            Dim tmp As String = ""
            Try
                If Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
                    mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect("root", Common.Mfr2SyremexPassword)
                End If
                mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("read_log", -1)

                lastPctFinished = 0
                Do
                    tmp &= mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Read()

                    If Not showProgress AndAlso tmp.IndexOf("]") <> -1 Then
                        Dim pos1 As Integer = tmp.IndexOf("[")
                        Dim pos2 As Integer = tmp.IndexOf("]")
                        eventCount = tmp.Substring(pos1 + 1, pos2 - pos1 - 1)
                        If eventCount = 0 Then
                            noEvents = True
                            Exit Do
                        End If
                        Me.SetText(Me.dlgDownloadLog.lbl, "Downloading Log data ...")
                        Me.SetPBarType(Me.dlgDownloadLog.pBar, ProgressBarStyle.Blocks)
                        Me.SetVisible(Me.dlgDownloadLog.pBar, True)
                        Me.SetVisible(Me.dlgDownloadLog.btnCancel, True)
                        Application.DoEvents()
                        showProgress = True

                    Else
                        Dim pos1 As Integer = tmp.LastIndexOf("[")
                        Dim pos2 As Integer = tmp.LastIndexOf("]")

                        If pos2 > pos1 Then

                            eventIndex = eventCount - CType(tmp.Substring(pos1 + 1, pos2 - pos1 - 1), Double)

                            Dim pctFinished As Integer = eventIndex / eventCount * 100

                            If pctFinished <> lastPctFinished AndAlso pctFinished > 0 Then

                                If lastPctFinished = 0 Then
                                    Me.SetText(Me.dlgDownloadLog.lbl, "Downloading Log data ...")
                                    Me.SetVisible(Me.dlgDownloadLog.pBar, True)
                                    Me.SetVisible(Me.dlgDownloadLog.btnStop, True)
                                Else
                                    Me.SetValue(Me.dlgDownloadLog.pBar, pctFinished)
                                End If
                                Me.SetText(Me.dlgDownloadLog.lbl2, eventIndex & "/" & eventCount)
                                Application.DoEvents()
                                lastPctFinished = pctFinished
                            End If
                        End If
                    End If

                    If _CancelDownload OrElse _StopDownload Then
                        mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write(ChrW(3), 0)
                        Exit Do
                    End If

                Loop While tmp.Contains("#") = False

                If Not noEvents Then
                    If _CancelDownload Then
                        mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                        Exit Sub
                    End If

                    If _StopDownload = False Then
                        Me.SetText(Me.dlgDownloadLog.lbl2, eventCount & "/" & eventCount)
                    End If
                    Me.SetVisible(Me.dlgDownloadLog.btnStop, False)
                End If

                logLines = tmp.Split(New Char() {vbLf})
                For i As Integer = 1 To logLines.Length - 2
                    logLines(i - 1) = logLines(i).Trim(New Char() {vbCr})
                Next
                Array.Resize(logLines, logLines.Length - 2)
                Lines = logLines

                Me.bgwComplete = True

            Catch ex As Exception
                bgwMessage = ex.Message
                Me.bgwComplete = True
            End Try
        End If
    End Sub


#Region "Delegates"

    Private Delegate Sub SetTextDelegate(ByVal ctrl As Control, ByVal value As String)
    Private Sub SetText(ByVal ctrl As Control, ByVal value As String)
        If ctrl.InvokeRequired Then
            Dim _SetText As New SetTextDelegate(AddressOf SetText)
            Me.Invoke(_SetText, New Object() {ctrl, value})
        Else
            ctrl.Text = value
        End If
    End Sub

    Private Delegate Sub SetVisibleDelegate(ByVal ctrl As Control, ByVal value As Boolean)
    Private Sub SetVisible(ByVal ctrl As Control, ByVal value As Boolean)
        If ctrl.InvokeRequired Then
            Dim _SetVisible As New SetVisibleDelegate(AddressOf SetVisible)
            Me.Invoke(_SetVisible, New Object() {ctrl, value})
        Else
            ctrl.Visible = value
        End If
    End Sub

    Private Delegate Sub SetValueDelegate(ByVal ctrl As ProgressBar, ByVal value As Integer)
    Private Sub SetValue(ByVal ctrl As ProgressBar, ByVal value As Integer)
        If ctrl.InvokeRequired Then
            Dim _SetValue As New SetValueDelegate(AddressOf SetValue)
            Me.Invoke(_SetValue, New Object() {ctrl, value})
        Else
            ctrl.Value = value
        End If
    End Sub

    Private Delegate Sub SetPBarTypeDelegate(ByVal ctrl As ProgressBar, ByVal style As ProgressBarStyle)
    Private Sub SetPBarType(ByVal ctrl As ProgressBar, ByVal style As ProgressBarStyle)
        If ctrl.InvokeRequired Then
            Dim _SetPBarType As New SetPBarTypeDelegate(AddressOf SetPBarType)
            Me.Invoke(_SetPBarType, New Object() {ctrl, style})
        Else
            ctrl.Style = style
        End If
    End Sub
#End Region

    Private AddingOtherFrames As Boolean = False
    Public Event AfterLogAdd(ByVal mfr As GraphicMainframe, ByVal EventCount As Integer)
    Public Event LogAddAbort()
    Public Event LogErased()

End Class
