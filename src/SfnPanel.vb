' Edits, for one SFN board, the list of transmitters that the board's MIP file describes, one
' SfpTxItem row each. Download reads the optional TxLabels file and the MIP file from the board's
' folder on the frame, decodes them with ReadTransmitters and fills rows through AddItem and
' SetItem. Apply collects the rows in on-screen order through GetInitInfo, refuses duplicate TX
' Ids, encodes them with WriteTransmitters and uploads both files. Apply stays disabled until a
' Download has succeeded and while the panel is read-only. The rows are positioned by hand through
' Top, and Items always orders them by that position.
Imports MyClasses.DTVStream.DVBTables.MIP
Imports MyControls

''' <summary>
''' The "MIP" tab of SFN boards: the transmitters that the board's mega-frame initialization packet
''' addresses, one SfpTxItem row each, with the functions set for it (time offset, frequency offset,
''' power). The list is kept in the board's folder as the MIP's transmitter loop, per transmitter:
''' tx_identifier (16 bits), function_loop_length (8), then each function as tag (8), length of its
''' body (8) and body: time offset in 100 ns (16, signed), frequency offset in Hz (24, signed) or
''' power in 0.1 dBm (16); big endian, as in the transport stream. The labels sit beside it.
''' </summary>
Public Class SfnPanel
    Inherits TxListPanel

    ''' <summary>The slot panel (SlotPanel) of the SFN board.</summary>
    Private _ParentSlotPanel As SlotPanel
    ''' <summary>
    ''' Controls the Add, Remove and Apply buttons; rows created later get Enabled from it in
    ''' AddItem.
    ''' </summary>
    Private _ReadOnly As Boolean = False
    ''' <summary>
    ''' Set only after a successful Download. It gates Apply, so the board's files cannot be written
    ''' from a list that was never read.
    ''' </summary>
    Private _TxsLoaded As Boolean = False

    ''' <summary>
    ''' Placed 6 pixels to the right of btnRemove in pnlButtons, and disabled until Download
    ''' succeeds.
    ''' </summary>
    Friend WithEvents btnApply As New Button With {.Enabled = False, .Text = "Apply", .Location = New Point(btnRemove.Right + 6, btnRemove.Top), .Size = New Size(75, 23)}

    Public Sub New(ByVal parentSlotPanel As SlotPanel)
        pnlButtons.Controls.Add(btnApply)
        _ParentSlotPanel = parentSlotPanel
    End Sub

    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
            btnAdd.Enabled = Not value
            btnRemove.Enabled = Not value
            ' Apply needs both write access and a list that has been loaded.
            btnApply.Enabled = Not value AndAlso _TxsLoaded
        End Set
    End Property

    ''' <summary>True once the transmitters were read from the frame.</summary>
    Public ReadOnly Property TxsLoaded() As Boolean
        Get
            Return _TxsLoaded
        End Get
    End Property

    Private ReadOnly Property Frame() As MyClasses.Mainframe
        Get
            ' Resolved through the slot panel at each use, not stored.
            Return _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame
        End Get
    End Property

    Private ReadOnly Property BoardFolder() As String
        Get
            ' BoardLocation 3, for example, gives "/user_flash/mux/slot3/", the folder that holds
            ' both MIP and TxLabels.
            Return "/user_flash/mux/slot" & CInt(_ParentSlotPanel.BoardLocation) & "/"
        End Get
    End Property

    Private ReadOnly Property Items() As SfpTxItem()
        Get
            ' Ordering by Top gives the on-screen order. That order is written to the MIP, and its
            ' length also places each new row.
            Return pnlItems.Controls.Cast(Of SfpTxItem).OrderBy(Function(i) i.Top).ToArray
        End Get
    End Property

    ''' <summary>Reads the transmitters and their labels; a board without them has an empty list.</summary>
    Public Sub Download()
        Me.Cursor = Cursors.WaitCursor
        ' Clearing first makes a repeated Download replace the rows instead of adding to them.
        pnlItems.Controls.Clear()
        Try
            Dim labels As New Dictionary(Of UShort, String)
            ' Labels are optional: with no TxLabels file the dictionary stays empty and rows keep
            ' their default label.
            If Frame.FileExists(BoardFolder & "TxLabels") Then labels = IndividualAddressingPanel.ReadLabels(Frame.DownloadFile(BoardFolder & "TxLabels"))
            If Frame.FileExists(BoardFolder & "MIP") Then
                For Each tx As TransmitterInformations In ReadTransmitters(Frame.DownloadFile(BoardFolder & "MIP"))
                    Dim item As SfpTxItem = AddItem()
                    SetItem(item, tx)
                    Dim label As String = Nothing
                    If labels.TryGetValue(tx.TxIdentifier, label) Then item.Label = label
                    ' Every loaded row ends unselected.
                    item.Selected = False
                Next
            End If
            ' Reached only when both files were read; an exception skips it and shows the error
            ' instead.
            _TxsLoaded = True
        Catch ex As Exception
            CMessageBox.Show("Error reading the transmitters: " & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        ' Runs after either path, so the cursor and Apply's state are set whether the read failed
        ' or not.
        btnApply.Enabled = _TxsLoaded AndAlso Not _ReadOnly
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>Writes the transmitters and their labels to the board's folder.</summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Dim txs As TransmitterInformations() = Items.Select(Function(i) i.GetInitInfo).ToArray
        ' Three rows with Ids 1, 2 and 2 give 2 distinct Ids against 3 rows, so nothing is
        ' uploaded.
        If txs.Select(Function(t) t.TxIdentifier).Distinct.Count <> txs.Length Then
            CMessageBox.Show("Two transmitters have the same TX Id.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            ' MIP is written before TxLabels; if the first upload throws, the labels are not
            ' written either.
            Frame.UploadData(WriteTransmitters(txs), BoardFolder & "MIP", Nothing)
            Frame.UploadData(IndividualAddressingPanel.WriteLabels(Items.ToDictionary(Function(i) CUShort(i.nudTxId.Value), Function(i) i.Label)), BoardFolder & "TxLabels", Nothing)
        Catch ex As Exception
            CMessageBox.Show("Error writing the transmitters: " & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

#Region "Transmitter loop"

    ''' <summary>
    ''' Each transmitter's function bytes are built before its header, because the header's length
    ''' byte is their total count.
    ''' </summary>
    Friend Shared Function WriteTransmitters(ByVal txs As IEnumerable(Of TransmitterInformations)) As Byte()
        Dim data As New List(Of Byte)
        For Each tx As TransmitterInformations In txs
            Dim functions As New List(Of Byte)
            For Each f As TransmitterInformations.TxFunction In tx.Functions
                Dim body As Byte()
                If TypeOf f Is TransmitterInformations.TimeOffsetFunction Then
                    body = BigEndian(CType(f, TransmitterInformations.TimeOffsetFunction).TimeOffset, 2)
                ElseIf TypeOf f Is TransmitterInformations.FrequencyOffsetFunction Then
                    body = BigEndian(CType(f, TransmitterInformations.FrequencyOffsetFunction).FrequencyOffset, 3)
                Else
                    ' Any function that is neither a time nor a frequency offset is treated as a
                    ' power function.
                    body = BigEndian(CType(f, TransmitterInformations.TransmitterPowerFunction).Power, 2)
                End If
                functions.Add(f.FunctionTag)
                functions.Add(CByte(body.Length))
                functions.AddRange(body)
            Next
            data.AddRange(BigEndian(tx.TxIdentifier, 2))
            ' A function loop of more than 255 bytes makes CByte throw an OverflowException.
            data.Add(CByte(functions.Count))
            data.AddRange(functions)
        Next
        Return data.ToArray
    End Function

    Friend Shared Function ReadTransmitters(ByVal data As Byte()) As List(Of TransmitterInformations)
        Dim txs As New List(Of TransmitterInformations)
        Dim i As Integer = 0
        Do While i + 3 <= data.Length
            ' Needs a full 3-byte header (two Id bytes and the loop length); fewer trailing bytes
            ' are ignored, and empty data gives an empty list.
            Dim tx As New TransmitterInformations(CUShort(data(i) * 256 + data(i + 1)))
            ' A loop length that reaches past the data is cut to the end of the data.
            Dim loopEnd As Integer = Math.Min(data.Length, i + 3 + data(i + 2))
            i += 3
            Do While i + 2 <= loopEnd
                Dim tag As Byte = data(i), length As Integer = data(i + 1)
                Dim value As Integer = 0
                For b As Integer = 0 To length - 1
                    ' Joins the body bytes big endian into one unsigned number, for example FF FD
                    ' into 65533.
                    value = (value << 8) Or data(i + 2 + b)
                Next
                Select Case tag
                    ' Restores the sign of 16-bit and 24-bit bodies: 65533 gives -3, and FF FC 18
                    ' (16776216) gives -1000. Tags other than these three are skipped by their
                    ' length.
                    Case &H0 : tx.Functions.Add(New TransmitterInformations.TimeOffsetFunction(CShort(If(value > Short.MaxValue, value - 65536, value))))
                    Case &H1 : tx.Functions.Add(New TransmitterInformations.FrequencyOffsetFunction(If(value > &H7FFFFF, value - &H1000000, value)))
                    Case &H2 : tx.Functions.Add(New TransmitterInformations.TransmitterPowerFunction(CUShort(value)))
                End Select
                i += 2 + length
            Loop
            ' Jumps to the declared end of the loop, so the next transmitter starts at its own
            ' header even if the functions did not fill the loop exactly.
            i = loopEnd
            txs.Add(tx)
        Loop
        Return txs
    End Function

    Private Shared Function BigEndian(ByVal value As Long, ByVal length As Integer) As Byte()
        Dim b(length - 1) As Byte
        For i As Integer = 0 To length - 1
            ' Keeps the low length bytes in two's complement, most significant first: 1000 with
            ' length 3 gives 00 03 E8, and -3 with length 2 gives FF FD. Higher bits are dropped.
            b(i) = CByte((value >> (8 * (length - 1 - i))) And &HFF)
        Next
        Return b
    End Function

#End Region

#Region "Rows"

    ''' <summary>Shows a transmitter's functions in a row (the reverse of SfpTxItem.GetInitInfo).</summary>
    Private Sub SetItem(ByVal item As SfpTxItem, ByVal tx As TransmitterInformations)
        item.nudTxId.Value = tx.TxIdentifier
        ' Clearing the boxes first leaves any function the transmitter lacks unchecked.
        item.chkTimeOffset.Checked = False
        item.chkFrequencyOffset.Checked = False
        item.chkERP.Checked = False
        For Each f As TransmitterInformations.TxFunction In tx.Functions
            If TypeOf f Is TransmitterInformations.TimeOffsetFunction Then
                ' Converts stored units to the row's units: time offset in 100 ns divided by 10
                ' gives microseconds (-3 becomes -0.3). Frequency in Hz divided by 1000 gives kHz,
                ' and power in 0.1 dBm divided by 10 gives dBm. A value outside a control's range
                ' throws, which Download reports.
                item.nudTimeOffset.Value = CType(f, TransmitterInformations.TimeOffsetFunction).TimeOffset / 10D
                item.chkTimeOffset.Checked = True
            ElseIf TypeOf f Is TransmitterInformations.FrequencyOffsetFunction Then
                item.nudFrequencyOffset.Value = CType(f, TransmitterInformations.FrequencyOffsetFunction).FrequencyOffset / 1000D
                item.chkFrequencyOffset.Checked = True
            ElseIf TypeOf f Is TransmitterInformations.TransmitterPowerFunction Then
                item.nudERP.Value = CType(f, TransmitterInformations.TransmitterPowerFunction).Power / 10D
                item.chkERP.Checked = True
            End If
        Next
    End Sub

    Private Function AddItem() As SfpTxItem
        Dim item As New SfpTxItem
        ' Items is read before the new row is added, so the row goes below all the others. The
        ' scroll offset is subtracted because positions in the scrolled panel are relative to its
        ' visible area: two rows of height 30 scrolled by 10 give Top 50.
        item.Top = Items.Length * item.Height - pnlItems.VerticalScroll.Value
        item.Enabled = Not _ReadOnly
        AddHandler item.AfterSelect, AddressOf Item_AfterSelect
        pnlItems.Controls.Add(item)
        Return item
    End Function

    ''' <summary>Only one row is selected at a time.</summary>
    Private Sub Item_AfterSelect(ByVal sender As SfpTxItem)
        For Each item As SfpTxItem In Items
            If item IsNot sender Then item.Selected = False
        Next
    End Sub

    ''' <summary>Adds a transmitter with the first TX Id no row uses.</summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim ids = Items.Select(Function(i) CInt(i.nudTxId.Value)).ToList
        Dim id As Integer = 1
        ' Picks the smallest positive Id not in use: with 1, 2 and 4 taken it gives 3, and 0 is
        ' never chosen.
        Do While ids.Contains(id)
            id += 1
        Loop
        AddItem().nudTxId.Value = id
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        Dim selected As SfpTxItem = Items.FirstOrDefault(Function(i) i.Selected)
        If selected Is Nothing Then Exit Sub
        ' The row list is captured before removal, so the loop below can shift every row that lay
        ' under the removed one.
        Dim rows As SfpTxItem() = Items
        pnlItems.Controls.Remove(selected)
        selected.Dispose()
        For Each item As SfpTxItem In rows
            ' Rows below the removed one move up by its height, which closes the gap and keeps the
            ' Top order continuous.
            If item.Top > selected.Top Then item.Top -= selected.Height
        Next
    End Sub

#End Region

End Class
