' Handles the router area of the panel: drawing the stored links between output and input ports,
' and the rubber-band line shown while a link is being made. While Connecting is set, mouse moves
' over trPanel redraw an inverted line from ConnectingOutput's link point to the cursor, tracked
' through oldEndPoint. A click on trPanel or pnlRouter cancels through EscapeConnecting. Painting
' trPanel hands link drawing to tmrPaintConnections, which looks ports up by name among
' pnlRouter's children. The file also centres Panel1 and pushes board menu variables into nested
' StateLabels.
Partial Public Class DTX2IPanel
    Inherits GraphicPanel

    Private Sub trPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trPanel.MouseMove
        If Connecting Then
            ' The event location is relative to trPanel, so it is converted to screen coordinates,
            ' which ControlPaint.DrawReversibleLine works in.
            DrawReversibleLine(trPanel.PointToScreen(e.Location))
        End If
    End Sub


    Private Sub pnlRouter_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlRouter.MouseClick
        If Connecting Then
            EscapeConnecting()
        End If
    End Sub

    Private Sub trPanel_MouseClick(sender As Object, e As MouseEventArgs) Handles trPanel.MouseClick
        If Connecting Then
            EscapeConnecting()
        End If
    End Sub

    'Paints the connections between output ports and input ports
    Private Sub trPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles trPanel.Paint
        ' Links are not drawn inside the paint handler; the tick draws them once after the timer
        ' interval, over the freshly painted surface.
        tmrPaintConnections.Start()
    End Sub

    Private Sub tmrPaintConnections_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPaintConnections.Tick
        tmrPaintConnections.Stop()
        If IsDisposed Then Exit Sub ' the panel's own timers outlive it: nothing disposes them
        DrawRouterConnections()
    End Sub

    Private Sub DTX2IPanel_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Me.Width > Panel1.Width Then
            ' Centres Panel1 when there is room, e.g. width 800 and Panel1 600 give Left 100;
            ' otherwise it sits flush left.
            Panel1.Left = CInt((Me.Width - Panel1.Width) / 2)
        Else
            Panel1.Left = 0
        End If
    End Sub


    Private Sub DrawRouterConnections()
        ' Names with no matching port control map to Nothing, and DrawRouterLinks receives those
        ' entries as Nothing.
        DrawRouterLinks(trPanel, InputPortNames.Select(AddressOf GetInputPortByPortName), OutputPortNames.Select(AddressOf GetOutputPortByPortName))
    End Sub

    'Draw a reversible line from input port to the mouse location
    'The mouse location is constantly updated based on the mouseMove Event
    Private Sub DrawReversibleLine(ByVal endPoint As Point)

        ' A reversible line inverts pixels, so drawing the same line again erases it; the previous
        ' one must go before the new one is drawn.
        If Not Me.oldEndPoint.IsEmpty Then
            ' Remove the old reversible line
            RemoveReversibleLine()
        End If

        ' Draw the new reversible line
        If ConnectingOutput IsNot Nothing Then
            ControlPaint.DrawReversibleLine(ConnectingOutput.LinkPoint, endPoint, Me.tempColor)
        End If

        ' Save the new end point
        Me.oldEndPoint = endPoint
    End Sub

    Private Sub RemoveReversibleLine()
        ' Remove the old reversible line
        If ConnectingOutput IsNot Nothing Then
            ControlPaint.DrawReversibleLine(ConnectingOutput.LinkPoint, Me.oldEndPoint, Me.tempColor)
        End If
        ' Resets to the empty point, so later calls know there is no line to erase.
        Me.oldEndPoint = Nothing
    End Sub

    Protected Overrides Sub EscapeConnecting()

        ' We're not connecting any more
        Connecting = False

        ' Remove the reversible line
        If Not Me.oldEndPoint.IsEmpty Then RemoveReversibleLine()

        If ConnectingOutput IsNot Nothing Then
            If ConnectingOutput.Connected = False Then
                ConnectingOutput.PortColored = False
            End If
            ConnectingOutput = Nothing
        End If
        Me.ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
    End Sub

    Private Function GetInputPortByPortName(ByVal PortName As String) As InputPort
        For Each ctrl As Control In Me.pnlRouter.Controls
            If TypeOf ctrl Is InputPort AndAlso DirectCast(ctrl, InputPort).PortName = PortName Then
                Return ctrl
            End If
        Next
        Return Nothing
    End Function

    Private Function GetOutputPortByPortName(ByVal PortName As String) As OutputPort
        For Each ctrl As Control In Me.pnlRouter.Controls
            If TypeOf ctrl Is OutputPort AndAlso DirectCast(ctrl, OutputPort).PortName = PortName Then
                Return ctrl
            End If
        Next
        Return Nothing
    End Function

    Private Sub SetStateLabels(ByVal Board As MyClasses.Mainframe.Board)
        For Each Label As StateLabel In GetStateLabels(Me)
            ' A variable with no match gives Nothing, and that label is left unchanged.
            Dim BoardVariable As MyClasses.Mainframe.Board.MenuVariable = Board.Variables(Label.VarName)
            If BoardVariable IsNot Nothing Then
                Label.SetState(BoardVariable)
            End If
        Next
    End Sub

    Private Function GetStateLabels(ByVal ContainerControl As Control) As StateLabel()
        Dim ReturnList As New List(Of StateLabel)
        For Each Control As Control In ContainerControl.Controls
            If TypeOf Control Is StateLabel Then ReturnList.Add(Control)
            ' Recurses depth-first into any control with children, so labels at any nesting depth
            ' are collected.
            If Control.Controls.Count Then ReturnList.AddRange(GetStateLabels(Control))
        Next
        Return ReturnList.ToArray
    End Function

End Class
