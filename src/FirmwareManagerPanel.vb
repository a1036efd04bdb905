' Builds a firmware update panel for one mainframe and raises update requests for it. The
' constructor picks the highest-numbered folder under the application data "FW Updates" folder.
' SetPanel then compares the revisions read from the frame with the packages in that folder. It
' does this first for the main board, over Telnet or FTP, and then for each occupied slot from its
' "Revision" submenu. Each result becomes a SlotUpdateItem. When the user asks for an update, the
' click handlers check the password once and ask for confirmation. They then raise DoUpdate with
' the matching UpdatePackage, or with one merged package for the whole frame.
Option Explicit On
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports MyClasses
Imports EKSecurity
Imports MyClasses.Mainframe
Imports MyControls

Public Class FirmwareManagerPanel

    ''' <summary>
    ''' Row for the main board, with slot number -1; SetPanel disposes and rebuilds it on each call.
    ''' </summary>
    Private MainItem As SlotUpdateItem
    ''' <summary>
    ''' Package root ending in a backslash, or Nothing when no version folder exists; every package
    ''' path is built by appending to it.
    ''' </summary>
    Private LastUpdateFolder As String
    ''' <summary>
    ''' One row per occupied slot, in slot order; tsbUpdateBoard indexes it by position, not by slot
    ''' number.
    ''' </summary>
    Private SlotItems As New List(Of SlotUpdateItem)
    ''' <summary>
    ''' Set once the password has been entered correctly, so later update actions in this panel no
    ''' longer prompt.
    ''' </summary>
    Private PanelUnlocked As Boolean = False
    '-------------------------------------------------------------------------------------------------------------------[Constructor]
    Public Sub New(ByVal parent As frmManager)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        _ParentManager = parent
        ' Each subfolder is meant to be named by an integer version; the largest wins.
        Dim baseLastUpdFolder As String = GetAppDataFolder() & "\FW Updates\"
        Dim verDirs As String() = If(System.IO.Directory.Exists(baseLastUpdFolder), System.IO.Directory.GetDirectories(baseLastUpdFolder), New String() {})
        Dim maxVerInt As Integer = 0
        If verDirs.Length > 0 Then
            For Each verDir In verDirs
                Dim tmp As Integer
                ' A name that does not parse leaves tmp at 0, so folders "7", "12" and "old" give
                ' maxVerInt 12 and the folder "...\FW Updates\12\".
                Integer.TryParse(My.Computer.FileSystem.GetName(verDir), tmp)
                If tmp > maxVerInt Then maxVerInt = tmp
            Next
            ' Only set when some subfolder exists; otherwise LastUpdateFolder stays Nothing.
            LastUpdateFolder = baseLastUpdFolder & maxVerInt & "\"
        End If
        lblMessage1.Text = "" : lblMessage2.Text = ""
    End Sub

    ''' <summary>
    ''' Exposes the manager passed to the constructor, which gives access to the mainframe, its
    ''' frame and its Telnet and FTP sessions.
    ''' </summary>
    Public ReadOnly Property ParentManager As frmManager

    ''' <summary>
    ''' Stores both status texts and shows each label only when its text is not empty.
    ''' </summary>
    Public Sub SetMessage(ByVal message1 As String, ByVal message2 As String)
        lblMessage1.Text = message1 : lblMessage2.Text = message2
        Dim tmp As Integer = Label3.Right + 30
        lblMessage1.Visible = message1.Length <> 0
        lblMessage2.Visible = message2.Length <> 0
    End Sub

    ''' <summary>
    ''' Rebuilds all rows from scratch and can be called again. The main board is read first, then
    ''' every slot, and the update menu and buttons are enabled from the rows' NeedUpdate.
    ''' </summary>
    Public Sub SetPanel()
        lblMessage1.Visible = lblMessage1.Text.Length <> 0
        lblMessage2.Visible = lblMessage2.Text.Length <> 0

        Dim otherLines As String()
        ' Stays Nothing when Others.txt is missing, which the slot loop checks before adding CPLD
        ' revisions.
        If System.IO.File.Exists(LastUpdateFolder & "Others.txt") Then otherLines = System.IO.File.ReadAllLines(LastUpdateFolder & "Others.txt")

