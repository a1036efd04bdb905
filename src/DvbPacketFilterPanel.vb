' Edits a pass/filter table of 8192 packet IDs for one board slot and moves it between the device,
' local files and two list boxes. Each entry in Items is a Boolean, True meaning the ID passes.
' Download fills it from a file fetched over FTP, the buttons change it, and ShowList redraws both
' lists from it after each change. Upload writes it back in one of two formats, chosen by the
' board type given to the constructor: for ETM, a text file of 1024 decimal bytes moved into place
' over Telnet; otherwise, two binary remap files each ending in a CRC-32. Save and Open keep a
' copy of Items with BinaryFormatter.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports MyClasses

Public Class DvbPacketFilterPanel
    Private _ParentSlotPanel As SlotPanel
    ''' <summary>
    ''' Indexed 0 to 8191 throughout; the loops below assume at least 8192 entries, and the non-ETM
    ''' upload sizes its buffer from Items.Count.
    ''' </summary>
    Private WithEvents Items As ItemCollection = New ItemCollection()
    ''' <summary>
    ''' Set once in the constructor; every board type other than ETM takes the remap-file path in
    ''' Download and Upload.
    ''' </summary>
    Private _Type As SlotPanel.BoardType
    ''' <summary>
    ''' Set True after a completed download, and also when the device reports the file as absent;
    ''' any other download failure leaves it unchanged.
    ''' </summary>
    Private _FilterLoaded As Boolean
    Private _ReadOnly As Boolean = False

    Public Sub New(ByVal parent As SlotPanel, ByVal type As SlotPanel.BoardType)

        InitializeComponent()
        _ParentSlotPanel = parent
        _Type = type
    End Sub


    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get

        Set(value As Boolean)
            _ReadOnly = value
            ' Only the upload button follows this flag; the editing buttons and Download stay
            ' enabled.
            tsbUpload.Enabled = Not value
        End Set
    End Property

    Public ReadOnly Property ParentSlotPanel() As SlotPanel
        Get
            Return _ParentSlotPanel
        End Get
    End Property

    Public ReadOnly Property FilterLoaded() As Boolean
        Get
            Return _FilterLoaded
        End Get
    End Property

    ''' <summary>
    ''' ShowUI controls the status dialog, the menu locking and the error message box; without it,
    ''' failures return silently. The fetched file is stored in the app data folder and parsed from
    ''' there, and ShowList runs only after a successful parse.
    ''' </summary>
    Public Sub Download(ByVal ShowUI As Boolean)

        Dim p As Point
        Dim dlgStatus As dlgStatus = Nothing
        If ShowUI Then
            p = Me.PointToScreen(New Point(0, 0))
            dlgStatus = New dlgStatus
            'Position dlg in center of control
            dlgStatus.Left = p.X + (Me.Width - dlgStatus.Width) / 2
            dlgStatus.Top = p.Y + (Me.Height - dlgStatus.Height) / 2
            dlgStatus.lbl.Text = "Downloading configuration ..."
            dlgStatus.pct.Visible = True
            dlgStatus.pBar.Visible = False
            dlgStatus.pct.Image = My.Resources.download
            dlgStatus.Show(Me)
            _ParentSlotPanel.ParentManager.DisableMenu()
            Application.DoEvents()
            ' Spins the message loop until the parent manager has finished its own refresh, so
            ' this FTP download does not run alongside it.
            Do
                Application.DoEvents()
            Loop Until _ParentSlotPanel.ParentManager.Refreshing = False
        End If


        Try

            If _Type = SlotPanel.BoardType.ETM Then

                _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadFile(
                    "/user_flash/TablePidFilter/slot" & CInt(_ParentSlotPanel.BoardLocation) & "/TablePidFilter.txt", GetAppDataFolder() & "\TablePidFilter.txt", True)

            Else 'If Mux64

                'Download remap File, since here is where we have the table
                _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadFile(
                    "/user_flash/mux/slot" & CInt(_ParentSlotPanel.BoardLocation) & "/Remap1", GetAppDataFolder() & "\Remap1", True)

            End If

        Catch ex As Exception

            ' With either message, Items keeps its current values but FilterLoaded is still set,
            ' so the panel counts as loaded with an empty device table.
            If ex.Message.Contains("[550]") OrElse ex.Message.Contains("not a plain file") Then
                'Linux error ... probably because file doesn't exist yet

                If ShowUI Then
                    _ParentSlotPanel.ParentManager.EnableMenu()
                    dlgStatus.Close()
                End If
                _FilterLoaded = True
                Exit Sub

            Else
                ' Any other failure returns without touching Items, the lists or FilterLoaded.
                If ShowUI Then
                    _ParentSlotPanel.ParentManager.EnableMenu()
                    dlgStatus.Close()
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
        End Try

        If _Type = SlotPanel.BoardType.ETM Then

            Dim lines() As String = IO.File.ReadAllLines(GetAppDataFolder() & "\TablePidFilter.txt")
            For x As Integer = 0 To lines.Length - 1
                ' Upload writes each line as a padded decimal byte and ends the last one with ';';
                ' both trims undo that, and CByte then needs a value from 0 to 255.
                Dim cLine = lines(x).Trim().Trim(";")
                Dim b As Byte = CByte(cLine)
                For y As Integer = 0 To 7
                    Items.Item(x * 8 + y) = ((b And (1 << y)) <> 0)
                Next
            Next

        Else 'If Mux64

            Dim by() As Byte = System.IO.File.ReadAllBytes(GetAppDataFolder() & "\Remap1")

            'Read and extract items in table
            For x As Integer = 8 To by.Length - 6 Step 2
                ' Skips the 8-byte header and stops before the 4-byte CRC. For a full file of 8 +
                ' 2*8192 + 4 = 16396 bytes, x runs from 8 to 16390, giving entries 0 to 8191. Bit
                ' 0x40 of the second byte of each pair is the pass flag that Upload writes.
                Items.Item((x - 8) / 2) = ((by(x + 1) And 64) <> 0)
            Next

        End If

        'Give time to FTP to refresh values
        Wait(15)

        If ShowUI Then
            _ParentSlotPanel.ParentManager.EnableMenu()
            dlgStatus.Close()
        End If

        'Load Items into listbox
        ShowList(ShowUI)

        _FilterLoaded = True


    End Sub

    ''' <summary>
    ''' Sends Items as it stands, without re-downloading. Failures of the first FTP upload, the
    ''' session and the file move are shown and end the method. The flag upload and the remap
    ''' uploads are not caught here, so their exceptions reach the caller.
    ''' </summary>
    Public Sub Upload()

        Dim frame As MyClasses.Mainframe = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame
        Dim binary() As Byte

        If _Type = SlotPanel.BoardType.ETM Then

            ' 1024 bytes hold 8192 entries, eight per byte.
            ReDim binary(1023)
            Dim i As Integer = 0
            Do
                Dim b As Byte = 0
                For j As Integer = 0 To 7
                    ' GetBytes on a Boolean gives 1 for True and 0 for False, so v is one bit
                    ' placed at position j; entries 0 and 2 passing give byte 0 = 1 Or 4 = 5.
                    Dim v As Byte = BitConverter.GetBytes(Items.Item(i))(0)
                    b = b Or (v << j)
                    i = i + 1
                Next
                ' i has already moved past the eight entries, so i/8 - 1 is the byte just filled:
                ' after entries 0 to 7, i is 8 and the byte goes to index 0. The loop ends once i
                ' reaches 8192.
                binary((i / 8) - 1) = b

            Loop Until i > 8191

            'Create text for archive
            Dim txt As String = ""

            For j As Integer = 0 To 1023
                If j < 1023 Then
                    ' Each byte becomes a three-character right-aligned decimal on its own line,
                    ' so 5 becomes "  5".
                    txt &= binary(j).ToString.PadLeft(3) & Chr(10)
                Else
                    txt &= binary(j).ToString.PadLeft(3) & ";"
                End If
            Next

            'Create file and upload
            System.IO.File.WriteAllText(GetAppDataFolder() & "\TablePidFilter.txt", txt)

            Try
                ' Lands in /tmp first; the Telnet mv below moves it into the slot's flash folder.
                frame.Mfr2Compatibility.FTP.PrimarySession.UploadFile(GetAppDataFolder() & "\TablePidFilter.txt", "/tmp/TablePidFilter.txt", True)
            Catch ex As Exception
                MsgBox("Error uploading table.txt: " & ex.Message, MsgBoxStyle.Exclamation)
                Exit Sub
            End Try


            ' An already open session is reused. The error path and the cleanup step below both
            ' disconnect it.
            If Not frame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
                Try
                    frame.Mfr2Compatibility.Telnet.PrimarySession.Connect(SyremexUsername, Mfr2SyremexPassword)
                Catch ex As Exception
                    MsgBox("Error opening session: " & ex.Message, MsgBoxStyle.Exclamation)
                    Exit Sub
                End Try
            End If

            frame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("mv /tmp/TablePidFilter.txt /user_flash/TablePidFilter/slot" & CInt(_ParentSlotPanel.BoardLocation) & "/TablePidFilter.txt", 5000)

            'Wait acknowledgement and in the meantime process loop events
            Do
                ' Pumps the UI message loop until the asynchronous mv reports completion or an
                ' error text; this loop itself has no timeout.
                Application.DoEvents()
            Loop Until frame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse frame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

            If frame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                MsgBox("Error moving TablePidFilter.txt file: " & frame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, MsgBoxStyle.Exclamation)
                frame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                Exit Sub
            End If

            'Remove temporary file in TMP folder
            Try
                ' Failures while removing the temporary file or disconnecting are ignored, because
                ' the mv has already put the table in place.
                frame.Mfr2Compatibility.Telnet.PrimarySession.Write("rm /tmp/TablePidFilter.txt", 5000)
                frame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
            Catch ex As Exception
            End Try

            'Upload changed file flag
            Dim s As String = "TablePidFilter changed"
            Dim FileBuffer(s.Length - 1) As Byte
            For x As Integer = 0 To s.Length - 1
                ' Asc gives each character's code, so the flag file holds the message text as
                ' single bytes.
                FileBuffer(x) = CByte(Asc(s.Substring(x, 1)))
            Next
            ' Written to a per-slot path in user RAM only after the table has reached flash.
            _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStream(FileBuffer, "/tmp/user_ram/TablePidFilter/TablePidFilter" & CInt(_ParentSlotPanel.BoardLocation) & "_changed.txt", True)


        Else
            ' Two bytes per entry follow an 8-byte header. The fixed loops for the second file
            ' write pairs 0 to 8191, so Items.Count must be at least 8192.
            Dim FileBuffer(Items.Count * 2 + 8 - 1) As Byte

            'write remap header
            FileBuffer(0) = MyMath.GetBytesFromUInt32(&H80000000UI, 0)
            ' Bytes 0 to 3 hold 0x80000000 and bytes 4 to 7 hold 0x4000, each split by the same
            ' MyMath helper that orders the CRC bytes.
            FileBuffer(1) = MyMath.GetBytesFromUInt32(&H80000000UI, 1)
            FileBuffer(2) = MyMath.GetBytesFromUInt32(&H80000000UI, 2)
            FileBuffer(3) = MyMath.GetBytesFromUInt32(&H80000000UI, 3)

            FileBuffer(4) = MyMath.GetBytesFromUInt32(&H4000, 0)
            FileBuffer(5) = MyMath.GetBytesFromUInt32(&H4000, 1)
            FileBuffer(6) = MyMath.GetBytesFromUInt32(&H4000, 2)
            FileBuffer(7) = MyMath.GetBytesFromUInt32(&H4000, 3)

            Dim index As Integer = 8

            For i As Integer = 0 To Items.Count - 1
                ' True And &H40 is &H40, because VB converts True to -1. A passing entry therefore
                ' adds bit 6 to the pair's second byte, the bit that Download tests; False adds
                ' nothing. The rest of each pair is index i split by GetBytesFromUInt16.
                FileBuffer(index + 1) = (Items.Item(i) And &H40) + MyMath.GetBytesFromUInt16(i, True)
                FileBuffer(index) = MyMath.GetBytesFromUInt16(i, False)
                index += 2
            Next

            'Calculate and write crc32
            Dim CRC() As Byte = GetCRC32(FileBuffer)

            ' The CRC covers the header and pairs only, and its four bytes are appended after it
            ' is computed.
            Array.Resize(FileBuffer, FileBuffer.Length + 4)
            Array.Copy(CRC, 0, FileBuffer, FileBuffer.Length - 4, 4)

            _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStream(FileBuffer, "/tmp/user_ram/mux/slot" & CInt(_ParentSlotPanel.BoardLocation) & "/Remap1", True)

            'remove crc32
            Array.Resize(FileBuffer, FileBuffer.Length - 4)

            'write remap header
            FileBuffer(0) = MyMath.GetBytesFromUInt32(&H80002000UI, 0)
            ' The second file reuses the buffer. Its header word becomes 0x80002000, while the
            ' 0x4000 in bytes 4 to 7 is kept, and its table comes from fixed ranges rather than
            ' from Items.
            FileBuffer(1) = MyMath.GetBytesFromUInt32(&H80002000UI, 1)
            FileBuffer(2) = MyMath.GetBytesFromUInt32(&H80002000UI, 2)
            FileBuffer(3) = MyMath.GetBytesFromUInt32(&H80002000UI, 3)
            index = 8

            ' Entries 0 to 34 and 8191 get no 0x40 bit and entries 35 to 8190 get it, whatever the
            ' user chose.
            For i As Integer = 0 To 34
                FileBuffer(index + 1) = (&H0 + MyMath.GetBytesFromUInt16(i, True))
                FileBuffer(index) = MyMath.GetBytesFromUInt16(i, False)
                index += 2
            Next
            For i As Integer = 35 To 8190
                FileBuffer(index + 1) = ((&H40) + MyMath.GetBytesFromUInt16(i, True))
                FileBuffer(index) = MyMath.GetBytesFromUInt16(i, False)
                index += 2
            Next
            ' After the loops, index is 8 + 2*8191 = 16390, so entry 8191 fills bytes 16390 and
            ' 16391, the last two before the CRC.
            FileBuffer(index + 1) = &H0 + MyMath.GetBytesFromUInt16(8191, True)
            FileBuffer(index) = MyMath.GetBytesFromUInt16(8191, False)

            'Calculate and write crc32
            CRC = GetCRC32(FileBuffer)

            ' The same append as for Remap1; this CRC covers the rewritten header and the fixed
            ' table.
            Array.Resize(FileBuffer, FileBuffer.Length + 4)
            Array.Copy(CRC, 0, FileBuffer, FileBuffer.Length - 4, 4)

            _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStream(FileBuffer, "/tmp/user_ram/mux/slot" & CInt(_ParentSlotPanel.BoardLocation) & "/Remap2", True)

        End If


    End Sub

    ''' <summary>
    ''' Replaces Items with the deserialized object. On any failure, a message is shown and the
    ''' current table and lists stay as they were.
    ''' </summary>
    Public Sub Open(ByVal path As String)
        Using fs As FileStream = New FileStream(path, FileMode.Open)
            Dim bf As BinaryFormatter = New BinaryFormatter
            bf.Binder = New OwnTypesBinder

            fs.Seek(0, IO.SeekOrigin.Begin)
            Try
                Items = bf.Deserialize(fs)
            Catch ex As Exception
                MsgBox("The file is not a filtering table: " & ex.Message, MsgBoxStyle.Exclamation)
                Exit Sub
            End Try
            fs.Close()
        End Using

        ShowList(True)
    End Sub

    Public Sub Save(ByVal Path As String)
        ' The whole table is serialized to memory first and then copied to the file in one write.
        Dim memStream As MemoryStream = New MemoryStream()
        Dim binaryFormatter As BinaryFormatter = New BinaryFormatter()

        Using fs As FileStream = New FileStream(Path, FileMode.OpenOrCreate)
            binaryFormatter.Serialize(memStream, Items)
            memStream.WriteTo(fs)
            fs.Close()
        End Using
    End Sub

    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles tsbSave.Click
        ' Only Cancel skips the save; the confirmation appears after Save returns without an
        ' exception.
        If SaveFileDialog1.ShowDialog <> DialogResult.Cancel Then
            Save(SaveFileDialog1.FileName)
            MsgBox("Filtering table has been saved.", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub tsbOpen_Click(sender As Object, e As EventArgs) Handles tsbOpen.Click
        If OpenFileDialog1.ShowDialog <> DialogResult.Cancel Then Open(OpenFileDialog1.FileName)
    End Sub

    ''' <summary>
    ''' Download(True) shows its own status dialog and calls EnableMenu itself; the menu is enabled
    ''' again here either way.
    ''' </summary>
    Private Sub tsbDownload_Click(sender As Object, e As EventArgs) Handles tsbDownload.Click
        Me.Cursor = Cursors.WaitCursor
        Dim p As Point = Me.PointToScreen(New Point(0, 0))
        'Position dlg in center of control
        Dim dlgConnecting As New dlgConnecting
        dlgConnecting.Top = p.Y + (Me.Height - dlgConnecting.Height) / 2
        dlgConnecting.Left = p.X + (Me.Width - dlgConnecting.Width) / 2
        dlgConnecting.lbl.Text = "Downloading filtering table ..."
        dlgConnecting.PictureBox1.Image = My.Resources.download
        dlgConnecting.Show(Me)

        Me.Enabled = False
        _ParentSlotPanel.ParentManager.DisableMenu()
        Download(True)
        Me.Enabled = True
        _ParentSlotPanel.ParentManager.EnableMenu()
        dlgConnecting.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The Finally restores the panel, menu, dialog and cursor even when Upload throws, for example
    ''' from one of its uncaught FTP uploads.
    ''' </summary>
    Private Sub tsbUpload_Click(sender As Object, e As EventArgs) Handles tsbUpload.Click
        Me.Cursor = Cursors.WaitCursor
        Dim p As Point = Me.PointToScreen(New Point(0, 0))
        'Position dlg in center of control
        Dim dlgConnecting As New dlgConnecting
        dlgConnecting.Top = p.Y + (Me.Height - dlgConnecting.Height) / 2
        dlgConnecting.Left = p.X + (Me.Width - dlgConnecting.Width) / 2
        dlgConnecting.lbl.Text = "Uploading filtering table ..."
        dlgConnecting.PictureBox1.Image = My.Resources.download
        dlgConnecting.Show(Me)

        Me.Enabled = False
        _ParentSlotPanel.ParentManager.DisableMenu()
        Try
            Upload()
        Finally
            Me.Enabled = True
            _ParentSlotPanel.ParentManager.EnableMenu()
            dlgConnecting.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnPass_Click(sender As Object, e As EventArgs) Handles btnPass.Click
        Items.Item(nudPass.Value) = True
        ShowList(True)
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Items.Item(nudFilter.Value) = False
        ' ListFilter still shows the state from the last ShowList. If it is empty, the loop makes
        ' every other entry pass, so only this PID ends up filtered.
        If ListFilter.Items.Count = 0 Then
            'Fill all other filters
            For i As Integer = 0 To Items.Count - 1
                If i <> nudFilter.Value Then Items.Item(i) = True
            Next
        End If
        ShowList(True)
    End Sub

    Private Sub btnPassAll_Click(sender As Object, e As EventArgs) Handles btnPassAll.Click
        ' Runs only to 8190, so entry 8191 keeps its current value, while btnFilterAll_Click
        ' covers 0 to 8191.
        For i As Integer = 0 To 8190
            Items.Item(i) = True
        Next
        ShowList(True)
    End Sub

    Private Sub btnFilterAll_Click(sender As Object, e As EventArgs) Handles btnFilterAll.Click
        For i As Integer = 0 To 8191
            Items.Item(i) = False
        Next
        ShowList(True)
    End Sub

    Private Sub btnPassFromTo_Click(sender As Object, e As EventArgs) Handles btnPassFromTo.Click
        ' Both bounds are inclusive; if From exceeds To, the loop does nothing and only the lists
        ' are redrawn.
        For i As Integer = nudFrom.Value To nudTo.Value
            Items.Item(i) = True
        Next
        ShowList(True)
    End Sub

    Private Sub btnFilterFromTo_Click(sender As Object, e As EventArgs) Handles btnFilterFromTo.Click
        For i As Integer = nudFrom.Value To nudTo.Value
            Items.Item(i) = False
        Next
        If ListFilter.Items.Count = 0 Then
            'Fill all other filters
            For i As Integer = 0 To Items.Count - 1
                ' The same empty-list rule as btnFilter_Click: entries outside From..To are set to
                ' pass.
                If i < nudFrom.Value Or i > nudTo.Value Then Items.Item(i) = True
            Next
        End If
        ShowList(True)
    End Sub

    ''' <summary>
    ''' With UI True, the processing dialog is shown and the parent manager is disabled during the
    ''' rebuild. The manager is re-enabled at the end in both modes.
    ''' </summary>
    Private Sub ShowList(ByVal UI As Boolean)
        Dim p As Point
        If UI Then
            p = Me.PointToScreen(New Point(0, 0))
            'Position dlg in center of control
            dlgConnecting.Top = p.Y + (Me.Height - dlgConnecting.Height) / 2
            dlgConnecting.Left = p.X + (Me.Width - dlgConnecting.Width) / 2
            dlgConnecting.lbl.Text = "Processing table ..."
            dlgConnecting.PictureBox1.Image = My.Resources.wait
            If dlgConnecting.Visible = False Then dlgConnecting.Show(Me)
            _ParentSlotPanel.ParentManager.Enabled = False
            Application.DoEvents()
        End If
        Dim Passing As New List(Of Integer)
        Dim Filtering As New List(Of Integer)

        ' Each index from 0 to 8191 goes into exactly one of the two lists, so their counts always
        ' sum to 8192.
        For i As Integer = 0 To 8191
            If Items.Item(i) = True Then
                Passing.Add(i)
            Else
                Filtering.Add(i)
            End If
        Next

        ' Both lists are refilled in one update each: item by item, 8192 PIDs take minutes.
        ListPass.BeginUpdate() : ListPass.Items.Clear() : ListPass.Items.AddRange(Passing.Cast(Of Object).ToArray) : ListPass.EndUpdate()
        ListFilter.BeginUpdate() : ListFilter.Items.Clear() : ListFilter.Items.AddRange(Filtering.Cast(Of Object).ToArray) : ListFilter.EndUpdate()
        _ParentSlotPanel.ParentManager.Enabled = True
        If UI Then dlgConnecting.Close()
    End Sub

    ''' <summary>
    ''' MSB-first CRC-32 with polynomial 0x04C11DB7, start value 0xFFFFFFFF and no final XOR, the
    ''' CRC-32/MPEG-2 parameters.
    ''' </summary>
    Private Function GetCRC32(ByVal data() As Byte) As Byte()
        Dim crc As UInteger = &HFFFFFFFFUI

        For i As Integer = 0 To data.Length - 1
            Dim b As Byte = data(i)
            For j As Integer = 0 To 7
                ' Compares the data byte's top bit with the register's top bit; when they differ,
                ' the register is shifted and XORed with the polynomial. Shifts on UInteger and
                ' Byte drop the bit moved out, so nothing overflows.
                If ((b >> 7) Xor (crc >> 31)) <> 0 Then
                    crc = (crc << 1) Xor &H4C11DB7UL
                Else
                    crc = crc << 1
                End If
                b = b << 1
            Next
        Next

        Dim result(3) As Byte
        ' Byte k of the result is whatever MyMath.GetBytesFromUInt32 returns for k, the same
        ' mapping used for the remap headers.
        result(3) = MyMath.GetBytesFromUInt32(crc, 3)
        result(2) = MyMath.GetBytesFromUInt32(crc, 2)
        result(1) = MyMath.GetBytesFromUInt32(crc, 1)
        result(0) = MyMath.GetBytesFromUInt32(crc, 0)
        Return result
    End Function

End Class
