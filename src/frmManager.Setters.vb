' Keeps the selected board's remote menu current and gives the other parts helpers for tabs and
' controls. bgwDownloadTextFile downloads the board's text file, and the completion handler then
' refreshes that board's panel and tab LEDs. StartRemoteMenuAcquisition and
' StopRemoteMenuAcquisition switch RemoteMenuTimerEnabled and tmrMenu. The worker gets a
' BoardLocation as its argument and keeps it in _RefreshLocation for the completion handler. While
' the flag is set and no download runs, each completion and each Timer1 tick starts tmrMenu again.
' Code that talks to the frame on its own, such as the slot label save, wraps its work in Stop and
' Start so the two never overlap, and every setter goes through OnUi.
Imports System.ComponentModel
Imports MyClasses.Mainframe.Board

''' <summary>
''' The manager's tab helpers, the remote menu acquisition (tmrMenu, Timer1 and
''' bgwDownloadTextFile) and the thread-safe setters the other parts call.
''' </summary>
Partial Public Class frmManager
    Inherits System.Windows.Forms.Form

#Region "Remote menu acquisition"

    ''' <summary>
    ''' Written on the worker thread in DoWork and read on the form's thread in RunWorkerCompleted.
    ''' A BackgroundWorker runs one job at a time, so a completion always reads the location of its
    ''' own download.
    ''' </summary>
    Private _RefreshLocation As BoardLocation
    ''' <summary>
    ''' Counts downloads that returned without an exception, because a throwing DownloadTextFile
    ''' leaves DoWork before the increment. It decides which cycles also read the alarm list.
    ''' </summary>
    Private _RefreshCycle As Integer

    ''' <summary>Lets tmrMenu download the selected board's menu file periodically.</summary>
    Public Sub StartRemoteMenuAcquisition()
        ' Invoke runs this same method on the form's thread and blocks until it returns. The
        ' calling thread then exits, so the body below only ever runs on the form's thread.
        If Me.InvokeRequired Then Me.Invoke(New MethodInvoker(AddressOf StartRemoteMenuAcquisition)) : Exit Sub
        ' Once the form is closing, the flag is left as it is and the timer stays stopped.
        If ClosingForm OrElse Me.IsDisposed Then Exit Sub
        ' The completion handler and Timer1 both check this flag before restarting tmrMenu, so
        ' acquisition keeps going past a single cycle.
        RemoteMenuTimerEnabled = True
        tmrMenu.Start()
    End Sub

    ''' <summary>Stops the periodic download and waits for a running one, so the caller has the frame's sessions.</summary>
    Public Sub StopRemoteMenuAcquisition()
        If Me.InvokeRequired Then Me.Invoke(New MethodInvoker(AddressOf StopRemoteMenuAcquisition)) : Exit Sub
        ' The flag is cleared before the wait below. A completion that runs during the wait then
        ' sees it false and does not start tmrMenu again.
        RemoteMenuTimerEnabled = False
        tmrMenu.Stop()
        ' The worker's completion is posted back to this thread, and IsBusy only turns false when
        ' that posted callback runs. Without DoEvents the loop would never end. Other queued
        ' events, including RunWorkerCompleted, can run while it waits.
        Do While bgwDownloadTextFile.IsBusy
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>First tick after Shown finishes the layout; later ticks restart tmrMenu when a download has ended.</summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick calls FinalizeShow as long as created is false and no connection is under way.
        If Not created AndAlso Not _Connecting Then FinalizeShow()
        ' Acts as a backstop: when acquisition is wanted but tmrMenu is stopped, it is restarted.
        ' The IsBusy check keeps a second cycle from starting while a download is still in flight.
        If RemoteMenuTimerEnabled AndAlso Not tmrMenu.Enabled AndAlso Not bgwDownloadTextFile.IsBusy Then tmrMenu.Start()
    End Sub

    Private Sub bgwDownloadTextFile_DoWork(sender As Object, e As DoWorkEventArgs) Handles bgwDownloadTextFile.DoWork
        Dim frame As MyClasses.Mainframe = _ParentMainframe.AssociatedFrame
        _RefreshLocation = e.Argument
        ' An exception here ends DoWork early. BackgroundWorker hands it to RunWorkerCompleted as
        ' e.Error, and _RefreshCycle is not advanced.
        frame.GetBoard(_RefreshLocation).DownloadTextFile()
        ' Every few cycles the alarm list is read again, so the LEDs of the other tabs follow the frame.
        _RefreshCycle += 1
        ' True only on the cycles that read the alarm list; the completion handler then updates
        ' the LEDs of every tab instead of just the refreshed one.
        e.Result = False
        ' If SEARCH_NEW_BOARD_CYCLE_N were 5, cycles 5, 10, 15 and so on would also read the alarm
        ' list, provided the frame has that feature.
        If _RefreshCycle Mod SEARCH_NEW_BOARD_CYCLE_N = 0 AndAlso frame.IsAlarmListFeaturePresent Then
            frame.DownloadAlarmList()
            e.Result = True
        End If
    End Sub

    Private Sub bgwDownloadTextFile_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bgwDownloadTextFile.RunWorkerCompleted
        ' These are reset even when the form is closing or the download failed.
        _Refreshing = False
        lblAcq.Visible = False
        If ClosingForm OrElse Me.IsDisposed Then Exit Sub
        If e.Error Is Nothing Then
            Dim tab As MyControls.MyTabControl.MyTabPage = GetTabFromBoardLocation(_RefreshLocation)
            ' The tab can be gone or hold no SlotPanel, for example after RemoveTabItem has
            ' cleared its controls, so each case is checked before the cast.
            If tab IsNot Nothing AndAlso tab.Controls.Count <> 0 AndAlso TypeOf tab.Controls(0) Is SlotPanel Then
                Dim panel As SlotPanel = tab.Controls(0)
                ' The items are refreshed only when the panel has no remote menu panel or that
                ' panel is not being edited.
                If panel.RemoteMenuPanel Is Nothing OrElse Not panel.RemoteMenuPanel.Editing Then panel.RefreshItems()
            End If
            For i As Integer = 0 To TabControl.Items.Count - 1
                ' With e.Result False, only the refreshed tab's LED is set, and none at all if
                ' that tab was not found; with True, every tab's LED is set.
                If e.Result OrElse TabControl.Items(i) Is tab Then SetTabLed(GetBoardLocationFromTab(TabControl.Items(i)))
            Next
        End If
        ' The timer restarts after failed downloads as well, until StopRemoteMenuAcquisition
        ' clears the flag.
        If RemoteMenuTimerEnabled Then tmrMenu.Start()
    End Sub

#End Region

#Region "Tabs"

    ''' <summary>Adds the tab of a PSU or slot; its index in the tab control is its index in _SlotPanels.</summary>
    Public Sub AddSlotTab(ByVal Location As BoardLocation)
        If Me.InvokeRequired Then Me.Invoke(New Action(Of BoardLocation)(AddressOf AddSlotTab), Location) : Exit Sub
        Dim board As MyClasses.Mainframe.Board = _ParentMainframe.AssociatedFrame.GetBoard(Location)
        Dim tab As New MyControls.MyTabControl.MyTabPage
        ' A slot's title uses the numeric value of its BoardLocation. Location 3 on an empty slot
        ' gives "Slot 3", then a line break, then "Empty".
        Select Case Location
            Case BoardLocation.HpPSU : tab.Title = "HP PSU"
            Case BoardLocation.LpPSU : tab.Title = "LP PSU"
            Case Else : tab.Title = "Slot " & CInt(Location)
        End Select
        tab.Title &= vbNewLine & If(board.IsEmpty, "Empty", board.BoardName)
        tab.Tag = Location
        ' Set to the count before the add, so the first tab gets 0, the next 1, and so on.
        tab.TabIndex = TabControl.Items.Count
        tab.CanClose = False
        tab.ImageIndex = 0
        TabControl.Items.Add(tab)
    End Sub

    Private Sub RemoveTabItem(ByVal Tab As MyControls.MyTabControl.MyTabPage)
        If Me.InvokeRequired Then Me.Invoke(New Action(Of MyControls.MyTabControl.MyTabPage)(AddressOf RemoveTabItem), Tab) : Exit Sub
        ' The tab's controls are detached before the tab leaves the control.
        Tab.Controls.Clear()
        TabControl.Items.Remove(Tab)
    End Sub

    Public Sub SetTabItemTitle(ByVal Tab As MyControls.MyTabControl.MyTabPage, ByVal Title As String)
        ' A Nothing tab is ignored instead of raising an error on the form's thread.
        If Tab IsNot Nothing Then OnUi(Sub() Tab.Title = Title)
    End Sub

    Private Sub SetTabItemImageIndex(ByVal Tab As MyControls.MyTabControl.MyTabPage, ByVal Index As Integer)
        If Tab IsNot Nothing Then OnUi(Sub() Tab.ImageIndex = Index)
    End Sub

    Private Sub SlotPanelDoConnect(ByVal Panel As SlotPanel, ByVal ShowUI As Boolean)
        OnUi(Sub() Panel.Connect(ShowUI))
    End Sub

    ''' <summary>Keeps a slot's label in /user_flash/user_labels.txt, one "Slot N: board (label)" line a slot.</summary>
    Private Sub SlotPanel_SlotLabelChanged(ByVal sender As SlotPanel)
        Const LabelsFile As String = "/user_flash/user_labels.txt"
        Dim tab As MyControls.MyTabControl.MyTabPage = GetTabFromBoardLocation(sender.BoardLocation)
        If tab Is Nothing Then Exit Sub
        ' Keeps the periodic menu download off the frame while the labels file is read and
        ' written.
        StopRemoteMenuAcquisition()
        Try
            Dim frame As MyClasses.Mainframe = _ParentMainframe.AssociatedFrame
            Dim lines As New List(Of String)
            ' The file is split on LF only and blank lines are dropped; a file with CRLF line ends
            ' keeps a CR at the end of each line.
            If frame.FileExists(LabelsFile) Then lines.AddRange(System.Text.Encoding.UTF8.GetString(frame.DownloadFile(LabelsFile)).Split(vbLf).Where(Function(l) l.Trim <> ""))
            Dim prefix As String = "Slot " & CInt(sender.BoardLocation) & ":"
            ' The prefix ends with a colon, so "Slot 1:" does not remove the "Slot 12:" line.
            lines.RemoveAll(Function(l) l.StartsWith(prefix))
            ' Substring(8) skips the 6 characters of "Slot 3" or "HP PSU" plus the two-character
            ' line break. For a title "Slot 3", line break, "Empty" and label "Rack A", the line
            ' becomes "Slot 3: Empty (Rack A)".
            lines.Add(prefix & " " & tab.Title.Substring(8) & " (" & sender.SlotLabel & ")")
            frame.UploadData(System.Text.Encoding.UTF8.GetBytes(String.Join(vbLf, lines) & vbLf), LabelsFile, Nothing)
        Catch ex As Exception
            ' On failure only a message is shown; acquisition is still restarted below.
            MyControls.CMessageBox.Show("Error saving the slot label: " & ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        StartRemoteMenuAcquisition()
    End Sub

    Private Sub DisableCloseButton()
        CloseButton.Disable(Me)
    End Sub

    Private Sub EnableCloseButton()
        CloseButton.Enable(Me)
    End Sub

#End Region

#Region "Thread-safe setters"

    Private Sub OnUi(ByVal a As Action)
        ' Off the form's thread, Invoke blocks the caller until the action has run; on it, the
        ' action runs directly.
        If Me.InvokeRequired Then Me.Invoke(a) Else a()
    End Sub

    Private Sub SetText(ByVal ctrl As Control, ByVal text As String)
        OnUi(Sub() ctrl.Text = text)
    End Sub

    Private Sub SetLeft(ByVal ctrl As Control, ByVal left As Integer)
        OnUi(Sub() ctrl.Left = left)
    End Sub

    Private Sub SetSize(ByVal ctrl As Control, ByVal size As Size)
        OnUi(Sub() ctrl.Size = size)
    End Sub

    Private Sub SetVisible(ByVal ctrl As Control, ByVal visible As Boolean)
        OnUi(Sub() ctrl.Visible = visible)
    End Sub

    Private Sub SetEnable(ByVal ctrl As Control, ByVal enable As Boolean)
        OnUi(Sub() ctrl.Enabled = enable)
    End Sub

    Private Sub SetCursor(ByVal ctrl As Control, ByVal cursor As Cursor)
        OnUi(Sub() ctrl.Cursor = cursor)
    End Sub

    Private Sub SetImage(ByVal pct As PictureBox, ByVal image As Image)
        OnUi(Sub() pct.Image = image)
    End Sub

    Private Sub AddControl(ByVal parent As Control, ByVal ctrl As Control)
        OnUi(Sub() parent.Controls.Add(ctrl))
    End Sub

    Private Sub SetToolStripButtonVisible(ByVal tsb As ToolStripItem, ByVal visible As Boolean)
        OnUi(Sub() tsb.Visible = visible)
    End Sub

    Private Sub SetToolStripSeparatorVisible(ByVal tss As ToolStripSeparator, ByVal visible As Boolean)
        OnUi(Sub() tss.Visible = visible)
    End Sub

    Private Sub SetToolStripButtonEnable(ByVal tsb As ToolStripItem, ByVal enable As Boolean)
        OnUi(Sub() tsb.Enabled = enable)
    End Sub

    Private Sub SetToolStripMenuItemEnable(ByVal tsmi As ToolStripMenuItem, ByVal enable As Boolean)
        OnUi(Sub() tsmi.Enabled = enable)
    End Sub

    Private Sub ShowModal(ByVal form As Form, ByVal owner As IWin32Window)
        OnUi(Sub() form.Show(owner))
    End Sub

    Private Sub CloseForm(ByVal form As Form)
        OnUi(Sub() form.Close())
    End Sub

    Private Sub SetStatusDialogSecondLine(ByVal dlg As dlgStatus, ByVal text As String)
        OnUi(Sub() dlg.Message_SecondLine = text)
    End Sub

    Private Sub SetProgressBarValue(ByVal pBar As ProgressBar, ByVal value As Integer)
        ' Clamped because ProgressBar.Value throws ArgumentOutOfRangeException outside Minimum to
        ' Maximum. With a range of 0 to 100, 130 becomes 100 and -5 becomes 0.
        OnUi(Sub() pBar.Value = Math.Max(pBar.Minimum, Math.Min(pBar.Maximum, value)))
    End Sub

    Private Sub SetProgressBarStyle(ByVal pBar As ProgressBar, ByVal style As ProgressBarStyle)
        OnUi(Sub() pBar.Style = style)
    End Sub

    Private Sub SetValueBarValue(ByVal vbar As MyControls.ValueBar, ByVal value As Integer)
        OnUi(Sub() vbar.Value = value)
    End Sub

    Private Sub AddCharToTerminal(ByVal terminal As TerminalPane, ByVal c As Char)
        OnUi(Sub() terminal.AddChar(c))
    End Sub

#End Region

End Class
