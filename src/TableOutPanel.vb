' Shows and edits a board slot's Table-Out configuration file, split into BASE and LITE T2
' settings and an individual addressing table. Download has a background worker fetch the file
' from the frame, check its trailing CRC32 and drop the 8-byte prefix into TableOutData.
' Fixed-offset getters then slice that buffer to fill the child panels. Field-change events set
' DataChanged and re-check whether Apply may be enabled. Upload rebuilds the buffer, adds prefix
' and CRC, and sends it. Both directions first disable the parent manager's menu, wait for its
' Refreshing flag to clear, and pump messages with Application.DoEvents until a completion handler
' sets bgwComplete.
Partial Public Class TableOutPanel
#Region "Parent Slot Panel"
    ''' <summary>
    ''' Supplies the board location used in file paths and the ParentManager whose menu is disabled
    ''' and re-enabled around every transfer.
    ''' </summary>
    Private _ParentSlotPanel As SlotPanel
    Sub New(ByVal parentSlotPanel As SlotPanel)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _ParentSlotPanel = parentSlotPanel
        ' These handlers are attached here rather than with Handles; both menu items end in
        ' SetProfileEnabled.
        AddHandler tsmiBaseEnable.Click, AddressOf tsmiBaseEnable_Click
        AddHandler tsmiLiteEnable.Click, AddressOf tsmiLiteEnable_Click
    End Sub
    Private _ReadOnly As Boolean = False
    ''' <summary>
    ''' Setting this disables Apply at once, and SetApplyEnable also checks _ReadOnly, so later
    ''' edits cannot turn Apply back on.
    ''' </summary>
    Property [ReadOnly] As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(value As Boolean)
            _ReadOnly = value
            btnApply.Enabled = Not value
        End Set
    End Property
    Private _IsShown As Boolean = False
    ReadOnly Property IsShown As Boolean
        Get
            Return _IsShown
        End Get
    End Property
    ReadOnly Property DataLoaded As Boolean
        Get
            Return _DataLoaded
        End Get
    End Property
    ReadOnly Property T2SettingsPanel As T2SettingsPanel
        Get
            Return T2SettingsPanel1
        End Get
    End Property
    ReadOnly Property ParentSlotPanel As SlotPanel
        Get

            Return _ParentSlotPanel
        End Get
    End Property
