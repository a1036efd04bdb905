' Lets the user wire the panel's baseband and IF routers by clicking ports, draws the wiring, and
' opens settings panels for the board's blocks. Clicking an output port starts a pending
' connection: the output is stored in BbConnectingOutput or IfConnectingOutput, with a matching
' flag. Mouse moves over the router area then draw an inverted preview line from the output's link
' point. Clicking an accepting input commits the link by writing a board menu variable, and
' EscapeConnecting clears the pending state. Panel paints start one-shot timers whose ticks redraw
' the IF links from each input's ConnectionFrom.
Partial Public Class UNM3Panel
    Inherits GraphicPanel

    ''' <summary>
    ''' Keeps at most one preview line on screen. ControlPaint.DrawReversibleLine inverts screen
    ''' pixels, so the previous line must be redrawn (erased) before the new one is drawn.
    ''' oldEndPoint being Empty means no line is currently showing.
    ''' </summary>
    Private Sub DrawReversibleLine(ByVal endPoint As Point)
        If Not oldEndPoint.IsEmpty Then
            RemoveReversibleLine()
        End If
        ' Both endpoints are screen coordinates: callers convert mouse positions with
        ' PointToScreen, and LinkPoint is also in screen space, as DrawIfRouterConnections
        ' converts it back with PointToClient.
        If BbConnectingOutput IsNot Nothing Then
            ControlPaint.DrawReversibleLine(BbConnectingOutput.LinkPoint, endPoint, tempColor)
        Else
            ControlPaint.DrawReversibleLine(IfConnectingOutput.LinkPoint, endPoint, tempColor)
        End If
        oldEndPoint = endPoint
    End Sub

    ''' <summary>
    ''' Erases the preview by inverting the same segment again. This only restores the screen if the
    ''' start point, oldEndPoint and tempColor are unchanged since the line was drawn.
    ''' </summary>
    Private Sub RemoveReversibleLine()
        If BbConnectingOutput IsNot Nothing Then
            ControlPaint.DrawReversibleLine(BbConnectingOutput.LinkPoint, oldEndPoint, tempColor)
        Else
            ControlPaint.DrawReversibleLine(IfConnectingOutput.LinkPoint, oldEndPoint, tempColor)
        End If
        oldEndPoint = Point.Empty
    End Sub

    ''' <summary>
    ''' Cancels a pending connection and undoes its visual state. It expects one of the two
    ''' connecting outputs to be set: with neither, the Else branch dereferences a Nothing
    ''' IfConnectingOutput, so callers check the flags first.
    ''' </summary>
    Protected Overrides Sub EscapeConnecting()
        BbConnecting = False
        IfConnecting = False
        ' The preview must be erased while the connecting output is still set, because
        ' RemoveReversibleLine reads its LinkPoint.
        If Not oldEndPoint.IsEmpty Then RemoveReversibleLine()
        If BbConnectingOutput IsNot Nothing Then
            ' An output that already feeds something keeps its colour; an output that was only
            ' highlighted for this attempt is uncoloured.
            If Not BbConnectingOutput.Connected Then BbConnectingOutput.PortColored = False
            BbConnectingOutput = Nothing
        Else
            If Not IfConnectingOutput.Connected Then IfConnectingOutput.PortColored = False
            IfConnectingOutput = Nothing
        End If
        ' Resumes the remote menu polling that OutputPort_PortClick stopped when the connection
        ' began.
        ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
    End Sub

    ''' <summary>
    ''' Draws one straight line per connected IF input, in the source output's colour, on trIfPanel.
    ''' Because it uses CreateGraphics, the lines are not kept and must be redrawn after each paint,
    ''' which the timer ticks do.
    ''' </summary>
    Private Sub DrawIfRouterConnections()
        Dim boardIndex As Integer = ParentSlotPanel.BoardLocation
        Dim board As MyClasses.Mainframe.Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(boardIndex)
        Dim tempOutput As OutputPort
        Dim gr As Graphics
        gr = trIfPanel.CreateGraphics
        gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
        Dim p As New Pen(Color.Black)
        For Each portName As String In IfInputPortNames
            Dim tempInput As InputPort = GetIfInputPortByPortName(portName)
            ' Inputs with no source or with "Off" are shown uncoloured and get no line.
            If tempInput.ConnectionFrom = "" Or tempInput.ConnectionFrom = "Off" Then
                tempInput.PortColor = Color.Transparent
            Else
                tempOutput = Nothing
                ' Only outputs listed in IfOutputPortNames count, so a ConnectionFrom naming any
                ' other port draws nothing and leaves the input's colour unchanged.
                For Each outputName As String In IfOutputPortNames
                    If outputName = tempInput.ConnectionFrom Then
                        tempOutput = GetIfOutputPortByPortName(outputName)
                        Exit For
                    End If
                Next
                If tempOutput IsNot Nothing Then
                    p.Color = tempOutput.PortColor
                    p.Width = 1
                    ' Link points are converted to panel coordinates, and each end is pulled 5
                    ' pixels inwards. For example, an output at client x=40 and an input at x=200
                    ' give a line from x=45 to x=195.
                    gr.DrawLine(p, trIfPanel.PointToClient(tempOutput.LinkPoint) + New Size(5, 0), trIfPanel.PointToClient(tempInput.LinkPoint) - New Size(5, 0))
                    tempInput.PortColor = tempOutput.PortColor
                    ' Marks the output as used, so EscapeConnecting will not uncolour it later.
                    tempOutput.PortColored = True
                    tempOutput.Connected = True
                End If
            End If
        Next
        gr.Dispose()
        p.Dispose()
    End Sub

    ''' <summary>
    ''' Looks up a control through its backing instance field, named with a leading underscore (for
    ''' a WithEvents field "X" that is "_X"). The match ignores case. It returns Nothing when no
    ''' such field exists.
    ''' </summary>
    Private Function GetControlByName(ByVal Name As String) As Control
        Dim t As Type = Me.GetType
        Dim pnField As System.Reflection.FieldInfo

        pnField = t.GetField("_" & Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
        If pnField Is Nothing Then
            Return Nothing
        Else
            Return pnField.GetValue(Me)
        End If
    End Function

    ''' <summary>
    ''' This and the next three lookups scan only the direct child controls of one router panel and
    ''' return the first port of the wanted kind whose PortName matches exactly, or Nothing.
    ''' </summary>
    Private Function GetBbInputPortByPortName(ByVal PortName As String) As InputPort
        For Each ctrl As Control In pnlBbRouter.Controls
            If TypeOf ctrl Is InputPort Then
                If CType(ctrl, InputPort).PortName = PortName Then Return ctrl
            End If
        Next
        Return Nothing
    End Function

    Private Function GetBbOutputPortByPortName(ByVal PortName As String) As OutputPort
        For Each ctrl As Control In pnlBbRouter.Controls
            If TypeOf ctrl Is OutputPort Then
                If CType(ctrl, OutputPort).PortName = PortName Then Return ctrl
            End If
        Next
        Return Nothing
    End Function

    Private Function GetIfInputPortByPortName(ByVal PortName As String) As InputPort
        For Each ctrl As Control In pnlIfRouter.Controls
            If TypeOf ctrl Is InputPort Then
                If CType(ctrl, InputPort).PortName = PortName Then Return ctrl
            End If
        Next
        Return Nothing
    End Function

    Private Function GetIfOutputPortByPortName(ByVal PortName As String) As OutputPort
        For Each ctrl As Control In pnlIfRouter.Controls
            If TypeOf ctrl Is OutputPort Then
                If CType(ctrl, OutputPort).PortName = PortName Then Return ctrl
            End If
        Next
        Return Nothing
    End Function

#Region "Button Click Handlers"

    ''' <summary>
    ''' Starting from a new output first cancels any pending connection, so only one output is ever
    ''' being connected.
    ''' </summary>
    Private Sub OutputPort_PortClick(ByVal sender As OutputPort)
        If Not MyBase.ReadOnly Then
            If BbConnecting Or IfConnecting Then EscapeConnecting()
            ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
            sender.PortColored = True
            ' Saved so the preview line can be drawn and later erased in the output's colour.
            tempColor = sender.PortColor
            ' The router is chosen by the parent panel's name. Any output not directly on
            ' pnlBbRouter is treated as an IF output.
            If sender.Parent.Name = "pnlBbRouter" Then
                BbConnectingOutput = sender
                BbConnecting = True
            Else
                IfConnectingOutput = sender
                IfConnecting = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' While connecting, only inputs in the same router that accept the pending output get a
    ''' preview line and a hand cursor. When not connecting, inputs that can be released get the
    ''' release hint instead.
    ''' </summary>
    Private Sub InputPort_PortMouseEnter(ByVal sender As InputPort)
        If Not MyBase.ReadOnly Then
            If BbConnecting AndAlso sender.Parent.Name = "pnlBbRouter" Then
                If sender.ConnectableInputs.Contains(BbConnectingOutput.PortName) Then
                    DrawReversibleLine(sender.LinkPoint)
                    sender.ShowToolTip("Click to make connection.")
                    sender.PortCursor = Cursors.Hand
                End If
            ElseIf IfConnecting AndAlso sender.Parent.Name = "pnlIfRouter" Then
                ' Dem In accepts Mod even when Mod is not in its ConnectableInputs; the click
                ' handler stores "IFLL" for this pair.
                If sender.ConnectableInputs.Contains(IfConnectingOutput.PortName) Or (sender.PortName = "Dem In" And IfConnectingOutput.PortName = "Mod") Then
                    DrawReversibleLine(sender.LinkPoint)
                    sender.ShowToolTip("Click to make connection.")
                    sender.PortCursor = Cursors.Hand
                End If
            ElseIf (sender.PortName.Contains("VC") AndAlso sender.ConnectionFrom <> "") Or (sender.ConnectableInputs.Contains("Off") AndAlso sender.ConnectionFrom <> "Off") Then
                sender.ShowToolTip("Click to release connection.")
                sender.PortCursor = Cursors.Hand
            End If
        End If
    End Sub

    Private Sub InputPort_PortMouseLeave(ByVal sender As InputPort)
        If Not MyBase.ReadOnly Then
            sender.HideToolTip()
            sender.PortCursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Makes the connection the pending drag offers, or releases a connected input. An input's
    ''' variable is named after it and holds its source; Dem In fed by Mod holds "IFLL". A VC input
    ''' is fed through the MPX Params variable "&lt;source&gt; to", which holds the VC port's name.
    ''' </summary>
    Protected Overrides Sub InputPort_PortMouseClick(ByVal sender As InputPort)
        If MyBase.ReadOnly Then Exit Sub
        Dim board As MyClasses.Mainframe.Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)
        ' Default target: the board variable named after the input port. VC inputs replace it
        ' below with an MPX Params variable.
        Dim var As MyClasses.Mainframe.Board.MenuVariable = board.Variables(sender.PortName)
        Dim value As String = Nothing
        If BbConnecting AndAlso sender.Parent.Name = "pnlBbRouter" Then
            If Not sender.ConnectableInputs.Contains(BbConnectingOutput.PortName) Then Exit Sub
            value = BbConnectingOutput.PortName
            If sender.PortName.StartsWith("VC") Then
                ' Picks the first MPX Params variable ending in " to" whose prefix appears in the
                ' output's name. An output "ASI 1" matches "ASI 1 to", and that variable then
                ' receives the VC port's name.
                var = board.GetSubMenu("MPX Params").FirstOrDefault(Function(v) v.Name.EndsWith(" to") AndAlso value.Contains(v.Name.Replace(" to", "")))
                value = sender.PortName
            End If
        ElseIf IfConnecting AndAlso sender.Parent.Name = "pnlIfRouter" Then
            If sender.PortName = "Dem In" And IfConnectingOutput.PortName = "Mod" Then
                value = "IFLL"
            ElseIf sender.ConnectableInputs.Contains(IfConnectingOutput.PortName) Then
                value = IfConnectingOutput.PortName
            Else
                Exit Sub
            End If
        ElseIf BbConnecting Or IfConnecting Then
            Exit Sub
        ElseIf sender.PortName.StartsWith("VC") AndAlso sender.ConnectionFrom <> "" Then
            ' Release of a VC input: finds the MPX variable currently pointing at this VC port and
            ' sets it to its first listed value that is not a VC port.
            var = board.GetSubMenu("MPX Params").FirstOrDefault(Function(v) v.CurrentValue.Trim = sender.PortName)
            If var IsNot Nothing Then value = var.DiscreteProperties.ValuesList.FirstOrDefault(Function(v) Not v.StartsWith("VC"))
        ElseIf sender.ConnectableInputs.Contains("Off") AndAlso sender.ConnectionFrom <> "Off" Then
            value = "Off"
        End If
        ' Reached with nothing to write: either no matching variable was found or the click
        ' matched no case.
        If var Is Nothing OrElse value Is Nothing Then Exit Sub
        sender.HideToolTip()
        Try
            var.Set(value, True)
            ' The output is marked Connected only after Set succeeds. Otherwise EscapeConnecting
            ' below uncolours it again.
            If BbConnecting Then BbConnectingOutput.Connected = True
            If IfConnecting Then IfConnectingOutput.Connected = True
        Catch ex As Exception
            MyControls.CMessageBox.Show("Connection not set: " & ex.Message, sender.PortName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        ' The pending connection ends whether or not the write succeeded. SetSystem then shows the
        ' board's current values.
        If BbConnecting Or IfConnecting Then EscapeConnecting()
        SetSystem()
    End Sub

    ''' <summary>
    ''' Writes the measurement enable ("Meas En") when the user picks Enable or Disable; SetSystem
    ''' raises internal while it shows the board's value.
    ''' </summary>
    Private Sub rdbEnable_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbEnable.CheckedChanged
        ' CheckedChanged fires both when rdbEnable gains its check and when it loses it, so this
        ' one handler sees both choices.
        If internal OrElse MyBase.ReadOnly Then Exit Sub
        Dim board As MyClasses.Mainframe.Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)
        Dim var As MyClasses.Mainframe.Board.MenuVariable = board.Variables("Meas En")
        ' Disable writes the first discrete value other than "En"; if there is none, value is
        ' Nothing.
        Dim value As String = If(rdbEnable.Checked, "En", var.DiscreteProperties.ValuesList.FirstOrDefault(Function(v) v <> "En"))
        Try
            var.Set(value, True)
        Catch ex As Exception
            MyControls.CMessageBox.Show("Measurement not set: " & ex.Message, "Meas En", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub InputPort_VcFilterSetClick(ByVal sender As Unm3InputPortInterface)
        Dim boardIndex As Integer = ParentSlotPanel.BoardLocation
        Dim board As MyClasses.Mainframe.Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(boardIndex)
        ' Opens the VC pass filter editor, preset from the board variable "<interface> VC Pass"
        ' parsed as an integer.
        pnlSetVcFilter.SetPanel(sender.InterfaceName & " VC Pass", CInt(board.Variables(sender.InterfaceName & " VC Pass").CurrentValue.Trim))
        ' Centres the editor horizontally under the port's VC filter area, just below the port.
        ' With Left=100, pnlVcFilter.Left=20, width 60 and an editor 40 wide, x = 100 + 20 + 10 =
        ' 130.
        pnlSetVcFilter.Location = New Point(CInt(sender.Left + sender.pnlVcFilter.Left + ((sender.pnlVcFilter.Width - pnlSetVcFilter.Width) / 2)), sender.Bottom)
        pnlSetVcFilter.Show()
    End Sub

    Private Sub InputPort_ModeSetClick(sender As Unm3InputPortInterface)
        Dim boardIndex As Integer = ParentSlotPanel.BoardLocation
        Dim board As MyClasses.Mainframe.Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(boardIndex)

        Dim varList As List(Of MyClasses.Mainframe.Board.MenuVariable) = New List(Of MyClasses.Mainframe.Board.MenuVariable)
        ' For an interface name such as "ASI 1", this builds "ASI1 In Mode", and Substring(4, 1)
        ' takes the fifth character, giving "TS 1 PID".
        varList.Add(board.Variables(sender.InterfaceName.Replace(" ", "") & " In Mode"))
        varList.Add(board.Variables("TS " & sender.InterfaceName.Substring(4, 1) & " PID"))

        ShowSetPanel(sender.InterfaceName & " Input Interface", varList.ToArray)
    End Sub

    Private Sub OutputPort_ModeSetClick(ByVal sender As Unm3OutputPortInterface)
        Dim boardIndex As Integer = ParentSlotPanel.BoardLocation
        Dim board As MyClasses.Mainframe.Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(boardIndex)

        Dim varList As List(Of MyClasses.Mainframe.Board.MenuVariable) = New List(Of MyClasses.Mainframe.Board.MenuVariable)
        ' Same naming as the input mode panel, plus the transport stream bit rate variable. A name
        ' shorter than five characters would make Substring throw.
        varList.Add(board.Variables(sender.InterfaceName.Replace(" ", "") & " Out Mode"))
        varList.Add(board.Variables("TS " & sender.InterfaceName.Substring(4, 1) & " PID"))
        varList.Add(board.Variables("TS " & sender.InterfaceName.Substring(4, 1) & " Bit Rate"))

        ShowSetPanel(sender.InterfaceName & " Output Interface", varList.ToArray)
    End Sub

    Private Sub sbtModulator_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sbtModulator.Click
        ' This overload passes a title, a submenu name and the names of settings to show; the
        ' demodulator button uses the same form with its own list.
        ShowSetPanel("MODULATOR", "Settings", New List(Of String) From {"Mode Rx", "Packet Filter", "SC Params Rx", "ETH Params", "MPX Params", "BTS Params", "DVBS Rx"})
    End Sub

    Private Sub sbtDemodulator_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sbtDemodulator.Click
        ShowSetPanel("DEMODULATOR", "Settings", New List(Of String) From {"Mode Tx", "IF Tx Level Set", "Restamp", "SC Params Tx", "ETH Params", "MPX Params", "BTS Params", "DVBS Tx"})
    End Sub

    Private Sub sbtEth_Click(sender As Object, e As EventArgs) Handles sbtEth.Click
        ShowSetPanel("ETH Interface", "ETH Params", Nothing)
    End Sub

    Private Sub sbtDMX_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sbtDMX.Click
        Dim boardIndex As Integer = ParentSlotPanel.BoardLocation
        Dim board As MyClasses.Mainframe.Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(boardIndex)
        Dim varList As List(Of MyClasses.Mainframe.Board.MenuVariable) = New List(Of MyClasses.Mainframe.Board.MenuVariable)
        varList.Add(board.Variables("Data PID"))
        ShowSetPanel("DMX", varList.ToArray)
    End Sub

    Private Sub sbtMPX_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sbtMPX.Click
        Dim boardIndex As Integer = ParentSlotPanel.BoardLocation
        Dim board As MyClasses.Mainframe.Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(boardIndex)
        Dim varList As New List(Of String)
        varList.Add("Data PID")
        Dim routerPort As InputPort
        ' Adds each source interface's bandwidth variable once, for the interfaces feeding the
        ' eight MPX VC router ports. If VC1 and VC3 come from "ASI 1" and VC2 from "INT 2", the
        ' list is Data PID, ASI 1 BW, INT 2 BW, in order of first appearance.
        For i As Integer = 1 To 8
            routerPort = GetControlByName("MpxVc" & i & "RouterPort")
            ' The tests run in this order, so a source name containing more than one of these
            ' strings is counted under the first one that matches.
            If routerPort.ConnectionFrom.Contains("ASI 1") Then
                If Not varList.Contains("ASI 1 BW") Then varList.Add("ASI 1 BW")
            ElseIf routerPort.ConnectionFrom.Contains("ASI 2") Then
                If Not varList.Contains("ASI 2 BW") Then varList.Add("ASI 2 BW")
            ElseIf routerPort.ConnectionFrom.Contains("INT 1") Then
                If Not varList.Contains("INT 1 BW") Then varList.Add("INT 1 BW")
            ElseIf routerPort.ConnectionFrom.Contains("INT 2") Then
                If Not varList.Contains("INT 2 BW") Then varList.Add("INT 2 BW")
            End If
        Next
        Dim varObjList As New List(Of MyClasses.Mainframe.Board.MenuVariable)
        For Each item In varList
            varObjList.Add(board.Variables(item))
        Next
        ShowSetPanel("MPX", varObjList.ToArray)
    End Sub

#End Region

#Region "Form Event Handlers"

    Private Sub trBbPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trBbPanel.MouseMove
        If BbConnecting Then
            ' Mouse positions are converted to screen coordinates because the reversible line is
            ' drawn in screen space.
            DrawReversibleLine(trBbPanel.PointToScreen(e.Location))
        End If
    End Sub

    Private Sub trIfPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trIfPanel.MouseMove
        If IfConnecting Then
            DrawReversibleLine(trIfPanel.PointToScreen(e.Location))
        End If
    End Sub

    ''' <summary>
    ''' Clicking empty router or trace area cancels the pending connection.
    ''' </summary>
    Private Sub pnlBbRouter_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlBbRouter.MouseClick
        If BbConnecting Then
            EscapeConnecting()
        End If
    End Sub

    Private Sub pnlIfRouter_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlIfRouter.MouseClick
        If BbConnecting Or IfConnecting Then
            EscapeConnecting()
        End If
    End Sub

    Private Sub trBbPanel_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trBbPanel.MouseClick
        If BbConnecting Or IfConnecting Then
            EscapeConnecting()
        End If
    End Sub

    Private Sub trIfPanel_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trIfPanel.MouseClick
        If IfConnecting Then
            EscapeConnecting()
        End If
    End Sub

    Private Sub trIfPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles trIfPanel.Paint
        ' Drawing is deferred to the timer tick so the lines land on top of what the panel has
        ' just painted. The tick stops the timer, so each start gives a single redraw.
        tmrPaintIfConnections.Start()
    End Sub


    Private Sub trBbPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles trBbPanel.Paint
        tmrPaintBbConnections.Start()
    End Sub

    Private Sub tmrPaintBbConnections_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPaintBbConnections.Tick
        tmrPaintBbConnections.Stop()
        ' The panel may have been disposed between the paint and the tick.
        If Not trBbPanel.IsDisposed Then DrawBbRouterConnections()
    End Sub

    Private Sub tmrPaintIfConnections_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPaintIfConnections.Tick
        tmrPaintIfConnections.Stop()
        If Not trIfPanel.IsDisposed Then DrawIfRouterConnections()
    End Sub

#End Region

End Class
