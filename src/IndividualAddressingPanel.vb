Imports MyControls

''' <summary>
''' The individual addressing table of a T2 gateway's TableOut: one GtwTxItem row per transmitter.
''' Each transmitter is a 32-byte record (little endian, as the TableOut header):
''' 0-1 TX id; 2 the functions in use (bit 0 time offset, 1 frequency offset, 2 power, 3 cell id,
''' 4 MISO group); 3 MISO group (0 = group 1, 1 = group 2); 4-5 time offset in 0.1 µs (Int16);
''' 6-9 frequency offset in Hz (Int32); 10-11 power in 0.1 dBm; 12-13 cell id; 14-31 zero.
''' The rows' labels are kept on the frame beside the TableOut, one "id=label" line per transmitter.
''' </summary>
Public Class IndividualAddressingPanel
    Inherits TxListPanel

    Public Const RecordLength As Integer = 32

    Public Event FieldChanged()

    Private _ReadOnly As Boolean = False
    ''' <summary>The records and labels last read, which CancelChanges restores.</summary>
    Private _OriginalData As Byte() = {}
    Private _OriginalLabels As New Dictionary(Of UShort, String)
    Private Filling As Boolean = False

    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
            btnAdd.Enabled = Not value
            btnRemove.Enabled = Not value
            For Each item As GtwTxItem In Items
                item.Enabled = Not value
            Next
        End Set
    End Property

    ''' <summary>The transmitter rows, top to bottom.</summary>
    Public ReadOnly Property Items() As GtwTxItem()
        Get
            Return pnlItems.Controls.Cast(Of GtwTxItem).OrderBy(Function(i) i.Top).ToArray
        End Get
    End Property

    ''' <summary>Shows TxCount transmitters from their records (Data, 32 bytes each).</summary>
    Public Sub SetPanel(ByVal TxCount As Integer, ByVal Data As Byte())
        _OriginalData = CType(Data.Clone, Byte())
        Filling = True
        pnlItems.Controls.Clear()
        For i As Integer = 0 To Math.Min(TxCount, Data.Length \ RecordLength) - 1
            Dim item As GtwTxItem = AddItem()
            Dim r As Integer = i * RecordLength
            Dim f As Byte = Data(r + 2)
            item.nudTxId.Value = BitConverter.ToUInt16(Data, r)
            item.cmbMisoGroup.SelectedIndex = If(Data(r + 3) = 0, 0, 1)
            item.nudTimeOffset.Value = Math.Max(item.nudTimeOffset.Minimum, Math.Min(item.nudTimeOffset.Maximum, BitConverter.ToInt16(Data, r + 4) / 10D))
            item.nudFrequencyOffset.Value = Math.Max(item.nudFrequencyOffset.Minimum, Math.Min(item.nudFrequencyOffset.Maximum, BitConverter.ToInt32(Data, r + 6)))
            item.nudPower.Value = BitConverter.ToUInt16(Data, r + 10) / 10D
            item.nudCellId.Value = BitConverter.ToUInt16(Data, r + 12)
            item.chkTimeOffset.Checked = (f And 1) <> 0
            item.chkFrequencyOffset.Checked = (f And 2) <> 0
            item.chkPower.Checked = (f And 4) <> 0
            item.chkCellId.Checked = (f And 8) <> 0
            item.chkMisoGroup.Checked = (f And 16) <> 0
        Next
        ' Loading the values selects the rows; none stays selected.
        For Each item As GtwTxItem In Items
            item.Selected = False
            SetEnables(item)
        Next
        Filling = False
    End Sub

    ''' <summary>The records of the rows, 32 bytes each, in row order.</summary>
    Public Function GetData() As Byte()
        Dim rows As GtwTxItem() = Items
        Dim data(rows.Length * RecordLength - 1) As Byte
        For i As Integer = 0 To rows.Length - 1
            Dim item As GtwTxItem = rows(i)
            Dim r As Integer = i * RecordLength
            Dim f As Byte = 0
            If item.chkTimeOffset.Checked Then f = f Or 1
            If item.chkFrequencyOffset.Checked Then f = f Or 2
            If item.chkPower.Checked Then f = f Or 4
            If item.chkCellId.Checked Then f = f Or 8
            If item.chkMisoGroup.Checked Then f = f Or 16
            BitConverter.GetBytes(CUShort(item.nudTxId.Value)).CopyTo(data, r)
            data(r + 2) = f
            data(r + 3) = If(item.cmbMisoGroup.SelectedIndex = 1, 1, 0)
            BitConverter.GetBytes(CShort(item.nudTimeOffset.Value * 10)).CopyTo(data, r + 4)
            BitConverter.GetBytes(CInt(item.nudFrequencyOffset.Value)).CopyTo(data, r + 6)
            BitConverter.GetBytes(CUShort(item.nudPower.Value * 10)).CopyTo(data, r + 10)
            BitConverter.GetBytes(CUShort(item.nudCellId.Value)).CopyTo(data, r + 12)
        Next
        Return data
    End Function

    ''' <summary>Shows the records and labels last read again.</summary>
    Public Sub CancelChanges()
        SetPanel(_OriginalData.Length \ RecordLength, _OriginalData)
        SetLabels(_OriginalLabels)
    End Sub

#Region "Labels"

    ''' <summary>The labels' file, in the board's folder beside its TableOut.</summary>
    Private ReadOnly Property LabelsPath() As String
        Get
            Return "/user_flash/mux/slot" & CInt(CType(Parent, TableOutPanel).ParentSlotPanel.BoardLocation) & "/TxLabels"
        End Get
    End Property

    Private ReadOnly Property Frame() As MyClasses.Mainframe
        Get
            Return CType(Parent, TableOutPanel).ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame
        End Get
    End Property

    ''' <summary>Reads the labels from the frame; a board without labels yet has none.</summary>
    Public Sub DownloadLabels()
        _OriginalLabels = If(Frame.FileExists(LabelsPath), ReadLabels(Frame.DownloadFile(LabelsPath)), New Dictionary(Of UShort, String))
        SetLabels(_OriginalLabels)
    End Sub

    ''' <summary>Writes the rows' labels to the frame.</summary>
    Public Sub UploadLabels()
        Dim labels As New Dictionary(Of UShort, String)
        For Each item As GtwTxItem In Items
            If Not labels.ContainsKey(CUShort(item.nudTxId.Value)) Then labels(CUShort(item.nudTxId.Value)) = item.Label
        Next
        Frame.UploadData(WriteLabels(labels), LabelsPath, Nothing)
        _OriginalData = GetData()
        _OriginalLabels = labels
    End Sub

    ''' <summary>Labels by TX id from a labels file ("id=label" lines; SfnPanel keeps its labels alike).</summary>
    Friend Shared Function ReadLabels(ByVal data As Byte()) As Dictionary(Of UShort, String)
        Dim labels As New Dictionary(Of UShort, String)
        For Each line As String In System.Text.Encoding.UTF8.GetString(data).Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            Dim i As Integer = line.IndexOf("="c)
            Dim id As UShort
            If i > 0 AndAlso UShort.TryParse(line.Substring(0, i), id) Then labels(id) = line.Substring(i + 1)
        Next
        Return labels
    End Function

    Friend Shared Function WriteLabels(ByVal labels As Dictionary(Of UShort, String)) As Byte()
        Return System.Text.Encoding.UTF8.GetBytes(String.Concat(labels.Select(Function(l) l.Key & "=" & l.Value & vbLf)))
    End Function

    Private Sub SetLabels(ByVal labels As Dictionary(Of UShort, String))
        Filling = True
        For Each item As GtwTxItem In Items
            Dim label As String = Nothing
            item.Label = If(labels.TryGetValue(CUShort(item.nudTxId.Value), label), label, "")
        Next
        Filling = False
    End Sub

#End Region

#Region "Rows"

    Private Function AddItem() As GtwTxItem
        Dim item As New GtwTxItem
        item.Top = Items.Length * item.Height - pnlItems.VerticalScroll.Value
        item.Left = 0
        item.Enabled = Not _ReadOnly
        AddHandler item.FieldChanged, AddressOf Item_FieldChanged
        AddHandler item.AfterSelect, AddressOf Item_AfterSelect
        pnlItems.Controls.Add(item)
        Return item
    End Function

    ''' <summary>Each value box is enabled only while its function is checked.</summary>
    Private Sub SetEnables(ByVal item As GtwTxItem)
        item.nudTimeOffset.Enabled = item.chkTimeOffset.Checked
        item.nudFrequencyOffset.Enabled = item.chkFrequencyOffset.Checked
        item.nudPower.Enabled = item.chkPower.Checked
        item.nudCellId.Enabled = item.chkCellId.Checked
        item.cmbMisoGroup.Enabled = item.chkMisoGroup.Checked
    End Sub

    Private Sub Item_FieldChanged()
        If Not Filling Then RaiseEvent FieldChanged()
    End Sub

    ''' <summary>Only one row is selected at a time.</summary>
    Private Sub Item_AfterSelect(sender As GtwTxItem)
        If Filling Then Exit Sub
        For Each item As GtwTxItem In Items
            If item IsNot sender Then item.Selected = False
        Next
    End Sub

    ''' <summary>Adds a transmitter with the first TX id no row uses.</summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim ids = Items.Select(Function(i) CInt(i.nudTxId.Value)).ToList
        Dim id As Integer = 1
        Do While ids.Contains(id)
            id += 1
        Loop
        Filling = True
        Dim item As GtwTxItem = AddItem()
        item.nudTxId.Value = id
        item.cmbMisoGroup.SelectedIndex = 0
        SetEnables(item)
        Filling = False
        Item_AfterSelect(item)
        RaiseEvent FieldChanged()
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        Dim selected As GtwTxItem = Items.FirstOrDefault(Function(i) i.Selected)
        If selected Is Nothing Then Exit Sub
        Dim rows As GtwTxItem() = Items
        pnlItems.Controls.Remove(selected)
        selected.Dispose()
        ' The rows below move up into the gap.
        For Each item As GtwTxItem In rows
            If item.Top > selected.Top Then item.Top -= selected.Height
        Next
        RaiseEvent FieldChanged()
    End Sub

#End Region

End Class