#Region "Deletion"
        ' Earlier rows are removed from the panel and disposed before new ones are built, so
        ' repeated calls do not stack rows.
        If MainItem IsNot Nothing Then
            pnlItems.Controls.Remove(MainItem)
            MainItem.Dispose() : MainItem = Nothing
        End If
        If SlotItems.Count > 0 Then
            For Each item In SlotItems
                pnlItems.Controls.Remove(item)
                item.Dispose() : item = Nothing
            Next
            SlotItems.Clear()
        End If
        tsddbBoard.DropDownItems.Clear()
#End Region

        Dim top As Integer = 6
        Dim boardName As String, curRev As FirmwareRevision, updRev As FirmwareRevision = FirmwareRevision.Empty, currentMtxRev As FirmwareRevision = FirmwareRevision.Empty, updateMtxRev As FirmwareRevision = FirmwareRevision.Empty
        Dim mfrBoard As Board = _ParentManager.ParentMainframe.AssociatedFrame.MainBoard
        ' Pumps UI messages until the main board has reported its name, because the name is needed
        ' both for the title and for the package folder.
        Do : Application.DoEvents() : Loop While mfrBoard.BoardName Is Nothing
        ' Folder names drop the "EK-" prefix and any slash, so a board name "EK-ABC/2" is looked
        ' up in the folder "ABC2".
        boardName = mfrBoard.BoardName.Replace("EK-", "").Replace("/", "")
        MainItem = New SlotUpdateItem(Me, -1)
        MainItem.Width = Me.Width - 50
        ' Centres the row horizontally; top then advances below it with a 6-pixel gap.
        MainItem.Location = New Point(CInt((pnlItems.Width - MainItem.Width) / 2), top)
        AddHandler MainItem.DoUpdate, AddressOf MainItem_DoUpdate
        MainItem.Title = "Main - " & mfrBoard.BoardName
        MainItem.Anchor = AnchorStyles.Top
        top = MainItem.Bottom + 6

        Dim thisRev As String, updPkg As UpdatePackage
        Dim PkgRevisions As ReadOnlyCollection(Of String), F As String
        ' For an MFR/1 frame only the File System is checked, by comparing md5 hashes.
        If _ParentManager.ParentMainframe.AssociatedFrame.IsMfr1 Then
            Dim CD As New dlgConnecting()
            CD.Top = CInt(_ParentManager.Top + (Me.Height - CD.Height) / 2)
            CD.Left = CInt(_ParentManager.Left + (Me.Width - CD.Width) / 2)
            CD.PictureBox1.Image = My.Resources.wait
            CD.lbl.Text = "Retrieving File System revision ..."
            CD.Show(Me)
            Application.DoEvents()

            If Not _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
                ' If the connection fails, the wait dialog is closed before the exception is
                ' passed on.
                Try : _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect("root", Mfr2SyremexPassword) : Catch ex As Exception : CD.Close() : Throw : End Try
            End If
            _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum /usr/mux/menu2", 30000)
            ' Waits with UI messages pumping until the asynchronous command completes or reports
            ' an error.
            Do : Application.DoEvents() : Loop Until (_ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0)
            If _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then CD.Close() : _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect() : Throw New Exception(_ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
            ' An md5sum line starts with a 32-character hex digest, so a shorter reply cannot hold
            ' a hash.
            If _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length < 32 Then CD.Close() : _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect() : Throw New Exception("MD5SUM error retrieving current File System revision.")
            Dim fsMd5Sum As String = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Substring(0, 32)
            CD.Close() : _ParentManager.Activate()

            Dim revisionList = New List(Of FirmwareRevision)
            ' Each line holds "hash revision" separated by a space; the hash is kept in Tag so it
            ' can be matched against md5sums.
            For Each Line In IO.File.ReadAllLines(LastUpdateFolder & boardName & "\mfr1_menu2_md5sum.txt")
                Dim tmp As New FirmwareRevision(Line.Split(" "c)(1))
                tmp.Tag = Line.Split(" "c)(0)
                revisionList.Add(tmp)
            Next
            For Each rev In revisionList
                ' The frame's digest decides the current revision. If none matches, the code shows
                ' a message and jumps straight to the slots, so the main row is never added to the
                ' panel.
                If rev.Tag = fsMd5Sum Then curRev = rev : GoTo NextStep
            Next
            CMessageBox.Show("Current File System revision is not in list.", _ParentManager.Text)
            GoTo SlotsStep
NextStep:   If System.IO.Directory.Exists(LastUpdateFolder & boardName) Then
                ' BitConverter gives "AB-CD-..."; removing the dashes and lowercasing gives the
                ' same 32-character form that md5sum prints.
                Dim fsHash = BitConverter.ToString((New MD5CryptoServiceProvider()).ComputeHash(IO.File.ReadAllBytes(LastUpdateFolder & boardName & "\menu2"))).Replace("-", "").ToLower
                For Each rev In revisionList
                    If rev.Tag = fsHash Then updRev = rev : Exit For
                Next
            End If
            ' The update package for MFR/1 comes from the package's own instruction file rather
            ' than from the revision match.
            MainItem.SetItem(New String() {"File System"}, New FirmwareRevision() {curRev}, New FirmwareRevision() {updRev}, GetMfr1Update())
        Else
            Dim CD As New dlgConnecting()
            CD.Top = CInt(_ParentManager.Top + (Me.Height - CD.Height) / 2)
            CD.Left = CInt(_ParentManager.Left + (Me.Width - CD.Width) / 2)
            CD.PictureBox1.Image = My.Resources.wait
            CD.lbl.Text = "Retrieving Kernel revision ..."
            CD.Show() : Application.DoEvents()

            ' Waits until the manager has finished refreshing before the FTP download is started.
            Do : Application.DoEvents() : Loop While _ParentManager.Refreshing
            Dim buf As Byte()
            Try
                buf = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/proc/version", True)
            Catch ex As Exception : CD.Close() : Throw : End Try
            Dim tmp As String = ""
            ' Each byte becomes one character, so the file is read as single-byte text.
            For Each b As Byte In buf : tmp &= Chr(b) : Next
            Dim ind As Integer = tmp.IndexOf("svn")
            If ind = -1 Then CD.Close() : Throw New Exception("Error while reading current Kernel version: incorrect response.")
            Dim indf As Integer = tmp.IndexOf("(", ind)
            Dim curKernelRev As FirmwareRevision, updKernelRev As FirmwareRevision
            ' Takes the text between "svn" and the next "(". For example, "... svn 1234 (build..."
            ' gives the kernel revision "1234".
            curKernelRev = New FirmwareRevision(tmp.Substring(ind + 3, indf - ind - 3).Trim) : updKernelRev = FirmwareRevision.Empty
            If System.IO.Directory.Exists(LastUpdateFolder & boardName) Then
                PkgRevisions = My.Computer.FileSystem.GetFiles(LastUpdateFolder & boardName)
                For Each F In PkgRevisions
                    ' The first file whose name starts with "Kernel" gives the update revision
                    ' from its second "_" field: "Kernel_2.6" gives "2.6".
                    If My.Computer.FileSystem.GetName(F).StartsWith("Kernel") Then updKernelRev = New FirmwareRevision(My.Computer.FileSystem.GetName(F).Split("_"c)(1)) : Exit For
                Next
            End If
            CD.lbl.Text = "Retrieving File System revision ..." : Application.DoEvents()
            Try
                buf = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/user_flash/ek_mfr2_revision", True)
            Catch ex As Exception : CD.Close() : Throw : End Try
            Dim tmp2 As String = "" : For Each b As Byte In buf : tmp2 &= Chr(b) : Next
            ' Keeps only digits and dots, so a file holding "v1.45" plus a line break gives the
            ' revision "1.45".
            tmp = "" : For Each c As Char In tmp2 : If Asc(c) >= 48 And Asc(c) <= 57 OrElse c = "." Then tmp &= c
            Next : curRev = New FirmwareRevision(tmp)
            ' The package is sized by the frame's slot count and points at the board folder;
            ' component files are added below only when they are newer.
            updPkg = New UpdatePackage(_ParentManager.ParentMainframe.AssociatedFrame.Slots.Count) : updPkg.Name = "MFR2" : updPkg.Mfr2.ContainerFolder = LastUpdateFolder & boardName
            ' Matrix checking needs a package folder, a current File System revision of at least
            ' 1.44, and a matrix md5sum list for this board.
            If System.IO.Directory.Exists(LastUpdateFolder & boardName) AndAlso curRev.IsGreaterOrEqualsTo("1.44") Then
                Dim mtxMd5SumFile As String = boardName.ToLower & "_matrix_md5sum.txt"
                If System.IO.File.Exists(LastUpdateFolder & boardName & "\" & mtxMd5SumFile) Then
                    CD.lbl.Text = "Retrieving Matrix revision ..." : Application.DoEvents()
                    If Not _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
                        Try : _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Connect("root", Mfr2SyremexPassword) : Catch ex As Exception : CD.Close() : Throw : End Try
                    End If
                    ' The frame's matrix is read back from its flash (/dev/mtd5, where an update writes it), as long as the package's image, for its md5sum.
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("cd /tmp", 30000)
                    Do : Application.DoEvents() : Loop Until (_ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0)
                    If _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then CD.Close() : _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect() : Throw New Exception(_ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                    ' The block size is the length of the first "Matrice*" file, and count=1 reads
                    ' exactly that many bytes. The hash therefore covers the same span as the
                    ' package image.
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("dd if=/dev/mtd5 of=matrix_r bs=" & FileLen(IO.Directory.GetFiles(LastUpdateFolder & boardName, "Matrice*")(0)) & " count=1", 30000)
                    Do : Application.DoEvents() : Loop Until (_ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0)
                    If _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then CD.Close() : _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect() : Throw New Exception(_ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum matrix_r", 30000)
                    Do : Application.DoEvents() : Loop Until (_ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0)
                    If _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then CD.Close() : Throw New Exception(_ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                    If _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length < 32 Then CD.Close() : _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect() : Throw New Exception("MD5SUM error retrieving current Matrix revision.")
                    Dim mtxMd5Sum As String = _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Substring(0, 32)
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("rm matrix_r", 5000) : Do : Application.DoEvents() : Loop Until (_ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0)
                    _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("cd /", 5000) : Do : Application.DoEvents() : Loop Until (_ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0)

                    Dim MtxRevisionList = New List(Of FirmwareRevision)
                    For Each Line In IO.File.ReadAllLines(LastUpdateFolder & boardName & "\" & mtxMd5SumFile)
                        Dim mtxRev As New FirmwareRevision(Line.Split(" "c)(1))
                        mtxRev.Tag = Line.Split(" "c)(0)
                        MtxRevisionList.Add(mtxRev)
                    Next
                    For Each rev In MtxRevisionList
                        If rev.Tag = mtxMd5Sum Then currentMtxRev = rev : Exit For
                    Next
                    CD.Close()
                    ' Without a known current matrix revision, no matrix update is considered, and
                    ' the Matrix row is left out at the final SetItem.
                    If currentMtxRev.IsEmpty Then CMessageBox.Show("Current Matrix revision is not in list.", _ParentManager.Text) : GoTo nextStepMfr2
                    Dim md5Obj As New System.Security.Cryptography.MD5CryptoServiceProvider, mtxFilename As String(), mtxHash As String
                    mtxFilename = System.IO.Directory.GetFiles(LastUpdateFolder & boardName, "Matrice*")
                    If mtxFilename.Length = 0 Then GoTo nextStepMfr2
                    ' The local matrix image is hashed the same way as on the frame, so both can
                    ' be looked up in the same md5sum list.
                    mtxHash = BitConverter.ToString(md5Obj.ComputeHash(System.IO.File.ReadAllBytes(mtxFilename(0)))).Replace("-", "").ToLower
                    For Each rev In MtxRevisionList
                        If rev.Tag = mtxHash Then updateMtxRev = rev : Exit For
                    Next
                Else
                    CD.Close()
                End If
nextStepMfr2:
                ' Component updates are only queued when exactly one .squashfs file is present.
                PkgRevisions = My.Computer.FileSystem.GetFiles(LastUpdateFolder & boardName, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.squashfs")
                If PkgRevisions.Count = 1 Then
                    ' The revision is the second "_" field of the name without its extension:
                    ' "rootfs_1.46.squashfs" gives "1.46".
                    updRev = New FirmwareRevision(My.Computer.FileSystem.GetName(PkgRevisions(0)).Replace(".squashfs", "").Split("_"c)(1))
                    ' Each component is added to the package only when its package revision is
                    ' strictly greater than the frame's revision.
                    If updRev.IsGreaterThen(curRev) Then updPkg.Mfr2.FileSystemFile = My.Computer.FileSystem.GetFiles(LastUpdateFolder & boardName, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.squashfs")(0)
                    If updKernelRev IsNot Nothing AndAlso updKernelRev.IsGreaterThen(curKernelRev) Then updPkg.Mfr2.KernelFile = My.Computer.FileSystem.GetFiles(LastUpdateFolder & boardName, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "Kernel*")(0)
                    If updateMtxRev IsNot Nothing AndAlso Not updateMtxRev.IsEmpty AndAlso updateMtxRev.IsGreaterThen(currentMtxRev) Then updPkg.Mfr2.MatrixFile = My.Computer.FileSystem.GetFiles(LastUpdateFolder & boardName, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "Matrice*")(0)
                End If
            Else
                CD.Close()
            End If
            ' The row has a third "Matrix" line only when the current matrix revision was found.
            If currentMtxRev.IsEmpty Then MainItem.SetItem(New String() {"Kernel", "File System"}, New FirmwareRevision() {curKernelRev, curRev}, New FirmwareRevision() {updKernelRev, updRev}, updPkg) Else MainItem.SetItem(New String() {"Kernel", "File System", "Matrix"}, New FirmwareRevision() {curKernelRev, curRev, currentMtxRev}, New FirmwareRevision() {updKernelRev, updRev, updateMtxRev}, updPkg)
        End If
        ' Closes the Telnet session opened for md5sum reads once the main board is done.
        _ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
        pnlItems.Controls.Add(MainItem)

SlotsStep:
        ' Slots are visited in order, and each slot that reports a board name gets a row 3 pixels
        ' below the previous one.
        For i = 0 To _ParentManager.ParentMainframe.AssociatedFrame.Slots.Count - 1
            Dim slotBoard As Board = _ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(CByte(i))
            If Not slotBoard.BoardName Is Nothing Then
                Dim slotItem As New SlotUpdateItem(Me, i)
                slotItem.Width = Me.Width - 50 : slotItem.Location = New Point(CInt((pnlItems.Width - slotItem.Width) / 2), top)
                AddHandler slotItem.DoUpdate, AddressOf BoardDoUpdate
                slotItem.Anchor = AnchorStyles.Top
                top = slotItem.Bottom + 3
                boardName = slotBoard.BoardName.Replace("EK-", "").Replace("/", "")
                ' One board family with an "NL Att" variable uses its own package folder with a
                ' "-P" suffix.
                If slotBoard.BoardName.Contains("EK-UCM") AndAlso slotBoard.Variables.IndexOf("NL Att") <> -1 Then boardName &= "-P"
                If System.IO.Directory.Exists(LastUpdateFolder & boardName) Then PkgRevisions = My.Computer.FileSystem.GetFiles(LastUpdateFolder & boardName)
                Dim names As New List(Of String), curRevs As New List(Of FirmwareRevision), others As New List(Of String), updRevs As New List(Of FirmwareRevision), cpldsRevs As New List(Of String)
                ' The package's slot entry holds the board name without "EK-", cut at the first
                ' dash: "EK-XYZ-2" becomes "XYZ".
                Dim slotPkg = New UpdatePackage(_ParentManager.ParentMainframe.AssociatedFrame.Slots.Count) : slotPkg.Name = "Slot" & i & "-" & boardName : slotPkg.Slots(i).BoardName = slotBoard.BoardName.Replace("EK-", "") : If slotPkg.Slots(i).BoardName.Contains("-") Then slotPkg.Slots(i).BoardName = slotPkg.Slots(i).BoardName.Split("-"c)(0)
                For Each subm As Board.MenuVariable In slotBoard.GetSubMenu("Revision")
                    ' The HW line, hidden lines and values containing "---" get no row entry at
                    ' all.
                    If subm.Name = "HW" OrElse subm.IsHidden OrElse subm.CurrentValue.Contains("---") Then Continue For
                    thisRev = subm.CurrentValue.Trim : curRev = New FirmwareRevision(thisRev)
                    updRev = FirmwareRevision.Empty
                    Dim c As Integer = -1 : Dim bits As Boolean : Dim addr As Integer = -1
                    If System.IO.Directory.Exists(LastUpdateFolder & boardName) Then
                        ' DSP and FPGA packages are chosen by name prefix. The last "_" field is
                        ' the revision, and only a file with the same major revision as the
                        ' current one is used.
                        If subm.Name.ToUpper.StartsWith("DSP") OrElse subm.Name.ToUpper.StartsWith("FPGA") Then
                            For Each F In PkgRevisions
                                Dim pkgName As String = My.Computer.FileSystem.GetName(F)
                                If pkgName.StartsWith(subm.Name.ToUpper) Then
                                    Dim pkgRev As String() = pkgName.Replace(".bin", "").Split("_"c)
                                    updRev = New FirmwareRevision(pkgRev(pkgRev.Length - 1))
                                    If updRev.Major = curRev.Major Then
                                        If subm.Name.ToUpper.StartsWith("DSP") Then
                                            ' For the name "DSP1_2_I_0x1000_3.5.bin" the fields
                                            ' give c=2, bits True because the third field is "I",
                                            ' addr 4096 from the hex text, and revision 3.5. A
                                            ' name with two fields or fewer uses c=0, bits False,
                                            ' addr 0.
                                            If pkgRev.Length > 2 Then c = CInt(pkgRev(1)) : bits = CBool(IIf(pkgRev(2) = "I", True, False)) : addr = Convert.ToInt32(pkgRev(3).Replace("0x", ""), 16) Else c = 0 : bits = False : addr = 0
                                            If updRev.IsGreaterThen(curRev) Then slotPkg.Slots(i).Dsp.Add(New UpdatePackage.DSP(subm.Name, pkgName, LastUpdateFolder & boardName, c, bits, addr, False))
                                        Else
                                            ' A four-field FPGA name such as "FPGA_1_I_2.0.bin"
                                            ' gives c=1 and bits True; any other name gives c=0
                                            ' and bits True.
                                            If pkgRev.Length = 4 Then c = CInt(pkgRev(1)) : bits = CBool(IIf(pkgRev(2) = "I", True, False)) Else c = 0 : bits = True
                                            If updRev.IsGreaterThen(curRev) Then slotPkg.Slots(i).Fpga.Add(New UpdatePackage.FPGA(subm.Name, pkgName, LastUpdateFolder & boardName, c, bits))
                                        End If
                                        Exit For
                                    End If
                                End If
                                ' Reached only when the file did not match, so a rejected file's
                                ' revision is not left behind as the update revision.
                                updRev = FirmwareRevision.Empty
                            Next
                        ElseIf subm.Name.ToUpper.StartsWith("RAMDISK") Then
                            For Each F In PkgRevisions
                                Dim pkgName As String = My.Computer.FileSystem.GetName(F)
                                If pkgName.StartsWith("RAMDISK") OrElse pkgName.StartsWith("RAM DISK") Then
                                    Dim pkgRev As String() = pkgName.Replace(".gz", "").Split("_"c)
                                    updRev = New FirmwareRevision(pkgRev(pkgRev.Length - 1))
                                    ' RAM disk names accept both spellings; a four-field name
                                    ' gives its own c and bits, and any other name gives c=1 and
                                    ' bits False.
                                    If pkgRev.Length = 4 Then c = CInt(pkgRev(1)) : bits = CBool(IIf(pkgRev(2) = "I", True, False)) Else c = 1 : bits = False
                                    If updRev.IsGreaterThen(curRev) Then slotPkg.Slots(i).Ramdisk.Add(New UpdatePackage.Ramdisk(subm.Name, pkgName, LastUpdateFolder & boardName, c, bits))
                                    Exit For
                                End If
                            Next
                        ElseIf subm.Name.ToUpper.StartsWith("CPLD") Then
                            For Each F In PkgRevisions
                                Dim pkgName As String = My.Computer.FileSystem.GetName(F)
                                If pkgName.StartsWith("CPLD") Then
                                    Dim fi = New System.IO.FileInfo(F)
                                    Dim pkgRev As String() = pkgName.Replace(fi.Extension, "").Split("_"c)
                                    ' CPLD revisions are shown but never added to the package; the
                                    ' extension is stripped whatever it is.
                                    updRev = New FirmwareRevision(pkgRev(pkgRev.Length - 1))
                                    Exit For
                                End If
                            Next
                        End If
                    Else
                        ' Without a package folder the current value is shown as text. A two-part
                        ' value has its minor part converted to an integer, so "2.05" becomes
                        ' "2.5", while "1.2.3" and values without a dot stay as they are.
                        If subm.CurrentValue.Split("."c).Length = 3 OrElse Not subm.CurrentValue.Contains(".") Then others.Add(subm.CurrentValue.Trim()) Else others.Add(subm.CurrentValue.Trim.Split("."c)(0) & "." & CInt(subm.CurrentValue.Trim.Split("."c)(1)))
                        If Not otherLines Is Nothing Then
                            For Each Line In otherLines
                                ' Others.txt lines look like "BOARD:NAME=rev;NAME=rev". The first
                                ' entry for this board and submenu name whose major revision
                                ' equals the current one is taken, and then the code jumps to
                                ' endItem.
                                If Line.Split(":"c)(0) = boardName Then
                                    For Each item In Line.Split(":"c)(1).Split(";"c)
                                        If item.Split("="c)(0) = subm.Name.ToUpper AndAlso New FirmwareRevision(item.Split("="c)(1)).Major = curRev.Major Then cpldsRevs.Add(item.Split("="c)(1)) : GoTo endItem
                                    Next
                                End If
                            Next
                            ' An empty string keeps cpldsRevs aligned with others when no entry
                            ' matched.
                            cpldsRevs.Add("")
                        End If
                    End If
' Every submenu line that was not skipped adds one name and both revisions, so the three lists
' stay the same length.
endItem:            names.Add(subm.Name) : curRevs.Add(curRev) : updRevs.Add(updRev)
                Next
                slotItem.Title = "Slot " & i & " - " & slotBoard.BoardName
                ' With a package folder the row shows revisions and can update; without one it
                ' only shows the current values and the revisions taken from Others.txt.
                If System.IO.Directory.Exists(LastUpdateFolder & boardName) Then slotItem.SetItem(names.ToArray, curRevs.ToArray, updRevs.ToArray, slotPkg) Else slotItem.SetItem(names.ToArray, others.ToArray, cpldsRevs.ToArray)
                pnlItems.Controls.Add(slotItem)
                SlotItems.Add(slotItem)
            End If
        Next

        Dim updAvailable As Boolean = False
        ' Substring(7) drops the "Main - " prefix. Tag -1 marks the main row for tsbUpdateBoard.
        If MainItem.NeedUpdate Then updAvailable = True : Dim tsmi As New ToolStripMenuItem("Update main " & MainItem.Title.Substring(7)) : tsmi.Tag = -1 : AddHandler tsmi.Click, AddressOf tsbUpdateBoard : tsddbBoard.DropDownItems.Add(tsmi)
        For ii = 0 To SlotItems.Count - 1
            ' The label shows the slot number, but Tag holds the index into SlotItems.
            If SlotItems(ii).NeedUpdate Then updAvailable = True : Dim tsmi As New ToolStripMenuItem("Update Slot " & SlotItems(ii).Slot) : tsmi.Tag = ii : AddHandler tsmi.Click, AddressOf tsbUpdateBoard : tsddbBoard.DropDownItems.Add(tsmi)
        Next
        ' The whole-frame button is enabled when at least one row needs an update.
        tsbUpdateFrame.Enabled = updAvailable
        tsddbBoard.Enabled = tsddbBoard.DropDownItems.Count > 0
    End Sub

    ''' <summary>
    ''' Reads the MFR/1 instruction file as Random-mode records. Record 1 is read and discarded, and
    ''' then each group of three records gives a file name, a target and an md5sum. Only target,
    ''' package folder and md5sum go into the package.
    ''' </summary>
    Private Function GetMfr1Update() As UpdatePackage
        Dim updPkg = New UpdatePackage(6) : updPkg.Name = "MFR1"
        Dim pkgDir As String = LastUpdateFolder & "MFR1"
        Dim iFile As Integer = FreeFile()
        FileOpen(iFile, pkgDir & "\instr", OpenMode.Random, OpenAccess.Read)
        Dim i As Integer = 1, tmp As String = Nothing, filename As String, target As String, md5sum As String
        FileGetObject(iFile, tmp, i) : i += 1
        Do Until EOF(iFile)
            filename = Nothing : FileGetObject(iFile, filename, i) : i += 1
            target = Nothing : FileGetObject(iFile, target, i) : i += 1
            md5sum = Nothing : FileGetObject(iFile, md5sum, i) : i += 1
            updPkg.Files.Add(New UpdatePackage.File(target, pkgDir, md5sum))
        Loop
        FileClose(iFile)
        Return updPkg
    End Function

    Private Function ShowPasswordDialog() As Boolean
        ' Outside a setup installation no password is asked for.
        If Not IsSetupInstallation Then Return True
        ' Repeats until the right password is entered or the dialog is cancelled; a correct entry
        ' unlocks the panel for later actions.
        Do
            dlgPassword.txtPassword.Clear()
            If dlgPassword.ShowDialog() = DialogResult.Cancel Then Return False
            If dlgPassword.txtPassword.Text = "<PANEL_PASSWORD>" Then Me.PanelUnlocked = True : Return True
            CMessageBox.Show("Wrong password.", Me.ParentManager.Text)
        Loop
    End Function

    Private Sub tsbUpdateFrame_Click(sender As Object, e As EventArgs) Handles tsbUpdateFrame.Click
        ' Asks for the password only while the panel is still locked.
        If Not Me.PanelUnlocked AndAlso Not ShowPasswordDialog() Then Return
        If CMessageBox.Show("Every board on " & Me.ParentManager.Text & " will be now updated." & vbCrLf & "Continue?", Me.ParentManager.Text, MessageBoxButtons.YesNoCancel) <> DialogResult.Yes Then Return
        ' A fresh package holds the combined update. For MFR/1 the main board's file list is
        ' copied into it, and otherwise its MFR2 part.
        Dim updPkg As New UpdatePackage(_ParentManager.ParentMainframe.AssociatedFrame.Slots.Count) : updPkg.Name = Me.ParentManager.Text
        If MainItem.NeedUpdate Then
            If MainItem.Title.Contains("MFR/1") Then
                updPkg.Files = MainItem.UpdatePkg.Files
            Else
                updPkg.Mfr2 = MainItem.UpdatePkg.Mfr2
            End If
        End If
        For i = 0 To SlotItems.Count - 1
            ' Each slot entry is taken from that row's own package at the row's slot index, so the
            ' merged package keeps the slot positions.
            If SlotItems(i).NeedUpdate Then updPkg.Slots(SlotItems(i).Slot) = SlotItems(i).UpdatePkg.Slots(SlotItems(i).Slot)
        Next
        RaiseEvent DoUpdate(updPkg)
    End Sub

    ''' <summary>
    ''' Answers the main row's own update request; Substring(7) drops "Main - " from the title.
    ''' </summary>
    Private Sub MainItem_DoUpdate(ByVal sender As SlotUpdateItem)
        If Not Me.PanelUnlocked AndAlso Not ShowPasswordDialog() Then Return
        If CMessageBox.Show(sender.Title.Substring(7) & " main board will be now updated." & vbCrLf & "Continue?", Me.ParentManager.Text, MessageBoxButtons.YesNoCancel) <> DialogResult.Yes Then Return
        RaiseEvent DoUpdate(sender.UpdatePkg)
    End Sub

    Private Sub tsbUpdateBoard(sender As Object, e As EventArgs)
        Dim item As SlotUpdateItem
        ' Late-bound Tag is -1 for the main row, otherwise a position in SlotItems.
        If sender.Tag = -1 Then item = MainItem Else item = SlotItems(CInt(sender.Tag))
        BoardDoUpdate(item)
    End Sub

    ''' <summary>
    ''' Shared by slot rows and menu items. A slot board cannot be updated while the main board
    ''' still needs an update.
    ''' </summary>
    Private Sub BoardDoUpdate(ByVal sender As SlotUpdateItem)
        If Not Me.PanelUnlocked AndAlso Not ShowPasswordDialog() Then Return
        If sender IsNot Me.MainItem AndAlso Me.MainItem.NeedUpdate Then CMessageBox.Show(Me.MainItem.Title & " is not up to date." & vbCrLf & "Update it before proceed.", Me.ParentManager.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Return
        If sender.Slot = -1 Then
            If CMessageBox.Show(sender.Title.Substring(7) & " main board will be now updated." & vbCrLf & "Continue?", Me.ParentManager.Text, MessageBoxButtons.YesNoCancel) <> DialogResult.Yes Then Return
        Else
            ' Substring(9) drops the "Slot n - " prefix, which is nine characters for a one-digit
            ' slot number, such as "Slot 3 - ".
            If CMessageBox.Show(sender.Title.Substring(9) & " board on slot " & sender.Slot & " will be now updated." & vbCrLf & "Continue?", Me.ParentManager.Text, MessageBoxButtons.YesNoCancel) <> DialogResult.Yes Then Return
        End If
        RaiseEvent DoUpdate(sender.UpdatePkg)
    End Sub

    ''' <summary>
    ''' Each raise in this class passes an update package as Object, despite the parameter's name.
    ''' </summary>
    Public Event DoUpdate(ByVal UpdatePkgPath As Object)

End Class
