' Sets up a board panel when it is constructed. It first groups the designer-created ports,
' interface editors and state labels into arrays. It then resizes those arrays and shows, hides or
' renames controls based on the board name (XI, ETH, GbE, DLY, HS, EK-SFP/4) and the DSP version
' string read from the board's variables. Port click and mouse handlers are attached only after
' OutputPorts and InputPorts reach their final sizes. The ReadOnly property walks the interface
' arrays filled here. For GbE and ETH boards the constructor also builds columns of read-only
' variable items and sizes their panels to the widest measured name.
Partial Public Class SfpPanel

    Inherits GraphicPanel

    ''' <summary>
    ''' These are the lists that the click and hover handlers are attached to. A VB bound is the
    ''' last index, so OutputPorts starts with 9 slots (0 to 8) and InputPorts with 15 (0 to 14).
    ''' Both may grow or shrink in the constructor.
    ''' </summary>
    Dim OutputPorts(8) As OutputPort
    Dim InputPorts(14) As InputPort

    ''' <summary>
    ''' These are per-group views over the same port controls. Their declared sizes set the base
    ''' counts (4 Sfp, 2 Int, 3 Asw, 6 Mpa) before any board-specific extension.
    ''' </summary>
    Dim SfpRxPorts(3) As OutputPort
    Dim IntRxPorts(1) As OutputPort
    Dim SfpTxPorts(3) As InputPort
    Dim IntTxPorts(1) As InputPort
    Dim AswInPorts(2) As InputPort
    Dim MpaInPorts(5) As InputPort

    ''' <summary>
    ''' IntRxInterfaces and IntTxInterfaces can grow to three entries, so loops over them use Length
    ''' rather than a fixed count.
    ''' </summary>
    Dim SfpRxInterfaces(3) As InputPortInterface
    Dim IntRxInterfaces(1) As InputPortInterface
    Dim SfpTxInterfaces(3) As OutputPortInterface
    Dim IntTxInterfaces(1) As OutputPortInterface
    Dim MpaInVC(5) As MyControls.MyPanel

    ''' <summary>
    ''' These labels parallel the interface arrays at the same indices. IntRxStates and IntTxStates
    ''' gain a third entry whenever the matching interface array does.
    ''' </summary>
    Dim SfpRxStates(3) As StateLabel
    Dim IntRxStates(1) As StateLabel
    Dim SfpTxStates(3) As StateLabel
    Dim IntTxStates(1) As StateLabel
    Dim AswInStates(2) As StateLabel

    Dim lblMpaIn(5) As Label
    Dim lblAswIn(2) As Label

    ''' <summary>
    ''' Setting this pushes the flag to every Rx and Tx interface editor and hides the GPS, Asi
    ''' switch and MPA buttons while read-only. It depends on the interface arrays the constructor
    ''' fills.
    ''' </summary>
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            MyBase.ReadOnly = value

            For i = 0 To SfpRxInterfaces.Length - 1
                SfpRxInterfaces(i).ReadOnly = value
            Next

            For i = 0 To IntRxInterfaces.Length - 1
                IntRxInterfaces(i).ReadOnly = value
            Next

            For i = 0 To SfpTxInterfaces.Length - 1
                SfpTxInterfaces(i).ReadOnly = value
            Next

            For i = 0 To IntTxInterfaces.Length - 1
                IntTxInterfaces(i).ReadOnly = value
            Next

            sbtGPS.Visible = Not value
            sbtAsiSwitch.Visible = Not value
            sbtMPA.Visible = Not value

        End Set
    End Property

    ''' <summary>
    ''' Order matters here. Arrays are filled from designer controls only after InitializeComponent,
    ''' and they are resized before handlers are attached. The router panel height is set by the PCL
    ''' check before the DMA check can override it.
    ''' </summary>
    Sub New(ByVal parent As SlotPanel)
        MyBase.New(parent)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The board in this panel's slot supplies both the name checks and the DSP version. Every
        ' RevisionResolver comparison below uses the trimmed DSP value.
        Dim sfp1Board As MyClasses.Mainframe.Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)
        Dim sfp1DspVer As String = sfp1Board.Variables("DSP").CurrentValue.Trim

        SfpRxPorts(0) = SfpRx1Port
        SfpRxPorts(1) = SfpRx2Port
        SfpRxPorts(2) = SfpRx3Port
        SfpRxPorts(3) = SfpRx4Port
        SfpTxPorts(0) = SfpTx1Port
        SfpTxPorts(1) = SfpTx2Port
        SfpTxPorts(2) = SfpTx3Port
        SfpTxPorts(3) = SfpTx4Port
        IntRxPorts(0) = IntRx1Port
        IntRxPorts(1) = IntRx2Port
        IntTxPorts(0) = IntTx1Port
        IntTxPorts(1) = IntTx2Port
        AswInPorts(0) = AswIn1Port
        AswInPorts(1) = AswIn2Port
        AswInPorts(2) = AswIn3Port
        MpaInPorts(0) = MpaIn1Port
        MpaInPorts(1) = MpaIn2Port
        MpaInPorts(2) = MpaIn3Port
        MpaInPorts(3) = MpaIn4Port
        MpaInPorts(4) = MpaIn5Port
        MpaInPorts(5) = MpaIn6Port

        ' The first nine output slots are filled before any ReDim Preserve, so the extensions
        ' below keep them and only append after index 8.
        OutputPorts(0) = SfpRx1Port
        OutputPorts(1) = SfpRx2Port
        OutputPorts(2) = SfpRx3Port
        OutputPorts(3) = SfpRx4Port
        OutputPorts(4) = IntRx1Port
        OutputPorts(5) = IntRx2Port
        OutputPorts(6) = IntTx2InPort
        OutputPorts(7) = AswOutPort
        OutputPorts(8) = MpaOutPort

        ' Non-XI boards whose DSP passes the 10.6 check get a third internal Rx. ReDim Preserve
        ' X(X.Length) adds exactly one slot: OutputPorts goes from 9 entries (0 to 8) to 10, and
        ' the new port lands at index 9, which is Length - 1.
        If Not sfp1Board.BoardName.Contains("XI") AndAlso RevisionResolver.IsGreaterOrEqualThan(sfp1DspVer, "10.6") Then
            ReDim Preserve IntRxPorts(IntRxPorts.Length)
            IntRxPorts(2) = IntRx3Port
            ReDim Preserve IntRxInterfaces(IntRxInterfaces.Length)
            IntRxInterfaces(2) = IntRx3Interface
            ReDim Preserve IntRxStates(IntRxStates.Length)
            IntRxStates(2) = lblInt3StateRx
            IntRx3Interface.Visible = True
            lblInt3StateRx.Visible = True
            IntRx3Port.Visible = True
            ReDim Preserve OutputPorts(OutputPorts.Length)
            OutputPorts(OutputPorts.Length - 1) = IntRx3Port

            ' Below 10.50 a third internal Tx is added too. InputPorts grows from 15 to 16 and
            ' IntTx3Port takes index 15, which the non-XI fill below leaves untouched because it
            ' writes only indices 0 to 14.
            If RevisionResolver.IsLowerThan(sfp1DspVer, "10.50") Then
                ReDim Preserve IntTxPorts(IntTxPorts.Length)
                IntTxPorts(2) = IntTx3Port
                ReDim Preserve IntTxInterfaces(IntTxInterfaces.Length)
                IntTxInterfaces(2) = IntTx3Interface
                ReDim Preserve IntTxStates(IntTxStates.Length)
                IntTxStates(2) = lblInt3StateTx
                IntTx3Interface.Visible = True
                lblInt3StateTx.Visible = True
                IntTx3Port.Visible = True
                ReDim Preserve InputPorts(InputPorts.Length)
                InputPorts(InputPorts.Length - 1) = IntTx3Port
            Else
                ' From 10.50 on there is no third Tx; instead the interface names and state-label
                ' variable names switch to the spaced "Int Rx1" form.
                IntRx1Interface.InterfaceName = "Int Rx1"
                IntRx2Interface.InterfaceName = "Int Rx2"
                IntRx3Interface.InterfaceName = "Int Rx3"
                IntTx1Interface.InterfaceName = "Int Tx1"
                IntTx2Interface.InterfaceName = "Int Tx2"

                lblInt1StateRx.VarName = "Int Rx1 State"
                lblInt2StateRx.VarName = "Int Rx2 State"
                lblInt3StateRx.VarName = "Int Rx3 State"

                lblInt1StateTx.VarName = "Int Tx1 State"
                lblInt2StateTx.VarName = "Int Tx2 State"

            End If
        ElseIf sfp1Board.BoardName.Contains("XI") Then
            ' XI boards get the third internal Rx whatever the DSP version, but only one internal
            ' Tx, which is relabelled Int4.
            ReDim Preserve IntRxPorts(IntRxPorts.Length)
            IntRxPorts(2) = IntRx3Port
            ReDim Preserve IntRxInterfaces(IntRxInterfaces.Length)
            IntRxInterfaces(2) = IntRx3Interface
            ReDim Preserve IntRxStates(IntRxStates.Length)
            IntRxStates(2) = lblInt3StateRx
            IntRx3Interface.Visible = True
            lblInt3StateRx.Visible = True
            IntRx3Port.Visible = True
            ReDim Preserve OutputPorts(OutputPorts.Length)
            OutputPorts(OutputPorts.Length - 1) = IntRx3Port
            ' ReDim Preserve IntTxPorts(0) cuts the array down to its first entry, IntTx1Port.
            ' IntTx2 and IntTx3 are then hidden.
            ReDim Preserve IntTxPorts(0)
            IntTx1Interface.PortName = "INT 4"
            IntTx1Interface.InterfaceName = "Int4"
            IntTx2Interface.Visible = False
            IntTx3Interface.Visible = False
            lblInt1StateTx.VarName = "Int4 State"
            lblInt2StateTx.Visible = False
            lblInt3StateTx.Visible = False
            ' InputPorts shrinks from 15 entries to 14 (upper bound 15 - 2 = 13) and is refilled
            ' without IntTx2Port. As a result, that port gets no input handlers on XI boards.
            ReDim Preserve InputPorts(InputPorts.Length - 2)
            IntTx1Port.PortName = "Int Tx4"
            IntTx2Port.Visible = False
            IntTx3Port.Visible = False
            InputPorts(0) = SfpTx1Port
            InputPorts(1) = SfpTx2Port
            InputPorts(2) = SfpTx3Port
            InputPorts(3) = SfpTx4Port
            InputPorts(4) = IntTx1Port
            InputPorts(5) = AswIn1Port
            InputPorts(6) = AswIn2Port
            InputPorts(7) = AswIn3Port
            InputPorts(8) = MpaIn1Port
            InputPorts(9) = MpaIn2Port
            InputPorts(10) = MpaIn3Port
            InputPorts(11) = MpaIn4Port
            InputPorts(12) = MpaIn5Port
            InputPorts(13) = MpaIn6Port
        End If
        ' All non-XI boards share this 15-port input layout, whichever version branch ran. The XI
        ' branch has already written its own 14-entry list.
        If Not sfp1Board.BoardName.Contains("XI") Then
            InputPorts(0) = SfpTx1Port
            InputPorts(1) = SfpTx2Port
            InputPorts(2) = SfpTx3Port
            InputPorts(3) = SfpTx4Port
            InputPorts(4) = IntTx1Port
            InputPorts(5) = IntTx2Port
            InputPorts(6) = AswIn1Port
            InputPorts(7) = AswIn2Port
            InputPorts(8) = AswIn3Port
            InputPorts(9) = MpaIn1Port
            InputPorts(10) = MpaIn2Port
            InputPorts(11) = MpaIn3Port
            InputPorts(12) = MpaIn4Port
            InputPorts(13) = MpaIn5Port
            InputPorts(14) = MpaIn6Port
        End If

        Dim boardName As String = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation).BoardName

        ' DMA needs both a matching name and a DSP version passing the 10.24 check. A matching
        ' name is exactly EK-SFP/4, or one containing ETH in any case, DLY or HS. A matching name
        ' alone is not enough.
        Dim supportsDMA As Boolean = ((boardName = "EK-SFP/4") Or
            boardName.ToUpper.Contains("ETH") Or
            boardName.Contains("DLY") Or
            boardName.Contains("HS")) AndAlso
            (RevisionResolver.IsGreaterOrEqualThan(sfp1DspVer, "10.24"))

        ' ethGEN2 alone decides the PCL ports and panel. It requires an ETH name and the 10.50
        ' check.
        Dim ethGEN2 As Boolean = boardName.ToUpper.Contains("ETH") AndAlso RevisionResolver.IsGreaterOrEqualThan(sfp1DspVer, "10.50")

        ' DMA is appended before PCL, so when both apply the DMA ports sit second to last and the
        ' PCL ports last.
        If supportsDMA Then
            ReDim Preserve OutputPorts(OutputPorts.Length)
            OutputPorts(OutputPorts.Length - 1) = DmaOutPort
            ReDim Preserve InputPorts(InputPorts.Length)
            InputPorts(InputPorts.Length - 1) = DmaInPort
        End If

        If ethGEN2 Then
            ReDim Preserve OutputPorts(OutputPorts.Length)
            OutputPorts(OutputPorts.Length - 1) = PclOutPort
            ReDim Preserve InputPorts(InputPorts.Length)
            InputPorts(InputPorts.Length - 1) = PclInPort
        End If

        ' Handlers are attached only after every resize above, so each port in the final arrays is
        ' wired once and ports dropped from them get none.
        For n = 0 To OutputPorts.Length - 1
            AddHandler OutputPorts(n).PortClick, AddressOf OutputPort_PortClick
        Next
        For n = 0 To InputPorts.Length - 1
            AddHandler InputPorts(n).PortMouseEnter, AddressOf InputPort_PortMouseEnter
            AddHandler InputPorts(n).PortMouseLeave, AddressOf InputPort_PortMouseLeave
            AddHandler InputPorts(n).PortMouseClick, AddressOf InputPort_PortMouseClick
        Next

        ' GbE boards show the first Rx and Tx GbE labels. The ETH block below retitles all four
        ' pairs but does not change their visibility.
        If ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation).BoardName.Contains("GbE") Then
            pnlRxGbE1.Visible = True
            pnlTxGbE1.Visible = True

        End If

        SfpRxInterfaces(0) = SfpRx1Interface
        SfpRxInterfaces(1) = SfpRx2Interface
        SfpRxInterfaces(2) = SfpRx3Interface
        SfpRxInterfaces(3) = SfpRx4Interface

        ' The SFP groups are always four wide, so fixed 0-to-3 loops are used here.
        For n = 0 To 3
            AddHandler SfpRxInterfaces(n).SetClick, AddressOf InputPortInterface_SetClick
        Next

        ' Only indices 0 and 1 are set here. Index 2, when present, was filled in the version
        ' branches above, so the handler loop that runs to Length includes it.
        IntRxInterfaces(0) = IntRx1Interface
        IntRxInterfaces(1) = IntRx2Interface

        For n = 0 To IntRxInterfaces.Length - 1
            AddHandler IntRxInterfaces(n).SetClick, AddressOf InputPortInterface_SetClick
        Next

        SfpTxInterfaces(0) = SfpTx1Interface
        SfpTxInterfaces(1) = SfpTx2Interface
        SfpTxInterfaces(2) = SfpTx3Interface
        SfpTxInterfaces(3) = SfpTx4Interface

        For n = 0 To 3
            AddHandler SfpTxInterfaces(n).SetClick, AddressOf OutputPortInterface_SetClick
        Next

        ' On XI boards IntTxInterfaces still holds both entries, with IntTx2Interface hidden, so
        ' both get a SetClick handler.
        IntTxInterfaces(0) = IntTx1Interface
        IntTxInterfaces(1) = IntTx2Interface

        For n = 0 To IntTxInterfaces.Length - 1
            AddHandler IntTxInterfaces(n).SetClick, AddressOf OutputPortInterface_SetClick
        Next

        MpaInVC(0) = pnlMpaIn1VC
        MpaInVC(1) = pnlMpaIn2VC
        MpaInVC(2) = pnlMpaIn3VC
        MpaInVC(3) = pnlMpaIn4VC
        MpaInVC(4) = pnlMpaIn5VC
        MpaInVC(5) = pnlMpaIn6VC

        SfpRxStates(0) = lblSfpRx1State
        SfpRxStates(1) = lblSfpRx2State
        SfpRxStates(2) = lblSfpRx3State
        SfpRxStates(3) = lblSfpRx4State

        IntRxStates(0) = lblInt1StateRx
        IntRxStates(1) = lblInt2StateRx

        SfpTxStates(0) = lblSfpTx1State
        SfpTxStates(1) = lblSfpTx2State
        SfpTxStates(2) = lblSfpTx3State
        SfpTxStates(3) = lblSfpTx4State

        IntTxStates(0) = lblInt1StateTx
        IntTxStates(1) = lblInt2StateTx

        lblMpaIn(0) = lblMpaIn1
        lblMpaIn(1) = lblMpaIn2
        lblMpaIn(2) = lblMpaIn3
        lblMpaIn(3) = lblMpaIn4
        lblMpaIn(4) = lblMpaIn5
        lblMpaIn(5) = lblMpaIn6

        AswInStates(0) = lblAswIn1State
        AswInStates(1) = lblAswIn2State
        AswInStates(2) = lblAswIn3State

        lblAswIn(0) = lblAswIn1
        lblAswIn(1) = lblAswIn2
        lblAswIn(2) = lblAswIn3

        ' maxwidth is shared by both variable columns and never reset, so the statistics column
        ' ends up at least as wide as the widest SFP1 name. The Graphics object serves
        ' MeasureString for both columns and is disposed after both are built.
        Dim maxwidth As Integer = 0
        Dim g As Graphics = CreateGraphics()

        If (ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation).BoardName.Contains("GbE") OrElse
            ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation).BoardName.ToUpper.Contains("ETH")) Then

            If ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation).BoardName.ToUpper.Contains("ETH") Then ' ETH

                pnlRxGbE1.Text = "ETH"
                pnlTxGbE1.Text = "ETH"
                pnlRxGbE2.Text = "ETH"
                pnlTxGbE2.Text = "ETH"
                pnlRxGbE3.Text = "ETH"
                pnlTxGbE3.Text = "ETH"
                pnlRxGbE4.Text = "ETH"
                pnlTxGbE4.Text = "ETH"
                MyPanel4.Text = "ETH Monitor" ' rename
            End If

            ' This lists read-only, visible variables under path SFP1 whose names lack "State",
            ' one row every 20 px below the MyPanel4 header. With a 20 px header, the third row
            ' (index 2) lands at 20 + 3 + 40 = 63.
            Dim VariableNumber As Integer = 0
            For Each CurrentMenuVariable As MyClasses.Mainframe.Board.MenuVariable In ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation).Variables
                If CurrentMenuVariable.IsReadOnly = True AndAlso CurrentMenuVariable.IsHidden = False Then
                    If CurrentMenuVariable.Path = "SFP1" AndAlso Not CurrentMenuVariable.Name.Contains("State") Then
                        Dim item As New GetItem(CurrentMenuVariable)
                        item.Location = New Point(0, MyPanel4.Height + 3 + (20 * (VariableNumber)))
                        pnlGbE.Controls.Add(item)
                        Dim stringwidth As Integer = CInt(g.MeasureString(CurrentMenuVariable.Name, item.Font).Width)
                        If stringwidth > maxwidth Then
                            maxwidth = stringwidth
                        End If
                        VariableNumber = VariableNumber + 1
                    End If
                End If
            Next

            ' Every item is widened to the longest measured name plus 98 px (92 + 6). For example,
            ' a widest name of 80 px gives 178 px items and a 182 px panel, and five rows under a
            ' 20 px header give a height of 20 + 3 + 100 + 5 = 128.
            If VariableNumber > 0 Then
                Dim StringWidth As Integer = maxwidth + 92 + 6

                For Each ctrl As Control In pnlGbE.Controls
                    If TypeOf (ctrl) Is GetItem Then
                        ctrl.Width = StringWidth
                        Dim h As Integer = ctrl.Height
                    End If
                Next
                pnlGbE.Height = MyPanel4.Height + 3 + (VariableNumber * 20) + 5
                pnlGbE.Width = StringWidth + 4

                ' Subtracting the width from pnlGPS.Right right-aligns the column with pnlGPS.
                pnlGbE.Left = Me.pnlGPS.Right - pnlGbE.Width

            End If

            ' Only GbE names make pnlGbE visible here. An ETH board without GbE in its name fills
            ' the column, but this check does not show it.
            If ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation).BoardName.Contains("GbE") Then
                pnlGbE.Visible = True
            End If

            If ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation).BoardName.ToUpper.Contains("ETH") Then

                ' Once the DSP passes the 10.50 check, statistics variables are read from a
                ' different menu path.
                Dim ManagerMenuName As String = "SFP1\Statistics"

                If RevisionResolver.IsGreaterOrEqualThan(sfp1DspVer, "10.50") Then
                    ManagerMenuName = "ETH Statistics"
                End If

                ' The row counter restarts for the new column, while maxwidth keeps the SFP1
                ' value.
                VariableNumber = 0
                For Each CurrentMenuVariable As MyClasses.Mainframe.Board.MenuVariable In ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation).Variables
                    If CurrentMenuVariable.IsReadOnly AndAlso Not CurrentMenuVariable.IsHidden AndAlso CurrentMenuVariable.Path = ManagerMenuName Then
                        Dim item As New GetItem(CurrentMenuVariable)
                        item.Location = New Point(0, MyPanel3.Height + 3 + (20 * (VariableNumber)))
                        pnlEthStatistics.Controls.Add(item)
                        Dim stringwidth As Integer = CInt(g.MeasureString(CurrentMenuVariable.Name, item.Font).Width)
                        If stringwidth > maxwidth Then
                            maxwidth = stringwidth
                        End If
                        VariableNumber = VariableNumber + 1
                    End If
                Next

                If VariableNumber > 0 Then
                    Dim StringWidth As Integer = maxwidth + 92 + 6

                    For Each ctrl As Control In pnlEthStatistics.Controls
                        If TypeOf (ctrl) Is GetItem Then
                            ctrl.Width = StringWidth
                            Dim h As Integer = ctrl.Height
                        End If
                    Next
                    pnlEthStatistics.Height = MyPanel3.Height + 3 + (VariableNumber * 20) + 5
                    pnlEthStatistics.Width = StringWidth + 4

                    pnlEthStatistics.Left = Me.pnlGPS.Right - pnlEthStatistics.Width

                    ' The statistics panel stacks 6 px below pnlGbE when that panel is shown;
                    ' otherwise it takes pnlGbE's top position.
                    If pnlGbE.Visible Then
                        pnlEthStatistics.Top = pnlGbE.Bottom + 6
                    Else
                        pnlEthStatistics.Top = pnlGbE.Top
                    End If

                End If
                ' This panel is shown for every ETH board, even with no matching variables, in
                ' which case it keeps its earlier size and position. pnlGbE is then matched to its
                ' width and left edge, and Panel1 grows to keep a 6 px margin below it.
                pnlEthStatistics.Visible = True
                pnlGbE.Width = pnlEthStatistics.Width
                pnlGbE.Left = pnlEthStatistics.Left
                If pnlEthStatistics.Bottom > Panel1.Height Then
                    Panel1.Height = pnlEthStatistics.Bottom + 6
                End If
            Else
                pnlEthStatistics.Visible = False
            End If
        Else
            ' Boards whose name holds neither GbE nor ETH do not show the statistics panel.
            pnlEthStatistics.Visible = False
        End If

        g.Dispose()

        ' At or below 10.3, and on any XI or ETH board, the IntTx2 input port and its shapes and
        ' label are hidden. The port stays in OutputPorts with its click handler.
        If RevisionResolver.IsLowerOrEqualThan(sfp1DspVer, "10.3") Or sfp1Board.BoardName.Contains("XI") Or sfp1Board.BoardName.ToUpper.Contains("ETH") Then
            IntTx2InPort.Visible = False
            _ShapeControl96.Visible = False
            _ShapeControl94.Visible = False
            _ShapeControl95.Visible = False
            _ShapeControl93.Visible = False
            MyPanel16.Visible = False
            Label4.Visible = False
        End If

        ' Without PCL, the router panel is shortened to end 6 px below pnlDMA, and shapes 9 to 16
        ' are hidden with the PCL controls.
        If Not ethGEN2 Then
            pnlPCL.Visible = False
            sbtPCL.Visible = False
            pnlRouter.Height = pnlDMA.Bottom - pnlRouter.Top + 6

            PclInPort.Visible = False
            PclOutPort.Visible = False
            MyShapeControl9.Visible = False
            MyShapeControl10.Visible = False
            MyShapeControl11.Visible = False
            MyShapeControl12.Visible = False
            MyShapeControl13.Visible = False
            MyShapeControl14.Visible = False
            MyShapeControl15.Visible = False
            MyShapeControl16.Visible = False
            Label12.Visible = False
        End If
        ' This runs after the PCL check, so when neither feature applies the router ends 6 px
        ' below pnlMPA instead. Shapes 1 to 8 are looked up by name and hidden with the DMA
        ' controls.
        If Not supportsDMA Then

            pnlRouter.Height = pnlMPA.Bottom - pnlRouter.Top + 6

            pnlDMA.Visible = False
            sbtDma.Visible = False
            lblDMA.Visible = False

            DmaInPort.Visible = False
            DmaOutPort.Visible = False
            For i = 1 To 8
                GetControlByName("MyShapeControl" & i).Visible = False
            Next
        End If
        ' The latency labels need both a DLY name and the 10.26 check.
        If ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation).BoardName.Contains("DLY") AndAlso RevisionResolver.IsGreaterOrEqualThan(sfp1DspVer, "10.26") Then
            lblLatency.Visible = True
            lblLatencyIn1.Visible = True
            lblLatencyIn2.Visible = True
            lblLatencyIn3.Visible = True
        End If
        ' This is called last, once every control's visibility and size is final.
        DoubleBufferControls(Me)

    End Sub

End Class
