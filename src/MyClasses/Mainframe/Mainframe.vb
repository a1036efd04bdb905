' Models one frame and sends every board variable read and write either over EMP or, when UseEmp
' is False, over SNMP through the Mfr2Compatibility object. The constructor builds that object
' together with the main board, the two power supply boards and the ten slot boards. IsAlive
' decides UseEmp and stores the EMP revision, so it is normally called before anything that reads
' or writes. ReadVariable and WriteVariable choose the transport for each variable access.
' DownloadAlarmList builds a fresh alarm list, either from EMP's alarm lines or from the live menu
' files, and from that list it sets the IsEmpty flag of each power supply and slot.
Imports MyClasses.CommunicationProtocols.SnmpManager

Namespace Global.MyClasses

    ''' <summary>
    ''' A frame: its main board, ten slots and two power supplies, reached over EMP on new
    ''' generation frames (UseEmp) and over FTP, Telnet and SNMP (Mfr2Compatibility) on the others.
    ''' </summary>
    Partial Public Class Mainframe

        ''' <summary>Where the frame keeps the live menu text files.</summary>
        Public Const RamMenuFolder As String = "/tmp/user_ram/menu/Current/"
        ''' <summary>Where the frame keeps the saved menu text files.</summary>
        Public Const FlashMenuFolder As String = "/user_flash/menu/Current/"
        ''' <summary>The OID under which every board variable answers: .node.part</summary>
        Public Const VariablesOid As String = "1.3.6.1.4.1.19222.1"
        ''' <summary>
        ''' Slot boards use locations 0 to SlotsCount - 1, and SlotCollection, GetBoard and the
        ''' IsEmpty pass in DownloadAlarmList all rely on that range.
        ''' </summary>
        Public Const SlotsCount As Integer = 10

        Public Delegate Sub AsyncProgress(ByVal Percentage As Integer)
        Public Delegate Sub UpdateProgress(ByVal Percentage As Integer, ByVal ItemPercentage As Integer, ByVal Title As String, ByVal Message As String, ByVal State As Object)

        Private _IpAddress As String
        Private _MainBoard As Board
        Private _HpPSU As Board
        Private _LpPSU As Board
        Private _Slots As SlotCollection
        ''' <summary>
        ''' SetHost is called on this object only from the IpAddress setter, not from the
        ''' constructor.
        ''' </summary>
        Private _Mfr2Compatibility As Compatibility
        ''' <summary>
        ''' DownloadAlarmList replaces this list as a whole, so a list that a caller already holds
        ''' does not change afterwards.
        ''' </summary>
        Private _AlarmList As New List(Of AlarmItem)
        ''' <summary>
        ''' Set only by IsAlive when EMP answers, and read by SwRev.
        ''' </summary>
        Private _EmpRevision As String

        Public Sub New(ByVal IpAddress As String)
            _IpAddress = IpAddress
            _MainBoard = New Board(Me, Board.BoardLocation.card_Main)
            _HpPSU = New Board(Me, Board.BoardLocation.HpPSU)
            _LpPSU = New Board(Me, Board.BoardLocation.LpPSU)
            _Slots = New SlotCollection(Me)
            _Mfr2Compatibility = New Compatibility(Me)
        End Sub

#Region "Properties"
        Public Property IpAddress As String
            Get
                Return _IpAddress
            End Get
            Set(value As String)
                _IpAddress = value
                ' The new address is also passed to the compatibility object, while ReadVariable
                ' and WriteVariable pass _IpAddress directly to the SNMP manager.
                _Mfr2Compatibility.SetHost(value)
            End Set
        End Property

        ''' <summary>True for a new generation frame, reached over EMP.</summary>
        Public Property UseEmp As Boolean
        Public Property EmpPort As Integer = 8888
        Public Property SshPort As Integer = 22
        ''' <summary>Milliseconds an SNMP or EMP request waits for its answer.</summary>
        Public Property Timeout As Integer = 2000

        Public ReadOnly Property Mfr2Compatibility As Compatibility
            Get
                Return _Mfr2Compatibility
            End Get
        End Property

        Public ReadOnly Property MainBoard As Board
            Get
                Return _MainBoard
            End Get
        End Property

        Public ReadOnly Property HpPSU As Board
            Get
                Return _HpPSU
            End Get
        End Property

        Public ReadOnly Property LpPSU As Board
            Get
                Return _LpPSU
            End Get
        End Property

        Public ReadOnly Property Slots As SlotCollection
            Get
                Return _Slots
            End Get
        End Property

        Public ReadOnly Property IsMfr1 As Boolean
            Get
                ' False while the main board's name is still Nothing, so before the main board has
                ' been read a frame never counts as MFR/1 and IsAlarmListFeaturePresent is True.
                Return _MainBoard.BoardName IsNot Nothing AndAlso _MainBoard.BoardName.Contains("MFR/1")
            End Get
        End Property

#End Region

