Namespace Global.MyClasses

    Partial Public Class Mainframe

        ''' <summary>
        ''' A board of the frame (main board, a slot or a power supply) with the variables of its
        ''' menu text file.
        ''' </summary>
        Public Class Board

            Public Enum BoardLocation
                card_Main = -1
                Empty = -1
                None = -1
                Mainframe = -1
                HpPSU = 10
                psuHP = 10
                HP = 10
                HP_PSU = 10
                PowerSupply_HP = 10
                HP_Power_Supply = 10
                HighPower = 10
                ''' <summary>The first location that is not a slot: slots are below it.</summary>
                NotInstalled = 10
                LpPSU = 11
                psuLP = 11
                LP = 11
                LP_PSU = 11
                PowerSupply_LP = 11
                LP_Power_Supply = 11
                LowPower = 11
            End Enum

            Public Enum VariableType
                Continuous = 0
                Numeric = 0
                Discrete = 1
                Enumerated = 1
                Text = 2
                [String] = 2
                Status = 6
                Board_ = 7
            End Enum

            Private _ParentMainframe As Mainframe
            Private _Location As BoardLocation
            Private _TextFile As TextFile
            Private _Variables As New MenuVariableCollection
            Private _IsEmpty As Boolean

            Public Sub New(ByVal ParentMainframe As Mainframe, ByVal Location As BoardLocation)
                _ParentMainframe = ParentMainframe
                _Location = Location
            End Sub

            Public ReadOnly Property ParentMainframe As Mainframe
                Get
                    Return _ParentMainframe
                End Get
            End Property

            Public ReadOnly Property Location As BoardLocation
                Get
                    Return _Location
                End Get
            End Property

            ''' <summary>Nothing until the board's text file has been read.</summary>
            Public ReadOnly Property BoardName As String
                Get
                    Return If(_TextFile Is Nothing, Nothing, _TextFile.BoardName)
                End Get
            End Property

            ''' <summary>The slot keeps a text file but the frame reports its board as gone ("Empty").</summary>
            Public Property IsEmpty As Boolean
                Get
                    Return _IsEmpty
                End Get
                Friend Set(value As Boolean)
                    _IsEmpty = value
                End Set
            End Property

            Public ReadOnly Property IsAlarmed As Boolean
                Get
                    Return _Variables.Exists(Function(v) v.IsAlarmed)
                End Get
            End Property

            Public ReadOnly Property Variables As MenuVariableCollection
                Get
                    Return _Variables
                End Get
            End Property

            ''' <summary>The node of the board's variables in the SNMP OIDs: main 1, slot N N + 2, HP PSU 12, LP PSU 13.</summary>
            Public ReadOnly Property SlotOidNode As Integer
                Get
                    Return If(_Location = BoardLocation.card_Main, 1, _Location + 2)
                End Get
            End Property

            Public ReadOnly Property TextFileName As String
                Get
                    Select Case _Location
                        Case BoardLocation.card_Main : Return "ekmfr.txt"
                        Case BoardLocation.HpPSU : Return "hp_psu.txt"
                        Case BoardLocation.LpPSU : Return "lp_psu.txt"
                        Case Else : Return "slot" & CInt(_Location) & ".txt"
                    End Select
                End Get
            End Property

            ''' <summary>Reads the board's live text file from the frame.</summary>
            Public Sub DownloadTextFile()
                Load(_ParentMainframe.DownloadFile(RamMenuFolder & TextFileName))
            End Sub

            Friend Sub Load(ByVal Data As Byte())
                Dim NewFile As New TextFile(Text.Encoding.UTF8.GetString(Data).Split(New Char() {vbLf}),
                                            Function(Line As String, Index As Integer) New MenuVariable(Me, Line, Index))
                Dim NewVariables As New MenuVariableCollection
                For Each v As MenuVariable In NewFile.Variables
                    NewVariables.Add(v)
                Next
                _TextFile = NewFile
                _Variables = NewVariables
            End Sub

            ''' <summary>Forgets the board: no name, no variables.</summary>
            Friend Sub Clear()
                _TextFile = Nothing
                _Variables = New MenuVariableCollection
                _IsEmpty = False
            End Sub

            ''' <summary>A copy of the board's text file with the values as last read or set.</summary>
            Public Function GetTextFile() As TextFile
                Return If(_TextFile Is Nothing, Nothing, New TextFile(_TextFile.GetLines))
            End Function

            Public Sub SaveTextFile(ByVal FilePath As String)
                _TextFile.Save(FilePath)
            End Sub

            ''' <summary>True when a variable sits in the named submenu (at any depth).</summary>
            Public Function ContainsSubmenu(ByVal Name As String) As Boolean
                Return GetSubMenu(Name).Count > 0
            End Function

            ''' <summary>The variables in the named submenu (at any depth).</summary>
            Public Function GetSubMenu(ByVal Name As String) As MenuVariableCollection
                Dim SubMenu As New MenuVariableCollection
                SubMenu.AddRange(_Variables.FindAll(Function(v) v.Path.Split("\"c).Contains(Name)))
                Return SubMenu
            End Function

            Public Class MenuVariableCollection
                Inherits VariableCollection(Of MenuVariable)
            End Class

            ''' <summary>A variable of the board's menu, read and set over SNMP (or EMP).</summary>
            Public Class MenuVariable
                Inherits TextFile.TextFileVariable

                Private _Board As Board

                Public Sub New(ByVal Board As Board, ByVal Line As String, ByVal Index As Integer)
                    MyBase.New(Line, Index)
                    _Board = Board
                End Sub

                Public ReadOnly Property OID As String
                    Get
                        Return VariablesOid & "." & _Board.SlotOidNode & "." & SnmpPart
                    End Get
                End Property

                ''' <summary>Reads the value from the frame, keeps it as CurrentValue and returns it.</summary>
                Public Function [Get](ByVal Retry As Boolean) As String
                    CurrentValue = _Board.ParentMainframe.ReadVariable(OID, Retry)
                    Return CurrentValue
                End Function

                ''' <summary>
                ''' Writes the value to the frame. Numbers of a continuous variable are written
                ''' with its decimal places. With Verify the value is read back.
                ''' </summary>
                Public Sub [Set](ByVal Value As Object, ByVal Verify As Boolean)
                    Dim Text As String
                    If Type = TextFileVariableType.Continuous AndAlso (TypeOf Value Is Double OrElse TypeOf Value Is Decimal OrElse TypeOf Value Is Single OrElse TypeOf Value Is Integer) Then
                        Text = CDec(Value).ToString("F" & ContinuousProperties.DecimalPlaces, Globalization.CultureInfo.InvariantCulture)
                    Else
                        Text = Convert.ToString(Value, Globalization.CultureInfo.InvariantCulture)
                    End If
                    _Board.ParentMainframe.WriteVariable(OID, Text)
                    CurrentValue = Text
                    If Verify Then [Get](False)
                End Sub
            End Class
        End Class

    End Class

End Namespace
