' Implements a slot control that shows up to eight input and eight output ports, with a slot
' number and a board name. In manual mode, a right-click on the slot label opens a menu listing
' boards from the parent panel. Picking a board loads its definition file, assigns its ports to
' the port controls and resizes the slot to fit them. The visible-port counts drive SetHeight,
' which sets the height and spaces the ports evenly. The 10 MHz check box records Ref and, while
' visible, reports each change through ManualRefChanged.
Imports MiveTro.Ports
Imports System.Runtime.Serialization.Formatters.Binary
Imports MyControls

Public Class Slot
    Public ReadOnly Property ParentPanel As MatrixManagerPanel
        Get
            ' The panel is the third ancestor up. This returns Nothing while the control is not
            ' yet nested two levels deep, and the CType throws if the third ancestor is some other
            ' control type.
            If Parent Is Nothing OrElse Parent.Parent Is Nothing Then Return Nothing
            Return CType(Parent.Parent.Parent, MatrixManagerPanel)
        End Get
    End Property

    Public Property SlotNumber As Integer
        Get
            ' Parses the label text after its five-character prefix. For example, "Slot 3" gives
            ' "3", which is implicitly converted to 3. Non-numeric text throws here.
            Return lblSlot.Text.Substring(5)
        End Get
        Set(value As Integer)
            lblSlot.Text = "Slot " & value
        End Set
    End Property
    ''' <summary>The slot number, as the routing file names it (BuildMatrix reads it through a port's ParentSlot).</summary>
    Public ReadOnly Property Slot As Integer
        Get
            Return SlotNumber
        End Get
    End Property
    Private lRef As RefValue
    Public Enum RefValue
        No
        Yes
    End Enum
    Public Property Ref As RefValue
        Get
            Return lRef
        End Get
        Set(value As RefValue)
            lRef = value
        End Set
    End Property
    ''' <summary>
    ''' Holds a clock code set only when a board is chosen. It stays unchanged if the definition has
    ''' no clock and becomes Nothing for an unrecognised clock text.
    ''' </summary>
    Private lClk As String
    Public Property Clk As String
        Get
            Return lClk
        End Get
        Set(value As String)
            lClk = value
        End Set
    End Property
    <ComponentModel.DefaultValue("")>
    Public Property BoardName As String
    Public Property RealBoardName As String
        Get
            Return lblName.Text
        End Get
        Set(value As String)
            lblName.Text = value
            ' Re-centres the name label for its new width.
            OnResize(Nothing)
            lblName.Invalidate()
        End Set
    End Property

    Private lOutputs As New OutputCollection
    Private lInputs As New InputCollection
    Public ReadOnly Property Inputs As InputCollection
        Get
            Return lInputs
        End Get
    End Property
    Public ReadOnly Property Outputs As OutputCollection
        Get
            Return lOutputs
        End Get
    End Property
    <ComponentModel.DefaultValue(8)>
    Public Property VisibleInputs As Integer
        Get
            Return _VisibleInputs
        End Get
        Set(value As Integer)
            ' Shows the first value ports and hides the rest. SetHeight then positions ports 0 to
            ' value-1, so value cannot exceed the eight ports held.
            _VisibleInputs = value
            For i As Integer = 0 To lInputs.Count - 1
                If i < value Then
                    lInputs(i).Visible = True
                Else
                    lInputs(i).Visible = False
                End If
            Next
            SetHeight()
            Invalidate()
        End Set
    End Property
    Private _VisibleInputs As Integer
    <ComponentModel.DefaultValue(8)>
    Public Property VisibleOutputs As Integer
        Get
            Return _VisibleOutputs
        End Get
        Set(value As Integer)
            _VisibleOutputs = value
            For i As Integer = 0 To lOutputs.Count - 1
                If i < value Then
                    lOutputs(i).Visible = True
                Else
                    lOutputs(i).Visible = False
                End If
            Next
            SetHeight()
            Invalidate()
        End Set
    End Property
    Private _VisibleOutputs As Integer
    Public Event ManualRefChanged(sender As Slot)
    Public Property ManualMode As Boolean
        Get
            Return chk10MHz.Visible
        End Get
        Set(value As Boolean)
            ' The check box's visibility is the manual-mode flag itself. When the main board name
            ' contains "MFR/2", the box is locked and forced checked.
            chk10MHz.Visible = value
            If ParentPanel IsNot Nothing Then
                Dim hasFr2 As Boolean = ParentPanel.ParentManager.ParentMainframe.AssociatedFrame.MainBoard.BoardName.Contains("MFR/2")
                chk10MHz.Enabled = Not hasFr2
                If hasFr2 Then chk10MHz.Checked = True
            End If
        End Set
    End Property

    Public Property Is10MHzChecked As Boolean
        Get
            Return chk10MHz.Checked
        End Get
        Set(value As Boolean)
            chk10MHz.Checked = value
        End Set
    End Property

    Public Property TopPanelPartVisible As Boolean
        Get
            Return MyPanel25.Visible
        End Get
        Set(value As Boolean)
            MyPanel25.Visible = value
        End Set
    End Property
    Public Property BottomPanelPartVisible As Boolean
        Get
            Return MyPanel23.Visible
        End Get
        Set(value As Boolean)
            MyPanel23.Visible = value
        End Set
    End Property
    Public Property BoardName1 As String
        Get
            Return BoardName
        End Get
        Set(value As String)
            BoardName = value
        End Set
    End Property

    Sub New()
        InitializeComponent()

        SetStyle(ControlStyles.DoubleBuffer, True)
        ' Port controls are brought to the front here so they draw over the layout panels.
        SetStyle(ControlStyles.AllPaintingInWmPaint, False)
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)

        Margin = New Padding(0)
        lblName.Text = ""
        chk10MHz.Visible = False

        ' The order added here fixes the index each port has in the collections, which is how
        ' board definition ports are assigned.
        lInputs.Add(Input1)
        lInputs.Add(Input2)
        lInputs.Add(Input3)
        lInputs.Add(Input4)
        lInputs.Add(Input5)
        lInputs.Add(Input6)
        lInputs.Add(Input7)
        lInputs.Add(Input8)

        lOutputs.Add(Output1)
        lOutputs.Add(Output2)
        lOutputs.Add(Output3)
        lOutputs.Add(Output4)
        lOutputs.Add(Output5)
        lOutputs.Add(Output6)
        lOutputs.Add(Output7)
        lOutputs.Add(Output8)

        For i As Integer = 0 To 7
            lInputs(i).BringToFront()
            lOutputs(i).BringToFront()
        Next
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        ' The left column width is a percentage of the table width. For example, at width 400 with
        ' a 20% column, leftW is 80. A 40-wide slot label then gets Left 3 + (77 - 40) / 2 = 21.5,
        ' which rounds to 22. The name label is centred in the same width at the right edge.
        Dim leftW As Integer = TableLayoutPanel1.Width * TableLayoutPanel1.ColumnStyles(0).Width / 100
        lblSlot.Left = 3 + ((leftW - 3) - lblSlot.Width) / 2
        lblName.Left = Width - leftW - 3 + (leftW - lblName.Width) / 2
    End Sub
    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        ' Mirrors Text into the label that SlotNumber parses.
        lblSlot.Text = Text
    End Sub
    Private Sub SetHeight()
        ' Each port needs 19 pixels, plus 14 for margins, with a floor of 90. For example, 8 ports
        ' give 7 + 152 + 3 + 4 = 166, and 3 or fewer give 90.
        Dim numPorts As Integer = Math.Max(VisibleInputs, VisibleOutputs)
        If numPorts > 3 Then
            Height = 7 + numPorts * 19 + 3 + 4
        Else
            Height = 90
        End If
        ' Now deal with the size of ports
        Dim pH As Integer = TableLayoutPanel1.Height - 2
        If VisibleOutputs > 0 Then
            ' Divides the leftover height into VisibleOutputs + 1 equal gaps around the 18-pixel
            ' ports. For example, pH 160 with 4 ports gives 88 / 5 = 17.6, rounded to 18, so the
            ' tops are 19, 55, 91 and 127.
            Dim space As Integer = (pH - (VisibleOutputs * 18)) / (VisibleOutputs + 1)
            For j As Integer = 0 To VisibleOutputs - 1
                lOutputs(j).Top = 1 + space + (j * (18 + space))
            Next
        End If
        If VisibleInputs > 0 Then
            Dim space As Integer = (pH - (VisibleInputs * 18)) / (VisibleInputs + 1)
            For j As Integer = 0 To VisibleInputs - 1
                lInputs(j).Top = 1 + space + (j * (18 + space))
            Next
        End If
    End Sub
    Private Sub lblSlot_MouseClick(sender As Object, e As MouseEventArgs) Handles lblSlot.MouseClick
        ' Only a right-click in manual mode opens the board menu. The list is reloaded each time
        ' from the parent panel.
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        If Not ManualMode Then Exit Sub
        cmbBoards.Items.Clear()
        cmbBoards.Items.AddRange(ParentPanel.BoardList.ToArray())
        cmsManual.Show(Me, e.Location)
    End Sub

    Private Sub chk10MHz_CheckedChanged(sender As Object, e As EventArgs) Handles chk10MHz.CheckedChanged
        ' Ref is updated even when the box is hidden. The event fires only in manual mode, so
        ' setting the box from code while it is hidden stays silent.
        If chk10MHz.Checked Then lRef = RefValue.Yes Else lRef = RefValue.No
        If chk10MHz.Visible Then
            RaiseEvent ManualRefChanged(Me)
        End If
    End Sub

    Private Sub cmbBoards_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBoards.SelectedIndexChanged
        ' Nothing happens when the selection is cleared, as cmnuRemove_Click does.
        If cmbBoards.SelectedItem Is Nothing Then Exit Sub
        lblName.Text = cmbBoards.SelectedItem
        Dim info As String() = Split(cmbBoards.SelectedItem, "/")
        Dim DirectoryName As String = Application.StartupPath & "\MfrManager\Matrix Manager\Board Defs"
        ' The first two slash-separated parts of the board name form the file prefix. For example,
        ' "X/Y" searches for "XY*.rdf".
        Dim MySearch As IO.FileInfo() = New IO.DirectoryInfo(DirectoryName).GetFiles(info(0) & info(1) & "*.rdf")
        If MySearch.Length = 0 Then Exit Sub
        Dim usedRDF As String
        If MySearch.Length = 1 Then
            usedRDF = MySearch(0).FullName
        Else
            Dim list As New List(Of String)

            For Each fi As IO.FileInfo In MySearch
                ' Takes the text after "ver" in each file name as its version. For example, files
                ' ending "ver1.0" and "ver1.5" give the choices "From 1.0 to 1.4" and "From 1.5".
                ' The chosen index maps straight back into MySearch.
                Dim fname As String = fi.Name.Substring(0, fi.Name.Length - fi.Extension.Length)
                Dim fnameArr As String() = fname.Replace("ver", "!").Split("!"c)
                list.Add(fnameArr(1))
            Next
            frmChooseFpgaVersion.cmbVerions.Items.Clear()
            For i As Integer = 1 To list.Count - 1 ' Each entry runs from the previous version to just before this one
                Dim spl As String() = list(i).Split("."c)
                Dim toVer As String = spl(0) & "." & (CInt(spl(1)) - 1)
                frmChooseFpgaVersion.cmbVerions.Items.Add("From " & list(i - 1) & " to " & toVer)
            Next
            frmChooseFpgaVersion.cmbVerions.Items.Add("From " & list(list.Count - 1))
            frmChooseFpgaVersion.cmbVerions.SelectedIndex = 0
            frmChooseFpgaVersion.ShowDialog()
            usedRDF = MySearch(frmChooseFpgaVersion.cmbVerions.SelectedIndex).FullName

        End If

        Dim fs As IO.FileStream = IO.File.Open(usedRDF, IO.FileMode.Open)
        Dim binary As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
        ' The definition is read through the project's type binder, and Board is late-bound, so
        ' Ports, Clk and Ref are resolved at run time.
        binary.Binder = New MyClasses.OwnTypesBinder
        Dim Board As Object = Nothing
        Try
            Board = binary.Deserialize(fs)
        Catch ex As Exception
            MsgBox("The file " & usedRDF & " is not a board definition: " & ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        Finally
            fs.Close()
        End Try

        Dim byteIndex As Integer = 0
        Dim bitIndex As Integer = 0
        ' Outputs and inputs fill their own collections in order. A bidirectional port takes one
        ' of each, so Output, Input, Bidirectional leaves two visible outputs and two visible
        ' inputs.
        For Each port As PortDef In Board.Ports
            Select Case port.Type
                Case PortDef.PortType.Output
                    With lOutputs(byteIndex)
                        .Properties = port
                        .ForeColor = PortColors.GetNextColor()
                    End With
                    byteIndex += 1
                Case PortDef.PortType.Input
                    lInputs(bitIndex).Properties = port
                    bitIndex += 1
                Case PortDef.PortType.Bidirectional
                    With lOutputs(byteIndex)
                        .Properties = port
                        .ForeColor = PortColors.GetNextColor()
                    End With
                    byteIndex += 1
                    lInputs(bitIndex).Properties = port
                    bitIndex += 1
            End Select
        Next
        VisibleOutputs = byteIndex
        VisibleInputs = bitIndex

        If Board.Clk IsNot Nothing Then
            Dim clkCode As String = Nothing
            ' Only these three clock texts map to a code.
            Select Case Board.Clk
                Case "10 MHz"
                    clkCode = "F10M"
                Case "25 MHz"
                    clkCode = "F25M"
                Case "50 MHz"
                    clkCode = "F50M"
            End Select
            lClk = clkCode
        End If

        Dim hasFr2 As Boolean = ParentPanel.ParentManager.ParentMainframe.AssociatedFrame.MainBoard.BoardName.Contains("MFR/2")

        ' AndAlso binds tighter than OrElse, so the box is checked when Ref is "Yes" or when the
        ' main board is "MFR/2". Setting Checked runs chk10MHz_CheckedChanged, which updates lRef.
        If Board.Ref IsNot Nothing AndAlso Board.Ref = "Yes" OrElse hasFr2 Then
            chk10MHz.Checked = True
        Else
            chk10MHz.Checked = False
        End If
        SetHeight()
        cmsManual.Hide()
        cmnuRemove.Enabled = True
    End Sub

    Private Sub cmnuRemove_Click(sender As Object, e As EventArgs) Handles cmnuRemove.Click
        ' Hiding all ports collapses the slot to the 90-pixel minimum height. Clearing the
        ' selection re-enters cmbBoards_SelectedIndexChanged, which exits on the null item.
        lblName.Text = "Empty"
        VisibleOutputs = 0
        VisibleInputs = 0
        cmsManual.Hide()
        cmnuRemove.Enabled = False
        cmbBoards.SelectedIndex = -1
        cmbBoards.Text = ""
    End Sub
End Class
