Imports MyClasses
Imports MyControls
Public Class GraphicPanel
    ''' <summary>
    ''' WithEvents is needed for the ItemApplyClick handler below to be bound.
    ''' </summary>
    Private WithEvents _GraphSetPanels As SubMenuGraphPanelCollection = New SubMenuGraphPanelCollection

    ' *** DATA ***
#Region " GraphicPanel Data "

    ' * externally set/get: 
    Private _ParentSlotPanel As SlotPanel 'The slotPanel on which this Graph is displayed. 
    Private _ReadOnly As Boolean = False

#End Region

    ' *** CONSTRUCTORS ***
#Region " Constructors "

    ' Default constructor.
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ' A flicker-free drawing. 
        SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                    ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)

    End Sub

    ' Other controls create this class.
    Public Sub New(ByVal parent As SlotPanel)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ' A flicker-free drawing.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                    ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)

        _ParentSlotPanel = parent
    End Sub

#End Region

    ' *** PROPERTIES ***
#Region " GraphicPanel Properties "
    Public ReadOnly Property ParentSlotPanel() As SlotPanel
        Get
            Return _ParentSlotPanel
        End Get
    End Property

    Public ReadOnly Property SubMenuGraphPanels() As SubMenuGraphPanelCollection
        Get
            Return _GraphSetPanels
        End Get
    End Property

    Public Overridable Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            _ReadOnly = Value
        End Set
    End Property
    Private _BkgMode As Boolean = False 'set when a PREA comand is running on its associated board
    Public Property BkgMode() As Boolean
        Get
            Return _BkgMode
        End Get
        Set(value As Boolean)
            _BkgMode = value
            ' Repaint so the drawing follows the new mode.
            Invalidate()
        End Set
    End Property

#End Region

    ' *** METHODS ***
#Region " GraphicPanel methods "

    Friend Sub ShowSetPanel(ByVal Title As String, ByVal RootName As String, Optional Excluded As List(Of String) = Nothing)
        ' Sub-panels are keyed by Title. A second call with the same title only activates the open
        ' panel and ignores the other arguments.
        If Not SubMenuGraphPanels.Contains(Title) Then
            SubMenuGraphPanels.Add(New SubMenuGraphPanel(ParentSlotPanel, Title, RootName, Height, Excluded))
            SubMenuGraphPanels(Title).Show(Me, _GraphSetPanels.GetPanelLocation)
        Else
            SubMenuGraphPanels(Title).Activate()
        End If
    End Sub

    Friend Sub ShowSetPanel(ByVal Title As String, ByVal RootNames As String(), Optional Excluded As List(Of String) = Nothing)
        If Not SubMenuGraphPanels.Contains(Title) Then
            SubMenuGraphPanels.Add(New SubMenuGraphPanel(ParentSlotPanel, Title, RootNames, Height, Excluded))
            SubMenuGraphPanels(Title).Show(Me, _GraphSetPanels.GetPanelLocation)
        Else
            SubMenuGraphPanels(Title).Activate()
        End If
    End Sub

    Friend Sub ShowSetPanel(ByVal Title As String, ByVal Variables() As Mainframe.Board.MenuVariable)
        If Not SubMenuGraphPanels.Contains(Title) Then
            ' The empty check runs only when a new panel is created.
            If Variables.Length = 0 Then
                MsgBox("No writable fields.")
                Exit Sub
            End If
            SubMenuGraphPanels.Add(New SubMenuGraphPanel(ParentSlotPanel, Title, Variables, Height))
            SubMenuGraphPanels(Title).Show(Me, _GraphSetPanels.GetPanelLocation)
        Else
            SubMenuGraphPanels(Title).Activate()
        End If
    End Sub

    Friend Sub ShowReadPanel(ByVal Title As String, ByVal Variables() As Mainframe.Board.MenuVariable)
        If Not SubMenuGraphPanels.Contains(Title) Then
            If Variables.Length = 0 Then
                MsgBox("No fields.")
                Exit Sub
            End If
            SubMenuGraphPanels.Add(New SubMenuGraphPanel(ParentSlotPanel, Title, Variables, Height))
            SubMenuGraphPanels(Title).Show(Me, _GraphSetPanels.GetPanelLocation)
        Else
            SubMenuGraphPanels(Title).Activate()
        End If
    End Sub

    Public Overridable Sub SetSystem()
        ' Every open sub-panel reloads its items.
        For Each setpnl As SubMenuGraphPanel In _GraphSetPanels
            setpnl.RefreshItems()
        Next
    End Sub

    Private FirstPaint As Boolean = True
    Public Sub MoveStaticControlsToBackground()
        If FirstPaint Then
            ' The string indexer gives Nothing when no child has this name; a child of another
            ' type makes DirectCast throw.
            Dim pnl As Panel = DirectCast(Controls("pnlMainPanel"), Panel)
            If pnl IsNot Nothing Then

                pnl.BackColor = SystemColors.Control
                ' The bitmap takes this control's size, not the panel's, and shapes are drawn at
                ' their Bounds inside the panel, so any part outside that area is lost.
                Dim bmp As New Bitmap(Width, Height)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(pnl.BackColor)
                End Using

                ' The shapes must be drawn into the bitmap before the loop below removes and
                ' disposes them.
                For Each ctr As Control In pnl.Controls
                    If TypeOf ctr Is ShapeControl Then _
                        GetControlImage(ctr, bmp, ctr.Bounds)
                Next

                pnl.BackgroundImage = bmp

                ' Walk backwards because RemoveAt shifts later controls down one index, so a
                ' forward walk would skip the control after each removed one.
                For i As Integer = pnl.Controls.Count - 1 To 0 Step -1
                    Dim ctr As Control = pnl.Controls(i)
                    If Not TypeOf ctr Is ShapeControl Then Continue For
                    pnl.Controls.RemoveAt(i)
                    ctr.Dispose()
                    ctr = Nothing
                Next
            End If
            ' This is cleared even when no "pnlMainPanel" panel exists, so later calls never
            ' retry.
            FirstPaint = False
        End If
    End Sub


    Private Sub _GraphSetPanels_ItemApplyClick(ByVal sender As SubMenuGraphPanel, ByRef setResult As Boolean) Handles _GraphSetPanels.ItemApplyClick
        ' The board is looked up again on every apply.
        Dim board As Mainframe.Board = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame. _
            GetBoard(_ParentSlotPanel.BoardLocation)
        Dim List As New List(Of SubMenuPanelItem) 'contains items that have been changed
        Dim MultiplexWarning As Boolean = False
        For Each item As SubMenuPanelItem In sender.Items
            Dim var As Mainframe.Board.MenuVariable = board.Variables(item.VarName)

            ' The flag depends only on the variable names, so the warning shows even when none of
            ' these values changed.
            If board.BoardName.Contains("UNM/3") AndAlso (var.Name = "WAN Bit Rate" Or var.Name = "GbE to" Or _
                (var.Name.StartsWith("ASI ") And (var.Name.EndsWith(" to") Or var.Name.EndsWith(" BW"))) Or _
                (var.Name.StartsWith("INT ") And (var.Name.EndsWith(" to") Or var.Name.EndsWith(" BW")))) Then _
                MultiplexWarning = True

            If board.BoardName.Contains("SFP") AndAlso (var.Name.StartsWith("MPA In") Or _
                (var.Name.StartsWith("Rx") And var.Name.EndsWith(" Bw Lim")) Or _
                (var.Name.StartsWith("Int ") And var.Name.EndsWith(" Bw Lim")) Or _
                (var.Name.StartsWith("In ") And var.Name.EndsWith(" VC"))) Then _
                MultiplexWarning = True

            If board.BoardName.Contains("MPX/8") AndAlso var.Name.StartsWith("Enable In ") Then _
                MultiplexWarning = True

            Select Case var.Type
                Case Mainframe.TextFile.TextFileVariable.TextFileVariableType.VFL_TYPE_NUMERIC
                    ' Board values are text with a "." decimal point, so they are parsed as en-US
                    ' whatever the UI culture is. For example, "12.5" gives 12.5.
                    If item.NumericUpDown.Value <> Decimal.Parse(var.CurrentValue.Trim, New Globalization.CultureInfo("En-US")) Then
                        List.Add(item)
                    End If
                Case Mainframe.TextFile.TextFileVariable.TextFileVariableType.VFL_TYPE_LIST
                    If item.ComboBox.SelectedItem <> var.CurrentValue.Trim Then
                        List.Add(item)
                    End If
                Case Mainframe.TextFile.TextFileVariable.TextFileVariableType.VFL_TYPE_STRING
                    If item.TextBox.Text <> var.CurrentValue.Trim Then
                        List.Add(item)
                    End If
                Case Mainframe.TextFile.TextFileVariable.TextFileVariableType.VFL_TYPE_CALC
                    If item.TextBox.Text <> var.CurrentValue.Trim Then
                        List.Add(item)
                    End If
            End Select
        Next

        ' Cancel returns before anything is sent and leaves setResult unchanged.
        If Not Common.Internal AndAlso MultiplexWarning Then
            If MsgBox("Multiplexed signal rate could will be increased." & vbNewLine & _
                      "Be sure you have enough output rate before proceed.", _
                      MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        End If

        ' Past the warning the apply counts as done (also with nothing to set) unless a set fails.
        setResult = True
        ' This returns before the wait cursor and Enabled are touched, so nothing needs restoring.
        If List.Count = 0 Then Exit Sub 'nothing to set

        Cursor = Cursors.WaitCursor
        Enabled = False 'reset upon commmand response

        For Each item As SubMenuPanelItem In List
            ' Items without a variable name are never sent.
            If item.VarName Is Nothing Then
                Continue For
                'Reserved for other types of control without variable name
            End If
            Select Case board.Variables(item.VarName).Type

                Case Mainframe.TextFile.TextFileVariable.TextFileVariableType.VFL_TYPE_NUMERIC
                    Try
                        board.Variables(item.VarName).Set(Convert.ToDouble(item.NumericUpDown.Value), True)
                    Catch ex As Exception
                        ' A failed Set only clears setResult, and the loop still sends the
                        ' remaining items.
                        setResult = False
                    End Try

                Case Mainframe.TextFile.TextFileVariable.TextFileVariableType.VFL_TYPE_LIST
                    Try
                        With item.ComboBox
                            board.Variables(item.VarName).Set(.SelectedItem, True)
                        End With
                    Catch ex As Exception
                        setResult = False
                    End Try

                Case Mainframe.TextFile.TextFileVariable.TextFileVariableType.VFL_TYPE_STRING
                    Try
                        board.Variables(item.VarName).Set(item.TextBox.Text, True)
                    Catch ex As Exception
                        setResult = False
                    End Try

                Case Mainframe.TextFile.TextFileVariable.TextFileVariableType.VFL_TYPE_CALC

                    Dim ipFormat As String = "^(\d|[01]?\d\d|2[0-4]\d|25[0-5])\." & _
                           "(\d|[01]?\d\d|2[0-4]\d|25[0-5])\." & _
                           "(\d|[01]?\d\d|2[0-4]\d|25[0-5])\." & _
                           "(\d|[01]?\d\d|2[0-4]\d|25[0-5])$"

                    ' A bad address stops the loop. Items earlier in List have already been sent
                    ' and stay sent.
                    If Not System.Text.RegularExpressions.Regex.Match(item.TextBox.Text, ipFormat).Success Then
                        CMessageBox.Show(item.VarName & " value not valid.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        'setting fails
                        setResult = False
                        ' The panel was disabled above, so it must be restored before the early
                        ' exit.
                        Cursor = Cursors.Default
                        Enabled = True
                        Exit Sub
                    End If

                    Try
                        board.Variables(item.VarName).Set(item.TextBox.Text, True)
                    Catch ex As Exception
                        setResult = False
                    End Try

            End Select

        Next
        Cursor = Cursors.Default
        Enabled = True
        'setting will continue upon response 
    End Sub


#Region " Router "

    ' The output a router panel's drag started from; EscapeConnecting ends the drag.
    Protected Connecting As Boolean
    Protected ConnectingOutput As OutputPort

    Protected Overridable Sub EscapeConnecting()
    End Sub

    ''' <summary>
    ''' While dragging, a click on a free input that accepts the dragged output routes it there;
    ''' otherwise a click on a connected input releases it ("None"). The router variable is named
    ''' after the input port and holds the name of its source output.
    ''' </summary>
    Protected Overridable Sub InputPort_PortMouseClick(ByVal sender As InputPort)
        If [ReadOnly] Then Exit Sub
        Dim source As String = Nothing
        If Connecting Then
            If sender.ConnectionFrom = "None" AndAlso sender.ConnectableInputs.Contains(ConnectingOutput.PortName) Then source = ConnectingOutput.PortName
        ElseIf sender.ConnectionFrom <> "None" Then
            source = "None"
        End If
        If source Is Nothing Then Exit Sub
        sender.HideToolTip()
        sender.PortCursor = Cursors.Default
        Try
            _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_ParentSlotPanel.BoardLocation).Variables(sender.PortName).Set(source, True)
            If Connecting Then ConnectingOutput.Connected = True
        Catch ex As Exception
            CMessageBox.Show("Connection not set: " & ex.Message, sender.PortName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        If Connecting Then EscapeConnecting()
        SetSystem()
    End Sub

    ''' <summary>
    ''' The Set button of an interface opens the settings of the submenu named after it.
    ''' </summary>
    Protected Sub InputPortInterface_SetClick(ByVal sender As InputPortInterface)
        ShowSetPanel(sender.PortName & " In", sender.InterfaceName)
    End Sub

    Protected Sub OutputPortInterface_SetClick(ByVal sender As OutputPortInterface)
        ShowSetPanel(sender.PortName & " Out", sender.InterfaceName)
    End Sub

    ''' <summary>
    ''' Shows a router's links from the board: an input's variable, named after it, holds its source
    ''' output ("None" when free), and on the first call lists the outputs it accepts. An output is
    ''' linked while an input takes it; the output being dragged keeps its colour. Returns whether a
    ''' link changed.
    ''' </summary>
    Friend Function ShowRouterLinks(ByVal Board As Mainframe.Board, ByVal InPorts As IEnumerable(Of InputPort), ByVal OutPorts As IEnumerable(Of OutputPort), ByVal FirstTime As Boolean) As Boolean
        Dim Sources As New List(Of String)
        Dim Changed As Boolean = False
        For Each InPort As InputPort In InPorts
            Dim PortVariable As Mainframe.Board.MenuVariable = Board.Variables(InPort.PortName)
            If PortVariable Is Nothing Then Continue For
            If FirstTime Then InPort.ConnectableInputs.AddRange(PortVariable.DiscreteProperties.ValuesList)
            If InPort.ConnectionFrom <> PortVariable.CurrentValue.Trim Then Changed = True
            InPort.ConnectionFrom = PortVariable.CurrentValue.Trim
            Sources.Add(InPort.ConnectionFrom)
        Next
        For Each OutPort As OutputPort In OutPorts
            If OutPort Is ConnectingOutput Then Continue For
            OutPort.Connected = Sources.Contains(OutPort.PortName)
            OutPort.PortColored = OutPort.Connected
        Next
        Return Changed
    End Function

    ''' <summary>
    ''' Draws each linked input's line from its source output, in the output's colour, from 5 px right
    ''' of the output's link point to 5 px left of the input's; an unlinked input ("None") loses its
    ''' colour. CreateGraphics output is not kept, so the next repaint erases it: every Paint redraws.
    ''' </summary>
    Protected Sub DrawRouterLinks(ByVal Surface As Control, ByVal InPorts As IEnumerable(Of InputPort), ByVal OutPorts As IEnumerable(Of OutputPort))
        Using graph As Graphics = Surface.CreateGraphics, pen As New Pen(Color.Black)
            graph.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            For Each InPort As InputPort In InPorts
                If InPort.ConnectionFrom = "None" Then
                    InPort.PortColor = Color.Transparent
                    Continue For
                End If
                Dim StartPort As OutputPort = OutPorts.FirstOrDefault(Function(o) o.PortName = InPort.ConnectionFrom)
                If StartPort Is Nothing Then Continue For
                pen.Color = StartPort.PortColor
                graph.DrawLine(pen, Surface.PointToClient(StartPort.LinkPoint) + New Size(5, 0), Surface.PointToClient(InPort.LinkPoint) - New Size(5, 0))
                InPort.PortColor = StartPort.PortColor
                ' Marks the output as connected so EscapeConnecting keeps its colour.
                StartPort.PortColored = True
                StartPort.Connected = True
            Next
        End Using
    End Sub

#End Region

    'allow double buffering. This can make disable to improve performance.
    Protected Friend Sub DoubleBufferControls(ByVal control As Control)
        For Each c As Control In control.Controls
            SetDoubleBuffered(c)
            ' Recurse so that nested children at any depth are buffered too.
            If c.Controls.Count > 0 Then
                DoubleBufferControls(c)
            End If
        Next
    End Sub

    Private Sub SetDoubleBuffered(ByVal control As Control)
        ' Label : control which does not take a FocusedEvent. People reported some problem with it. 
        If TypeOf control Is TransparentLabel Then Exit Sub
        ' DoubleBuffered is not public, so it is set through reflection. When the type has no such
        ' property, nothing is set.
        Dim aProp As Reflection.PropertyInfo = control.GetType.GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        If aProp IsNot Nothing Then aProp.SetValue(control, True, Nothing)
    End Sub

#End Region

End Class