#End Region
#Region "Viewing changes"
    ''' <summary>
    ''' Holds the file body after the CRC and the 8-byte prefix are removed; it is declared empty,
    ''' and an empty buffer stands for no file, bad sync bytes or nothing downloaded.
    ''' </summary>
    Private TableOutData(-1) As Byte
    ''' <summary>
    ''' Set at the end of Download, so Show downloads only the first time; Hide clears it after a
    ''' failed upload.
    ''' </summary>
    Private _DataLoaded As Boolean
    Sub Hide()

        ' After a failed upload this makes the next Show read the file from the frame again.
        If ErrorUploading Then _DataLoaded = False
        Visible = False
        _IsShown = False
    End Sub
    ''' <summary>Shows the panel over the gateway panel; the first showing reads the Table-Out from the frame.</summary>
    Shadows Sub Show()
        ' The menu text offers the opposite of the current state, e.g. BaseEnabled True gives
        ' "Disable BASE".
        tsmiBaseEnable.Text = If(T2SettingsPanel1.BaseEnabled, "Disable", "Enable") & " BASE"
        tsmiLiteEnable.Text = If(T2SettingsPanel1.LiteEnabled, "Disable", "Enable") & " LITE"
        Visible = True
        BringToFront()
        _IsShown = True
        If Not _DataLoaded Then Download()
    End Sub
    ''' <summary>
    ''' Download errors from the worker exit before _DataLoaded is set, so the next Show retries. A
    ''' buffer that does not begin with CC AA is emptied, and the panels are then filled from the
    ''' empty arrays the getters return.
    ''' </summary>
    Sub Download()

        'Displays a wait form
        Dim screenLoc = PointToScreen(Point.Empty)
        Dim frm = New dlgStatus
        ' Centres the wait form on the panel: with a panel 800 px wide and a form 300 px wide, the
        ' form sits 250 px right of the panel's screen origin.
        frm.Left = screenLoc.X + (Me.Width - frm.Width) / 2
        frm.Top = screenLoc.Y + (Me.Height - frm.Height) / 2
        frm.lbl.Text = "Downloading configuration ..."
        frm.pct.Visible = True
        frm.pBar.Visible = False
        frm.pct.Image = My.Resources.download
        frm.Show(Me)


        'First, disables the menu and waits for a possible remote menu acquisition
        _ParentSlotPanel.ParentManager.DisableMenu()

        ' Do…Loop Until runs at least once; DoEvents keeps the UI responsive while the manager
        ' finishes any refresh in progress.
        Application.DoEvents()
        Do
            Application.DoEvents()

        Loop Until Not _ParentSlotPanel.ParentManager.Refreshing

        'Downloads the TableOut Data via background process
        bgwComplete = False
        ' bgwComplete must be reset before starting, because the loop below ends only when
        ' RunWorkerCompleted, raised on this UI thread during DoEvents, sets it.
        bgwDownload.RunWorkerAsync()

        'Waits for background process completion
        Do
            Application.DoEvents()

        Loop Until bgwComplete

        'Handles background process error (if any)
        If bgwMessage.Length > 0 Then
            ' On failure the wait form closes, the menu and remote acquisition are restored, and
            ' _DataLoaded stays False.
            frm.Close()
            _ParentSlotPanel.ParentManager.EnableMenu()
            _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
            MyControls.CMessageBox.Show("Error downloading TableOut file: " & bgwMessage, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub

        End If

        'Handles absence of TableOut file
        If TableOutData.Length <> 0 Then

            'Handles invalid data
            If TableOutData(0) <> &HCC OrElse TableOutData(1) <> &HAA Then Array.Resize(TableOutData, 0)

        End If

        'Populates the Base and Lite tabs with the downloaded data
        Try
            'Populates the base T2 and PLP tables with the downloaded data
            T2SettingsPanel1.BaseT2SettingsPanel.SetPanel(GetBaseL1PreData, GetBasePLPData)

            'Populates the lite T2 and PLP tables with the downloaded data
            T2SettingsPanel1.LiteT2SettingsPanel.SetPanel(GetLiteL1PreData, GetLitePLPData)

            'Calculates the bitrates
            T2SettingsPanel1.CalculatePlpMaxBitrates()

            'Sets labels
            T2SettingsPanel1.SetBaseConfLabels()
            T2SettingsPanel1.SetLiteConfLabels()

            'Sets image of tab pages
            T2SettingsPanel1.SetBaseTabImage()
            T2SettingsPanel1.SetLiteTabImage()

            'Sets bitrate values to individual addressing tables
            For i = 1 To 6
                'Processes Base tableout
                If T2SettingsPanel.BaseEnabled And T2SettingsPanel1.BaseT2SettingsPanel.Item(i).PlpEnabled Then
                    ' For each of the six PLPs, an enabled PLP in an enabled profile gets its
                    ' maximum bitrate: BASE from Item(i), LITE from LitePlpBitrateItem(i).
                    T2SettingsPanel1.BaseT2SettingsPanel.Item(i).SetBitrate(T2SettingsPanel1.Item(i).MaxBitrate)
                End If

                'Processes Lite tableout
                If T2SettingsPanel.LiteEnabled And T2SettingsPanel1.LiteT2SettingsPanel.Item(i).PlpEnabled Then
                    T2SettingsPanel1.LiteT2SettingsPanel.Item(i).SetBitrate(T2SettingsPanel1.LitePlpBitrateItem(i).MaxBitrate)
                End If

            Next

            'Downloads header data to retrieve the transmitter count
            Dim headerData = GetHeaderData()
            Dim txCount As Integer = 0
            ' The transmitter count is read from header bytes 8–9; bytes 03 00 give 3, so
            ' GetIAData copies 96 bytes from offset 672. With no file the count is 0 and the table
            ' is empty.
            If headerData.Length <> 0 Then txCount = BitConverter.ToUInt16(headerData, 8)

            'Populates the individual Addressing Tab
            IndividualAddressingPanel1.SetPanel(txCount, GetIAData(txCount))
        Catch ex As Exception
            ' A failure while filling the panels is only reported; Download still goes on to the
            ' labels and marks the data loaded.
            MyControls.CMessageBox.Show("Error: " & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

        'Starts databse value acquisition
        Try
            IndividualAddressingPanel1.DownloadLabels()
        Catch ex As Exception
            ' An error whose message contains "[550]" is ignored silently, and any other error is
            ' shown; in both cases the steps below still run.
            If Not ex.Message.Contains("[550]") Then
                frm.Close()
                _ParentSlotPanel.ParentManager.EnableMenu()
                _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                MyControls.CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End Try

        'Marks data as loaded and re-enables the menu
        _DataLoaded = True
        frm.Close()
        _ParentSlotPanel.ParentManager.EnableMenu()
        'Disables Apply button if TableOutData file was deleted
        If TableOutData.Length = 0 Then SetApplyEnable()

    End Sub
    Sub RefreshTextFileFields(ByVal FirstTime As Boolean)
        T2SettingsPanel1.RefreshTextFileFields(FirstTime)
    End Sub
#End Region

#Region "Toolstrip"
    Private Sub tsbAutomaticMode_CheckedChanged(sender As Object, e As EventArgs) Handles tsbAutomaticMode.CheckedChanged
        If tsbAutomaticMode.Checked Then
            tsbAutomaticMode.Image = My.Resources.auto_on
        Else
            tsbAutomaticMode.Image = My.Resources.auto_off
        End If

        ' The automatic mode is applied to both the BASE and LITE panels together.
        T2SettingsPanel1.BaseL1PreAndPlpPanel.Automatic = tsbAutomaticMode.Checked
        T2SettingsPanel1.LiteL1PreAndPlpPanel.Automatic = tsbAutomaticMode.Checked

    End Sub

    ''' <summary>
    ''' Only enabled profile tabs are captured. Each one shows inner tab 0 (L1Pre), then tab 1
    ''' (PLP), runs Wait(250), and saves a bitmap under a fixed file name, so one folder holds at
    ''' most four images.
    ''' </summary>
    Private Sub tsbScreenShot_Click(sender As Object, e As EventArgs) Handles tsbScreenShot.Click
        Using fbd = New FolderBrowserDialog
        fbd.RootFolder = Environment.SpecialFolder.Desktop

        'Takes a screenshot of the panel if the user selects save folder
        If fbd.ShowDialog <> DialogResult.Cancel Then

            'Cycles through Base L1Pre and Plp panels
            If T2SettingsPanel1.tbpBase.Enabled Then
                T2SettingsPanel.TabControl.SelectedItem = T2SettingsPanel.TabControl.Items(0)
                T2SettingsPanel1.BaseL1PreAndPlpPanel.TabControl1.SelectedIndex = 0
                Wait(250)
                SaveControlImage(fbd.SelectedPath & "\Base_L1Pre.bmp")
                T2SettingsPanel1.BaseL1PreAndPlpPanel.TabControl1.SelectedIndex = 1
                Wait(250)
                SaveControlImage(fbd.SelectedPath & "\Base_PLP.bmp")
            End If

            'Cycles through Lite L1Pre and Plp panels
            If T2SettingsPanel1.tbpLite.Enabled Then
                T2SettingsPanel.TabControl.SelectedItem = T2SettingsPanel.TabControl.Items(1)
                T2SettingsPanel1.LiteL1PreAndPlpPanel.TabControl1.SelectedIndex = 0
                Wait(250)
                SaveControlImage(fbd.SelectedPath & "\Lite_L1Pre.bmp")
                T2SettingsPanel1.LiteL1PreAndPlpPanel.TabControl1.SelectedIndex = 1
                Wait(250)
                SaveControlImage(fbd.SelectedPath & "\Lite_PLP.bmp")
            End If

        End If
        End Using

    End Sub

    ''' <summary>
    ''' Captures the whole T2SettingsPanel1; Using disposes the bitmap after it is saved.
    ''' </summary>
    Private Sub SaveControlImage(ByVal path As String)
        Using img = GetControlImage(T2SettingsPanel1)
            img.Save(path, Drawing.Imaging.ImageFormat.Bmp)
        End Using
    End Sub

    Private Sub imbClose_Click(sender As Object, e As EventArgs) Handles imbClose.Click
        Hide()
    End Sub
#End Region

#Region "Panel move"
    'For panel move
    Private bMouseDown As Boolean
    ''' <summary>
    ''' The grab point is in pnlTop coordinates, which move with the panel.
    ''' </summary>
    Private MouseLoc As Point

    'Handles initialization of mouse moving
    Private Sub pnlTop_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlTop.MouseDown

        'Initializes the panel move
        If e.Button = MouseButtons.Left Then
            Cursor = Cursors.SizeAll
            Me.BringToFront()
            bMouseDown = True
            MouseLoc = e.Location

        End If
    End Sub

    'Handles mouse moving
    Private Sub pnlTop_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlTop.MouseMove
        If bMouseDown Then
            ' The panel moves by the cursor's offset from the grab point. Grabbed at (10,5) with
            ' the mouse now at (14,7), it shifts by (4,2), which puts the grab point back under
            ' the cursor.
            Location += (e.Location - MouseLoc)

        End If
    End Sub

    'Handles end of mouse move
    Private Sub pnlTop_MouseUp(sender As Object, e As MouseEventArgs) Handles pnlTop.MouseUp

        bMouseDown = False
        Cursor = Cursors.Default

        'Keeps the form within boundaries of the parent
        If Top < 0 Then Top = 0
        If Left < 0 Then Left = 0
        ' Right and bottom are clamped after left and top. With a parent 1000 px wide and a 400 px
        ' panel dropped at Left 700 (Right 1100), Left becomes 600.
        If Right > Parent.Width Then Left = Parent.Width - Width
        If Bottom > Parent.Height Then Top = Parent.Height - Height

    End Sub
#End Region

#Region "Individual Addressing"
    Private Sub rdbT2Settings_CheckedChanged(sender As Object, e As EventArgs) Handles rdbT2Settings.CheckedChanged

        ' The null checks cover the event firing before the child panels exist.
        If T2SettingsPanel1 IsNot Nothing AndAlso IndividualAddressingPanel1 IsNot Nothing Then
            ' The toolstrip belongs to the T2 settings view, so it is hidden whenever the
            ' addressing table is shown.
            If rdbT2Settings.Checked Then
                ToolStrip1.Visible = True
                T2SettingsPanel1.Visible = True
                IndividualAddressingPanel1.Visible = False

            Else
                ToolStrip1.Visible = False
                T2SettingsPanel1.Visible = False
                IndividualAddressingPanel1.Visible = True

            End If

        End If

    End Sub

#End Region

    'Button-related properties and events
#Region "Button-related events"
    ''' <summary>
    ''' A field edit enables Cancel, marks the data changed and re-checks Apply.
    ''' </summary>
    Private Sub T2SettingsPanel1_FieldChanged() Handles T2SettingsPanel1.FieldChanged

        DataChanged = True
        btnCancel.Enabled = True
        SetApplyEnable()

    End Sub

    ''' <summary>
    ''' A bitrate change marks the data changed and re-checks Apply, but does not enable Cancel.
    ''' </summary>
    Private Sub T2SettingsPanel1_PlpBitrateChanged() Handles T2SettingsPanel1.PlpBitrateChanged

        DataChanged = True
        SetApplyEnable()

    End Sub

    Private Sub IndividualAddressingPanel1_FieldChanged() Handles IndividualAddressingPanel1.FieldChanged

        DataChanged = True
        btnCancel.Enabled = True
        SetApplyEnable()

    End Sub
    ''' <summary>The menu switches the board's BASE or LITE profile on or off through its menu variable.</summary>
    Private Sub tsmiBaseEnable_Click(sender As Object, e As EventArgs)
        SetProfileEnabled("BASE En", Not T2SettingsPanel1.BaseEnabled, tsmiBaseEnable)
    End Sub
    Private Sub tsmiLiteEnable_Click(sender As Object, e As EventArgs)
        SetProfileEnabled("LITE En", Not T2SettingsPanel1.LiteEnabled, tsmiLiteEnable)
    End Sub
    ''' <summary>
    ''' Writes "En" or "Off" to the board variable, updates the matching enable flag and relabels
    ''' the item from the first four characters of the name. For "LITE En" with Enable False, the
    ''' variable gets "Off", LiteEnabled becomes False and the text becomes "Enable LITE". Any name
    ''' not starting with "BASE" is treated as LITE.
    ''' </summary>
    Private Sub SetProfileEnabled(ByVal VariableName As String, ByVal Enable As Boolean, ByVal Item As ToolStripMenuItem)
        Dim Board = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(_ParentSlotPanel.BoardLocation)
        Board.Variables(VariableName).Set(If(Enable, "En", "Off"), True)
        If VariableName.StartsWith("BASE") Then T2SettingsPanel1.BaseEnabled = Enable Else T2SettingsPanel1.LiteEnabled = Enable
        Item.Text = If(Enable, "Disable ", "Enable ") & VariableName.Substring(0, 4)
    End Sub
    ''' <summary>
    ''' Reverts only enabled profiles, restores each PLP's maximum bitrate, cancels addressing
    ''' edits, then disables both buttons and clears DataChanged.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Dim pilotPattern As String = T2SettingsPanel1.BaseL1PreAndPlpPanel.cmbPilotPattern.SelectedItem

        'Cancels all L1 Pre and PLP changes
        If T2SettingsPanel1.BaseEnabled Then T2SettingsPanel1.BaseT2SettingsPanel.CancelL1PreChanges()
        If T2SettingsPanel1.LiteEnabled Then T2SettingsPanel1.LiteT2SettingsPanel.CancelL1PreChanges()
        If T2SettingsPanel1.BaseEnabled Then T2SettingsPanel1.BaseT2SettingsPanel.CancelPlpChanges()
        If T2SettingsPanel1.LiteEnabled Then T2SettingsPanel1.LiteT2SettingsPanel.CancelPlpChanges()

        'Resets Individual Addressing fields
        For i As Integer = 1 To 6
            If T2SettingsPanel1.BaseEnabled Then T2SettingsPanel1.BaseT2SettingsPanel.Item(i).SetBitrate(T2SettingsPanel1.Item(i).MaxBitrate)
            If T2SettingsPanel1.LiteEnabled Then T2SettingsPanel1.LiteT2SettingsPanel.Item(i).SetBitrate(T2SettingsPanel1.LitePlpBitrateItem(i).MaxBitrate)
        Next

        IndividualAddressingPanel1.CancelChanges()

        btnCancel.Enabled = False
        btnApply.Enabled = False
        DataChanged = False

    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Upload()
    End Sub
#End Region

#Region "Apply button enable"
    ''' <summary>
    ''' The getters slice TableOutData at fixed offsets: 0–31 header, 32–63 BASE L1Pre, 64–319 BASE
    ''' PLP, 320–351 LITE L1Pre, 352–607 LITE PLP, 32-byte blocks at 608 and 640, and addressing
    ''' from 672. Each returns an empty array for an empty buffer; a non-empty buffer too short for
    ''' a slice makes Array.Copy throw, which Download's Catch reports.
    ''' </summary>
    Private Function GetHeaderData() As Byte()
        If TableOutData.Length = 0 Then Return {}
        Dim Output(31) As Byte
        Array.Copy(TableOutData, Output, 32)
        Return Output

    End Function
    Private Function GetBaseL1PreData() As Byte()
        If TableOutData.Length = 0 Then Return {}
        Dim Output(31) As Byte
        Array.Copy(TableOutData, 32, Output, 0, 32)
        Return Output

    End Function

    Private Function GetBasePLPData() As Byte()
        ' 320 is the end of the BASE PLP section (64 + 256); any shorter buffer yields an empty
        ' array.
        If TableOutData.Length < 320 Then Return {}
        Dim Output(255) As Byte
        Array.Copy(TableOutData, 64, Output, 0, 256)
        Return Output

    End Function

    Private Function GetLiteL1PreData() As Byte()
        If TableOutData.Length = 0 Then Return {}
        Dim Output(31) As Byte
        Array.Copy(TableOutData, 320, Output, 0, 32)
        Return Output

    End Function

    Private Function GetLitePLPData() As Byte()
        If TableOutData.Length = 0 Then Return {}
        Dim Output(255) As Byte
        Array.Copy(TableOutData, 352, Output, 0, 256)
        Return Output

    End Function
    Private Function GetBaseFefData() As Byte()
        If TableOutData.Length = 0 Then Return {}
        Dim Output(31) As Byte
        Array.Copy(TableOutData, 608, Output, 0, 32)
        Return Output

    End Function

    Private Function GetLiteFefData() As Byte()
        If TableOutData.Length = 0 Then Return {}
        Dim Output(31) As Byte
        Array.Copy(TableOutData, 640, Output, 0, 32)
        Return Output

    End Function

    Private Function GetIAData(ByVal TxCount As Integer) As Byte()
        If TableOutData.Length = 0 Then Return {}
        ' TxCount 0 gives Output(-1), an empty array, and the copy moves nothing.
        Dim Output((32 * TxCount) - 1) As Byte
        Array.Copy(TableOutData, 672, Output, 0, 32 * TxCount)
        Return Output

    End Function

    Private Sub SetApplyEnable()

        ' A disabled profile counts as OK; an enabled one needs valid used cells, bitrates and PLP
        ' IDs. Or and And do not short-circuit, so every check runs even for a disabled profile.
        Dim BasePlpOK = Not T2SettingsPanel1.BaseEnabled Or (T2SettingsPanel1.BaseT2SettingsPanel.IsUsedCellsOk And T2SettingsPanel1.AreBitratesOk And T2SettingsPanel1.BaseT2SettingsPanel.ArePlpIdsOk)
        Dim LitePlpOK = Not T2SettingsPanel1.LiteEnabled Or (T2SettingsPanel1.LiteT2SettingsPanel.IsUsedCellsOk And T2SettingsPanel1.AreBitratesOk And T2SettingsPanel1.LiteT2SettingsPanel.ArePlpIdsOk)
        ' Apply also needs the panel to be writable and at least one change pending.
        btnApply.Enabled = (Not _ReadOnly) And BasePlpOK And LitePlpOK And DataChanged

    End Sub

#End Region

#Region "Upload"
    ''' <summary>
    ''' Shared by both workers' completion handlers and the wait loops in Download and Upload; an
    ''' empty bgwMessage means success.
    ''' </summary>
    Private bgwComplete As Boolean
    Private bgwMessage As String
    Private ErrorUploading As Boolean
    ''' <summary>
    ''' Set by the change events, and cleared by Cancel and by a successful upload.
    ''' </summary>
    Dim DataChanged As Boolean = False
    ''' <summary>
    ''' The body is 672 bytes plus 32 per transmitter, then an 8-byte prefix and a 4-byte CRC are
    ''' added. Two transmitters give 736, then 744, then 748 bytes sent.
    ''' </summary>
    Private Sub Upload()

        'Stops the remote menu acquisition, as in any case the menu data will need to be redownloaded
        _ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
        ErrorUploading = False

        'Displays a wait form
        Dim screenLoc = PointToScreen(Point.Empty)
        Dim frm = New dlgConnecting
        frm.Top = screenLoc.Y + (Me.Height - frm.Height) / 2
        frm.Left = screenLoc.X + (Me.Width - frm.Width) / 2
        frm.lbl.Text = "Uploading ..."
        frm.PictureBox1.Image = My.Resources.upload
        frm.Show(Me)

        'Disables the form and waits for any remote menu acquisition
        Me.Enabled = False
        _ParentSlotPanel.ParentManager.DisableMenu()

        Do
            Application.DoEvents()

        Loop Until Not _ParentSlotPanel.ParentManager.Refreshing

        'Builds the file data
        Dim NewData(672 + IndividualAddressingPanel1.Items.Length * 32 - 1) As Byte

        'Adds sync bytes
        NewData(0) = &HCC
        NewData(1) = &HAA

        'Adds field update bytes if any changes have been done
        If T2SettingsPanel1.BaseT2SettingsPanel.IsChanged Or T2SettingsPanel1.LiteT2SettingsPanel.IsChanged Then
            ' The DD BB marker is written only when the BASE or LITE panel reports a change;
            ' otherwise bytes 2–3 stay zero.
            NewData(2) = &HDD
            NewData(3) = &HBB

        End If

        'Adds the version
        NewData(4) = &H6C
        NewData(5) = 0

        'Adds board file version
        NewData(6) = &H44
        NewData(7) = 0

        'Adds no. of Transmitters
        NewData(8) = IndividualAddressingPanel1.Items.Length

        'Adds L1Pre and PLP data
        Array.Copy(T2SettingsPanel1.BaseT2SettingsPanel.GetData, 0, NewData, 32, 288)
        ' Each GetData supplies 288 bytes (32 L1Pre + 256 PLP), matching the offsets the getters
        ' read from on download.
        Array.Copy(T2SettingsPanel1.LiteT2SettingsPanel.GetData, 0, NewData, 320, 288)

        'Adds Lite T2_Frame (secondary T2Frame field)
        NewData(608) = 2
        ' T2Frame is packed as a 24-bit value: bits 0–6 fill bits 1–7 of byte 609 with bit 0
        ' clear, and bytes 610–612 take bits 7–14, 15–22 and 23. T2Frame 300 (0x12C) gives 0x58,
        ' 0x02, 0x00, 0x00.
        NewData(609) = (CLng(T2SettingsPanel1.LiteT2SettingsPanel.T2Frame) << 1) And &HFE
        NewData(610) = (CLng(T2SettingsPanel1.LiteT2SettingsPanel.T2Frame) >> 7) And &HFF
        NewData(611) = (CLng(T2SettingsPanel1.LiteT2SettingsPanel.T2Frame) >> 15) And &HFF
        NewData(612) = (CLng(T2SettingsPanel1.LiteT2SettingsPanel.T2Frame) >> 23) And &H1

        'Adds Base T2_Frame (secondary T2Frame field)
        NewData(640) = 2
        NewData(641) = (CLng(T2SettingsPanel1.BaseT2SettingsPanel.T2Frame) << 1) And &HFE
        NewData(642) = (CLng(T2SettingsPanel1.BaseT2SettingsPanel.T2Frame) >> 7) And &HFF
        NewData(643) = (CLng(T2SettingsPanel1.BaseT2SettingsPanel.T2Frame) >> 15) And &HFF
        NewData(644) = (CLng(T2SettingsPanel1.BaseT2SettingsPanel.T2Frame) >> 23) And &H1


        'Adds Individual Addressing data
        Array.Copy(IndividualAddressingPanel1.GetData, 0, NewData, 672, IndividualAddressingPanel1.Items.Length * 32)

        'Adds header and CRC
        Dim TempData(8 + NewData.Length - 1) As Byte
        ' The body starts at offset 8. Bytes 0–3 hold the fixed timestamp bytes and bytes 4–7 the
        ' body length as an Int32, which Download strips again.
        Array.Copy(NewData, 0, TempData, 8, NewData.Length)

        'Adds timestamp
        TempData(0) = 0
        TempData(1) = 0
        TempData(2) = 0
        TempData(3) = &H82

        'Adds data length
        Array.Copy(BitConverter.GetBytes(NewData.Length), 0, TempData, 4, 4)

        'Calculates and adds the CRC32
        Dim CRCBytes = MyClasses.DTVStream.Collections.PacketCollection.GetCRC32(TempData)
        ' The CRC is computed before resizing, so it covers only the prefix and body; Download
        ' checks the same last four bytes.
        Array.Resize(TempData, TempData.Length + 4)
        Array.Copy(CRCBytes, 0, TempData, TempData.Length - 4, 4)

        'Uploads the file via a background process
        bgwComplete = False
        ' The buffer goes to the worker as its argument. The upload writes under /tmp/user_ram,
        ' whereas Download reads from /user_flash.
        bgwUpload.RunWorkerAsync(TempData)

        'Waits for background process completion
        Do
            Application.DoEvents()

        Loop Until bgwComplete

        'Handles background process error (if any), returns form
        If bgwMessage.Length <> 0 Then
            ' Setting this makes Hide clear _DataLoaded, so the next Show downloads again.
            ErrorUploading = True
            frm.Close()
            _ParentSlotPanel.ParentManager.EnableMenu()
            _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
            MyControls.CMessageBox.Show("Error uploading TableOut file: " & bgwMessage, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Enabled = True
            Exit Sub

        End If

        'Handles error in database writing (if any), returns form
        If IndividualAddressingPanel1.Items.Length <> 0 Then
            ' Labels are sent only when addressing items exist. A failure here exits before
            ' DataChanged and the buttons are reset, so the change stays pending.
            Try
                IndividualAddressingPanel1.UploadLabels()

            Catch ex As Exception
                frm.Close()
                _ParentSlotPanel.ParentManager.EnableMenu()
                _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                MyControls.CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Enabled = True
                Exit Sub
            End Try
        End If

        'In case of success, returns form
        frm.Close()
        _ParentSlotPanel.ParentManager.EnableMenu()
        _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
        Me.Enabled = True

        'Disables the apply and cancel buttons
        btnApply.Enabled = False
        ' Reached only when both the file and the labels were sent.
        btnCancel.Enabled = False
        DataChanged = False

    End Sub

    Private Sub bgwDownload_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwDownload.DoWork
        Dim Data As Byte()

        'Downloads data from TableOut file
        Try
            ' The path comes from the slot's location, e.g. location 3 gives
            ' "/user_flash/mux/slot3/TableOut".
            Data = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.DownloadFile("/user_flash/mux/slot" & _ParentSlotPanel.BoardLocation & "/TableOut")
        Catch ex As Exception
            ' A message containing "550" or "not a plain file" is treated as a missing file: Data
            ' stays Nothing, and the completion handler empties TableOutData.
            If Not ex.Message.Contains("550") AndAlso Not ex.Message.Contains("not a plain file") Then
                e.Result = ex.Message
                Exit Sub
            End If
        End Try

        e.Result = Data
    End Sub
    ''' <summary>
    ''' A string result is an error, a byte array is CRC-checked, and Nothing empties the buffer.
    ''' </summary>
    Private Sub bgwDownload_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwDownload.RunWorkerCompleted
        bgwMessage = ""
        If TypeOf (e.Result) Is String Then
            bgwMessage = e.Result
        ElseIf Not e.Result Is Nothing Then
            Dim Data As Byte() = e.Result

            'CRC Verification
            Dim Temp(3) As Byte
            Array.Copy(Data, Data.Length - 4, Temp, 0, 4)
            Array.Resize(Data, Data.Length - 4)
            Dim CRCBytes = MyClasses.DTVStream.Collections.PacketCollection.GetCRC32(Data)

            ' On the first mismatching byte the message is set and the handler returns with
            ' TableOutData unchanged; Download then reports the error.
            For i As Byte = 0 To 3
                If CRCBytes(i) <> Temp(i) Then
                    bgwMessage = "CRC32 does not match."
                    bgwComplete = True
                    Exit Sub
                End If
            Next

            'Copies data into tableOutdata
            Array.Resize(TableOutData, Data.Length - 8)
            ' The 8-byte prefix (timestamp and length) is dropped, so getter offsets count from
            ' the body. A 748-byte file becomes 744 bytes after the CRC and 736 in TableOutData.
            Array.Copy(Data, 8, TableOutData, 0, TableOutData.Length)
        Else
            Array.Resize(TableOutData, 0)
        End If


        bgwComplete = True
    End Sub

    Private Sub bgwUpload_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwUpload.DoWork
        Dim TempData As Byte() = e.Argument

        'Uploads temporary file
        Try

            _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.UploadData(TempData, "/tmp/user_ram/mux/slot" & _ParentSlotPanel.BoardLocation & "/TableOut", Nothing)
        Catch ex As Exception
            e.Result = ex.Message
            Exit Sub
        End Try

        ' Nothing tells the completion handler the upload succeeded.
        e.Result = Nothing

    End Sub

    Private Sub bgwUpload_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwUpload.RunWorkerCompleted

        bgwMessage = ""
        If Not e.Result Is Nothing Then bgwMessage = e.Result
        bgwComplete = True
    End Sub

#End Region

    ''' <summary>
    ''' The T2 panel sits below pnlTop and the toolstrip. The addressing panel starts right under
    ''' pnlTop, where the toolstrip is hidden in its view, and takes the T2 panel's height. The
    ''' panel's height follows the Apply button plus a 10 px margin.
    ''' </summary>
    Private Sub T2SettingsPanel1_SizeChanged(sender As Object, e As EventArgs) Handles T2SettingsPanel1.SizeChanged
        T2SettingsPanel1.Top = pnlTop.Height + ToolStrip1.Height
        IndividualAddressingPanel1.Top = pnlTop.Bottom
        IndividualAddressingPanel1.Height = T2SettingsPanel1.Height

        Height = btnApply.Bottom + 10

    End Sub
End Class
