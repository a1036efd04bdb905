' Shows one chassis slot of a mainframe in a WinForms user control and lets the user edit it.
' Connect first discards any earlier panels and then builds tab pages. Which pages it builds
' depends on substrings of the board name and, for some boards, on the DSP firmware revision. It
' then adds a ControlSettingPanel, either in the first tab or directly on the control. ShowPanels
' must run after Connect to lay the panels out and select a tab. Edits raised by the
' ControlSettingPanel reach SetVariable, which pauses and restarts the parent frmManager's menu
' acquisition around each write. The flags _FunctionOrGraphicPanelPresent, GraphPanelOk and
' DoingIpAddressFormatSet carry state between these steps.
Imports MyClasses
Imports MyClasses.Mainframe
Imports MyClasses.Mainframe.TextFile
Imports MyControls

Public Class SlotPanel

#Region " DECLARATIONS ... "

    ''' <summary>
    ''' Declared WithEvents so its events can be handled with Handles clauses. Many steps reach the
    ''' mainframe, the menu timer and the acquisition start and stop calls through this manager.
    ''' </summary>
    Private WithEvents _ParentManager As frmManager

    ''' <summary>
    ''' Fixed at construction. Connect, the clear-slot code and SetVariable compare it with
    ''' card_Main, HpPSU and LpPSU to choose which panels, labels and file names apply.
    ''' </summary>
    Private _BoardLocation As Board.BoardLocation

    ''' <summary>
    ''' Declared WithEvents so BeforeEdit, EndEdit, ValueChanged and NetworkChanged reach the
    ''' handlers at the end of the class. Connect disposes it and creates it again on every run.
    ''' </summary>
    Private WithEvents _RemoteMenuPanel As ControlSettingPanel
    Private _SiTablePanel As SiTablePanel
    Private _DvbPacketFilterPanel As DvbPacketFilterPanel
    Private _PrecorrectorPanel As PrecorrectorPanel
    Private _SfnPanel As SfnPanel

    ''' <summary>
    ''' Non-Nothing only for board names containing EK-AMX or EK-ENS, and only outside debug mode.
    ''' Several properties and the encoder PID timer logic test it.
    ''' </summary>
    Private _MuxPanel As MuxPanel

    ''' <summary>
    ''' Holds whichever board-specific panel Connect created last. It is Nothing after a failed
    ''' SetSystem, and DebugMode, ShowPanels and RefreshItems all test it.
    ''' </summary>
    Private _GraphicPanel As GraphicPanel

    ''' <summary>
    ''' Set at the end of Connect. Until then, tab selection changes are ignored, so the
    ''' Items.Insert and selection that happen while building tabs trigger no downloads.
    ''' </summary>
    Private connected As Boolean = False

    Private _ReadOnly As Boolean = False
    Private _WithoutControlSettings As Boolean = False
    Private _AdvancedMode As Boolean = False
    Private _Selected As Boolean
    ''' <summary>
    ''' True when a graphic panel passed SetSystem and was added. SelectTabStripItem then opens
    ''' index 1 instead of the Control / Setting page at index 0.
    ''' </summary>
    Private GraphPanelOk As Boolean = False

    Private _DebugMode As Boolean = False

    ''' <summary>
    ''' While True, the EndEdit handler does not restart menu acquisition. This keeps polling
    ''' stopped while a main-board IP change, and any reboot it causes, is in progress.
    ''' </summary>
    Private DoingIpAddressFormatSet As Boolean

    ''' <summary>
    ''' Used to check Ip format validity (see regex ^(\d|[01]?\d\d|2[0-4]\d|25[0-5])\.(\d|[01]?\d\d|2[0-4]\d|25[0-5])\.(\d|[01]?\d\d|2[0-4]\d|25[0-5])\.(\d|[01]?\d\d|2[0-4]\d|25[0-5])$ )
    ''' </summary>
    Dim mc As System.Text.RegularExpressions.Match

    ''' <summary>
    ''' Pattern for above decl.
    ''' </summary>
    Dim pattern As String =
        "^(\d|[01]?\d\d|2[0-4]\d|25[0-5])\." & "(\d|[01]?\d\d|2[0-4]\d|25[0-5])\." & "(\d|[01]?\d\d|2[0-4]\d|25[0-5])\." & "(\d|[01]?\d\d|2[0-4]\d|25[0-5])$"

    ''' <summary>
    ''' True once any page besides Control / Setting was added. It decides whether the
    ''' ControlSettingPanel goes into tab 0 or directly onto this control, and how SetAsEmptySlot
    ''' and UnsetAsEmptySlot toggle visibility.
    ''' </summary>
    Private _FunctionOrGraphicPanelPresent As Boolean

#End Region

    ''' <summary>
    ''' The chosen value is passed to the SiTablePanel and DvbPacketFilterPanel constructors in
    ''' Connect. Only CDC, ENx, AMX and PST are assigned in this class.
    ''' </summary>
    Public Enum BoardType
        CDC
        ENx
        AMX
        PST
        DVB_ASI
        MuxManagerV3
        SEE
        IDS
        REG
        UDP
        ETM
    End Enum

    ''' <summary>
    ''' Only stores the owner and location; no panels exist until Connect runs. The edit pencil is
    ''' wired with AddHandler because its Click handler has no Handles clause.
    ''' </summary>
    Public Sub New(ByVal parent As frmManager, ByVal boardLocation As Board.BoardLocation)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _ParentManager = parent
        _BoardLocation = boardLocation

        AddHandler pctEditSlotLabel.Click, AddressOf pctEditSlotLabel_Click

    End Sub

    ''' <summary>
    ''' The value is copied into each panel when Connect creates it. Changing it afterwards has no
    ''' effect until the next Connect.
    ''' </summary>
    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
        End Set
    End Property

    Public ReadOnly Property BoardLocation() As Board.BoardLocation
        Get
            Return _BoardLocation
        End Get
    End Property

    Public ReadOnly Property ParentManager() As frmManager
        Get
            Return _ParentManager
        End Get
    End Property

    Public Event SlotLabelChanged(ByVal sender As SlotPanel)

    ''' <summary>
    ''' Backed directly by the label text, so Connect replaces any earlier value with the board name
    ''' of the slot.
    ''' </summary>
    Public Property SlotLabel() As String
        Get
            Return lblSlotLabel.Text
        End Get
        Set(ByVal Value As String)
            lblSlotLabel.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets a value indicating that the slot panel is selected by the user.
    ''' </summary>
    ''' <returns>True if user selected the slot panel.</returns>
    Public Property Selected() As Boolean
        Get
            Return _Selected
        End Get
        Set(ByVal Value As Boolean)
            _Selected = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets a boolean value indicating that the slot does not get control setting panel.
    ''' </summary>
    Public ReadOnly Property WithoutControlSettings() As Boolean
        Get
            Return _WithoutControlSettings
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets a boolean value indicating that the app. is in the "Advanced" mode.
    ''' </summary>
    Public Property AdvancedMode() As Boolean
        Get
            Return _AdvancedMode
        End Get
        Set(ByVal value As Boolean)
            _AdvancedMode = value
        End Set
    End Property

    ''' <summary>
    ''' Gets a value indicating the Control / Setting panel of the slot.
    ''' </summary>
    Public ReadOnly Property RemoteMenuPanel() As ControlSettingPanel
        Get
            Return _RemoteMenuPanel
        End Get
    End Property

    ''' <summary>
    ''' Gets a value indicating the SI table panel of the slot.
    ''' </summary>
    Public ReadOnly Property SiTablePanel() As SiTablePanel
        Get
            Return _SiTablePanel
        End Get
    End Property

    ''' <summary>
    ''' Gets a value indicating the precorrectors panel of the slot.
    ''' </summary>
    Public ReadOnly Property PrecorrectorPanel() As PrecorrectorPanel
        Get
            Return _PrecorrectorPanel
        End Get
    End Property

    ''' <summary>
    ''' Gets a value indicating if the Control / Setting panel is selected.
    ''' </summary>
    Public ReadOnly Property IsRemoteMenuPanelSelected() As Boolean
        Get
            If _GraphicPanel IsNot Nothing Then
                Return True
            ElseIf _PrecorrectorPanel IsNot Nothing Then
                Return True
            ElseIf _MuxPanel IsNot Nothing Then
                Return True
            End If

            ' Index 0 is the Control / Setting page whenever Connect inserted it. With only the
            ' remote menu, the tab control is hidden and its index stays 0 or -1.
            Return MyTabControl1.SelectedIndex <= 0
        End Get
    End Property

    ''' <summary>
    ''' Gets if the graphic panel, if present, of the board is selected.
    ''' </summary>
    Public ReadOnly Property IsGraphicPanelSelected() As Boolean
        Get
            ' Any page after index 0 counts, so a Tables or Multiplexing page selected next to a
            ' graphic panel also gives True.
            Return _GraphicPanel IsNot Nothing AndAlso MyTabControl1.SelectedIndex > 0
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets a value indicating the app. is in the "Debug" mode.
    ''' </summary>
    Public Property DebugMode() As Boolean
        Get
            Return _DebugMode
        End Get
        Set(ByVal value As Boolean)
            _DebugMode = value
            ' AndAlso binds tighter than OrElse. The test is therefore true when a remote menu
            ' panel exists, or when the graphic panel is a GTW2Panel. A GTW/2 shown outside
            ' advanced mode has no remote menu panel but still needs rebuilding.
            If _RemoteMenuPanel IsNot Nothing OrElse _GraphicPanel IsNot Nothing AndAlso TypeOf _GraphicPanel Is GTW2Panel Then
                ' Rebuilding is required because every panel-creation branch in Connect is skipped
                ' while _DebugMode is True. Toggling the mode therefore swaps between the remote
                ' menu alone and the full set of pages.
                Connect(False)
                ShowPanels()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets the graphic panel, if any, of this slot.
    ''' </summary>
    Public ReadOnly Property GraphicPanel() As GraphicPanel
        Get
            Return _GraphicPanel
        End Get
    End Property

    ''' <summary>
    ''' Gets the mux panel of the board.
    ''' </summary>
    Public ReadOnly Property MuxPanel() As MuxPanel
        Get
            Return _MuxPanel
        End Get
    End Property

    ''' <summary>
    ''' Gets a value indicating that another panel than Remote Menu panel is present.
    ''' </summary>
    Public ReadOnly Property FunctionOrGraphicPanelPresent() As Boolean
        Get
            Return _FunctionOrGraphicPanelPresent
        End Get
    End Property

    ''' <summary>
    ''' Safe to call again: the first block disposes or drops every panel and resets all flags.
    ''' ShowUI only controls the centered "Loading" dialog, which is shown before the slow
    ''' board-specific setup and closed at endsub.
    ''' </summary>
    Public Sub Connect(ByVal ShowUI As Boolean)

        'Clear items.
        If _RemoteMenuPanel IsNot Nothing Then
            ' The panel may sit either in tab page 0 or directly on this control, so it is removed
            ' through its own Parent rather than a fixed container.
            _RemoteMenuPanel.Parent.Controls.Remove(_RemoteMenuPanel)
            _RemoteMenuPanel.Dispose()
            _RemoteMenuPanel = Nothing
        End If
        ' Clearing the items drops the tab pages. The panel fields below are then set to Nothing
        ' so later Nothing checks reflect the new board.
        If MyTabControl1.Items.Count <> 0 Then
            ' Destroy the panels
            MyTabControl1.Items.Clear()
        End If
        If _GraphicPanel IsNot Nothing Then
            _GraphicPanel.Dispose()
            _GraphicPanel = Nothing
        End If
        _MuxPanel = Nothing
        _SiTablePanel = Nothing
        _DvbPacketFilterPanel = Nothing
        _PrecorrectorPanel = Nothing
        _SfnPanel = Nothing
        GraphPanelOk = False
        _FunctionOrGraphicPanelPresent = False
        _WithoutControlSettings = False
        MyTabControl1.Visible = True

        ' Vérification de la carte
        If _ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_BoardLocation).IsEmpty Then
            SetAsEmptySlot()
            Return
        End If

        Dim waitForm As dlgStatus

        If ShowUI Then
            ' Display waiting Form
            waitForm = New dlgStatus
            ' This centers the dialog on the manager. For example, with Left 100, Width 800 and a
            ' dialog Width of 300, Left becomes 100 + (800 - 300) / 2 = 350. The Double result is
            ' converted to Integer on assignment.
            waitForm.Left = _ParentManager.Left + (_ParentManager.Width - waitForm.Width) / 2
            ' Center right-left
            waitForm.Top = _ParentManager.Top + (_ParentManager.Height - waitForm.Height) / 2
            ' Center top-bottom
            waitForm.Message_FirstLine = "Loading"
            waitForm.pct.Image = My.Resources.wait
            waitForm.pct.Visible = True
            waitForm.pBar.Visible = False
            waitForm.pBar.Value = 0
            waitForm.Show(Me)
            ' Pumps messages so the newly shown dialog paints before the long setup below blocks
            ' the UI thread.
            Application.DoEvents()
        End If

        ' Connexion à la carte if not PSU.
        If _BoardLocation <> Board.BoardLocation.card_Main And _BoardLocation <> Board.BoardLocation.HpPSU And _BoardLocation <> Board.BoardLocation.LpPSU Then

            ' The enum's numeric value is the slot number that indexes Slots.Board.
            Dim slotNum As Integer = CInt(_BoardLocation)
            Dim boardName As String = _ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(slotNum)).BoardName

            ' Here the slot is not marked empty but reports no name. The jump to endsub builds no
            ' remote menu, but connected is still set and the dialog is closed.
            If String.IsNullOrEmpty(boardName) Then
                ' The board is not set as empty but has no board...
                CMessageBox.Show("Slot " & CStr(slotNum) & " not full.")
                GoTo endsub
            End If

            Try

                ' The slot caption is replaced by the board name every time Connect runs.
                Me.SlotLabel = boardName

                ' AMX and ENS
                Dim multiplexing As Boolean = boardName.Contains("EK-AMX") OrElse boardName.Contains("EK-ENS")
                ' Every page-building block below repeats the _DebugMode check, so debug mode
                ' leaves only the remote menu panel.
                If Not _DebugMode Then
                    If multiplexing Then
                        Dim mTabPage As New MyControls.MyTabControl.MyTabPage
                        mTabPage.Title = "Multiplexing"
                        Me.MyTabControl1.Items.Add(mTabPage)
                        _MuxPanel = New MuxPanel(Me)
                        _MuxPanel.ReadOnly = _ReadOnly
                        _MuxPanel.Dock = DockStyle.Fill
                        mTabPage.Controls.Add(_MuxPanel)
                        _FunctionOrGraphicPanelPresent = True
                    End If
                End If

                ' SI tables
                Dim sitables As Boolean = boardName.Contains("EK-CDC") OrElse boardName.Contains("EK-PST")
                If Not _DebugMode Then
                    If sitables Then
                        ' Create new page
                        Dim siPage As New MyControls.MyTabControl.MyTabPage
                        siPage.Title = "Tables"
                        Me.MyTabControl1.Items.Add(siPage)

                        ' Get board type
                        Dim bType As BoardType
                        If boardName.Contains("EK-CDC") Then
                            bType = BoardType.CDC
                        ElseIf boardName.Contains("EK-EN") Then
                            bType = BoardType.ENx
                        ElseIf boardName.Contains("EK-AMX") Then
                            bType = BoardType.AMX
                        ElseIf boardName.Contains("EK-PST") Then
                            bType = BoardType.PST
                        End If
                        _SiTablePanel = New SiTablePanel(Me, bType)
                        _SiTablePanel.ReadOnly = _ReadOnly
                        _SiTablePanel.Dock = DockStyle.Fill
                        siPage.Controls.Add(_SiTablePanel)

                        ' A Filtering page is added only for EK-CDC or EK-EN names. It shares the
                        ' board type computed just above.
                        If boardName.Contains("EK-CDC") OrElse boardName.Contains("EK-EN") Then
                            Dim filterPage As New MyControls.MyTabControl.MyTabPage
                            filterPage.Title = "Filtering"
                            Me.MyTabControl1.Items.Add(filterPage)
                            _DvbPacketFilterPanel = New DvbPacketFilterPanel(Me, bType)
                            _DvbPacketFilterPanel.Dock = DockStyle.Fill
                            filterPage.Controls.Add(_DvbPacketFilterPanel)
                        End If
                        _FunctionOrGraphicPanelPresent = True
                    End If
                End If
                ' Precorrectors are tested later.

                ' Mip.
                If Not _DebugMode AndAlso boardName.Contains("EK-SFN") Then
                    Dim mipPage As New MyControls.MyTabControl.MyTabPage
                    mipPage.Title = "MIP"
                    Me.MyTabControl1.Items.Add(mipPage)
                    _SfnPanel = New SfnPanel(Me)
                    _SfnPanel.ReadOnly = _ReadOnly
                    mipPage.Controls.Add(_SfnPanel)
                    _FunctionOrGraphicPanelPresent = True
                End If

                ' SFP
                If boardName.Contains("EK-SFP/4") AndAlso New FirmwareRevision(_ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(slotNum)).Variables.Item("DSP").CurrentValue.Trim).IsGreaterOrEqualsTo("10.10") AndAlso Not _DebugMode Then
                    _GraphicPanel = New SfpPanel(Me)
                    _GraphicPanel.ReadOnly = _ReadOnly
                    Try
                        ' SetSystem runs before the page is added, so a panel that fails to
                        ' initialise never appears as a tab. It is disposed, and the user sees the
                        ' error.
                        _GraphicPanel.SetSystem()
                        Dim newPage As New MyControls.MyTabControl.MyTabPage
                        newPage.Title = "Graphic Panel"
                        MyTabControl1.Items.Add(newPage)
                        newPage.Controls.Add(_GraphicPanel)
                        GraphPanelOk = True
                        _FunctionOrGraphicPanelPresent = True
                    Catch ex As Exception
                        _GraphicPanel.Dispose()
                        _GraphicPanel = Nothing
                        CMessageBox.Show("Error creating Graphics Panel of " & boardName & " board of slot " & CStr(slotNum) & ": " & ex.Message, , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                End If

                ' HCT.
                If Not _DebugMode AndAlso boardName.Contains("EK-HCT/4") Then
                    Try
                        ' Unlike the other graphic panels, SetSystem is not called here. It is
                        ' called each time the Map Panel tab is selected.
                        _GraphicPanel = New HCT4Panel(Me)
                        Dim newPage As New MyControls.MyTabControl.MyTabPage
                        newPage.Title = "Map Panel"
                        MyTabControl1.Items.Add(newPage)
                        newPage.Controls.Add(_GraphicPanel)
                        GraphPanelOk = True
                        _FunctionOrGraphicPanelPresent = True
                    Catch ex As Exception
                        If _GraphicPanel IsNot Nothing Then
                            _GraphicPanel.Dispose()
                        End If
                        _GraphicPanel = Nothing
                        CMessageBox.Show("Error creating Map Panel of " & boardName & " board of slot " & CStr(slotNum) & ": " & ex.Message, , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                End If

                ' UNM/3.
                If Not _DebugMode AndAlso boardName.Contains("EK-UNM/3") Then
                    ' UNM/3.
                    If New FirmwareRevision(_ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(slotNum)).Variables.Item("DSP").CurrentValue.Trim).IsGreaterOrEqualsTo(New FirmwareRevision("11.23")) OrElse boardName = "EK-UNM/3S2" Then
                        ' new graphic panel
                        _GraphicPanel = New UNM3Panel(Me)
                        _GraphicPanel.ReadOnly = _ReadOnly
                        Try
                            _GraphicPanel.SetSystem()
                            Dim newPage As New MyControls.MyTabControl.MyTabPage
                            newPage.Title = "Graphic Panel"
                            MyTabControl1.Items.Add(newPage)
                            newPage.Controls.Add(_GraphicPanel)
                            GraphPanelOk = True
                            _FunctionOrGraphicPanelPresent = True
                        Catch ex As Exception
                            _GraphicPanel.Dispose()
                            _GraphicPanel = Nothing
                            CMessageBox.Show("Error creating Graphic Panel of " & boardName & " board of slot " & CStr(slotNum) & ": " & ex.Message, , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End Try
                    End If
                End If

                ' DTX/2-I.
                If Not _DebugMode AndAlso boardName = "EK-DTX/2-I" AndAlso New FirmwareRevision(_ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(slotNum)).Variables.Item("DSP").CurrentValue.Trim()).IsGreaterOrEqualsTo("10.26") Then
                    ' new graphic panel
                    _GraphicPanel = New DTX2IPanel(Me)
                    _GraphicPanel.ReadOnly = _ReadOnly
                    Try
                        _GraphicPanel.SetSystem()
                        Dim newPage As New MyControls.MyTabControl.MyTabPage
                        newPage.Title = "Graphic" & vbCrLf & "Panel"
                        MyTabControl1.Items.Add(newPage)
                        newPage.Controls.Add(_GraphicPanel)
                        GraphPanelOk = True
                        _FunctionOrGraphicPanelPresent = True
                    Catch ex As Exception
                        _GraphicPanel.Dispose()
                        _GraphicPanel = Nothing
                        CMessageBox.Show("Error creating Graphic Panel of " & boardName & " board of slot " & CStr(slotNum) & ": " & ex.Message, , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                End If

                ' DTX/2-T2.
                If Not _DebugMode AndAlso boardName = "EK-DTX/2-T2" AndAlso New FirmwareRevision(_ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(slotNum)).Variables.Item("DSP").CurrentValue.Trim).IsGreaterOrEqualsTo(New FirmwareRevision("10.2")) Then
                    ' new graphic panel
                    ' DSP 11 and later add the BASE/LITE profiles.
                    _GraphicPanel = If(New FirmwareRevision(_ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(slotNum)).Variables.Item("DSP").CurrentValue.Trim).IsGreaterOrEqualsTo(New FirmwareRevision("11.0")), CType(New DTX2T2PanelRev11(Me), GraphicPanel), New DTX2T2Panel(Me))
                    _GraphicPanel.ReadOnly = _ReadOnly
                    Try
                        _GraphicPanel.SetSystem()
                        Dim newPage As New MyControls.MyTabControl.MyTabPage
                        newPage.Title = "Graphic Panel"
                        MyTabControl1.Items.Add(newPage)
                        newPage.Controls.Add(_GraphicPanel)
                        GraphPanelOk = True
                        _FunctionOrGraphicPanelPresent = True
                    Catch ex As Exception
                        _GraphicPanel.Dispose()
                        _GraphicPanel = Nothing
                        CMessageBox.Show("Error creating Graphic Panel of " & boardName & " board of slot " & CStr(slotNum) & ": " & ex.Message, , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                End If

                ' DTX/2-T.
                If Not _DebugMode AndAlso boardName = "EK-DTX/2-T" Then
                    ' new graphic panel
                    _GraphicPanel = New DTX2TPanel(Me)
                    _GraphicPanel.ReadOnly = _ReadOnly
                    Try
                        _GraphicPanel.SetSystem()
                        Dim newPage As New MyControls.MyTabControl.MyTabPage
                        newPage.Title = "Graphic Panel"
                        MyTabControl1.Items.Add(newPage)
                        newPage.Controls.Add(_GraphicPanel)
                        GraphPanelOk = True
                        _FunctionOrGraphicPanelPresent = True
                    Catch ex As Exception
                        _GraphicPanel.Dispose()
                        _GraphicPanel = Nothing
                        CMessageBox.Show("Error creating Graphic Panel of " & boardName & " board of slot " & CStr(slotNum) & ": " & ex.Message, , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                End If

                ' Corrector.
                If Not _DebugMode AndAlso (boardName.Contains("EK-DTX") OrElse boardName.Contains("EK-DTR")) Then
                    Dim ok As Boolean = False
                    Try
                        _PrecorrectorPanel = New PrecorrectorPanel(Me)
                        _PrecorrectorPanel.ReadOnly = _ReadOnly
                        ok = True
                    Catch ex As Exception
                        ' Something's wrong with template files.
                    End Try
                    If ok Then
                        Dim newPage As New MyControls.MyTabControl.MyTabPage
                        newPage.Title = "Precorrection"
                        MyTabControl1.Items.Add(newPage)
                        newPage.Controls.Add(_PrecorrectorPanel)
                        _FunctionOrGraphicPanelPresent = True
                    End If
                End If

                ' GTW.
                If Not _DebugMode AndAlso boardName.Contains("EK-GTW/2") Then
                    ' GTW/2.
                    ' new graphic panel
                    _GraphicPanel = New GTW2Panel(Me)
                    _GraphicPanel.ReadOnly = _ReadOnly
                    Try
                        ' If SetSystem fails here, the jump to endsub skips building the Control /
                        ' Setting panel altogether. The same applies to the ENR, GPS/8, UNM/4,
                        ' GTW/10 and STA/10 branches below.
                        _GraphicPanel.SetSystem()
                        GraphPanelOk = True
                        _FunctionOrGraphicPanelPresent = True
                    Catch ex As Exception
                        CMessageBox.Show("Error creating Graphic Panel of " & boardName & " board of slot " & CStr(slotNum) & ": " & ex.Message, , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        _GraphicPanel.Dispose()
                        _GraphicPanel = Nothing
                        GoTo endsub
                    End Try
                    ' In advanced mode the panel gets its own tab next to Control / Setting.
                    ' Otherwise it is placed directly on this control with the tab strip hidden.
                    If _AdvancedMode Then
                        Dim newPage As New MyControls.MyTabControl.MyTabPage
                        newPage.Title = "Graphic Panel"
                        MyTabControl1.Items.Add(newPage)

                        ' Add graphic panel in a tab.
                        newPage.Controls.Add(_GraphicPanel)

                        Me.MyTabControl1.Visible = True
                    Else
                        Me.Controls.Add(_GraphicPanel)
                        MyTabControl1.Visible = False
                    End If
                    ' Combined with the check after the Try block, this stops any remote menu
                    ' being built for a GTW/2 outside advanced mode.
                    _WithoutControlSettings = True
                End If

                ' ENR.
                If Not _DebugMode AndAlso boardName.Contains("EK-ENR") Then
                    ' new graphic panel
                    _GraphicPanel = New ENRPanel(Me)
                    _GraphicPanel.ReadOnly = _ReadOnly
                    Try
                        _GraphicPanel.SetSystem()
                        Dim newPage As New MyControls.MyTabControl.MyTabPage
                        newPage.Title = "Graphic Panel"
                        MyTabControl1.Items.Add(newPage)
                        newPage.Controls.Add(_GraphicPanel)
                        GraphPanelOk = True
                        _FunctionOrGraphicPanelPresent = True
                    Catch ex As Exception
                        CMessageBox.Show("Error creating Graphic Panel of " & boardName & " board of slot " & CStr(slotNum) & ": " & ex.Message, , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        _GraphicPanel.Dispose()
                        _GraphicPanel = Nothing
                        GoTo endsub
                    End Try
                End If

                ' GPS/8.
                If Not _DebugMode AndAlso boardName.Contains("EK-GPS/8") Then
                    ' new graphic panel
                    _GraphicPanel = New GPS8Panel(Me)
                    _GraphicPanel.ReadOnly = _ReadOnly
                    Try
                        _GraphicPanel.SetSystem()
                        Dim newPage As New MyControls.MyTabControl.MyTabPage
                        newPage.Title = "Graphic Panel"
                        MyTabControl1.Items.Add(newPage)
                        newPage.Controls.Add(_GraphicPanel)
                        GraphPanelOk = True
                        _FunctionOrGraphicPanelPresent = True
                    Catch ex As Exception
                        CMessageBox.Show("Error creating Graphic Panel of " & boardName & " board of slot " & CStr(slotNum) & ": " & ex.Message, , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        _GraphicPanel.Dispose()
                        _GraphicPanel = Nothing
                        GoTo endsub
                    End Try
                End If

                ' UNM/4.
                If Not _DebugMode AndAlso boardName.Contains("EK-UNM/4") Then
                    ' new graphic panel
                    _GraphicPanel = New Unm4Panel(Me)
                    _GraphicPanel.ReadOnly = _ReadOnly
                    Try
                        _GraphicPanel.SetSystem()
                        Dim newPage As New MyControls.MyTabControl.MyTabPage
                        newPage.Title = "Graphic Panel"
                        MyTabControl1.Items.Add(newPage)
                        newPage.Controls.Add(_GraphicPanel)
                        GraphPanelOk = True
                        _FunctionOrGraphicPanelPresent = True
                    Catch ex As Exception
                        CMessageBox.Show("Error creating Graphic Panel of " & boardName & " board of slot " & CStr(slotNum) & ": " & ex.Message, , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        _GraphicPanel.Dispose()
                        _GraphicPanel = Nothing
                        GoTo endsub
                    End Try
                End If

                ' GTW/10.
                If Not _DebugMode AndAlso boardName.Contains("EK-GTW/10") Then
                    ' new graphic panel
                    _GraphicPanel = New Gtw10Panel(Me)
                    _GraphicPanel.ReadOnly = _ReadOnly
                    Try
                        _GraphicPanel.SetSystem()
                        Dim newPage As New MyControls.MyTabControl.MyTabPage
                        newPage.Title = "Graphic Panel"
                        MyTabControl1.Items.Add(newPage)
                        newPage.Controls.Add(_GraphicPanel)
                        GraphPanelOk = True
                        _FunctionOrGraphicPanelPresent = True
                    Catch ex As Exception
                        CMessageBox.Show("Error creating Graphic Panel of " & boardName & " board of slot " & CStr(slotNum) & ": " & ex.Message, , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        _GraphicPanel.Dispose()
                        _GraphicPanel = Nothing
                        GoTo endsub
                    End Try
                End If

                ' STA/10.
                If Not _DebugMode AndAlso boardName.Contains("EK-STA/10") Then
                    ' new graphic panel
                    _GraphicPanel = New Sta10Panel(Me)
                    _GraphicPanel.ReadOnly = _ReadOnly
                    Try
                        _GraphicPanel.SetSystem()
                        Dim newPage As New MyControls.MyTabControl.MyTabPage
                        newPage.Title = "Graphic Panel"
                        MyTabControl1.Items.Add(newPage)
                        newPage.Controls.Add(_GraphicPanel)
                        GraphPanelOk = True
                        _FunctionOrGraphicPanelPresent = True
                    Catch ex As Exception
                        CMessageBox.Show("Error creating Graphic Panel of " & boardName & " board of slot " & CStr(slotNum) & ": " & ex.Message, , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        _GraphicPanel.Dispose()
                        _GraphicPanel = Nothing
                        GoTo endsub
                    End Try
                End If

            Catch ex As Exception
                CMessageBox.Show(ex.Message)
            End Try
        End If


        If _WithoutControlSettings AndAlso Not _AdvancedMode Then
            GoTo endsub
        End If

        ' Inserting at index 0 puts Control / Setting first. SelectTabStripItem and the tab-change
        ' handler both rely on the other pages starting at index 1.
        If _BoardLocation <> Board.BoardLocation.card_Main AndAlso _FunctionOrGraphicPanelPresent Then
            Dim tp As New MyControls.MyTabControl.MyTabPage
            tp.Dock = DockStyle.Fill
            tp.Title = "Control / Setting"
            MyTabControl1.Items.Insert(0, tp)
        End If

        ' The panel is built from the board object at this slot. ReadOnly and DebugMode are copied
        ' in before CreateMenu runs.
        _RemoteMenuPanel = New ControlSettingPanel(Me._ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_BoardLocation))
        _RemoteMenuPanel.ReadOnly = _ReadOnly
        _RemoteMenuPanel.DebugMode = _DebugMode
        If _FunctionOrGraphicPanelPresent Then
            ' Items(0) is the page inserted just above. For card_Main that insert is skipped, so
            ' the first page added earlier holds the panel instead.
            MyTabControl1.Items(0).Controls.Add(_RemoteMenuPanel)
        Else
            ' The main card and PSUs have no editable caption, so the label and pencil are hidden
            ' when their menu fills the control.
            If _BoardLocation = Board.BoardLocation.card_Main OrElse _BoardLocation = Board.BoardLocation.LpPSU OrElse _BoardLocation = Board.BoardLocation.HpPSU Then
                Me.lblSlotLabel.Visible = False
                Me.pctEditSlotLabel.Visible = False
            End If
            Me.Controls.Add(_RemoteMenuPanel)
            Me.MyTabControl1.Visible = False
        End If
        ' The menu is created only after the panel has a parent.
        _RemoteMenuPanel.CreateMenu()

endsub:
        ' Also reached through every GoTo endsub. After this, tab changes trigger the lazy
        ' downloads in MyTabControl1_TabPageSelectionChanged.
        connected = True

        If ShowUI Then
            ' Close Waiting Form
            waitForm.Close()
            ' Return focus to parent form
            _ParentManager.Activate()
        End If

    End Sub

    ''' <summary>
    ''' Expected after Connect, as the DebugMode setter does. Only panels that exist are positioned.
    ''' Tab-hosted panels fill their page, while panels placed directly on this control get manual
    ''' bounds anchored on all four sides.
    ''' </summary>
    Public Sub ShowPanels()
        ' SWITCHING DOCK PROPERTY
        If _FunctionOrGraphicPanelPresent Then
            SelectTabStripItem()
        End If

        If _RemoteMenuPanel IsNot Nothing Then
            If _FunctionOrGraphicPanelPresent OrElse _BoardLocation = Board.BoardLocation.card_Main OrElse _BoardLocation = Board.BoardLocation.LpPSU OrElse _BoardLocation = Board.BoardLocation.HpPSU Then
                ' Fill the tab page.
                _RemoteMenuPanel.Dock = DockStyle.Fill
            Else
                ' Handle manually.
                _RemoteMenuPanel.Left = 3
                ' Room is left for the label row. With a control 400 by 300, the panel gets Left
                ' 3, Top 23, Width 394 and Height 300 - 23 - 3 = 274.
                _RemoteMenuPanel.Top = 23
                _RemoteMenuPanel.Width = Me.Width - 6
                _RemoteMenuPanel.Height = Me.Height - 23 - 3
                _RemoteMenuPanel.Anchor = CType((((AnchorStyles.Top Or AnchorStyles.Bottom) Or AnchorStyles.Left) Or AnchorStyles.Right), AnchorStyles)
            End If
        End If

        If _GraphicPanel IsNot Nothing Then
            _GraphicPanel.Left = 3
            _GraphicPanel.Top = 3
            _GraphicPanel.Width = Me.Width - 6
            ' The graphic panel is inset by 3 on each side and another 23 for the label row. At
            ' Height 300 this gives 271.
            _GraphicPanel.Height = Me.Height - 23 - 6
            _GraphicPanel.Anchor = CType((((AnchorStyles.Top Or AnchorStyles.Bottom) Or AnchorStyles.Left) Or AnchorStyles.Right), AnchorStyles)
        End If

        If _SiTablePanel IsNot Nothing Then
            _SiTablePanel.Dock = DockStyle.Fill
        End If

        If _PrecorrectorPanel IsNot Nothing Then
            _PrecorrectorPanel.Dock = DockStyle.Fill
        End If

        If _SfnPanel IsNot Nothing Then
            _SfnPanel.Dock = DockStyle.Fill
        End If

        If _MuxPanel IsNot Nothing Then
            _MuxPanel.Dock = DockStyle.Fill
        End If
    End Sub

    ''' <summary>
    ''' Refresh the displayed items, not values.
    ''' </summary>
    Public Sub RefreshItems()
        ' Each panel re-reads its layout: the remote menu refreshes its items, the graphic and mux
        ' panels re-run SetSystem, and the precorrector reloads from its text file.
        If _RemoteMenuPanel IsNot Nothing Then
            _RemoteMenuPanel.RefreshItems()
        End If
        If _GraphicPanel IsNot Nothing Then
            _GraphicPanel.SetSystem()
        End If
        If _MuxPanel IsNot Nothing Then
            _MuxPanel.SetSystem()
        End If
        If _PrecorrectorPanel IsNot Nothing Then
            _PrecorrectorPanel.SetFromTextFile()
        End If
    End Sub

    ''' <summary>
    ''' Applies "empty slot" status to current slotpanel.
    ''' </summary>
    Public Sub SetAsEmptySlot()
        ' The remote menu is hidden here only when it sits directly on this control. A tab-hosted
        ' menu is already hidden with the tab control.
        MyTabControl1.Visible = False
        lblSlotLabel.Visible = False
        pctEditSlotLabel.Visible = False
        If Not _FunctionOrGraphicPanelPresent AndAlso _RemoteMenuPanel IsNot Nothing Then
            _RemoteMenuPanel.Visible = False
        End If
        btnClearSlot.Visible = True
    End Sub

    ''' <summary>
    ''' Removes "empty slot" status to current slotpanel.
    ''' </summary>
    Public Sub UnsetAsEmptySlot()
        ' The visibility applied by Connect is restored. The label and pencil come back for
        ' ordinary slots but stay hidden for the main card and the PSUs when they have only a
        ' remote menu.
        If _FunctionOrGraphicPanelPresent Then
            MyTabControl1.Visible = True
            lblSlotLabel.Visible = True
            pctEditSlotLabel.Visible = True
        Else
            If _RemoteMenuPanel IsNot Nothing Then
                _RemoteMenuPanel.Visible = True
            End If
            If _BoardLocation <> Board.BoardLocation.card_Main AndAlso _BoardLocation <> Board.BoardLocation.LpPSU AndAlso _BoardLocation <> Board.BoardLocation.HpPSU Then
                lblSlotLabel.Visible = True
                pctEditSlotLabel.Visible = True
            End If
        End If

        btnClearSlot.Visible = False
        ' The default tab is re-selected so the restored view opens on the graphic panel when one
        ' loaded.
        SelectTabStripItem()
    End Sub

    Public Sub Clear()
        ' Each page's child controls are detached before the pages are dropped. Nothing is
        ' disposed here, and the panel fields keep their references.
        For Each tp As MyControls.MyTabControl.MyTabPage In MyTabControl1.Items
            tp.Controls.Clear()
        Next
        MyTabControl1.Items.Clear()
    End Sub

    Private Sub SelectTabStripItem()
        If MyTabControl1.Items.Count <> 0 Then
            ' Index 1 is the first page after Control / Setting. That is where the graphic panel
            ' is placed when no other page precedes it.
            If GraphPanelOk Then
                MyTabControl1.SelectedIndex = 1
            Else
                MyTabControl1.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called for every value the remote menu commits. Main-board IP-type variables go to the
    ''' mainboard section, where the value may be written into the menu file with a reboot. All
    ''' other variables are set directly. Every path ends at finish, which restores the cursor,
    ''' re-downloads the board's text file unless the manager is refreshing, and restarts menu
    ''' acquisition.
    ''' </summary>
    Private Sub SetVariable(ByVal var As MyClasses.Mainframe.Board.MenuVariable, ByVal value As Object)

        _RemoteMenuPanel.Cursor = Cursors.WaitCursor

        If var IsNot Nothing Then
            ' The format check runs only while the panel is still editing. Each of the four
            ' dot-separated parts must be 0 to 255, so a part written as 256 matches no
            ' alternative of the pattern and is rejected.
            If _RemoteMenuPanel.Editing AndAlso var.Type = TextFileVariable.TextFileVariableType.IP Then
                ' Check ip format.

                mc = System.Text.RegularExpressions.Regex.Match(value.ToString, pattern)
                If Not mc.Success Then
                    CMessageBox.Show("Invalid format.", var.Name, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    _RemoteMenuPanel.CancelEditing()
                    GoTo finish
                End If
            End If

            ' Any IP-type variable on the main card bypasses var.Set here. It takes the mainboard
            ' path instead, whether or not the format check above ran.
            If var.Type = TextFileVariable.TextFileVariableType.IP AndAlso BoardLocation = Board.BoardLocation.card_Main Then
                GoTo mainboard
            End If

            Try
                var.Set(value, False)
            Catch ex As Exception
                ' "Error = 4" in the exception message means another field keeps this variable at
                ' its current value. That case has its own message; any other error is shown as is.
                If ex.Message.Contains("Error = 4") Then
                    MsgBox("Other field retain " & var.Name & " to current value.", MsgBoxStyle.Information)
                Else
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End If
            End Try
        End If

' Reached after a direct set, or after an "Error = 4" reply in the main-board branch. Editing is
' cancelled before the common finish steps.
endfunc:

        _RemoteMenuPanel.CancelEditing()

        GoTo finish

mainboard:

        ' Computer / Main / EMP change .
        ' Stop retrieving menu if not rebooting.
        DoingIpAddressFormatSet = True    ' Also stop retrieving menu if rebooting.
        ' Waits for one menu timer interval, then stops acquisition, so no polling runs while the
        ' main board changes its settings.
        mdlWait.Wait(_ParentManager.tmrMenu.Interval)
        _ParentManager.StopRemoteMenuAcquisition()

        Dim mainboardBoardName As String = _ParentManager.ParentMainframe.AssociatedFrame.MainBoard.BoardName
        Dim mainboardSwRev As FirmwareRevision = _ParentManager.ParentMainframe.AssociatedFrame.SwRev
        ' _ChangingIpAddress on the manager is raised only for the main card's "IP address"
        ' variable. It is cleared after the change completes or the menu-file download fails.
        If _BoardLocation = Board.BoardLocation.card_Main AndAlso var.Name = "IP address" Then
            _ParentManager._ChangingIpAddress = True
        End If
        Dim rebooting As Boolean = False
        If Not _ParentManager.ParentMainframe.AssociatedFrame.UseEmp Then
            ' Without EMP, main boards named MFR/1, or with an empty or older than 1.83 software
            ' revision, take the menu-file route. The file is downloaded, edited, uploaded and the
            ' unit rebooted. Newer boards accept var.Set directly.
            If mainboardBoardName.Contains("MFR/1") OrElse mainboardSwRev.IsEmpty OrElse mainboardSwRev.IsLowerThen("1.83") Then

                Dim dlg As New dlgStatus
                dlg.Left = _ParentManager.Left + (_ParentManager.Width - dlg.Width) / 2 ' Center right-left
                dlg.Top = _ParentManager.Top + (_ParentManager.Height - dlg.Height) / 2 ' Center top-bottom
                dlg.lbl.Text = "Applying change ..."
                dlg.pct.Visible = True
                dlg.pct.Image = My.Resources.wait
                dlg.pBar.Visible = False
                dlg.Show(_ParentManager)
                Application.DoEvents()

                Dim fileContent As String()

                Try
                    ' The current menu file is copied from the board's RAM menu folder into the
                    ' local app-data folder. The edited copy is later uploaded to the flash menu
                    ' folder.
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadFile("/tmp/user_ram/menu/Current/ekmfr.txt", GetAppDataFolder & "\ekmfr.txt", True)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    dlg.Close()
                    _ParentManager._ChangingIpAddress = False
                    DoingIpAddressFormatSet = False
                    GoTo finish
                End Try
                Try
                    fileContent = System.IO.File.ReadAllLines(GetAppDataFolder & "\ekmfr.txt")
                Catch ex As Exception
                    GoTo finish
                End Try
                For i As Integer = 0 To fileContent.Length - 1
                    ' The first line containing the variable name is rewritten, and the loop exits
                    ' after the reboot. If no line matches, nothing is uploaded and rebooting
                    ' stays False.
                    If fileContent(i).Contains(var.Name) Then
                        Dim pos1 As Integer = fileContent(i).IndexOf("@") + 1
                        Dim pos2 As Integer
                        If pos1 > 0 Then
                            pos2 = fileContent(i).IndexOf("(") - pos1
                            ' The old value between the marker and "(" is replaced. For
                            ' "abc@12(x", pos1 is 4 and "(" is at 6, so pos2 = 2 and "12" is
                            ' removed before the new value is inserted at 4.
                            fileContent(i) = fileContent(i).Remove(pos1, pos2)
                            fileContent(i) = fileContent(i).Insert(pos1, value.ToString)
                        Else
                            pos1 = fileContent(i).IndexOf("^") + 1
                            pos2 = fileContent(i).IndexOf("(") - pos1
                            fileContent(i) = fileContent(i).Remove(pos1, pos2)
                            fileContent(i) = fileContent(i).Insert(pos1, value.ToString.PadLeft(15, " "))
                        End If
                        ' The file is rebuilt from scratch with LF line endings, one AppendAllText
                        ' per line, before it is uploaded to flash.
                        System.IO.File.Delete(GetAppDataFolder & "\ekmfr.txt")
                        For Each s As String In fileContent
                            System.IO.File.AppendAllText(GetAppDataFolder & "\ekmfr.txt", s & vbLf)
                        Next
                        _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadFile(GetAppDataFolder & "\ekmfr.txt", "/user_flash/menu/Current/ekmfr.txt", True)
                        dlg.Close()
                        Dim newIpAddress As String
                        If var.Name = "IP address" Then
                            newIpAddress = value.ToString
                        Else
                            ' Changing another network variable still needs the address to
                            ' reconnect to after the reboot, so the board's current IP is used.
                            newIpAddress = _ParentManager.ParentMainframe.AssociatedFrame.MainBoard.Variables.Item("IP address").CurrentValue.Trim
                        End If
                        _ParentManager.ParentMainframe.DoRebootAsync(newIpAddress)
                        ' Waits 5 s after starting the asynchronous reboot, then pumps messages
                        ' until the mainframe reports it is no longer rebooting.
                        mdlWait.Wait(5000)
                        Do
                            Application.DoEvents()
                        Loop Until Not _ParentManager.ParentMainframe.Rebooting
                        rebooting = True
                        Exit For
                    End If
                Next
                dlg.Close()

            Else
                Try
                    var.Set(value, False)
                    rebooting = True
                Catch ex As Exception
                    If ex.Message.Contains("Error = 4") Then
                        MsgBox("Other field retain " & var.Name & " to current value.", MsgBoxStyle.Information)
                        GoTo endfunc
                    Else
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    End If
                End Try
            End If
        Else
            Try
                var.Set(value, False)
                rebooting = True
            Catch ex As Exception
                If ex.Message.Contains("Error = 4") Then
                    MsgBox("Other field retain " & var.Name & " to current value.", MsgBoxStyle.Information)
                    GoTo endfunc
                Else
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End If
            End Try
        End If


        ' Check IP address in case of mainboard parameter.
        If rebooting Then
            ' After a main-card IP change, the manager's label and title and the mainframe's
            ' equipment address are switched to the new value. The code then waits until the board
            ' answers there.
            If _BoardLocation = Board.BoardLocation.card_Main AndAlso var.Name = "IP address" Then

                ' Update form title.
                _ParentManager.lblIpAddress.Text = value.ToString
                ' The title is patched only when it starts with the old address from the board
                ' variable, so custom titles stay untouched.
                If _ParentManager.Text.StartsWith(_ParentManager.ParentMainframe.AssociatedFrame.MainBoard.Variables.Item("IP address").CurrentValue.Trim) Then
                    _ParentManager.Text = _ParentManager.Text.Replace(_ParentManager.ParentMainframe.AssociatedFrame.MainBoard.Variables.Item("IP address").CurrentValue.Trim, value.ToString)
                End If

                ' Update Ip in mainframe property
                Dim lastCred As System.Net.NetworkCredential = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Credentials

                CType(_ParentManager.ParentMainframe.Equipment, MainframeEquipment).IpAddress = value.ToString
                _ParentManager.ParentMainframe.Invalidate()

                _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Credentials = lastCred

                ' Start retrieving menu
                Dim dlgWaitingForConnection As New dlgStatus
                dlgWaitingForConnection.Left = _ParentManager.Left + (_ParentManager.Width - dlgWaitingForConnection.Width) / 2
                ' Center right-left
                dlgWaitingForConnection.Top = _ParentManager.Top + (_ParentManager.Height - dlgWaitingForConnection.Height) / 2
                ' Center top-bottom
                dlgWaitingForConnection.lbl.Text = "Waiting for network configuration ..."
                dlgWaitingForConnection.pct.Visible = True
                dlgWaitingForConnection.pct.Image = My.Resources.wait
                dlgWaitingForConnection.pBar.Visible = False
                dlgWaitingForConnection.Show(_ParentManager)
                Application.DoEvents()

                If Not _ParentManager.ParentMainframe.AssociatedFrame.UseEmp Then
                    ' Without EMP, an extra 7 s is allowed before polling starts, on top of the 1
                    ' s per try below.
                    mdlWait.Wait(7000)
                End If


                Dim failedTries As Integer = 0
' Retries DownloadTextFile every 1 s until the mainboard answers at its new address, with the
' waiting dialog open. Every 10 failed tries the user is asked whether to keep waiting; Cancel
' stops waiting.
pingnewipaddress:

                mdlWait.Wait(1000)

                Try
                    _ParentManager.ParentMainframe.AssociatedFrame.MainBoard.DownloadTextFile()
                Catch
                    failedTries += 1
                    ' After Cancel, execution falls through to close the waiting dialog and the
                    ' method carries on as if the board had answered.
                    If failedTries Mod 10 <> 0 OrElse MsgBox("The mainframe does not answer at " & value.ToString & "." & vbCrLf & "Keep waiting?", MsgBoxStyle.Exclamation Or MsgBoxStyle.RetryCancel) = MsgBoxResult.Retry Then GoTo pingnewipaddress
                End Try

                dlgWaitingForConnection.Close()

            End If
        End If

        _RemoteMenuPanel.CancelEditing()
        _ParentManager._ChangingIpAddress = False

        ' Called while DoingIpAddressFormatSet is still True, so the handler does not restart
        ' acquisition here. finish does that at the end.
        Me._RemoteMenuPanel_ItemEndEdit()

        ' Start retrieving menu
        DoingIpAddressFormatSet = False

finish:
        _RemoteMenuPanel.Cursor = Cursors.Default
        ' For an encoder PID change while the mux panel has PMTs, the one-shot timer is restarted.
        ' The SI alignment warning then appears only after a pause with no further PID edits.
        If _MuxPanel IsNot Nothing AndAlso _MuxPanel.OutputSW.OutputStream.PMTs.Count <> 0 AndAlso var.Name.Contains("Enc") AndAlso var.Name.Contains("PID") Then
            tmrEncoderPIDMessage.Stop()
            tmrEncoderPIDMessage.Start()
        End If
        If Not _ParentManager.Refreshing Then
            ' The board's text file is downloaded again so the panels reflect what the board
            ' accepted. This is skipped while the manager is already refreshing.
            _ParentManager.DownloadTextFile(_BoardLocation)
        End If
        ' Runs on every exit from SetVariable, including the early format-rejection path, so
        ' acquisition stopped in BeforeEdit always resumes.
        _ParentManager.StartRemoteMenuAcquisition()

    End Sub

#Region " FORM BUTTONS .... "

    Private Sub pctEditSlotLabel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pctEditSlotLabel.MouseEnter
        pctEditSlotLabel.Image = My.Resources.pencil_hover
    End Sub

    Private Sub pctEditSlotLabel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pctEditSlotLabel.MouseLeave
        pctEditSlotLabel.Image = My.Resources.pencil
    End Sub

#End Region

    Private Sub TabStrip1_SelectedTabChanging(ByVal sender As System.Object, ByVal e As SelectedTabChangingEventArgs)

        ' Switching tabs is refused while a remote menu value is being edited. The edit must be
        ' committed or cancelled first.
        If _RemoteMenuPanel.Editing Then
            CMessageBox.Show("Setting in progress.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        End If

    End Sub

    Private Sub MyTabControl1_TabPageSelectionChanged(ByVal e As MyControls.MyTabControl.MyTabPageChangedEventArgs) Handles MyTabControl1.TabPageSelectionChanged

        ' Ignored until Connect finishes, so tabs added or selected during setup do not trigger
        ' the downloads below.
        If Not connected Then Return

        If MyTabControl1.SelectedIndex = 0 Then
            ' Control / Setting
            _ParentManager._AntiTheftManagerOpened = False

            ' Save encoders settings in case of graphic panel with mainboard.
            If _MuxPanel IsNot Nothing AndAlso _MuxPanel.ParentBoardType <> Nothing Then
                ' Save current settings.
                _MuxPanel.SaveCurrentEncoderSettings()
            End If
        ElseIf MyTabControl1.SelectedIndex > 0 Then
            ' Pages are identified by their titles, so the strings here must match the titles
            ' given in Connect. Tables, Filtering and MIP download only on first selection, using
            ' their loaded flags.
            Select Case MyTabControl1.SelectedItem.Title
                Case "Tables"
                    If Not _SiTablePanel.TablesLoaded Then
                        _SiTablePanel.Download()
                    End If
                Case "Filtering"
                    If Not _DvbPacketFilterPanel.FilterLoaded Then
                        _DvbPacketFilterPanel.Download(True)
                    End If
                Case "Precorrection"
                    _ParentManager._AntiTheftManagerOpened = False
                Case "MIP"
                    If Not _SfnPanel.TxsLoaded Then
                        _SfnPanel.Download()
                    End If
                Case "Map Panel"
                    ' Set system, otherwise encoder points are not shown when selecting this tab page.
                    _GraphicPanel.SetSystem()
                    ' The cast holds because the Map Panel page is created only around an
                    ' HCT4Panel.
                    CType(_GraphicPanel, HCT4Panel).GisControl.Focus()

                Case "Multiplexing"
                    ' Holding Ctrl while opening the Multiplexing tab switches the mux panel to
                    ' its normal view.
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Control AndAlso _MuxPanel IsNot Nothing Then
                        _MuxPanel.SwitchToNormalView()
                    End If

            End Select
        End If

    End Sub

    Private Sub _RemoteMenuPanel_BeforeEdit() Handles _RemoteMenuPanel.BeforeEdit
        ' Polling is paused as soon as editing begins, so a refresh cannot overwrite the value
        ' being typed.
        _ParentManager.StopRemoteMenuAcquisition()
    End Sub

    Private Sub _RemoteMenuPanel_ItemEndEdit() Handles _RemoteMenuPanel.EndEdit
        If Not DoingIpAddressFormatSet Then
            _ParentManager.StartRemoteMenuAcquisition()
        End If
    End Sub

    Private Sub _RemoteMenuPanel_ValueChanged(ByVal var As MyClasses.Mainframe.Board.MenuVariable, ByVal value As Object) Handles _RemoteMenuPanel.ValueChanged
        ' A newer encoder PID edit cancels a pending warning. SetVariable starts the timer again
        ' from zero.
        If tmrEncoderPIDMessage.Enabled Then
            ' Any change on current video muxing board
            If var.Name.Contains("Enc") AndAlso var.Name.Contains("PID") Then
                tmrEncoderPIDMessage.Stop()
            End If
        End If

        SetVariable(var, value)
    End Sub

    Private Sub _RemoteMenuPanel_NetworkChanged(ByVal newIp As String, ByVal newMask As String, ByVal newGw As String) Handles _RemoteMenuPanel.NetworkChanged
        ' Because the default is the third button (Cancel), pressing Enter does not reboot. Only
        ' Yes proceeds.
        Dim result As MsgBoxResult = MsgBox("You will have a loss of service due to a reboot of the equipment." & vbCrLf &
                                            "Proceed?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3)

        If result = MsgBoxResult.Yes Then

            ' Save IP address in text file.
            Dim b As Board = _ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_BoardLocation)
            Dim oldIp As String = b.Variables("IP address").CurrentValue.Trim
            Dim oldMask As String = b.Variables("IP netmask").CurrentValue.Trim
            Dim oldGw As String = b.Variables("GW address").CurrentValue.Trim
            ' Only values that differ from the board's current text are written back before the
            ' file is saved.
            If newIp <> oldIp Then
                b.Variables("IP address").CurrentValue = newIp
            End If
            If newMask <> oldMask Then
                b.Variables("IP netmask").CurrentValue = newMask
            End If
            If newGw <> oldGw Then
                b.Variables("GW address").CurrentValue = newGw
            End If
            Try
                ' The board's text file is written to a tmp folder under app data and uploaded to
                ' the flash menu folder. If either step fails, the reboot is not started.
                b.SaveTextFile(GetAppDataFolder() & "\tmp\" & b.TextFileName)
                b.ParentMainframe.Mfr2Compatibility.FTP.PrimarySession.UploadFile(GetAppDataFolder() & "\tmp\" & b.TextFileName, "/user_flash/menu/Current/" & b.TextFileName, True)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Exit Sub
            End Try

            _ParentManager.ParentMainframe.DoReboot(_ParentManager, newIp)

        End If

    End Sub

    ''' <summary>The pencil asks for a new label; the manager keeps it in the frame's user labels.</summary>
    Private Sub pctEditSlotLabel_Click(ByVal sender As Object, ByVal e As EventArgs)
        If _ReadOnly Then Exit Sub
        ' InputBox returns an empty string on Cancel. Trimmed, that hits the check below and
        ' leaves the label unchanged.
        Dim label As String = InputBox("Slot label:", _ParentManager.Text, SlotLabel).Trim
        If label = "" OrElse label = SlotLabel Then Exit Sub
        SlotLabel = label
        RaiseEvent SlotLabelChanged(Me)
    End Sub

#Region " Clear slot button "

    Public Event EmptySlotCleared(ByVal sender As SlotPanel)

    Private Sub btnClearSlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSlot.Click

        ' Holding Ctrl when clicking skips the reboot that otherwise follows a non-EMP clear.
        Dim withoutWarning As Boolean = My.Computer.Keyboard.CtrlKeyDown

        Dim question As String = "Clear "
        Dim Slot As String
        ' A PSU slot is called just "PSU slot" when the other PSU position reports no board name.
        ' Otherwise HP or LP is named.
        If _BoardLocation = Board.BoardLocation.HpPSU Then
            If _ParentManager.ParentMainframe.AssociatedFrame.LpPSU.BoardName Is Nothing Then
                Slot = "PSU slot"
            Else
                Slot = "HP PSU slot"
            End If
        ElseIf _BoardLocation = Board.BoardLocation.LpPSU Then
            If _ParentManager.ParentMainframe.AssociatedFrame.HpPSU.BoardName Is Nothing Then
                Slot = "PSU slot"
            Else
                Slot = "LP PSU slot"
            End If
        Else
            Slot = "slot " & CStr(_BoardLocation)
        End If
        question &= Slot & "?"
        dlgClearSlotMessage.Label1.Text = question


        ' Without EMP the custom confirmation dialog asks the question; with EMP a plain OK/Cancel
        ' box does. Cancel in either one aborts before anything changes.
        If Not _ParentManager.ParentMainframe.AssociatedFrame.UseEmp AndAlso dlgClearSlotMessage.ShowDialog = DialogResult.Cancel Then
            Exit Sub
        End If
        If _ParentManager.ParentMainframe.AssociatedFrame.UseEmp AndAlso MsgBoxResult.Cancel = MsgBox(question, MsgBoxStyle.OkCancel) Then
            Exit Sub
        End If

        ' Stop remote menu retrieving and wait for a cycle.
        _ParentManager.StopRemoteMenuAcquisition()
        ' Waits for any refresh already under way to end before the slot list and files are
        ' changed.
        Do : Application.DoEvents() : Loop Until Not _ParentManager.Refreshing

        'Delete clear board from Board list
        _ParentManager.ParentMainframe.AssociatedFrame.ClearSlots()

        'Wait dialogbox
        Dim clearSlotDlg As New dlgConnecting
        clearSlotDlg.StartPosition = FormStartPosition.CenterScreen
        clearSlotDlg.TopMost = True
        clearSlotDlg.lbl.Text = "Clearing " & Slot
        clearSlotDlg.PictureBox1.Image = My.Resources.wait
        clearSlotDlg.Show()

        Application.DoEvents()

        ' Delete slot file.
        Dim filename As String
        ' The file to remove follows the slot: hp_psu.txt, lp_psu.txt, or slotN.txt with N the
        ' location's numeric value.
        If _BoardLocation = Board.BoardLocation.HpPSU Then
            filename = "hp_psu.txt"
        ElseIf _BoardLocation = Board.BoardLocation.LpPSU Then
            filename = "lp_psu.txt"
        Else
            filename = "slot" & CStr(_BoardLocation) & ".txt"
        End If
        If _ParentManager.ParentMainframe.AssociatedFrame.UseEmp Then
            Try
                ' With EMP the frame clears the slot itself. Without it, the slot's file is
                ' deleted from the flash menu folder. Either failure closes the dialog, reports
                ' the error and resumes acquisition.
                _ParentManager.ParentMainframe.AssociatedFrame.ClearEmptySlot(_BoardLocation)
            Catch ex As Exception
                clearSlotDlg.Close()
                CMessageBox.Show(ex.Message, , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                _ParentManager.StartRemoteMenuAcquisition()
                Exit Sub
            End Try
        Else
            Try
                _ParentManager.ParentMainframe.AssociatedFrame.DeleteFile("/user_flash/menu/Current/" & filename, True)
            Catch ex As Exception
                clearSlotDlg.Close()
                CMessageBox.Show(ex.Message, , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                _ParentManager.StartRemoteMenuAcquisition()
                Exit Sub
            End Try
        End If

        clearSlotDlg.Close()

        ' Without EMP the manager's reboot button is clicked unless Ctrl was held, and then
        ' acquisition is restarted. With EMP, acquisition is not restarted here, and
        ' EmptySlotCleared is raised instead.
        If Not _ParentManager.ParentMainframe.AssociatedFrame.UseEmp AndAlso Not withoutWarning Then

            _ParentManager.tsbReboot.PerformClick()

        ElseIf Not _ParentManager.ParentMainframe.AssociatedFrame.UseEmp Then
            _ParentManager.StartRemoteMenuAcquisition()
        End If

        If _ParentManager.ParentMainframe.AssociatedFrame.UseEmp Then
            RaiseEvent EmptySlotCleared(Me)
        End If

    End Sub

    Private Sub tmrEncoderPIDMessage_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrEncoderPIDMessage.Tick

        ' Stopping first makes the timer one-shot. The warning appears only while a mux panel
        ' still exists.
        tmrEncoderPIDMessage.Stop()
        If _MuxPanel IsNot Nothing Then
            CMessageBox.Show("You have to align the SI/SI tables to new PID values." & vbCrLf & "See Multiplexing panel.", , MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

#End Region

End Class
