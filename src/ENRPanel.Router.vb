' Drives the router view of the encoder panel: a connection started from an output port follows
' the mouse as an XOR rubber-band line, and saved links are redrawn over trPanel in each output's
' color. Redraw is put off through tmrPaintConnections after each Paint of trPanel. Writes to
' board variables raise DoingSet, and tmrCancelDoingSet lowers it after its interval. Connecting,
' ConnectingOutput and oldEndPoint hold the pending connection, and DrawReversibleLine,
' RemoveReversibleLine and EscapeConnecting keep them in step. Buttons open set panels for the
' encoder and scaler menus, toggle enable variables and show tooltips that follow each button's
' Tag.
Partial Public Class ENRPanel
    Inherits MiveTro.GraphicPanel

#Region "Connections"

    Private Sub InputPort_PortMouseEnter(ByVal sender As InputPort)

        ' Read-only panels give no hover feedback at all.
        If MyBase.ReadOnly Then Exit Sub

        ' Only inputs whose ConnectableInputs list the pending output's PortName react; other
        ' ports get no line, tooltip or hand cursor.
        If Connecting AndAlso sender.ConnectableInputs.Contains(Me.ConnectingOutput.PortName) Then

            ' Snaps the rubber-band line to the port's LinkPoint, which is in screen coordinates
            ' like the points passed in from trPanel_MouseMove.
            Me.DrawReversibleLine(sender.LinkPoint)

            'Show ToolTip
            sender.ShowToolTip("Click to make connection.")
            sender.PortCursor = Cursors.Hand

        End If

    End Sub

    Private Sub InputPort_PortMouseLeave(ByVal sender As InputPort)

        If MyBase.ReadOnly Then Exit Sub

        ' The reset runs whether or not the enter handler changed anything, so leaving a port
        ' never leaves a stale tip or hand cursor.
        sender.HideToolTip()
        sender.PortCursor = Cursors.Default

    End Sub

#End Region

#Region "Set Buttons"

    Private Sub sbnVideoEncoder1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbnVideoEncoder1.Click

        ' The list holds variables this panel also writes directly: the channel's enable toggle,
        ' its input and, for video, the scaler menu that sbnScaler1 opens.
        ShowSetPanel("Video Encoder 1", "Video 1 Encoder", New List(Of String)(New String() {"Video 1", "Video 1 In", "Video 1 Scaler"}))

    End Sub

    Private Sub sbnAudioEncoder1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbnAudioEncoder1.Click

        ShowSetPanel("Audio Encoder 1", "Audio 1 Encoder", New List(Of String)(New String() {"Audio 1", "Audio 1 In"}))

    End Sub

    Private Sub sbnVideoencoder2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbnVideoencoder2.Click

        ShowSetPanel("Video Encoder 2", "Video 2 Encoder", New List(Of String)(New String() {"Video 2", "Video 2 In", "Video 2 Scaler"}))

    End Sub

    Private Sub sbnAudioEncoder2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbnAudioEncoder2.Click

        ShowSetPanel("Audio Encoder 2", "Audio 2 Encoder", New List(Of String)(New String() {"Audio 2", "Audio 2 In"}))

    End Sub

