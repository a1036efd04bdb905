' Draws the router's connection lines, drives the rubber-band line the user drags while making a
' new link, and refreshes state labels from a board's menu variables. Port lookups scan only the
' direct children of pnlRouter by PortName, while label lookups walk the whole control tree.
' DrawReversibleLine, RemoveReversibleLine and EscapeConnecting share oldEndPoint and
' ConnectingOutput. Each new rubber-band line first erases the previous one, because a reversible
' line drawn twice at the same place cancels out.
Option Strict Off
Option Explicit On

Imports System
Imports System.Char
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Partial Public Class GTW2Panel
    Inherits GraphicPanel

	Private Sub DrawRouterConnections()


        If ParentSlotPanel IsNot Nothing Then
            Dim Board As MyClasses.Mainframe.Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)
            ' Lines go straight onto the panel rather than through Paint, so they last only until
            ' the next repaint.
            Dim g As Graphics = Me.trPanel.CreateGraphics
            g.SmoothingMode = SmoothingMode.HighQuality
            g.InterpolationMode = InterpolationMode.HighQualityBilinear
            Dim pn As New Pen(Color.Black)
            Dim po As OutputPort
            Dim pi As InputPort
            For Each InputPortName As String In InputPortNames
                pi = GetInputPortByPortName(InputPortName)
                ' Unconnected or disabled inputs lose their color and get no line.
                If pi.ConnectionFrom = "None" OrElse pi.ConnectionFrom = "Dis" Then pi.PortColor = Color.Transparent : Continue For
                po = Nothing
                For Each OutputPortName As String In OutputPortNames
                    If OutputPortName = pi.ConnectionFrom Then
                        po = GetOutputPortByPortName(OutputPortName)
                        Exit For
                    End If
                Next
                ' If ConnectionFrom names no existing output, the input keeps its current color
                ' and gets no line.
                If po Is Nothing Then Continue For
                pn.Color = po.PortColor
                pn.Width = 1
                ' LinkPoint is in screen coordinates and is converted to trPanel client space. The
                ' start shifts 5 px right and the end 5 px left.
                g.DrawLine(pn, Me.trPanel.PointToClient(po.LinkPoint) + New Point(5, 0), Me.trPanel.PointToClient(pi.LinkPoint) - New Point(5, 0))
                ' The input takes its source output's color, so the linked pair shows as one
                ' color.
                pi.PortColor = po.PortColor
                po.PortColored = True
                po.Connected = True
            Next
            g.Dispose()
            pn.Dispose()
        End If

    End Sub

	Private Sub DrawReversibleLine(ByVal endPoint As Point)

		' Nothing for a Point compares equal to Point.Empty, so this erases only when an earlier
		' line is still on screen.
		If oldEndPoint <> Nothing Then RemoveReversibleLine()

		'Draw a new line
		If ConnectingOutput IsNot Nothing Then ControlPaint.DrawReversibleLine(ConnectingOutput.LinkPoint, endPoint, tempColor)

		' update the ending point
		oldEndPoint = endPoint

	End Sub

	Private Sub RemoveReversibleLine()
		' Redrawing the same segment with the same tempColor reverses the earlier drawing.
		' Resetting oldEndPoint marks that no line is showing.
		If ConnectingOutput IsNot Nothing Then ControlPaint.DrawReversibleLine(ConnectingOutput.LinkPoint, oldEndPoint, tempColor)
		oldEndPoint = Point.Empty
	End Sub

	Protected Overrides Sub EscapeConnecting()
		' End the connection process
		Connecting = False

		' Remove the line
		If oldEndPoint <> Nothing Then RemoveReversibleLine()

		' Clean up temporary link information
		If ConnectingOutput IsNot Nothing Then

			' Take away the color if a link is not completed.
			If Not ConnectingOutput.Connected Then ConnectingOutput.PortColored = False

			ConnectingOutput = Nothing
		End If
		' After the drag is cancelled, remote menu acquisition starts again through the parent
		' manager.
		Me.ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
	End Sub


	''' <summary>
	''' Returns the first match among pnlRouter's direct children, or Nothing if no port has that
	''' name.
	''' </summary>
	Private Function GetInputPortByPortName(ByVal PortName As String) As InputPort
		For Each c As Control In Me.pnlRouter.Controls
			If TypeOf c Is InputPort AndAlso CType(c, InputPort).PortName = PortName Then Return CType(c, InputPort)
		Next
		Return Nothing
	End Function

	Private Function GetOutputPortByPortName(ByVal PortName As String) As OutputPort
		For Each c As Control In Me.pnlRouter.Controls
			If TypeOf c Is OutputPort AndAlso CType(c, OutputPort).PortName = PortName Then Return CType(c, OutputPort)
		Next
		Return Nothing
	End Function


	Private Sub SetStateLabels(ByVal Board As MyClasses.Mainframe.Board)

		'Check All State Labels on the Panel
		For Each sl As StateLabel In GetStateLabels(Me)
			'Only Scan Labels that are Visible.
			If sl.Visible Then
				' Find Board Variable
				Dim v As MyClasses.Mainframe.Board.MenuVariable = Board.Variables(sl.VarName)
				If v Is Nothing Then Continue For ' Variable not Present in this Breakout
				sl.SetState(v)
			End If
		Next

		'Check All Input Value State Labels on the Panel
		For Each sl As ValueStateLabel In GetValueStateLabels(Me)
			'Only Scan Labels that are Visible.
			If sl.Visible Then
				' Find Board Variable
				Dim v As MyClasses.Mainframe.Board.MenuVariable = Board.Variables(sl.VarName)
				If v Is Nothing Then Continue For ' Variable not Present in this Breakout
				' The rate variable's name comes from the label's name: "X In State" becomes "X
				' PLP Rate". The en-US culture makes "." the decimal separator whatever the
				' machine's locale.
				Dim PLPRate As Double = Double.Parse(Board.Variables(sl.VarName.Replace("In State", "PLP Rate")).CurrentValue.Trim, New Globalization.CultureInfo("En-US"))
				sl.SetState(v, PLPRate)
			End If
		Next

	End Sub


	''' <summary>
	''' Collects labels depth-first, so a container's own label comes before the labels nested
	''' inside it.
	''' </summary>
	Private Function GetStateLabels(ByVal ContainerControl As Control) As StateLabel()
		Dim al As New List(Of StateLabel)
		For Each ctl As Control In ContainerControl.Controls
			If TypeOf ctl Is StateLabel Then al.Add(CType(ctl, StateLabel))
			' With Option Strict Off, a nonzero Count is treated as True, so the search recurses
			' only into controls that have children.
			If ctl.Controls.Count Then al.AddRange(GetStateLabels(ctl)) 'Recursive for Container Controls
		Next
		Return al.ToArray
	End Function

	Private Function GetValueStateLabels(ByVal ContainerControl As Control) As ValueStateLabel()
		Dim al As New List(Of ValueStateLabel)
		For Each ctl As Control In ContainerControl.Controls
			If TypeOf ctl Is ValueStateLabel Then al.Add(CType(ctl, ValueStateLabel))
			If ctl.Controls.Count Then al.AddRange(GetValueStateLabels(ctl)) 'Recursive for Container Controls
		Next
		Return al.ToArray
	End Function


	Private Function GetControlByName(ByVal Name As String) As Control
		' Finds the backing field "_" & Name, ignoring case. Returns Nothing if no such field
		' exists, and the cast fails if the field isn't a Control.
		Dim fi As Reflection.FieldInfo = Me.GetType.GetField("_" & Name, Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
		If fi Is Nothing Then Return Nothing
		Return CType(fi.GetValue(Me), Control)
	End Function

End Class
