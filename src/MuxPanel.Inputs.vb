' Builds and drives the input side of the multiplexer panel. The constructor reads the board name
' to choose how many inputs exist and how the input area is laid out, then sizes the per-input
' remap arrays and MD5 slots to that count before loading settings, so InputCount must be fixed
' first. Selecting a tab shows exactly one input stream view and brings the collapse button in
' line with that view. The toolbar handlers wait for ShowingInput to clear before changing a tree.
' The checkboxes push column visibility to every input view.
Imports System.Math

Imports MyClasses
Imports MyClasses.DTVStream
Imports MyClasses.DTVStream.Collections
Imports MyControls.StreamView
Imports MyControls.TreeListView
Imports System.Security.Cryptography
Imports System.Threading
Imports EGIS.ShapeFileLib

Partial Public Class MuxPanel
    Inherits System.Windows.Forms.UserControl

#Region "  Fields & Enumerations "

    ''' <summary>
    ''' Both output table panels are created here, then positioned over the right-hand split, added
    ''' and hidden by the constructor until the matching standard is shown.
    ''' </summary>
    Private WithEvents pnlDvbOutTables As New DvbOutputTables
    Private WithEvents pnlAtscOutTables As New AtscOutputTables

    Private _ReadOnly As Boolean = False

    Public TableOut As New PacketCollection
    ''' <summary>
    ''' -1 means no tab recorded; the tab-change handler stores the selected index here.
    ''' </summary>
    Private SkipToIndex As Integer = -1

    Public RateMargin As Decimal = 0.03D

    ''' <summary>
    ''' SaveCurrentEncoderSettings fills these lists in encoder order, so index n of the mode, PCR,
    ''' video and audio lists belongs to the same encoder.
    ''' </summary>
    Public FirstConnectionEncModes As New List(Of String)
    Public FirstConnectionPcrPIDs As New List(Of UShort)
    Public FirstConnectionVideoPIDs As New List(Of UShort)
    Public FirstConnectionAudioPIDs As New List(Of List(Of UShort))
    ''' <summary>
    ''' Gets an entry only for encoders that have a TTx PID variable, so its count can be lower than
    ''' the other lists.
    ''' </summary>
    Public FirstConnectionTTxPIDs As New List(Of UShort)

    Private MD5 As New System.Security.Cryptography.MD5CryptoServiceProvider

    Public NoEnableRemapPIDs As New List(Of UShort)

#End Region

#Region "  Methods & Functions "

    ''' <summary>
    ''' The order matters: controls exist after InitializeComponent, the board type sets InputCount,
    ''' and the remap arrays and settings depend on that count.
    ''' </summary>
    Public Sub New(ByVal parent As SlotPanel)
        InitializeComponent()

        _ParentSlotPanel = parent

        SetStandard(DTVStandard.DVB_ATSC)

        ' Each input tab button gets its own InputTag, because the tab-change handler casts the
        ' selected tab's Tag to InputTag and reads GoodInput.
        tsbASI1.Tag = New InputTag
        tsbASI2.Tag = New InputTag
        tsbASI3.Tag = New InputTag
        tsbASI4.Tag = New InputTag
        tsbInt1.Tag = New InputTag
        tsbInt2.Tag = New InputTag

        ' The overlay sits 27 pixels right of the splitter and 48 down; BringToFront keeps it
        ' above the splitter content once it is shown.
        pnlDvbOutTables.Location = New Point(SplitContainer1.SplitterDistance + 27, 48)
        Me.Controls.Add(pnlDvbOutTables)
        pnlDvbOutTables.BringToFront()
        pnlDvbOutTables.Hide()

        pnlAtscOutTables.Location = New Point(SplitContainer1.SplitterDistance + 27, 48)
        Me.Controls.Add(pnlAtscOutTables)
        pnlAtscOutTables.BringToFront()
        pnlAtscOutTables.Hide()

        Dim BoardName As String = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_ParentSlotPanel.BoardLocation).BoardName

        ' AMX boards expose four ASI and two internal inputs; each stream Tag carries the display
        ' name of its input.
        If BoardName.Contains("AMX") = True Then 'AMX 4
            InputCount = 6
            _ParentBoardType = BoardType.AMX4
            ASI1InputSW.InputStream.Tag = "ASI 1"
            ASI2InputSW.InputStream.Tag = "ASI 2"
            ASI3InputSW.InputStream.Tag = "ASI 3"
            ASI4InputSW.InputStream.Tag = "ASI 4"
            Int1InputSW.InputStream.Tag = "Int 1"
            Int2InputSW.InputStream.Tag = "Int 2"


            tsbEditLanguage.Visible = False

        ElseIf BoardName.Contains("ENS") = True Then
            InputCount = 1
            _ParentBoardType = BoardType.ENSx
            ASI1InputSW.InputStream.Tag = "Mux Main In"
            TabStrip1.Visible = False
            ASI1InputSW.Left = 1
            ASI1InputSW.Width = SplitContainer1.Panel1.Width - 2
            ' Centres the state label; with a panel 400 wide and a label 100 wide, Left becomes
            ' (400 - 100) / 2 = 150.
            lblMuxManagerState.Left = (SplitContainer1.Panel1.Width - lblMuxManagerState.Width) / 2

            MyPanel21.Text = "Mux Main In"
            TabStrip1.Items(0).Name = "tsbMuxMainIn"
        ElseIf BoardName.Contains("ENR") = True Then
            InputCount = 1
            _ParentBoardType = BoardType.ENRx
            ASI1InputSW.InputStream.Tag = "Mux Main In"
            TabStrip1.Visible = False
            ASI1InputSW.Left = 1
            ASI1InputSW.Width = SplitContainer1.Panel1.Width - 2
            lblMuxManagerState.Left = (SplitContainer1.Panel1.Width - lblMuxManagerState.Width) / 2

            MyPanel21.Text = "Mux Main In"
            TabStrip1.Items(0).Text = "Mux Main In"
            TabStrip1.Items(0).Name = "tsbMuxMainIn"
        End If

        ' Sized by InputCount; if the board name matched none of the three branches, InputCount
        ' keeps whatever value it already had.
        Remap = Array.CreateInstance(GetType(Remap), InputCount)
        PNRemap = Array.CreateInstance(GetType(PNRemap), InputCount)
        LCNRemap = Array.CreateInstance(GetType(LCNRemap), InputCount)
        For i As Integer = 0 To InputCount - 1
            ' Each Remap is given its input index i, unlike the PN and LCN remaps.
            Remap(i) = New Remap(i)
            PNRemap(i) = New PNRemap
            LCNRemap(i) = New LCNRemap()
        Next

        ' One MD5 string per input, all starting as Nothing.
        PIDMeterMD5SUM = Array.CreateInstance(GetType(String), InputCount)

        Colors = ColorGenerator.Generate(40, True)

        SplitContainer2.Panel2MinSize = 182

        ' Runs after the per-input arrays exist, so settings for each input have somewhere to
        ' land.
        GetSettings()


        ' Only the DVB table panel loads its files here.
        Me.pnlDvbOutTables.LoadFiles()
    End Sub

    ''' <summary>
    ''' Setting this toggles drag-and-drop on every input view and on the output view, output
    ''' editing, both table panels and the rate margin button together.
    ''' </summary>
    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)

            _ReadOnly = value

            For i As Integer = 0 To InputCount - 1
                GetInputSW(i).AllowDrop = Not _ReadOnly
            Next

            OutputSW.AllowDrop = Not _ReadOnly
            OutputSW.Editable = Not _ReadOnly

            pnlDvbOutTables.ReadOnly = value
            pnlAtscOutTables.ReadOnly = value

            tsbSetRateMargin.Enabled = Not _ReadOnly
        End Set
    End Property

    Public ReadOnly Property ParentBoardType() As BoardType
        Get
            Return _ParentBoardType
        End Get
    End Property

    Public ReadOnly Property FirstLoopCompleted() As Boolean
        Get
            Return _FirstLoopCompleted
        End Get
    End Property

    ''' <summary>
    ''' Reaches the mainframe through the same chain the constructor uses to look up the board name.
    ''' </summary>
    Private ReadOnly Property MFR() As Mainframe
        Get
            Return Me._ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame
        End Get
    End Property

    ''' <summary>
    ''' The lists are cleared first, so repeated calls replace the snapshot rather than appending to
    ''' it.
    ''' </summary>
    Public Sub SaveCurrentEncoderSettings()

        FirstConnectionEncModes.Clear()
        FirstConnectionPcrPIDs.Clear()
        FirstConnectionVideoPIDs.Clear()
        FirstConnectionAudioPIDs.Clear()
        FirstConnectionTTxPIDs.Clear()

        For Each Enc As EncoderSetting In GetEncodersSetting()
            ' Values are trimmed text; adding them to UShort lists converts implicitly, and text
            ' that does not parse as a number raises an exception.
            FirstConnectionEncModes.Add(Enc.EncModeVariable.CurrentValue.Trim)
            FirstConnectionPcrPIDs.Add(Enc.PcrPidVariable.CurrentValue.Trim)
            FirstConnectionVideoPIDs.Add(Enc.VideoPidVariable.CurrentValue.Trim)
            ' A new inner list is added per encoder, and its audio PIDs go into the last list,
            ' keeping the outer index aligned with the encoder.
            FirstConnectionAudioPIDs.Add(New List(Of UShort))
            For Each AudioPIDVar As Mainframe.TextFile.TextFileVariable In Enc.AudioPidVariables
                FirstConnectionAudioPIDs(FirstConnectionAudioPIDs.Count - 1).Add(AudioPIDVar.CurrentValue.Trim)
            Next

            If Enc.TTxPidVariable IsNot Nothing Then FirstConnectionTTxPIDs.Add(Enc.TTxPidVariable.CurrentValue.Trim)
        Next

    End Sub

    Public Sub SwitchToNormalView()
        Me.SplitContainer1.Visible = True

    End Sub

    ''' <summary>
    ''' Index -1 means no tab is selected and is ignored; otherwise exactly one view matching the
    ''' tab index is made visible.
    ''' </summary>
    Private Sub TabStrip1_SelectedTabChanged(ByVal sender As Object, ByVal e As MyControls.SelectedTabChangedEventArgs) Handles TabStrip1.SelectedTabChanged
        If TabStrip1.SelectedIndex <> -1 Then
            Select Case TabStrip1.SelectedIndex
                Case 0 'ASI 1
                    ASI1InputSW.Visible = True
                    ASI2InputSW.Visible = False
                    ASI3InputSW.Visible = False
                    ASI4InputSW.Visible = False
                    Int1InputSW.Visible = False
                    Int2InputSW.Visible = False
                Case 1 'ASI 2
                    ASI1InputSW.Visible = False
                    ASI2InputSW.Visible = True
                    ASI3InputSW.Visible = False
                    ASI4InputSW.Visible = False
                    Int1InputSW.Visible = False
                    Int2InputSW.Visible = False
                Case 2 'ASI 3
                    ASI1InputSW.Visible = False
                    ASI2InputSW.Visible = False
                    ASI3InputSW.Visible = True
                    ASI4InputSW.Visible = False
                    Int1InputSW.Visible = False
                    Int2InputSW.Visible = False
                Case 3 'ASI 4
                    ASI1InputSW.Visible = False
                    ASI2InputSW.Visible = False
                    ASI3InputSW.Visible = False
                    ASI4InputSW.Visible = True
                    Int1InputSW.Visible = False
                    Int2InputSW.Visible = False
                Case 4 'Int 1
                    ASI1InputSW.Visible = False
                    ASI2InputSW.Visible = False
                    ASI3InputSW.Visible = False
                    ASI4InputSW.Visible = False
                    Int1InputSW.Visible = True
                    Int2InputSW.Visible = False
                Case 5 'Int 2
                    ASI1InputSW.Visible = False
                    ASI2InputSW.Visible = False
                    ASI3InputSW.Visible = False
                    ASI4InputSW.Visible = False
                    Int1InputSW.Visible = False
                    Int2InputSW.Visible = True
            End Select

            'this fixes the inputs collapse show
            If GetInputSW(TabStrip1.SelectedIndex).AllPMTsExpanded AndAlso tsbInputCollapsePMTs.Tag = False Then
                tsbInputCollapsePMTs.Image = My.Resources.collapseall
                tsbInputCollapsePMTs.ToolTipText = "Collapse All PMTs"

                tsbInputCollapsePMTs.Tag = True
            ElseIf GetInputSW(TabStrip1.SelectedIndex).AllPMTsExpanded = False AndAlso tsbInputCollapsePMTs.Tag = True Then
                tsbInputCollapsePMTs.Image = My.Resources.expandall
                tsbInputCollapsePMTs.ToolTipText = "Expand All PMTs"

                tsbInputCollapsePMTs.Tag = False
            End If

            ' The state label shows only for a good input whose view has no nodes yet; And
            ' evaluates both sides.
            If TabStrip1.SelectedTab.Tag IsNot Nothing Then
                lblMuxManagerState.Visible = (CType(TabStrip1.SelectedTab.Tag, MuxPanel.InputTag).GoodInput And GetInputSW(TabStrip1.SelectedIndex).Nodes.Count = 0)
            End If
            ' Remembers the tab the user moved to.
            SkipToIndex = TabStrip1.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' The Tag decides the direction: True collapses every PMT node under the "PAT" node, False
    ''' expands through ExpandPAT, and then the icon, tooltip and Tag flip.
    ''' </summary>
    Private Sub tsbInputCollapsePMTs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbInputCollapsePMTs.Click
        Dim SV As InputStreamView = Me.GetInputSW(TabStrip1.SelectedIndex)

        ' An empty view has no "PAT" node to look up, so the handler stops here.
        If SV.Nodes.Count = 0 Then Exit Sub

        If CBool(tsbInputCollapsePMTs.Tag) = True Then
            For Each Node As TreeListNode In SV.Nodes("PAT").Nodes
                ' Pumps messages until ShowingInput clears so the tree is not changed while it is
                ' being filled; this check repeats before each node.
                While ShowingInput
                    Application.DoEvents()
                End While
                Node.Collapse()
            Next

            tsbInputCollapsePMTs.Image = My.Resources.expandall

            tsbInputCollapsePMTs.ToolTipText = "Expand All PMTs"

            tsbInputCollapsePMTs.Tag = False
        Else
            While ShowingInput
                Application.DoEvents()
            End While
            SV.ExpandPAT()
            tsbInputCollapsePMTs.Image = My.Resources.collapseall

            tsbInputCollapsePMTs.ToolTipText = "Collapse All PMTs"

            tsbInputCollapsePMTs.Tag = True
        End If

    End Sub

    ''' <summary>
    ''' Waits for ShowingInput to clear, then applies ascending order to the current tab's view
    ''' only.
    ''' </summary>
    Private Sub tsbInputPidAscending_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbInputPidAscending.Click
        Dim SV As InputStreamView = Me.GetInputSW(TabStrip1.SelectedIndex)
        While ShowingInput
            Application.DoEvents()
        End While
        SV.Sorting = InputStreamView.SortOrdering.Ascending
        SV.Sort()
    End Sub

    ''' <summary>
    ''' Applies to every input view rather than only the visible one, so switching tabs keeps the
    ''' rate column consistent.
    ''' </summary>
    Private Sub chkShowRates_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkShowRates.CheckedChanged
        If chkShowRates.Checked Then
            For i As Integer = 0 To Me.InputCount - 1
                Me.GetInputSW(i).ShowRates = True
            Next
            chkShowRates.ToolTipText = "Hide Rate column"
        Else
            For i As Integer = 0 To Me.InputCount - 1
                Me.GetInputSW(i).ShowRates = False
            Next
            chkShowRates.ToolTipText = "Show Rate column"
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the rate checkbox: every input view follows the checkbox, and the tooltip
    ''' describes the next action.
    ''' </summary>
    Private Sub chkInputShowDetails_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkInputShowDetails.CheckedChanged
        If chkInputShowDetails.Checked Then
            For i As Integer = 0 To Me.InputCount - 1
                Me.GetInputSW(i).ShowDetails = True
            Next
            chkInputShowDetails.ToolTipText = "Hide Details column"
        Else
            For i As Integer = 0 To Me.InputCount - 1
                Me.GetInputSW(i).ShowDetails = False
            Next
            chkInputShowDetails.ToolTipText = "Show Details column"
        End If
    End Sub

#End Region

End Class
