' Shows a frame's signal routing as a diagram and lets the user edit it: there is one Slot control
' per populated board slot, plus an EXPO control, and output-to-input links are drawn as lines on
' trPanel. Download reads board names and FPGA revisions from the associated frame and builds the
' Slot controls. It then downloads matrix.txt and passes it through LoadPorts, which deserializes
' the matching .rdf board definition for each slot, and LoadConnections, which turns matrix lines
' into port links. Clicks on link arrows edit those links in memory. BuildMatrix turns the links
' back into lines on a copy of BaseMatrixLines, and Upload sends them, makes a backup and restarts
' routing. Slots, FpgaRevs and BoardList must be filled, with Slots and FpgaRevs index-aligned,
' before LoadPorts and LoadConnections run.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Windows.Forms.ListView
Imports MyClasses.Mainframe
Imports MyControls

Public Class MatrixManagerPanel

#Region "Variables"
    ''' <summary>
    ''' Owning manager form; every frame access, menu enabling, slot tab and close button call goes
    ''' through it.
    ''' </summary>
    Private _ParentManager As frmManager
    ''' <summary>
    ''' Board names built from definition file names: the first six characters of the part before
    ''' "ver", a "/", then the rest of that part. A slot's board is drawable only if its name, or
    ''' its "/X" family name, is in this list.
    ''' </summary>
    Private _BoardList As New List(Of String)
    ''' <summary>
    ''' One Slot control per frame slot that reported a BoardName, in ascending slot order; index j
    ''' here matches FpgaRevs(j).
    ''' </summary>
    Private Slots As New SlotCollection
    ''' <summary>
    ''' Six flags indexed by slot number, set by Slot_ManualRefChanged; after an upload
    ''' tsbUpload_Click passes them to Download as NewSlots and then clears them.
    ''' </summary>
    Private ManualRefs(5) As Boolean
    ''' <summary>
    ''' True from an output's BeginConnection until a valid input is clicked or the connection is
    ''' escaped; ConnectingOutput holds that output meanwhile.
    ''' </summary>
    Private bConnecting As Boolean
    Private ConnectingOutput As Ports.Output
    ''' <summary>
    ''' Screen end point of the rubber-band line currently drawn; Point.Empty means none. The line
    ''' is drawn by XOR, so drawing the same line again erases it, and this field must match what is
    ''' actually on screen.
    ''' </summary>
    Private oldEndPoint As Point = Point.Empty
    Private tempColor As Color
    ''' <summary>
    ''' Revision parsed from each board's FPGA variables, one entry per Slots item at the same
    ''' index, used by LoadPorts to choose a definition file version.
    ''' </summary>
    Private FpgaRevs As New List(Of MyClasses.FirmwareRevision)
    Private _Internal As Boolean = False
    ''' <summary>
    ''' Set by any link made or released through the link arrows; cleared only after
    ''' tsbUpload_Click's upload succeeds.
    ''' </summary>
    Private _MatrixChanged As Boolean = False
    Private _ReadOnly As Boolean = False
    ''' <summary>
    ''' Four-character keys taken from the last downloaded matrix.txt, such as "S3RF" from "S3RF
    ''' F10M"; BuildMatrix clones them as the bare, unlinked form of every line.
    ''' </summary>
    Private BaseMatrixLines() As String = Array.CreateInstance(GetType(String), 0)
    ''' <summary>
    ''' True while the resize handler has hidden the slots and is waiting for tmrRepaintAfterResize
    ''' to show them again.
    ''' </summary>
    Private ResizeBegin As Boolean = False