#End Region

    ''' <summary>
    ''' Show connection being made
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub trPanel_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trPanel.MouseMove

        If Connecting Then

            ' The point is converted to the screen because DrawReversibleLine works in screen
            ' coordinates, the same space as the ports' LinkPoint.
            DrawReversibleLine(trPanel.PointToScreen(e.Location))

        End If

    End Sub


    Private Sub pnlRouter_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlRouter.MouseClick

        ' A click on the router background abandons a pending connection.
        If Connecting Then EscapeConnecting()

    End Sub

    Private Sub trPanel_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trPanel.MouseClick

        If Connecting Then

            EscapeConnecting()


        End If

    End Sub

    Private Sub trPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles trPanel.Paint

        ' The lines are drawn later with CreateGraphics, outside this Paint, so the timer lets the
        ' paint finish first, and several Paint events that arrive before the tick lead to a
        ' single redraw.
        Me.tmrPaintConnections.Start()

    End Sub

    Private Sub tmrPaintConnections_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPaintConnections.Tick

        ' Stopping first makes each start of the timer give exactly one redraw.
        tmrPaintConnections.Stop()
        If IsDisposed Then Exit Sub ' the panel's own timers outlive it: nothing disposes them

        DrawRouterConnections()

    End Sub

    Private Sub tmrCancelDoingSet_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCancelDoingSet.Tick

        tmrCancelDoingSet.Stop()

        ' Clearing the flag lets SetSystem refresh the controls from the board again.
        DoingSet = False

    End Sub

    Private Sub sbnMuteEnc1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbnMuteEnc1.MouseEnter
        ToolTip1.Show("Click to muting audio.", sbnMuteEnc1, 20, -10, 5000)
    End Sub

    Private Sub sbnMuteEnc2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbnMuteEnc2.MouseEnter
        ToolTip1.Show("Click to muting audio.", sbnMuteEnc2, 20, -10, 5000)
    End Sub

    Private Sub sbnVideo2Enable_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbnVideo2Enable.MouseEnter
        Dim msg As String
        ' Tag is an Object, so this is a late-bound string compare; a Tag of Nothing counts as not
        ' "Enabled", and the tip then offers to enable.
        If sbnVideo2Enable.Tag = "Enabled" Then
            msg = "Click to disable video."
        Else
            msg = "Click to enable video."
        End If
        ToolTip1.Show(msg, sbnVideo2Enable, 20, -10, 5000)
    End Sub

    Private Sub sbnAudio2Enable_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbnAudio2Enable.MouseEnter
        Dim msg As String
        If sbnAudio2Enable.Tag = "Enabled" Then
            msg = "Click to disable audio."
        Else
            msg = "Click to enable audio."
        End If
        ToolTip1.Show(msg, sbnAudio2Enable, 20, -10, 5000)
    End Sub

    Private Sub sbnVideo1Enable_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbnVideo1Enable.MouseEnter
        Dim msg As String
        If sbnVideo1Enable.Tag = "Enabled" Then
            msg = "Click to disable video."
        Else
            msg = "Click to enable video."
        End If
        ToolTip1.Show(msg, sbnVideo1Enable, 20, -10, 5000)
    End Sub

    Private Sub sbnAudio1Enable_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbnAudio1Enable.MouseEnter
        Dim msg As String
        If sbnAudio1Enable.Tag = "Enabled" Then
            msg = "Click to disable audio."
        Else
            msg = "Click to enable audio."
        End If
        ToolTip1.Show(msg, sbnAudio1Enable, 20, -10, 5000)
    End Sub

    Private Sub ENRPanel_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Width > Panel1.Width Then
            ' Centres Panel1 when the panel is wider: Width 800 and Panel1.Width 600 give Left
            ' 100. A narrower panel pins Panel1 to the left edge.
            Panel1.Left = (Width - Panel1.Width) / 2
        Else
            Panel1.Left = 0
        End If
    End Sub

    Private Sub StartCancelDoingSetTimer()
        ' Stopping before Start restarts the interval, so DoingSet stays raised for a full
        ' interval after the latest set, not the first.
        If Me.tmrCancelDoingSet.Enabled Then Me.tmrCancelDoingSet.Stop()
        Me.tmrCancelDoingSet.Start()
    End Sub

#Region "State Labels"

    Private Sub SetStateLabels(ByVal board As MyClasses.Mainframe.Board)

        For Each StateLabel As StateLabel In GetStateLabels(Me)

            Dim var As MyClasses.Mainframe.Board.MenuVariable = board.Variables(StateLabel.VarName)

            ' Labels whose name lookup yields Nothing keep their current state.
            If var IsNot Nothing Then
                StateLabel.SetState(var)
            End If

        Next

    End Sub

    Private Function GetStateLabels(ByVal ContainerControl As Control) As StateLabel()

        Dim SLs As New List(Of StateLabel)

        ' Depth-first walk of the whole control tree below ContainerControl.
        For Each ctrl As Control In ContainerControl.Controls
            If TypeOf ctrl Is StateLabel Then
                ' Hidden labels, labels without a VarName and names containing "Grp" are left out,
                ' but their children are still searched below.
                If ctrl.Visible Then
                    If CType(ctrl, StateLabel).VarName IsNot Nothing Then
                        If Not CType(ctrl, StateLabel).VarName.Contains("Grp") Then
                            SLs.Add(CType(ctrl, StateLabel))
                        End If
                    End If
                End If
            End If
            ' Count is used as a Boolean: any nonzero child count recurses, including into a
            ' StateLabel's own children.
            If ctrl.Controls.Count Then
                SLs.AddRange(GetStateLabels(ctrl))
            End If
        Next

        Return SLs.ToArray

    End Function