#Region "Boards"
        ''' <summary>
        ''' The ten slot boards are created once with the frame and never replaced; only their
        ''' contents change, through Board.Clear.
        ''' </summary>
        Public Class SlotCollection
            Implements IEnumerable(Of Board)

            Private _Boards(SlotsCount - 1) As Board

            Friend Sub New(ByVal Parent As Mainframe)
                For i As Integer = 0 To SlotsCount - 1
                    _Boards(i) = New Board(Parent, i)
                Next
            End Sub

            Public ReadOnly Property Count As Integer
                Get
                    Return _Boards.Length
                End Get
            End Property

            ''' <summary>
            ''' Index is the 0-based slot number, and a value outside 0 to 9 raises the array's
            ''' IndexOutOfRangeException.
            ''' </summary>
            Default Public ReadOnly Property Board(ByVal Index As Integer) As Board
                Get
                    Return _Boards(Index)
                End Get
            End Property

            Public Function GetEnumerator() As IEnumerator(Of Board) Implements IEnumerable(Of Board).GetEnumerator
                Return DirectCast(_Boards, IEnumerable(Of Board)).GetEnumerator
            End Function

            Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
                Return GetEnumerator()
            End Function
        End Class

        ''' <summary>
        ''' Every location other than the main board and the two power supplies is taken as a slot
        ''' number, so Location must then be 0 to 9.
        ''' </summary>
        Public Function GetBoard(ByVal Location As Board.BoardLocation) As Board
            Select Case Location
                Case Board.BoardLocation.card_Main : Return _MainBoard
                Case Board.BoardLocation.HpPSU : Return _HpPSU
                Case Board.BoardLocation.LpPSU : Return _LpPSU
                Case Else : Return _Slots(Location)
            End Select
        End Function

        ''' <summary>The menu variable answering an OID 1.3.6.1.4.1.19222.1.node.part; Nothing when none.</summary>
        Public Function GetVarByOid(ByVal Oid As String) As Board.MenuVariable
            ' Example: "1.3.6.1.4.1.19222.1.4.7" leaves "4.7", which is node 4 and part 7.
            ' Checking with the trailing dot also rejects an OID such as "1.3.6.1.4.1.19222.10.x".
            If Not Oid.StartsWith(VariablesOid & ".") Then Return Nothing
            Dim f As String() = Oid.Substring(VariablesOid.Length + 1).Split("."c)
            If f.Length <> 2 Then Return Nothing
            ' CInt throws on a non-numeric node or part instead of returning Nothing.
            Dim Node As Integer = CInt(f(0))
            If Node < 1 OrElse Node > 13 Then Return Nothing
            ' Node 1 is the main board and any other node n becomes location n - 2, so node 4
            ' above is slot 2; part 7 is then matched against each variable's SnmpPart.
            Return GetBoard(If(Node = 1, Board.BoardLocation.card_Main, Node - 2)).Variables.GetItemByOIDPart(CInt(f(1)))
        End Function

        ''' <summary>Forgets what was read of every board.</summary>
        Public Sub ClearSlots()
            _MainBoard.Clear()
            _HpPSU.Clear()
            _LpPSU.Clear()
            For Each b As Board In _Slots
                b.Clear()
            Next
        End Sub

        ''' <summary>Forgets what was read of one board.</summary>
        Public Sub ClearSlot(ByVal Location As Board.BoardLocation)
            GetBoard(Location).Clear()
        End Sub

        ''' <summary>Deletes the saved text file of a board that is no longer in the frame.</summary>
        Public Sub ClearEmptySlot(ByVal Location As Board.BoardLocation)
            ' The saved file's name is read from the board before ClearSlot runs.
            DeleteFile(FlashMenuFolder & GetBoard(Location).TextFileName, True)
            ClearSlot(Location)
        End Sub

        ''' <summary>The names of the files holding the boards' live menus.</summary>
        Public Function ListRamConfigFiles() As String()
            ' The listing path is passed without its trailing slash.
            Return ListDirectory(RamMenuFolder.TrimEnd("/"c))
        End Function
#End Region

#Region "Variables"
        Friend Function ReadVariable(ByVal Oid As String, ByVal Retry As Boolean) As String
            ' Retry is used only on the SNMP path; the EMP call does not take it.
            If UseEmp Then Return Emp.GetVariable(Oid)
            With _Mfr2Compatibility.SNMP
                ' SNMP reads use version 2 with the read community and port held by the
                ' compatibility object, and the answer's Value is converted to text with CStr.
                Return CStr(.Manager.Get(Manager.SnmpVersion.Ver2, .ReadCommunity, Oid, _IpAddress, .Port, Retry, Timeout).Value)
            End With
        End Function

        Friend Sub WriteVariable(ByVal Oid As String, ByVal Value As String)
            If UseEmp Then
                Emp.SetVariable(Oid, Value)
            Else
                With _Mfr2Compatibility.SNMP
                    ' Writes always send the value as an octet string and without retry, whatever
                    ' the variable's type.
                    .Manager.Set(Manager.SnmpVersion.Ver2, .WriteCommunity, Oid, Value, Manager.SnmpValueType.OctetString, _IpAddress, .Port, False, Timeout)
                End With
            End If
        End Sub
#End Region

#Region "Alarms"
        Public Class AlarmItem
            Public Property Location As Board.BoardLocation
            Public Property VarName As String
            Public Property AlarmValue As String
        End Class

        Public ReadOnly Property AlarmList As List(Of AlarmItem)
            Get
                Return _AlarmList
            End Get
        End Property

        ''' <summary>The frame can list its alarms at once (EMP), or its live menu files can be read (not MFR/1).</summary>
        Public ReadOnly Property IsAlarmListFeaturePresent As Boolean
            Get
                Return UseEmp OrElse Not IsMfr1
            End Get
        End Property

        ''' <summary>
        ''' Reads the alarmed variables of every board into AlarmList. A board whose alarm value
        ''' is "Empty" is no longer in the frame (IsEmpty).
        ''' </summary>
        Public Sub DownloadAlarmList()
            Dim List As New List(Of AlarmItem)
            If UseEmp Then
                For Each Line As String In Emp.GetAlarms
                    ' Each EMP alarm line is TAB-separated into location, variable name and alarm
                    ' value. "HP" and "LP" name the power supplies, and any other location is read
                    ' as a slot number.
                    Dim f As String() = Line.Split(vbTab)
                    Dim Location As Board.BoardLocation
                    Select Case f(0)
                        Case "HP" : Location = Board.BoardLocation.HpPSU
                        Case "LP" : Location = Board.BoardLocation.LpPSU
                        Case Else : Location = CInt(f(0))
                    End Select
                    List.Add(New AlarmItem With {.Location = Location, .VarName = f(1), .AlarmValue = f(2)})
                Next
            Else
                For Each FileName As String In ListRamConfigFiles()
                    Dim Location As Board.BoardLocation
                    ' Only the main board file, the two power supply files and slotN.txt files are
                    ' read; any other file in the folder is skipped.
                    If FileName = "ekmfr.txt" Then
                        Location = Board.BoardLocation.card_Main
                    ElseIf FileName = "hp_psu.txt" Then
                        Location = Board.BoardLocation.HpPSU
                    ElseIf FileName = "lp_psu.txt" Then
                        Location = Board.BoardLocation.LpPSU
                    ElseIf FileName.StartsWith("slot") AndAlso FileName.EndsWith(".txt") Then
                        ' Strips "slot" and ".txt": for "slot3.txt" the length is 9, so
                        ' Substring(4, 1) gives "3".
                        Location = CInt(FileName.Substring(4, FileName.Length - 8))
                    Else
                        Continue For
                    End If
                    ' Each file is downloaded and parsed whole, and only variables whose current
                    ' value starts with "!" become alarms, keeping that value as the alarm value.
                    Dim f As New TextFile(DownloadFile(RamMenuFolder & FileName))
                    For Each v As TextFile.TextFileVariable In f.Variables
                        If v.IsAlarmed Then List.Add(New AlarmItem With {.Location = Location, .VarName = v.Name, .AlarmValue = v.CurrentValue})
                    Next
                Next
            End If
            ' The main board is not in this pass, so its IsEmpty is never set here. Each power
            ' supply and slot is set to True exactly when one of its alarms reads "Empty" once "!"
            ' and spaces are trimmed, as in "! Empty", and set to False otherwise.
            For Each l As Board.BoardLocation In New Board.BoardLocation() {Board.BoardLocation.HpPSU, Board.BoardLocation.LpPSU}.Concat(Enumerable.Range(0, SlotsCount).Cast(Of Board.BoardLocation))
                GetBoard(l).IsEmpty = List.Exists(Function(a) a.Location = l AndAlso a.AlarmValue.Trim("!"c).Trim = "Empty")
            Next
            ' Assigned only after the whole download has succeeded, so a failure part way through
            ' leaves the previous list in place.
            _AlarmList = List
        End Sub
#End Region

#Region "Liveness"
        ''' <summary>
        ''' True when the frame answers: over EMP when UseEmp, otherwise SNMP's probe of the main
        ''' board. With CheckForEmp, EMP is tried first and UseEmp follows which one answers.
        ''' </summary>
        Public Function IsAlive(ByVal CheckForEmp As Boolean) As Boolean
            ' EMP is tried when the caller asks to look for it or when the frame is already marked
            ' as EMP.
            If CheckForEmp OrElse UseEmp Then
                If Emp.AreYouThere(Timeout) Then
                    _EmpRevision = Emp.Revision
                    UseEmp = True
                    Return True
                End If
                ' A frame already marked EMP that stops answering is reported dead without falling
                ' back to SNMP.
                If Not CheckForEmp Then Return False
            End If
            Try
                ' The probe's answer is discarded: only whether Get throws decides the result, and
                ' any exception counts as no answer.
                _Mfr2Compatibility.SNMP.Get(1, 1, False)
                UseEmp = False
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

    End Class

End Namespace