#End Region

    Public Sub New(ByVal parent As frmManager)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _ParentManager = parent
        ' Search stays hidden until Download finds an EK-MFR/1 main board.
        tsbSearch.Visible = False

        ' The EXPO ports share the handlers used for slot ports, so connecting to or from EXPO
        ' follows the same click and tooltip logic.
        AddHandler Expo1.Output1.BeginConnection, AddressOf Output_BeginConnection
        AddHandler Expo1.Input1.LinkArrowMouseClick, AddressOf Input_LinkArrowMouseClick
        AddHandler Expo1.Input1.LinkArrowMouseEnter, AddressOf Input_MouseEnterLinkArrow
        AddHandler Expo1.Input1.LinkArrowMouseLeave, AddressOf Input_MouseLeaveLinkArrow

        ' BoardList has to be filled before the first Download, which checks every board name
        ' against it.
        LoadManageableBoards()
    End Sub

    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            ' Read-only blocks uploads and searches but leaves local editing buttons such as open,
            ' save and clear alone; Expo1 gets the flag too.
            _ReadOnly = value
            tsbUpload.Enabled = Not value
            tsbSearch.Enabled = Not value
            Expo1.ReadOnly = value

        End Set
    End Property
    Public ReadOnly Property ParentManager() As frmManager
        Get
            Return _ParentManager
        End Get
    End Property
    Public ReadOnly Property BoardList() As List(Of String)
        Get
            Return _BoardList
        End Get
    End Property

    Public Property Internal() As Boolean
        Get
            Return _Internal
        End Get
        Set(ByVal value As Boolean)
            ' ManualMode is pushed to the slots that exist now; LoadPorts reapplies it to slots
            ' created by later downloads, except when the main board is MFR/2.
            _Internal = value
            For Each sl As Slot In Slots
                sl.ManualMode = value
            Next

            ToolStripSeparator3.Visible = value
            tsbBoardManager.Visible = value

            Me.Invalidate()
        End Set
    End Property

    Public ReadOnly Property MatrixChanged() As Boolean
        Get
            Return _MatrixChanged
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the whole panel from the frame. With ShowUI and NewSlots, it first rewrites the
    ''' frame's matrix.txt so the RF line of each flagged slot gets " F10M". It then recreates the
    ''' slots, downloads matrix.txt again, loads ports and connections, and lays out the controls.
    ''' With ShowUI False, errors are thrown instead of shown, and the caller must handle them.
    ''' </summary>
    Public Sub Download(ByVal ShowUI As Boolean, Optional ByVal NewSlots() As Boolean = Nothing)

        Me.Cursor = Cursors.WaitCursor
        Me.AutoScroll = False
        Dim lines() As String

        ' Screen position of the panel, used to center every status dialog over it.
        Dim pt As Point = Me.PointToScreen(Point.Empty)


        ' This pre-step runs only for the callers that pass NewSlots with UI: the search button
        ' and an upload that changed manual references.
        If ShowUI = True And Not NewSlots Is Nothing Then

            CloseButton.Disable(_ParentManager)

            Dim dlg As New dlgStatus
            dlg.Left = pt.X + (Me.Width - dlg.Width) / 2
            dlg.Top = pt.Y + (Me.Height - dlg.Height) / 2
            dlg.lbl.Text = "Retrieving signal routing ..."
            dlg.pct.Image = My.Resources.download
            dlg.pBar.Visible = True
            dlg.pBar.Maximum = 100
            dlg.pBar.Value = 0
            dlg.Show(Me)

            Me.Enabled = False
            _ParentManager.DisableMenu()
            Me.Enabled = False
            Application.DoEvents()


            Me.Invalidate()

            ' Retry loop: Continue Do repeats the download after the user picks Retry, and the
            ' Exit Do at the bottom leaves after the first success.
            Do
                Try
                    _ParentManager.ParentMainframe.AssociatedFrame.DownloadFile("/user_flash/menu/Current/matrix.txt", Common.GetAppDataFolder & "\matrix.txt")
                Catch ex As Exception
                    If CMessageBox.Show("Error while downloading matrix.txt file.", _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                        Continue Do
                    Else
                        dlg.Close()
                        CloseButton.Enable(_ParentManager)
                        _ParentManager.EnableMenu()
                        Me.Enabled = True
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End Try
                Exit Do
            Loop


            Try
                lines = File.ReadAllLines(Common.GetAppDataFolder & "\matrix.txt")
            Catch ex As Exception
                CMessageBox.Show("Error while opening matrix.txt file.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                dlg.Close()
                _ParentManager.EnableMenu()
                Me.Enabled = True
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' Patching stops at the first "EXPO" line, "commenti" line or blank line. Character 1
            ' is the slot digit and characters 2 and 3 are the pin. A flagged slot's RF line that
            ' has no value yet, i.e. under five characters, gets " F10M"; for example "S2RF" with
            ' NewSlots(2) True becomes "S2RF F10M".
            For i As Integer = 0 To lines.Length - 1
                If lines(i).StartsWith("EXPO") OrElse lines(i) = "commenti" OrElse lines(i).Length = 0 Then Exit For
                Dim slot As Integer = CInt(lines(i).Substring(1, 1))
                If lines(i).Substring(2, 2) = "RF" AndAlso NewSlots(slot) AndAlso lines(i).Length < 5 Then lines(i) &= " F10M"
            Next

            ' The status dialog is closed before Upload, which opens its own.
            dlg.Close()


            Do
                Try
                    ' Passing reboot True makes Upload store and back up the file without sending
                    ' the routing start command; showMessage False suppresses the "updated"
                    ' notice.
                    Upload(lines, True, False)
                Catch ex As Exception
                    If CMessageBox.Show("Error while uploading matrix.txt file.", _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                        Continue Do
                    Else
                        dlg.Close()
                        Me.Enabled = True
                        _ParentManager.EnableMenu()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End Try
                Exit Do
            Loop

            CloseButton.Enable(_ParentManager)



        End If

        ' The old slots are disposed and both Slots and FpgaRevs are emptied together, so the loop
        ' below rebuilds them index-aligned from zero.
        For Each s As Slot In Slots
            Me.Controls.Remove(s)
            s.Dispose()
            s = Nothing
        Next
        Slots.Clear()
        FpgaRevs.Clear()
        Expo1.Visible = False
        ' EXPO stays hidden until the main board check at the end of the layout decides whether to
        ' show it.
        Expo1.VisiblePorts = EXPO.PortVisible.None

        If ShowUI = True Then
            ' The default dlgStatus form instance is reused from here on, so BuildMatrix and later
            ' steps update the same dialog.
            dlgStatus.Left = pt.X + (Me.Width - dlgStatus.Width) / 2
            dlgStatus.Top = pt.Y + (Me.Height - dlgStatus.Height) / 2
            dlgStatus.lbl.Text = "Retrieving boards ..."
            dlgStatus.pct.Image = My.Resources.wait
            dlgStatus.pBar.Visible = True
            dlgStatus.pBar.Maximum = 70
            dlgStatus.pBar.Value = 0
            If Not dlgStatus.Visible Then dlgStatus.Show(Me)
            Me.Enabled = False
            ' Message pumping continues until the manager finishes its own refresh of the frame,
            ' so the board names read below are current.
            Do
                Application.DoEvents()
            Loop While _ParentManager.Refreshing
        End If


        ' The loop index is both the frame slot index and the BoardLocation value passed to the
        ' manager.
        For i As Integer = 0 To _ParentManager.ParentMainframe.AssociatedFrame.Slots.Count - 1

            ' For each slot flagged in NewSlots the board's text file is fetched again; if the
            ' error message contains "[550]", the slot is cleared on the frame.
            If Not NewSlots Is Nothing Then
                If i < NewSlots.Length Then
                    If NewSlots(i) = True Then
                        Try
                            _ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(i)).DownloadTextFile()
                        Catch ex As Exception
                            If ex.Message.Contains("[550]") Then _ParentManager.ParentMainframe.AssociatedFrame.ClearSlot(CType(i, MyClasses.Mainframe.Board.BoardLocation))
                        End Try
                    End If
                End If
            End If

            ' Only slots that report a BoardName get a Slot control and an FpgaRevs entry; the
            ' others leave no gap in either list.
            If Not _ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(i)).BoardName Is Nothing Then
                If Not NewSlots Is Nothing Then
                    If NewSlots.Length > i Then
                        If NewSlots(i) = True Then
                            ' A newly flagged board that has no tab yet gets one; SlotPanels is
                            ' indexed by slot plus one, so slot 0 uses SlotPanels(1).
                            If _ParentManager.GetTabFromBoardLocation(CType(i, Board.BoardLocation)) Is Nothing Then

                                _ParentManager.AddSlotTab(CType(i, Board.BoardLocation))
                                _ParentManager.SlotPanels(i + 1).Connect(False)
                                _ParentManager.SlotPanels(i + 1).ShowPanels()
                            End If
                        End If
                    End If
                End If


                ' An unknown name with "-" at index 8 is cut to its first eight characters, so a
                ' suffix after the dash does not stop a lookup of the base name.
                Dim b As String = _ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(i)).BoardName
                If BoardList.IndexOf(b) = -1 AndAlso b.Length > 8 AndAlso CStr(b.Chars(8)) = "-" Then
                    b = b.Substring(0, 8)
                End If
                If b <> "Empty" Then
                    If BoardList.IndexOf(b) = -1 Then
                        ' Family name: everything up to and including "/" followed by "X", for
                        ' example "ABCDEF/3" becomes "ABCDEF/X". With no "/", IndexOf gives -1 and
                        ' the family name is just "X". LoadPorts applies the same fallback.
                        Dim i3 As Integer = b.IndexOf("/")
                        Dim base As String = b.Substring(0, i3 + 1) & "X"
                        If BoardList.IndexOf(base) = -1 Then
                            ' With UI, the warning is shown and the status dialog rebuilt, and the
                            ' loop goes on. The slot is still created, and LoadPorts later gives
                            ' it no visible ports. Without UI, the exception aborts the download.
                            If ShowUI Then
                                _ParentManager.Enabled = True
                                dlgStatus.Close()
                                CMessageBox.Show("The board " & b & " on slot " & CStr(i) & " is not manageable from Signal routing panel." & vbCrLf & _
                                                                                   "Get the board definition file from Syremex and import them by ""Import board definition"" button.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                                dlgStatus.Left = pt.X + (Me.Width - dlgConnecting.Width) / 2
                                dlgStatus.Top = pt.Y + (Me.Height - dlgConnecting.Height) / 2
                                dlgStatus.lbl.Text = "Retrieving boards ..."
                                dlgStatus.pct.Image = My.Resources.wait
                                dlgStatus.Show(Me)
                                Me.Enabled = False
                                _ParentManager.DisableMenu()
                                Application.DoEvents()
                            Else
                                Me.Cursor = Cursors.Default
                                Throw New Exception("The board " & b & " on slot " & CStr(i) & " is not manageable from Signal routing panel." & vbCrLf & _
                                                                                   "Get the board definition file from Syremex and import them by ""Import board definition"" button.")
                            End If
                        End If
                    End If
                End If

                ' Sum of major*1000+minor over every variable whose name contains "FPGA" or
                ' "Fpga". Values that contain a letter or "---" are ignored, and a value without
                ' "." sets the sum to 1000. For example, "2.15" gives 2015, which becomes "2.15"
                ' again below.
                Dim fpgarev As UInteger = 0

                For Each var As Board.MenuVariable In _ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(i)).Variables
                    If var.Name.Contains("FPGA") OrElse var.Name.Contains("Fpga") Then
                        Dim okk As Boolean = True
                        Dim v As String = var.CurrentValue.Trim
                        For j As Integer = 0 To v.Length - 1
                            If Char.IsLetter(v.Chars(j)) Then okk = False
                        Next
                        If var.CurrentValue.Contains("---") Then okk = False

                        If okk = True Then
                            ' Split with a String argument uses its first character, '.', as the
                            ' separator; only the first two parts are read.
                            Dim s() As String = var.CurrentValue.Split(".")
                            If s.Length = 1 Then
                                fpgarev = 1000
                            Else
                                Dim firstnumber As String = s(0).Trim
                                Dim secondnumber As String = s(1).Trim
                                Dim x As Integer
                                Dim y As Integer
                                If Integer.TryParse(firstnumber, x) = False OrElse Integer.TryParse(secondnumber, y) = False Then
                                    If ShowUI Then
                                        _ParentManager.Enabled = True
                                        dlgStatus.Close()
                                        CMessageBox.Show("The board " & b & " on slot " & CStr(i) & " has invalid FPGA revision: " & var.CurrentValue.Trim, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        dlgStatus.Left = pt.X + (Me.Width - dlgConnecting.Width) / 2
                                        dlgStatus.Top = pt.Y + (Me.Height - dlgConnecting.Height) / 2
                                        dlgStatus.lbl.Text = "Retrieving boards ..."
                                        dlgStatus.pct.Image = My.Resources.wait
                                        dlgStatus.Show(Me)
                                        Me.Enabled = False
                                        _ParentManager.DisableMenu()
                                        Application.DoEvents()
                                    Else
                                        Me.Cursor = Cursors.Default
                                        Throw New Exception("The board " & b & " on slot " & CStr(i) & " has invalid FPGA revision: " & var.CurrentValue.Trim)
                                    End If

                                End If
                                fpgarev += CUInt(x * 1000 + y)
                            End If
                        End If
                    End If
                Next
                ' No usable FPGA value gives 1000, stored as revision "1.0"; otherwise 2015 splits
                ' into x1 = 2 and y1 = 15.
                If fpgarev = 0 Then fpgarev = 1000
                Dim x1 As Integer = CInt(Math.Floor(fpgarev / 1000))
                Dim y1 As Integer = CInt(fpgarev - x1 * 1000)
                FpgaRevs.Add(New MyClasses.FirmwareRevision(x1 & "." & y1))

                ' The first slot created hides its top panel part so the stack starts flush at the
                ' top.
                Dim sl As New Slot
                sl.SlotNumber = CType(i, Board.BoardLocation)
                If Slots.Count = 0 Then
                    sl.TopPanelPartVisible = False
                End If
                ' Size changes restack the slots below this one and resize trPanel; see
                ' Slot_SizeChanged.
                AddHandler sl.SizeChanged, AddressOf Slot_SizeChanged

                ' Every slot has eight outputs and eight inputs, all wired up even if the board
                ' definition leaves some unused.
                For k As Integer = 0 To 7
                    AddHandler sl.Outputs(k).BeginConnection, AddressOf Output_BeginConnection
                    AddHandler sl.Inputs(k).LinkArrowMouseClick, AddressOf Input_LinkArrowMouseClick
                    AddHandler sl.Inputs(k).LinkArrowMouseEnter, AddressOf Input_MouseEnterLinkArrow
                    AddHandler sl.Inputs(k).LinkArrowMouseLeave, AddressOf Input_MouseLeaveLinkArrow
                Next
                AddHandler sl.ManualRefChanged, AddressOf Slot_ManualRefChanged
                ' The slot starts at zero size centered near the top; its final width and position
                ' are set once all slots are loaded.
                sl.Size = New System.Drawing.Size(0, 0)
                sl.Location = New System.Drawing.Point((Me.Width - sl.Width) / 2, 11)
                sl.Anchor = AnchorStyles.Top
                ' BoardName may be the shortened name used for definition lookups, while
                ' RealBoardName keeps the frame's full name.
                sl.BoardName = b
                sl.RealBoardName = _ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(i)).BoardName
                Panel2.Controls.Add(sl)
                Slots.Add(sl)

            End If



        Next

        If ShowUI Then
            dlgStatus.pBar.Value = 0
            dlgStatus.pBar.Maximum = 100
            dlgStatus.lbl.Text = "Downloading signal routing ..."
            dlgStatus.pct.Image = My.Resources.download
            Application.DoEvents()
        End If


        ' This download includes any " F10M" patch written in the pre-step, so the rebuilt slots
        ' read the patched lines.
        Do
            Try
                _ParentManager.ParentMainframe.AssociatedFrame.DownloadFile("/user_flash/menu/Current/matrix.txt", Common.GetAppDataFolder & "\matrix.txt")
            Catch ex As Exception
                If ShowUI Then
                    If CMessageBox.Show("Error downloading matrix.txt file.", _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                        Continue Do
                    Else
                        dlgStatus.Close()
                        Me.Enabled = True
                        _ParentManager.EnableMenu()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Else
                    Me.Cursor = Cursors.Default
                    Throw New Exception("Error downloading matrix.txt file.")
                End If
            End Try
            Exit Do
        Loop

        Wait(500)

        lines = File.ReadAllLines(Common.GetAppDataFolder & "\matrix.txt")

        ' An empty file aborts before BaseMatrixLines or any port is touched, so the previous keys
        ' stay in place.
        If lines.Length = 0 Then
            If ShowUI Then
                Me.Enabled = True
                _ParentManager.EnableMenu()
                Me.Enabled = True
                dlgStatus.Close()

                Me.Cursor = Cursors.Default
                CMessageBox.Show("The file matrix.txt is corrupted: zero length.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Else
                Me.Cursor = Cursors.Default
                Throw New Exception("The file matrix.txt is corrupted: zero length.")
            End If
            Exit Sub
        End If

        ' Keys are rebuilt from every line up to "commenti" or a blank line, EXPO lines included.
        ' Each such line must have at least four characters, because Substring(0, 4) throws
        ' otherwise.
        Array.Resize(BaseMatrixLines, 0)

        For Each s As String In lines
            If s = "commenti" OrElse s.Length = 0 Then Exit For
            Array.Resize(BaseMatrixLines, BaseMatrixLines.Length + 1)
            BaseMatrixLines(BaseMatrixLines.Length - 1) = s.Substring(0, 4)

        Next

        If ShowUI Then
            dlgStatus.pBar.Value = 0
            dlgStatus.pBar.Maximum = 3
            dlgStatus.lbl.Text = "Loading graphics ..."
            dlgStatus.pct.Image = My.Resources.wait
            Application.DoEvents()
        End If




        ' Ports must be loaded first, because LoadConnections finds ports by the DataPins that
        ' LoadPorts assigns.
        Try
            LoadPorts()
        Catch ex As Exception
            If ShowUI Then
                CMessageBox.Show("Error loading ports.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                dlgStatus.Close()
                Me.Enabled = True
                _ParentManager.EnableMenu()
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                Me.Cursor = Cursors.Default
                Throw New Exception("Error loading ports.")
            End If
        End Try

        dlgStatus.pBar.Value = 1
        Application.DoEvents()

        Try
            LoadConnections(lines)
        Catch ex As Exception
            If ShowUI Then
                CMessageBox.Show("Error loading connections.", _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                dlgStatus.Close()
                Me.Enabled = True
                _ParentManager.EnableMenu()
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                Me.Cursor = Cursors.Default
                Throw New Exception("Error loading connections.")
            End If
        End Try

        dlgStatus.pBar.Value = 3
        Wait(150)


        If ShowUI Then
            dlgStatus.Close()
            Me.Enabled = True
            _ParentManager.EnableMenu()
            Application.DoEvents()
        End If


        ' Each slot is set to width 958 and centered in Panel2, and trPanel is narrowed to the
        ' strip between the output and input columns so the links are drawn in that strip.
        If Slots.Count <> 0 Then
            For Each sl As Slot In Slots

                sl.Width = 958
                sl.Left = (Panel2.Width - sl.Width) / 2

            Next

            ' The gap between the outputs and the inputs (MyPanel22 itself may be stretched by the layout, as under Mono).
            trPanel.Width = Slots(0).Outputs(0).Parent.Width - 2 * Slots(0).Outputs(0).Width
            trPanel.Left = (Panel2.Width - trPanel.Width) / 2


            Dim name As String = _ParentManager.ParentMainframe.AssociatedFrame.MainBoard.BoardName
            ' EXPO is shown only for MFR/1 or MFR/2 main boards, aligned with the first slot; the
            ' last slot's bottom part is shown only when EXPO sits below it.
            If name.Contains("MFR/1") OrElse name.Contains("MFR/2") Then
                Expo1.VisiblePorts = EXPO.PortVisible.Both
                Expo1.Visible = True
                Expo1.Left = Slots(0).Left
            End If

            Slots(Slots.Count - 1).BottomPanelPartVisible = Expo1.Visible

        End If

        Me.AutoScroll = True

        Me.Cursor = Cursors.Default
        If _ParentManager.ParentMainframe.AssociatedFrame.MainBoard.BoardName.Contains("EK-MFR/1") Then tsbSearch.Visible = True

    End Sub

    ''' <summary>
    ''' Rebuilds _BoardList from every file in the definition folder, whatever its extension, using
    ''' the same naming rule as LoadManageableBoards but leaving the list dialog alone. For example,
    ''' "ABCDEF3ver1.2.rdf" loses ".rdf", splits at "ver" into "ABCDEF3", and becomes "ABCDEF/3".
    ''' </summary>
    Public Sub SetComboList()

        _BoardList.Clear()

        Dim f As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(Application.StartupPath & "\MfrManager\Matrix Manager\Board Defs")

        For i As Byte = 0 To f.Count - 1
            Dim file As New IO.FileInfo(f(i))
            Dim s() As String = file.Name.Substring(0, file.Name.Length - file.Extension.Length).Replace("ver", "!").Split(CChar("!"))
            Dim Name As String = s(0).Substring(0, 6) & "/" & s(0).Substring(6)
            If Not _BoardList.Contains(Name) Then _BoardList.Add(Name)

        Next

    End Sub

#Region "Toolbar buttons"
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        ' Saved format: six lines with the BoardName of Slots(0) to Slots(5), then the built
        ' matrix lines, separated by LF with no trailing LF; tsbOpen_Click reads the same layout
        ' back.
        If SaveFileDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Dim Lines As String = ""
            ' BuildMatrix shows its own progress dialog and disables the manager while it runs.
            Dim mx() As String = BuildMatrix()
            For i As Byte = 0 To 5
                Lines &= Slots(i).BoardName & Chr(10)
            Next

            For i As Byte = 0 To mx.Length - 2
                Lines &= mx(i) & Chr(10)
            Next
            Lines &= mx(mx.Length - 1)

            File.WriteAllText(SaveFileDlg.FileName, Lines)
        End If
    End Sub

    Private Sub tsbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOpen.Click
        If OpenFileDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Application.DoEvents()
            ' The first six lines become slot board names and the rest become matrix lines; a
            ' 40-line file gives Header(0..5) and Matrix(0..33).
            Dim Lines() As String = File.ReadAllLines(OpenFileDlg.FileName)
            Dim Header(5) As String
            Dim Matrix(Lines.Length - 7) As String

            Array.Copy(Lines, Header, 6)
            Array.Copy(Lines, 6, Matrix, 0, Lines.Length - 6)

            For i As Byte = 0 To 5
                Slots(i).BoardName = Header(i)
            Next

            ' Ports are reloaded for the opened board names before the links, while
            ' BaseMatrixLines still holds the keys from the last download for any later upload.
            LoadPorts()
            LoadConnections(Matrix)

            Me.Refresh()
            trPanel.Invalidate()
        End If
    End Sub

    Private Sub tsbDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDownload.Click
        Download(True)

    End Sub

    Private Sub tsbUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbUpload.Click

        ' Upload already reports its own errors, so a failure here just ends the click without
        ' resetting the flags.
        Dim mx() As String = BuildMatrix()
        Try
            Upload(mx, False, True)
        Catch ex As Exception
            Exit Sub
        End Try
        ' If any slot's manual reference changed, one Download with ManualRefs adds " F10M" to
        ' those slots' RF lines and rebuilds the panel; then every flag is cleared.
        For i As Integer = 0 To 5
            If ManualRefs(i) = True Then
                Download(True, ManualRefs)
                For j As Integer = 0 To 5
                    ManualRefs(j) = False
                Next
                Exit For
            End If
        Next
        _MatrixChanged = False

    End Sub
    Private Sub tsbSearch_Click(sender As Object, e As EventArgs) Handles tsbSearch.Click
        ' The dialog is a default form instance, so its checkboxes are reset to keep earlier
        ' choices from carrying over.
        dlgSearchNew.chkSlot0.Checked = False
        dlgSearchNew.chkSlot1.Checked = False
        dlgSearchNew.chkSlot2.Checked = False
        dlgSearchNew.chkSlot3.Checked = False
        dlgSearchNew.chkSlot4.Checked = False
        dlgSearchNew.chkSlot5.Checked = False
        If dlgSearchNew.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim slots(5) As Boolean
            slots(0) = dlgSearchNew.chkSlot0.Checked
            slots(1) = dlgSearchNew.chkSlot1.Checked
            slots(2) = dlgSearchNew.chkSlot2.Checked
            slots(3) = dlgSearchNew.chkSlot3.Checked
            slots(4) = dlgSearchNew.chkSlot4.Checked
            slots(5) = dlgSearchNew.chkSlot5.Checked
            ' The checked slots act as NewSlots: Download refetches those boards, adds their tabs
            ' and gives their RF lines " F10M".
            Download(True, slots)


        End If
    End Sub
    Private Sub tsbClearAllConnections_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClearAllConnections.Click
        ' Only the link data on slot ports is cleared; Refresh and the trPanel Invalidate trigger
        ' the timer-driven redraw, which then draws nothing for them.
        For Each sl As Slot In Slots
            For Each p As Ports.Output In sl.Outputs
                p.ConnectedTo.Clear()
            Next
            For Each p As Ports.Input In sl.Inputs
                p.ConnectionFrom = Nothing
            Next
        Next
        Me.Refresh()
        trPanel.Invalidate()

    End Sub

    Private Sub tsbShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbShowList.Click
        dlgBoardsList.ShowDialog()
        Me.Invalidate()

    End Sub


    Private Sub tsbImportBoard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbImportBoard.Click

        Dim s As String = ""

        OpenFileDialog1.Title = "Import new board"


        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            s = My.Computer.FileSystem.GetName(OpenFileDialog1.FileName)

            ' The copy goes ahead when no file of that name exists, or when the user does not
            ' answer No to overwriting it.
            If (My.Computer.FileSystem.FileExists(Application.StartupPath & "\MfrManager\Matrix Manager\Board Defs\" & s) = False) OrElse (MsgBox("The file " & s & " already exists. Overwrite it?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.No) Then

                My.Computer.FileSystem.CopyFile(OpenFileDialog1.FileName, Application.StartupPath & "\MfrManager\Matrix Manager\Board Defs\" & s, True)
                ' The board list and dialog are reloaded right away, but slots already shown keep
                ' their ports until the next Download or Open.
                LoadManageableBoards()

                dlgBoardsList.ShowDialog()
                SetComboList()

            End If
        End If

    End Sub


    Private Sub tsbBoardManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBoardManager.Click
        frmBoardManager.ShowDialog(Me)

    End Sub

#End Region


#Region "Slots"

    ''' <summary>
    ''' Restacks the slots after one changes size: each slot with a higher slot number than the
    ''' sender moves to the bottom of the slot before it. EXPO goes under the last slot, and trPanel
    ''' spans from the first slot's top over the total height. For example, slot heights 100, 120
    ''' and 100 plus a 50-high EXPO give a trPanel height of 370.
    ''' </summary>
    Private Sub Slot_SizeChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim s As Slot = CType(sender, Slot)
        If Slots.Count = 0 Then Exit Sub
        Dim hrefs As Integer
        For i As Integer = 0 To Slots.Count - 1
            hrefs += Slots(i).Height
            ' Slots are added in ascending slot number, so the slot at index 0 is never moved here
            ' and Slots(i - 1) always exists.
            If Slots(i).SlotNumber > s.SlotNumber Then
                Slots(i).Top = Slots(i - 1).Bottom

            End If

        Next
        Expo1.Top = Slots(Slots.Count - 1).Bottom
        hrefs += Expo1.Height
        trPanel.Top = Slots(0).Top
        trPanel.Height = hrefs
    End Sub

    ''' <summary>
    ''' Set the manual ref changed value to true
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <remarks></remarks>
    Private Sub Slot_ManualRefChanged(ByVal sender As Slot)
        ' SlotNumber is used directly as an index into the six flags.
        ManualRefs(sender.SlotNumber) = True
    End Sub

#End Region

#Region "Connections"

    Private Sub Output_BeginConnection(ByVal sender As Ports.Output)
        ' Starting a new connection cancels a pending one first; the rubber band must be erased
        ' before ConnectingOutput changes, since erasing redraws from that output's link point.
        If bConnecting Then
            RemoveReversibleLine()
            ConnectingOutput.EscapeConnecting()
        End If
        tempColor = SystemColors.Control
        ConnectingOutput = sender
        bConnecting = True

        ' A bidirectional port sits in both columns of its slot, so its input twin is hidden to
        ' keep it from being linked to itself.
        If sender.Properties.Type = Ports.PortDef.PortType.Bidirectional Then
            Dim s As Slot = CType(sender.ParentSlot, Slot)
            For i As Integer = 0 To s.VisibleInputs - 1
                Dim inp As Ports.Input = s.Inputs(i)
                If inp.Properties.Name = sender.Properties.Name Then
                    inp.Visible = False
                    Exit For
                End If
            Next
        End If

        ' While an EXPO output is connecting, EXPO shows only its output port.
        If TypeOf (sender.ParentSlot) Is EXPO Then
            Expo1.VisiblePorts = EXPO.PortVisible.Output
        End If
    End Sub

    ''' <summary>
    ''' Decides the tooltip and preview for a hovered input arrow. While connecting, a free
    ''' compatible input gets the rubber band and a "make" hint; busy or incompatible inputs
    ''' suppress the tooltip through the ByRef flag. When idle, only connected inputs show a
    ''' "release" hint.
    ''' </summary>
    Private Sub Input_MouseEnterLinkArrow(ByVal sender As Ports.Input, ByRef preventToolTip As Boolean)
        If bConnecting Then
            If Not sender.Connected Then
                If IsGoodInputForConnection(sender) Then
                    DrawReversibleLine(sender.LinkPoint)
                    sender.ToolTipMessage = "Click to make connection."
                Else
                    preventToolTip = True
                End If

            Else
                preventToolTip = True
            End If

        Else
            If Not sender.Connected Then
                preventToolTip = True
            Else
                sender.ToolTipMessage = "Click to release connection."
            End If
            'Let tooltip do its default work
        End If

    End Sub

    Private Sub Input_MouseLeaveLinkArrow(ByVal sender As Ports.Input)
    End Sub


    ''' <summary>
    ''' Handles two cases. A click on a free input while an output is connecting creates the link. A
    ''' click on a connected input while nothing is connecting releases it. Every other combination
    ''' returns early, so redraw and _MatrixChanged happen only on a real change.
    ''' </summary>
    Private Sub Input_LinkArrowMouseClick(ByVal sender As Ports.Input)
        If Not sender.Connected Then
            If Not ConnectingOutput Is Nothing AndAlso IsGoodInputForConnection(sender) Then
                bConnecting = False
                ' Links are stored on both ends, ConnectedTo on the output and ConnectionFrom on
                ' the input, and BuildMatrix, DrawConnections and release all rely on the two
                ' staying in step.
                ConnectingOutput.ConnectedTo.Add(sender)
                sender.ConnectionFrom = ConnectingOutput
                RemoveReversibleLine()
                ConnectingOutput = Nothing

                ' Linking to a bidirectional input hides its output twin in the same slot,
                ' matching what Output_BeginConnection did on the source side.
                If sender.Properties.Type = Ports.PortDef.PortType.Bidirectional Then
                    Dim s As Slot = CType(sender.ParentSlot, Slot)
                    For i As Integer = 0 To s.VisibleOutputs - 1
                        Dim out As Ports.Output = s.Outputs(i)
                        If out.Properties.Name = sender.Properties.Name Then
                            out.Visible = False
                            Exit For
                        End If
                    Next
                End If

                If TypeOf (sender.ParentSlot) Is EXPO Then
                    Expo1.VisiblePorts = EXPO.PortVisible.Input
                End If

            Else
                Exit Sub
            End If

        Else
            If bConnecting = False Then

                ' Releasing shows the twins again that were hidden when the link was made, both on
                ' the input's slot and on the source output's slot.
                If sender.Properties.Type = Ports.PortDef.PortType.Bidirectional Then
                    Dim s As Slot = CType(sender.ParentSlot, Slot)
                    For i As Integer = 0 To s.VisibleOutputs - 1
                        Dim out As Ports.Output = s.Outputs(i)
                        If out.Properties.Name = sender.Properties.Name Then
                            out.Visible = True
                            Exit For
                        End If
                    Next
                End If


                If sender.ConnectionFrom.Properties.Type = Ports.PortDef.PortType.Bidirectional Then
                    Dim s As Slot = CType(sender.ConnectionFrom.ParentSlot, Slot)
                    For i As Integer = 0 To s.VisibleInputs - 1
                        Dim inp As Ports.Input = s.Inputs(i)
                        If inp.Properties.Name = sender.ConnectionFrom.Properties.Name Then
                            inp.Visible = True
                            Exit For
                        End If
                    Next
                End If


                If TypeOf (sender.ConnectionFrom.ParentSlot) Is EXPO OrElse TypeOf (sender.ParentSlot) Is EXPO Then
                    Expo1.VisiblePorts = EXPO.PortVisible.Both
                End If
                ' Both ends are cleared here, in the same order as the link was made.
                sender.ConnectionFrom.ConnectedTo.Remove(sender)
                sender.ConnectionFrom = Nothing

            Else
                Exit Sub
            End If

        End If
        Me.Refresh()
        trPanel.Invalidate()
        _MatrixChanged = True
    End Sub

    Private Sub Port_SpeedRectMouseClick(ByVal sender As Ports.Port)
        MsgBox("The value inside the yellow rectangle shows the speed rate" & vbCrLf & _
               "of the port, in Mb/s.", MsgBoxStyle.Information, Nothing)
    End Sub

    ''' <summary>
    ''' trPanel.Paint only starts this timer; drawing in the tick puts the lines on top after the
    ''' panel's own paint has finished. Stopping first makes each Paint produce a single redraw.
    ''' </summary>
    Private Sub tmrPaintConnections_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPaintConnections.Tick
        tmrPaintConnections.Stop()
        If trPanel.IsDisposed Then Exit Sub ' the panel's own timers outlive it: nothing disposes them
        DrawConnections()
    End Sub

#End Region

    Private Sub trPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trPanel.Click
        If bConnecting Then EscapeConnecting()
    End Sub

    ''' <summary>
    ''' The mouse position is converted to screen coordinates because the rubber band and port
    ''' LinkPoints are all in screen space.
    ''' </summary>
    Private Sub trPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trPanel.MouseMove
        If bConnecting Then
            DrawReversibleLine(trPanel.PointToScreen(e.Location))
        End If
    End Sub

    Private Sub trPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles trPanel.Paint
        tmrPaintConnections.Start()
    End Sub

    ''' <summary>
    ''' When the panel moves, the XOR line is erased at its old screen position before that position
    ''' stops matching the line on screen.
    ''' </summary>
    Private Sub Me_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        If bConnecting Then
            If Not oldEndPoint = Point.Empty Then
                RemoveReversibleLine()
                oldEndPoint = Point.Empty
            End If
        End If
    End Sub

    ''' <summary>
    ''' The first Resize hides the slots, trPanel and EXPO; each SizeChanged restarts the timer, so
    ''' they are shown again only after size changes stop for one timer interval.
    ''' </summary>
    Private Sub MatrixManagerPanel_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Not ResizeBegin Then
            ResizeBegin = True
            For Each sl As Slot In Slots
                sl.Visible = False
            Next
            trPanel.Visible = False
            Expo1.Visible = False
            tmrRepaintAfterResize.Start()
        End If
    End Sub

    Private Sub Me_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' _ParentManager is still Nothing during InitializeComponent, and the tick handler
        ' dereferences it, so the timer is not started before the constructor sets it.
        If Not _ParentManager Is Nothing Then
            tmrRepaintAfterResize.Stop()
            tmrRepaintAfterResize.Start()
        End If
    End Sub

    Private Sub tmrRepaintAfterResize_Tick(sender As Object, e As EventArgs) Handles tmrRepaintAfterResize.Tick
        tmrRepaintAfterResize.Stop()
        Dim name As String = _ParentManager.ParentMainframe.AssociatedFrame.MainBoard.BoardName
        For Each sl As Slot In Slots
            sl.Visible = True
        Next
        trPanel.Visible = True
        ' EXPO visibility follows the same main board rule as Download.
        If name.Contains("MFR/1") OrElse name.Contains("MFR/2") Then Expo1.Visible = True
        ResizeBegin = False
    End Sub

#Region "Helper functions"
    ''' <summary>
    ''' Fills BoardList and the list dialog from the *.rdf files only, without duplicates; a missing
    ''' folder leaves both empty, so every board then counts as not manageable.
    ''' </summary>
    Private Sub LoadManageableBoards()
        BoardList.Clear()
        dlgBoardsList.ListBox1.Items.Clear()
        If Directory.Exists(Application.StartupPath & "\MfrManager\Matrix Manager\Board Defs") Then

            Dim di As New IO.DirectoryInfo(Application.StartupPath & "\MfrManager\Matrix Manager\Board Defs")
            Dim fi As IO.FileInfo() = di.GetFiles("*.rdf")

            For Each file As IO.FileInfo In fi
                Dim s() As String = file.Name.Substring(0, file.Name.Length - file.Extension.Length).Replace("ver", "!").Split(CChar("!"))
                Dim Name As String = s(0).Substring(0, 6) & "/" & s(0).Substring(6)
                If Not BoardList.Contains(Name) Then
                    BoardList.Add(Name)
                    dlgBoardsList.ListBox1.Items.Add(Name)
                End If
            Next

        End If


    End Sub


    ''' <summary>
    ''' For each slot, loads the board definition file whose version best fits the slot's FPGA
    ''' revision, and assigns its port definitions, colors, clock and reference to the slot's fixed
    ''' eight inputs and eight outputs. Slots without a usable definition get zero visible ports and
    ''' are skipped by the connection and matrix code.
    ''' </summary>
    Private Sub LoadPorts()

        Dim filetoload As String = Nothing

        ' Colors are handed out in sequence from a reset start, so the same boards get the same
        ' output colors on every load.
        PortColors.Reset()


        For j As Integer = 0 To Slots.Count - 1

            If Not _ParentManager.ParentMainframe.AssociatedFrame.MainBoard.BoardName.Contains("MFR/2") AndAlso _Internal Then
                Slots(j).ManualMode = True
            End If

            Select Case Slots.Item(j).BoardName
                Case "Empty", ""
                Case Else
                    Dim bd As String
                    If BoardList.IndexOf(Slots.Item(j).BoardName) = -1 Then
                        Dim slashIndex As Integer = Slots.Item(j).BoardName.IndexOf("/") ' -1 for a name with no "/" (EK-ENR)
                        Dim bas As String = Slots.Item(j).BoardName.Substring(0, slashIndex + 1) & "X"
                        If BoardList.IndexOf(bas) = -1 Then
                            'mi è entrato nel case di board X ma non c'è il rdf della board X
                            Slots.Item(j).VisibleInputs = 0
                            Slots.Item(j).VisibleOutputs = 0
                            Continue For
                        Else
                            bd = bas
                        End If
                    Else
                        bd = Slots.Item(j).BoardName
                    End If
                    Dim filetoload0 As String = Nothing

                    ' Candidate files are the board or family name without "/" followed by
                    ' "ver*.rdf", e.g. "ABCDEF/X" searches "ABCDEFXver*.rdf"; the text after "ver"
                    ' is the file's version.
                    Dim fs As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(Application.StartupPath & "\MfrManager\Matrix Manager\Board Defs", _
                                                                                              Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, bd.Replace("/", "") & "ver*.rdf")

                    Dim ver As MyClasses.FirmwareRevision = MyClasses.FirmwareRevision.Empty()
                    Dim maxver As MyClasses.FirmwareRevision = MyClasses.FirmwareRevision.Empty()

                    For Each f As String In fs
                        Dim file As New IO.FileInfo(f)
                        Dim s() As String = file.Name.Substring(0, file.Name.Length - file.Extension.Length).Replace("ver", "!").Split(CChar("!"))
                        ver = New MyClasses.FirmwareRevision(s(1))
                        ' A file is kept if the slot revision passes IsGreaterOrEqualsTo against
                        ' the file's version and it is the first such file or passes IsGreaterThen
                        ' against the best so far; an empty slot revision accepts every file, so
                        ' the last one listed wins.
                        If FpgaRevs.Item(j).IsEmpty OrElse (FpgaRevs.Item(j).IsGreaterOrEqualsTo(ver) AndAlso (filetoload0 Is Nothing OrElse ver.IsGreaterThen(maxver))) Then
                            filetoload0 = f
                            maxver = New MyClasses.FirmwareRevision(s(1))
                        End If
                    Next

                    If filetoload0 Is Nothing Then
                        'not start, because I have verified before that it exists a board file with our board name. This case occours only when 
                        'the board don't have a defined or wrong defined FPGA version
                        MsgBox("No matrix definition for FPGA version " & FpgaRevs.Item(j).ToString & " of board on slot " & CStr(j) & " (" & Slots.Item(j).BoardName & ")",
                               MsgBoxStyle.Exclamation)
                        Slots.Item(j).VisibleInputs = 0
                        Slots.Item(j).VisibleOutputs = 0
                        Continue For
                    End If
                    filetoload = filetoload0

                    ' The stream is closed in Finally, so a failed deserialization does not leave
                    ' the file open; the exception still reaches Download as "Error loading
                    ' ports".
                    Dim fs1 As IO.FileStream = File.Open(filetoload, IO.FileMode.Open)
                    Dim bin As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    bin.Binder = New MyClasses.OwnTypesBinder
                    Dim brd As BoardDef
                    Try
                        brd = CType(bin.Deserialize(fs1), BoardDef)
                    Finally
                        fs1.Close()
                    End Try

                    Dim outCount As Integer = 0, inCount As Integer = 0

                    ' Ports are placed in definition order, with separate counters for outputs and
                    ' inputs. A bidirectional port takes one slot in each column with the same
                    ' PortDef, and the code later matches twins by Properties.Name.
                    For Each port As Ports.PortDef In brd.Ports

                        Select Case port.Type
                            Case Ports.PortDef.PortType.Output
                                'values supplied by portcolor are changed in output class
                                Dim mout As Ports.Output = Slots.Item(j).Outputs(outCount)
                                mout.Properties = port
                                mout.ForeColor = PortColors.GetNextColor
                                outCount += 1
                            Case Ports.PortDef.PortType.Input
                                Slots.Item(j).Inputs(inCount).Properties = port
                                inCount += 1
                            Case Ports.PortDef.PortType.Bidirectional
                                'values supplied by portcolor are changed in output class
                                Dim mout As Ports.Output = Slots.Item(j).Outputs(outCount)
                                mout.Properties = port
                                mout.ForeColor = PortColors.GetNextColor
                                outCount += 1
                                Slots.Item(j).Inputs(inCount).Properties = port
                                inCount += 1
                        End Select

                    Next

                    Slots.Item(j).VisibleOutputs = outCount
                    Slots.Item(j).VisibleInputs = inCount

                    ' Only the three listed clock texts map to a code; any other text leaves s as
                    ' Nothing, so Clk ends up Nothing and BuildMatrix writes no CK value.
                    If Not brd.Clk Is Nothing Then
                        Dim s As String
                        Select Case brd.Clk
                            Case "10 MHz"
                                s = "F10M"
                            Case "25 MHz"
                                s = "F25M"
                            Case "50 MHz"
                                s = "F50M"
                        End Select
                        Slots.Item(j).Clk = s
                    End If

                    ' The reference from the definition is a default; LoadConnections overrides it
                    ' from the RF lines in the matrix file.
                    If Not brd.Ref Is Nothing AndAlso brd.Ref = "Yes" Then Slots.Item(j).Ref = Slot.RefValue.Yes Else Slots.Item(j).Ref = Slot.RefValue.No
            End Select

        Next

    End Sub
    ''' <summary>
    ''' Turns matrix lines into port links. A line is "S", the slot digit, a two-character pin, a
    ''' space, then a value: "EXPO", "S" with a slot digit and pin, or a code such as "F10M". The
    ''' key names the input side and the value names the output feeding it, so "S2xx S4yy" links the
    ''' slot 4 output that carries pin yy to the slot 2 input that carries pin xx.
    ''' </summary>
    Private Sub LoadConnections(ByVal MatrixLines() As String)

        Dim s As String = ""

        For j As Integer = 0 To Slots.Count - 1
            For k As Integer = 0 To 7
                Slots.Item(j).Outputs(k).ConnectedTo.Clear()
                Slots.Item(j).Inputs(k).ConnectionFrom = Nothing
            Next
        Next

        Dim skippedLine As New List(Of Byte)


        For i As Byte = 0 To MatrixLines.Length - 1
            s = MatrixLines(i)
            ' Parsing stops at the first EXP line, "commenti" line or line starting with "F". An
            ' EXP line is left in s for the EXPO input handling after the loop, while an F line
            ' blanks s so that step is skipped.
            If s.StartsWith("EXP") OrElse s = "commenti" Then Exit For
            If s.StartsWith("F") Then
                s = ""
                Exit For
            End If
            ' Clock lines already consumed as part of a clocked data link are skipped by index.
            If skippedLine.Contains(i) = True Then Continue For

            Dim por As String = s.Substring(2, 2)
            Dim slotNumber As Byte = CByte(s.Substring(1, 1))

            Dim sl As Slot = Slots.GetItemBySlot(slotNumber)

            If sl Is Nothing Then Continue For

            If por = "RF" Then
                ' "S3RF F10M" has nine characters, so a length over eight means a value is
                ' present; any value other than F10M sets the reference to No.
                If s.Length > 8 AndAlso s.Substring(5, 4) = "F10M" Then
                    sl.Ref = Slot.RefValue.Yes
                Else
                    sl.Ref = Slot.RefValue.No
                End If
                Continue For
            End If
            If por = "CK" AndAlso s.Length > 8 AndAlso s.Contains("MHz") Then
                sl.Clk = s.Substring(5, 4)
            End If

            Dim startpor As Ports.Output = Nothing

            ' A bare key, or a key with only a space after it, describes no link.
            If s.Length <= 8 Then Continue For
            Dim tos As String = s.Substring(5)
            Dim slotTo As Integer = -1
            Dim pon As String = ""
            Dim graphOK As Boolean

            ' An EXPO value means the source is EXPO's output; the link is drawn only if this
            ' slot's board is listed under its exact name.
            If tos = "EXPO" Then
                startpor = Expo1.Output1

                If Not Slots.GetItemBySlot(slotNumber).BoardName = "Empty" _
                    And Not BoardList.IndexOf(Slots.GetItemBySlot(slotNumber).BoardName) = -1 Then
                    graphOK = True
                End If
            Else
                slotTo = CInt(tos.Substring(1, 1))
                Dim slTo As Slot = Slots.GetItemBySlot(slotTo)
                ' A slot-to-slot link is drawn only when both slots exist, neither is "Empty", and
                ' both exact board names are in BoardList.
                If Not slTo Is Nothing AndAlso _
                    (Not sl.BoardName = "Empty" And Not slTo.BoardName = "Empty" _
                    And Not BoardList.IndexOf(sl.BoardName) = -1 And Not BoardList.IndexOf(slTo.BoardName) = -1) Then
                    graphOK = True
                End If
            End If

            If graphOK Then


                If slotTo <> -1 Then

                    ' The output is the first visible output of the value's slot whose DataPins
                    ' include the value's pin; with no match, the line is ignored.
                    pon = tos.Substring(2, 2)
                    Dim slFrom As Slot = Slots.GetItemBySlot(slotTo)
                    If slFrom Is Nothing Then Continue For
                    For k As Integer = 0 To slFrom.VisibleOutputs - 1
                        If Slots.GetItemBySlot(slotTo).Outputs(k).Properties.DataPins.Contains(pon) Then
                            startpor = Slots.GetItemBySlot(slotTo).Outputs(k)
                            Exit For
                        End If
                    Next
                    If startpor Is Nothing Then Continue For
                End If




                For p As Integer = 0 To sl.VisibleInputs - 1
                    Dim inp As Ports.Input = sl.Inputs(p)
                    If inp.Properties.DataPins.Contains(por) Then
                        ' Ports with several data pins have one line per pin, so once the first
                        ' line has made the link, the later ones stop here.
                        If inp.ConnectionFrom Is startpor Then Exit For

                        If Not inp.Properties.ClockPin Is Nothing Then
                            Dim refClk As String = "S" & CStr(slotNumber) & inp.Properties.ClockPin & " S" & CStr(slotTo) & startpor.Properties.ClockPin
                            Dim x As Boolean = False
                            For y As Byte = CByte(slotNumber * 10) To CByte(slotNumber * 10 + 9)
                                If MatrixLines(y) = refClk Then
                                    skippedLine.Add(y)
                                    x = True
                                    Exit For
                                End If
                            Next
                            If x = False Then Exit For
                        End If


                        startpor.ConnectedTo.Add(inp)
                        inp.ConnectionFrom = startpor
                        ' The input takes the color of its source output so both ends match the
                        ' line drawn between them.
                        inp.ForeColor = startpor.ForeColor
                        ' Bidirectional twins are hidden on both ends, as when the user makes the
                        ' link by hand.
                        If startpor.Properties.Type = Ports.PortDef.PortType.Bidirectional Then
                            Dim scid As Slot = CType(startpor.ParentSlot, Slot)
                            For scid1 As Integer = 0 To scid.VisibleInputs - 1
                                Dim inp1 As Ports.Input = scid.Inputs(scid1)
                                If inp1.Properties.Name = startpor.Properties.Name Then
                                    inp1.Visible = False
                                    Exit For
                                End If
                            Next
                        End If
                        If inp.Properties.Type = Ports.PortDef.PortType.Bidirectional Then
                            Dim scid As Slot = CType(inp.ParentSlot, Slot)
                            For scid1 As Integer = 0 To scid.VisibleOutputs - 1
                                Dim out1 As Ports.Output = scid.Outputs(scid1)
                                If out1.Properties.Name = inp.Properties.Name Then
                                    out1.Visible = False
                                    Exit For
                                End If
                            Next
                        End If
                        Exit For
                    End If

                Next
            End If

        Next

        ' A stopped-on EXPO line "EXPO S<slot><pin>" links that slot's output carrying the pin to
        ' EXPO's input, if that slot's board is listed; EXPO then shows only its input port.
        If Not String.IsNullOrEmpty(s) AndAlso s.Length > 8 Then
            Dim t As String = s.Substring(5)
            If Not t.StartsWith("F") Then
                Dim sto As Byte = CByte(t.Substring(1, 1))
                If Not Slots.GetItemBySlot(sto) Is Nothing AndAlso BoardList.IndexOf(Slots.GetItemBySlot(sto).BoardName) <> -1 Then
                    Dim p1 As String = t.Substring(2, 2)
                    For j As Integer = 0 To Slots.GetItemBySlot(sto).VisibleOutputs - 1
                        Dim sou As Ports.Output = Slots.GetItemBySlot(sto).Outputs(j)
                        If sou.Properties.DataPins.Contains(p1) Then
                            sou.ConnectedTo.Add(Expo1.Input1)
                            Expo1.Input1.ConnectionFrom = sou
                            Expo1.VisiblePorts = EXPO.PortVisible.Input

                        End If
                    Next
                End If
            End If
        End If

        ' The 10 MHz box of each slot follows Ref only once all RF lines have been read.
        For j As Integer = 0 To Slots.Count - 1
            If Slots(j).Ref = Slot.RefValue.Yes Then
                Slots(j).Is10MHzChecked = True
            Else
                Slots(j).Is10MHzChecked = False
            End If
        Next


    End Sub
    ''' <summary>
    ''' An input fits the connecting output only when both have a clock pin or neither has;
    ''' ConnectingOutput must be set before this is called.
    ''' </summary>
    Private Function IsGoodInputForConnection(ByVal inPort As Ports.Input) As Boolean
        'Evaluate if the output connecting has clocking and the input port block has too
        If Not ((ConnectingOutput.Properties.ClockPin Is Nothing And inPort.Properties.ClockPin Is Nothing) Or _
            (Not ConnectingOutput.Properties.ClockPin Is Nothing And Not inPort.Properties.ClockPin Is Nothing)) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Rebuilds matrix lines from the current links. It starts from a copy of the bare keys, so any
    ''' line not rewritten stays unlinked. Each link rewrites the input's key as "key
    ''' S&lt;out-slot&gt;&lt;out-pin&gt;", pairing data pins by position up to the shorter list. For
    ''' example, two input pins and three output pins produce two lines. A key missing from the base
    ''' lines gives IndexOf -1, and SetValue then throws.
    ''' </summary>
    Private Function BuildMatrix() As String()

        Me.Cursor = Cursors.WaitCursor
        dlgStatus.pBar.Maximum = Slots.Count
        dlgStatus.pBar.Value = 0
        dlgStatus.lbl.Text = "Building routing file ..."
        dlgStatus.pct.Image = My.Resources.wait

        Dim pt As Point = Me.PointToScreen(Point.Empty)
        dlgStatus.Left = pt.X + (Me.Width - dlgStatus.Width) / 2
        dlgStatus.Top = pt.Y + (Me.Height - dlgStatus.Height) / 2
        dlgStatus.Show(Me)

        _ParentManager.Enabled = False

        Dim ms() As String = CType(BaseMatrixLines.Clone, String())

        Dim s1 As String
        Dim i3 As Integer
        For s As Integer = 0 To Slots.Count - 1

            For o As Integer = 0 To Slots.Item(s).VisibleOutputs - 1

                'entra nel ciclo for e fa il confronto solo se l'output tocca un input
                Select Case Slots.Item(s).Outputs(o).ConnectedTo.Count
                    Case Is > 0

                        For Each inp As Ports.Input In Slots.Item(s).Outputs(o).ConnectedTo
                            If TypeOf (inp.ParentSlot) Is EXPO Then
                                s1 = ""
                            Else
                                s1 = "S" & CStr(inp.ParentSlot.Slot)
                            End If

                            For j As Integer = 0 To Math.Min(inp.Properties.DataPins.Count, Slots.Item(s).Outputs(o).Properties.DataPins.Count) - 1
                                Dim dataPinIn As String = inp.Properties.DataPins(j)
                                Dim dataPinOut As String = Slots.Item(s).Outputs(o).Properties.DataPins(j)
                                i3 = System.Array.IndexOf(ms, s1 & dataPinIn)
                                ms.SetValue((s1 & dataPinIn & " S" & Slots.Item(s).SlotNumber.ToString & dataPinOut), i3)
                            Next
                            ' The clock pin pair gets its own line in the same format, which
                            ' LoadConnections later requires and skips.
                            If Not inp.Properties.ClockPin Is Nothing Then
                                i3 = System.Array.IndexOf(ms, s1 & inp.Properties.ClockPin)
                                ms.SetValue((s1 & inp.Properties.ClockPin & " S" & Slots.Item(s).SlotNumber.ToString & Slots.Item(s).Outputs(o).Properties.ClockPin), i3)
                            End If


                        Next

                End Select
            Next
            ' Ref No leaves the bare "S<n>RF" key, which LoadConnections reads back as No.
            If Slots.Item(s).Ref = Slot.RefValue.Yes Then
                s1 = "S" & CStr(Slots.Item(s).SlotNumber) & "RF"
                i3 = System.Array.IndexOf(ms, s1)
                ms.SetValue(s1 & " F10M", i3)
            End If

            If Not Slots.Item(s).Clk Is Nothing Then
                s1 = "S" & CStr(Slots.Item(s).SlotNumber) & "CK"
                i3 = System.Array.IndexOf(ms, s1)
                ' The CK value is written only when the base lines contain that slot's CK key.
                If i3 <> -1 Then ms.SetValue(s1 & " " & Slots.Item(s).Clk, i3)
            End If
            dlgStatus.pBar.Value = CInt(s)
            Application.DoEvents()
        Next

        ' Each input fed by EXPO's output gets "EXPO" as its value, the form LoadConnections reads
        ' as an EXPO source.
        If Expo1.Output1.ConnectedTo.Count > 0 Then
            For Each inp As Ports.Input In Expo1.Output1.ConnectedTo
                For j As Integer = 0 To Math.Min(inp.Properties.DataPins.Count, Expo1.Output1.Properties.DataPins.Count) - 1
                    Dim dataPinIn As String = inp.Properties.DataPins(j)
                    Dim dataPinOut As String = Expo1.Output1.Properties.DataPins(j)
                    s1 = "S" & CStr(inp.ParentSlot.Slot)
                    i3 = System.Array.IndexOf(ms, s1 & dataPinIn)
                    ms.SetValue((s1 & dataPinIn & " EXPO"), i3)
                Next


            Next
        End If

        dlgStatus.pBar.Value = Slots.Count
        Wait(200)
        dlgStatus.Close()
        _ParentManager.Enabled = True
        Me.Cursor = Cursors.Default
        Return ms
    End Function

    ''' <summary>
    ''' Sends lines to the frame's Current matrix.txt and copies it to Backup through a system
    ''' command. When reboot is False, it also sends the routing start command twice, two seconds
    ''' apart. A failed upload is rethrown after the UI is restored, so Download's retry loop and
    ''' tsbUpload_Click see it; later failures are only reported.
    ''' </summary>
    Private Sub Upload(ByVal lines() As String, ByVal reboot As Boolean, ByVal showMessage As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Dim dlg As New dlgStatus()

        dlg.pBar.Visible = True
        dlg.pBar.Maximum = 100
        dlg.pBar.Value = 0
        dlg.pct.Image = My.Resources.upload
        dlg.lbl.Text = "Uploading routing file ..."

        ' Horizontal centering uses the manager's width, while vertical placement uses the
        ' manager's top plus this panel's height.
        dlg.Left = _ParentManager.Left + (_ParentManager.Width - dlg.Width) / 2
        dlg.Top = _ParentManager.Top + (Me.Height - dlg.Height) / 2

        dlg.Show(_ParentManager)
        Me.Enabled = False
        _ParentManager.DisableMenu()


        Me.Invalidate()

        ' One byte per character followed by an LF after every line, including the last; ["S1RF",
        ' "S2RF F10M"] becomes 4+1+9+1 = 15 bytes.
        Dim byteArray() As Byte = Array.CreateInstance(GetType(Byte), 0)
        Dim count As Integer = 0
        For Each s As String In lines
            Array.Resize(byteArray, byteArray.Length + s.Length + 1)
            For Each c As Char In s
                byteArray(count) = CByte(Asc(c))
                count += 1
            Next
            byteArray(count) = 10 '"LF"
            count += 1
        Next

        CloseButton.Disable(_ParentManager)

        Dim uploadErr As Exception = Nothing
        Try
            _ParentManager.ParentMainframe.AssociatedFrame.UploadData(byteArray, "/user_flash/menu/Current/matrix.txt", Nothing)
        Catch ex As Exception
            CMessageBox.Show("Upload error: " & ex.Message, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            uploadErr = ex
            GoTo FINE
        End Try
        Wait(150)
        dlg.pBar.Value = 0
        dlg.lbl.Text = "Backing up ..."
        dlg.pct.Image = My.Resources.wait
        Application.DoEvents()

        Try
            _ParentManager.ParentMainframe.AssociatedFrame.SendSystemCommand("cp /user_flash/menu/Current/matrix.txt /user_flash/menu/Backup/matrix.txt", 5000, Nothing)
        Catch ex As Exception
            CMessageBox.Show("Error backing up matrix file to Backup directory: " & ex.Message, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' After a failed backup the telnet session is dropped and the upload ends without an
            ' exception, since the file itself was stored.
            _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
            GoTo FINE
        End Try
        dlg.pBar.Value = 100
        Wait(100)
        CloseButton.Enable(_ParentManager)

        ' When reboot is True, the start command is not sent; the dialog just closes.
        If Not reboot Then

            dlg.pBar.Value = 0
            dlg.lbl.Text = "Starting signal routing ..."
            Application.DoEvents()


            Try
                _ParentManager.ParentMainframe.AssociatedFrame.SendSystemCommand("invia_matrice", 5000, Nothing)
            Catch ex As Exception
                CMessageBox.Show("Error starting signal routing: " & ex.Message, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Choosing OK jumps to BOOTT, which closes the dialog and continues to the
                ' optional message; Cancel goes straight to cleanup.
                If CMessageBox.Show("Press OK to reboot or press Cancel to exit.", _ParentManager.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.None) = Windows.Forms.DialogResult.OK Then
                    GoTo BOOTT
                End If
                GoTo FINE

            End Try

            ' Twenty 100 ms steps of 5 each fill the bar from 0 to 100 before the command is sent
            ' a second time.
            Dim c As Integer = 2000
            Do
                Wait(100)
                dlg.pBar.Value += 5
                c -= 100
            Loop While c > 0

            Try
                _ParentManager.ParentMainframe.AssociatedFrame.SendSystemCommand("invia_matrice", 5000, Nothing)
            Catch ex As Exception
                CMessageBox.Show("Error starting signal routing: " & ex.Message, _ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                If CMessageBox.Show("Press OK to reboot or press Cancel to exit.", _ParentManager.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.None) = Windows.Forms.DialogResult.OK Then
                    GoTo BOOTT
                End If
                GoTo FINE
            End Try

            dlg.Close()
            _ParentManager.Activate()
        Else
BOOTT:
            dlg.Close()
        End If

        If showMessage Then
            dlg = New dlgStatus

            dlg.Left = _ParentManager.Left + (_ParentManager.Width - dlg.Width) / 2
            dlg.Top = _ParentManager.Top + (Me.Height - dlg.Height) / 2
            dlg.pBar.Visible = False
            dlg.pct.Image = Nothing
            dlg.lbl.Text = "Signal routing updated."
            dlg.Show(_ParentManager)
            Application.DoEvents()

            Wait(1000)
        End If
' Every path ends here: the UI is re-enabled, the dialog closed, and the close button restored
' only when the manager has a Container.
FINE:
        Me.Enabled = True
        _ParentManager.EnableMenu()
        dlg.Close()
        _ParentManager.Activate()
        If Not _ParentManager.Container Is Nothing Then CloseButton.Enable(_ParentManager)
        Me.Cursor = Cursors.Default
        Me.Invalidate()
        If Not uploadErr Is Nothing Then Throw New Exception("Upload error: " & uploadErr.Message, uploadErr)


    End Sub

    ''' <summary>
    ''' Draws an XOR line in screen coordinates from the connecting output's link point, first
    ''' erasing any previous one, so only one rubber band is ever on screen; ConnectingOutput must
    ''' be set.
    ''' </summary>
    Private Sub DrawReversibleLine(ByVal endPoint As Point)
        If Not oldEndPoint.IsEmpty Then RemoveReversibleLine()

        ControlPaint.DrawReversibleLine(ConnectingOutput.LinkPoint, endPoint, tempColor)
        oldEndPoint = endPoint
    End Sub
    ''' <summary>
    ''' Drawing the same XOR line a second time restores the pixels under it; nothing is drawn when
    ''' no line is recorded.
    ''' </summary>
    Private Sub RemoveReversibleLine()
        If oldEndPoint.IsEmpty Then Exit Sub
        ControlPaint.DrawReversibleLine(ConnectingOutput.LinkPoint, oldEndPoint, tempColor)
        oldEndPoint = Point.Empty
    End Sub

    ''' <summary>
    ''' Draws every link directly on trPanel through CreateGraphics rather than in a Paint handler,
    ''' so the lines vanish on the next paint and the timer redraws them. Link points are converted
    ''' from screen to trPanel coordinates, and each line takes its output's color.
    ''' </summary>
    Private Sub DrawConnections()
        Dim g As Graphics = trPanel.CreateGraphics
        g.SmoothingMode = SmoothingMode.HighQuality
        g.InterpolationMode = InterpolationMode.HighQualityBilinear
        Dim p As New Pen(Color.Black)

        For i As Integer = 0 To Slots.Count - 1
            For j As Integer = 0 To Slots.Item(i).VisibleOutputs - 1
                If Slots.Item(i).Outputs(j).Connected Then
                    Dim o As Ports.Output = Slots.Item(i).Outputs(j)
                    Dim beginPoint As Point = trPanel.PointToClient(o.LinkPoint)

                    For k As Integer = 0 To o.ConnectedTo.Count - 1
                        Dim z As Ports.Input = Slots.Item(i).Outputs(j).ConnectedTo.Item(k)
                        Dim endPoint As Point = trPanel.PointToClient(z.LinkPoint)
                        DrawLine(g, p, beginPoint, endPoint, Slots.Item(i).Outputs(j).ForeColor)
                    Next



                End If
            Next
        Next
        ' EXPO's output links are drawn separately because Expo1 is not in Slots; links into
        ' EXPO's input come from slot outputs and are drawn by the loop above.
        If Expo1.Output1.ConnectedTo.Count > 0 Then
            Dim beginPoint As Point = trPanel.PointToClient(Expo1.Output1.LinkPoint)


            For k As Integer = 0 To Expo1.Output1.ConnectedTo.Count - 1
                Dim z As Ports.Input = Expo1.Output1.ConnectedTo.Item(k)
                Dim endPoint As Point = trPanel.PointToClient(z.LinkPoint)

                DrawLine(g, p, beginPoint, endPoint, Expo1.Output1.ForeColor)
            Next
        End If

        g.Dispose()
        p.Dispose()
    End Sub

    Private Sub DrawLine(ByVal g As Graphics, ByVal p As Pen, ByVal beginPoint As Point, ByVal endPoint As Point, ByVal color As Color)
        Dim temp As Color = color

        ' While the panel is disabled, lines are drawn with alpha 50 so they look faded along with
        ' the ports.
        If Not Me.Enabled Then
            temp = Color.FromArgb(50, temp.R, temp.G, temp.B)
        End If

        p.Color = temp
        ' Both ends are raised one pixel to line up with the arrow centers.
        beginPoint.Offset(0, -1)
        endPoint.Offset(0, -1)

        p.Width = 1.7!

        g.DrawLine(p, beginPoint, endPoint)
    End Sub

    ''' <summary>
    ''' Averages each RGB channel and uses alpha 150; red (255,0,0) and blue (0,0,255) give
    ''' (128,0,128), since CInt rounds 127.5 to the even 128.
    ''' </summary>
    Private Function GetMixColor(ByVal c1 As Color, ByVal c2 As Color) As Color
        Dim c1R As Integer = c1.R
        Dim c1G As Integer = c1.G
        Dim c1B As Integer = c1.B
        Dim c2R As Integer = c2.R
        Dim c2G As Integer = c2.G
        Dim c2B As Integer = c2.B
        Return Color.FromArgb(150, CInt((c1R + c2R) / 2), CInt((c1G + c2G) / 2), CInt((c1B + c2B) / 2))
    End Function

    ''' <summary>
    ''' The rubber band is erased while ConnectingOutput is still set, because the erase redraws
    ''' from its link point; EXPO shows both ports again only if neither is linked.
    ''' </summary>
    Private Sub EscapeConnecting()
        bConnecting = False

        RemoveReversibleLine()
        ConnectingOutput.EscapeConnecting()
        ConnectingOutput = Nothing
        If Expo1.Output1.Connected = False And Expo1.Input1.Connected = False Then
            Expo1.VisiblePorts = EXPO.PortVisible.Both
        End If

    End Sub


#End Region

    ''' <summary>
    ''' Set to True when the boot wait worker completes.
    ''' </summary>
    Private bWaitBooting As Boolean

    ''' <summary>
    ''' Polls the Mainframe passed as the worker argument with an SNMP get once a second; every
    ''' exception is swallowed, so the loop ends only when a get succeeds.
    ''' </summary>
    Private Sub bgwWaitBooting_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwWaitBooting.DoWork
        Dim mf As MyClasses.Mainframe = CType(e.Argument, MyClasses.Mainframe)
        Do
            Try
                mf.Mfr2Compatibility.SNMP.Get(1, 1, True)
                Exit Do
            Catch ex As Exception

            End Try
            Threading.Thread.Sleep(1000)
        Loop
    End Sub

    Private Sub bgwWaitBooting_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bgwWaitBooting.RunWorkerCompleted
        bWaitBooting = True
    End Sub

End Class