#End Region

    Private Sub DrawRouterConnections()


        Dim board As MyClasses.Mainframe.Board = Nothing

        board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)

        ' Drawing through CreateGraphics is not kept by the control, so each Paint of trPanel
        ' wipes these lines and trPanel_Paint has to schedule this method again.
        Dim g As Graphics = trPanel.CreateGraphics

        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear

        Dim LinkPen As Pen = New Pen(Color.Black)

        For i As Integer = 0 To Me.InputPorts.Length - 1

            Dim iP As InputPort = Me.InputPorts(i)
            Dim oP As OutputPort = Nothing

            ' An input whose ConnectionFrom is "None" is unlinked, and its port color goes
            ' transparent.
            If iP.ConnectionFrom = "None" Then
                iP.PortColor = Color.Transparent
            Else

                'Draw line from output to input
                For Each outputPort As OutputPort In Me.OutputPorts
                    ' The first output with a matching PortName is used.
                    If outputPort.PortName = iP.ConnectionFrom Then
                        oP = outputPort
                        Exit For
                    End If
                Next

                ' A source name with no matching output draws nothing and leaves the input's color
                ' as it was.
                If oP Is Nothing Then Continue For

                LinkPen.Color = oP.PortColor
                LinkPen.Width = 1

                ' Both LinkPoints are screen points converted into trPanel client space; the
                ' 5-pixel x offsets pull in the ends, so link points at client x 100 and 300 give
                ' a line from 105 to 295.
                g.DrawLine(LinkPen, trPanel.PointToClient(oP.LinkPoint) + New Point(5, 0), trPanel.PointToClient(iP.LinkPoint) - New Point(5, 0))

                ' The input takes its source's color, and the output is flagged as connected so
                ' that EscapeConnecting keeps its color.
                iP.PortColor = oP.PortColor
                oP.PortColored = True
                oP.Connected = True

            End If

        Next

        g.Dispose()
        LinkPen.Dispose()

    End Sub

    Private Sub DrawReversibleLine(ByVal endPoint As Point)

        ' Reversible lines invert screen pixels, so the earlier line is erased by drawing it again
        ' before the new one is drawn; an empty oldEndPoint means no line is shown.
        If Not oldEndPoint.IsEmpty Then
            RemoveReversibleLine()
        End If

        ' Needs ConnectingOutput to be set; the line starts at its LinkPoint in screen
        ' coordinates.
        ControlPaint.DrawReversibleLine(ConnectingOutput.LinkPoint, endPoint, tempColor)
        oldEndPoint = endPoint

    End Sub

    Private Sub RemoveReversibleLine()

        ' Uses the same start, end and color as the earlier drawing, so inverting again restores
        ' the pixels exactly.
        ControlPaint.DrawReversibleLine(ConnectingOutput.LinkPoint, oldEndPoint, tempColor)
        oldEndPoint = Point.Empty

    End Sub

    Protected Overrides Sub EscapeConnecting()

        Connecting = False
        ' The line is erased before ConnectingOutput is cleared because RemoveReversibleLine reads
        ' its LinkPoint.
        If Not oldEndPoint.IsEmpty Then RemoveReversibleLine()
        ' An output that already has a link keeps its color; one that was only highlighted for
        ' this attempt loses it.
        If Not ConnectingOutput.Connected Then ConnectingOutput.PortColored = False
        ConnectingOutput = Nothing

    End Sub


#Region "Inputs, Enables and Scalers"

    ''' <summary>
    ''' Writes one variable of the board. DoingSet holds SetSystem back until the timer clears
    ''' it, so a refresh read before the set does not put the old choice back on the controls.
    ''' </summary>
    Private Sub SetBoardVariable(ByVal Name As String, ByVal Value As String)
        ' The flag is raised before the write, so a refresh that runs during the write is held
        ' back too.
        DoingSet = True
        Try
            ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation).Variables(Name).Set(Value, True)
        Catch ex As Exception
            ' A failed write is reported in a message box and not rethrown.
            MyControls.CMessageBox.Show(Name & " not set: " & ex.Message, "Encoder", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Runs after an error as well, so DoingSet falls again once the timer ticks.
        StartCancelDoingSetTimer()
    End Sub

    Private Sub SetVideoIn1(ByVal Value As String)
        ' The four input setters differ only in the variable name they pass to the shared guarded
        ' write.
        SetBoardVariable("Video 1 In", Value)
    End Sub

    Private Sub SetVideoIn2(ByVal Value As String)
        SetBoardVariable("Video 2 In", Value)
    End Sub

    Private Sub SetAudioIn1(ByVal Value As String)
        SetBoardVariable("Audio 1 In", Value)
    End Sub

    Private Sub SetAudioIn2(ByVal Value As String)
        SetBoardVariable("Audio 2 In", Value)
    End Sub

    ' An enable button writes the opposite of the state its Tag shows.
    Private Sub sbnVideo1Enable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sbnVideo1Enable.Click
        ' A Tag of Nothing does not equal "Enabled", so a button with no Tag writes "Enabled".
        SetBoardVariable("Video 1", If(sbnVideo1Enable.Tag = "Enabled", "Disabled", "Enabled"))
    End Sub

    Private Sub sbnVideo2Enable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sbnVideo2Enable.Click
        SetBoardVariable("Video 2", If(sbnVideo2Enable.Tag = "Enabled", "Disabled", "Enabled"))
    End Sub

    Private Sub sbnAudio1Enable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sbnAudio1Enable.Click
        SetBoardVariable("Audio 1", If(sbnAudio1Enable.Tag = "Enabled", "Disabled", "Enabled"))
    End Sub

    Private Sub sbnAudio2Enable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sbnAudio2Enable.Click
        SetBoardVariable("Audio 2", If(sbnAudio2Enable.Tag = "Enabled", "Disabled", "Enabled"))
    End Sub

    ' The scaler settings are the "Video n Scaler" submenu that the video encoder panels leave out.
    Private Sub sbnScaler1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sbnScaler1.Click
        ' Nothing goes in place of a name list, unlike the encoder buttons.
        ShowSetPanel("Scaler 1", "Video 1 Scaler", Nothing)
    End Sub

    Private Sub sbnScaler2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sbnScaler2.Click
        ShowSetPanel("Scaler 2", "Video 2 Scaler", Nothing)
    End Sub

#End Region

End Class
