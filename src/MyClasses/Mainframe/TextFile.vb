' Reads and writes a board's menu text file. The bytes are decoded as UTF-8 and split into lines,
' and each VAR line becomes a TextFileVariable through a creator function, so a derived variable
' type can share the same parser. GetLines, GetBytes and Save write the format back from the
' parsed BOARD name, revision and variables only, so comment and blank lines are not kept.
' VariableCollection is the list type for the variables and resolves them by plain name, by
' submenu path and name, or by the last part of their SNMP OID.
Namespace Global.MyClasses

    Partial Public Class Mainframe

        ''' <summary>
        ''' A board's menu text file: a "BOARD name revision" line, then one TAB-separated
        ''' "VAR path name type flags oidpart unit props value" line per variable. Empty lines
        ''' and lines starting with "#" are ignored.
        ''' </summary>
        Public Class TextFile

            Private _BoardName As String
            ''' <summary>
            ''' Stays "" when the BOARD line has no third field, so GetLines then writes an empty
            ''' revision field.
            ''' </summary>
            Private _Revision As String = ""
            Private _Variables As New TextFileVariableCollection

            Public Sub New(ByVal FilePath As String)
                Me.New(IO.File.ReadAllBytes(FilePath))
            End Sub

            Public Sub New(ByVal Data As Byte())
                ' Splits on LF only; a CR left by CRLF line endings is removed later by the
                ' parsing constructor and by TextFileVariable.
                Me.New(Text.Encoding.UTF8.GetString(Data).Split(New Char() {vbLf}))
            End Sub

            Public Sub New(ByVal Lines As String())
                Me.New(Lines, Function(Line As String, Index As Integer) New TextFileVariable(Line, Index))
            End Sub

            ''' <summary>
            ''' Parses the lines, building each variable with the given creator (the board builds
            ''' its menu variables this way).
            ''' </summary>
            Friend Sub New(ByVal Lines As String(), ByVal Creator As Func(Of String, Integer, TextFileVariable))
                For Each Line As String In Lines
                    Line = Line.TrimEnd(vbCr)
                    ' A later BOARD line overwrites an earlier one. Any line that starts with
                    ' neither "BOARD" nor "VAR" followed by a TAB is skipped.
                    If Line.StartsWith("BOARD" & vbTab) Then
                        Dim f As String() = Line.Split(vbTab)
                        _BoardName = f(1)
                        If f.Length > 2 Then _Revision = f(2)
                    ElseIf Line.StartsWith("VAR" & vbTab) Then
                        ' The creator receives the count of variables so far as the index, so the
                        ' first VAR line gets 0 however many comment lines come before it.
                        _Variables.Add(Creator(Line, _Variables.Count))
                    End If
                Next
                ' Checked only after every line has been read, so the BOARD line may come after
                ' VAR lines.
                If _BoardName Is Nothing Then Throw New FormatException("Missing BOARD line.")
            End Sub

            Public ReadOnly Property BoardName As String
                Get
                    Return _BoardName
                End Get
            End Property

            Public ReadOnly Property Variables As TextFileVariableCollection
                Get
                    Return _Variables
                End Get
            End Property

            Public Function GetLines() As String()
                ' The BOARD line is always written with three fields, and only BOARD and VAR lines
                ' are written.
                Dim Lines As New List(Of String) From {"BOARD" & vbTab & _BoardName & vbTab & _Revision}
                For Each v As TextFileVariable In _Variables
                    Lines.Add(v.ToLine)
                Next
                Return Lines.ToArray
            End Function

            Public Function GetBytes() As Byte()
                ' Lines are joined with LF and end with one, and no byte order mark is written.
                Return Text.Encoding.UTF8.GetBytes(String.Join(vbLf, GetLines) & vbLf)
            End Function

            Public Sub Save(ByVal FilePath As String)
                IO.File.WriteAllBytes(FilePath, GetBytes)
            End Sub

            Public Class TextFileVariableCollection
                Inherits VariableCollection(Of TextFileVariable)
            End Class

            Public Class TextFileVariable

                ''' <summary>
                ''' Several names share each value. TypeNames is indexed by the value, so 0 to 6 map
                ''' to CONTINUOUS through STATUS, and only those seven names are read or written.
                ''' </summary>
                Public Enum TextFileVariableType
                    Continuous = 0
                    TYPE_CONTINUOUS = 0
                    Real = 0
                    VFL_TYPE_NUMERIC = 0
                    PlotVariable = 0
                    Discrete = 1
                    TYPE_DISCRETE = 1
                    Selection = 1
                    VFL_TYPE_LIST = 1
                    Text = 2
                    TYPE_TEXT = 2
                    VFL_TYPE_STRING = 2
                    Generic = 2
                    IP = 3
                    TYPE_IP_ADDRESS = 3
                    VFL_TYPE_CALC = 3
                    Numeric = 4
                    TypeNumeric = 4
                    Binary = 4
                    Calc = 5
                    Status = 6
                End Enum

                Private Shared ReadOnly TypeNames As String() = {"CONTINUOUS", "DISCRETE", "TEXT", "IP", "NUMERIC", "CALC", "STATUS"}
                Private Shared ReadOnly Invariant As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

                Public Property Name As String
                ''' <summary>Submenu path, parts joined by "\" ("" for the top menu).</summary>
                Public Property Path As String
                Public Property Type As TextFileVariableType
                Public Property IsReadOnly As Boolean
                Public Property IsHidden As Boolean
                ''' <summary>The OID part given by the file, -1 when none.</summary>
                Public Property OIDPart As Integer
                ''' <summary>0-based position among the file's variables.</summary>
                Public Property Index As Integer
                Public Property Unit As String
                Public Property CurrentValue As String
                Public Property ContinuousProperties As New ContinuousPropertiesCls
                Public Property DiscreteProperties As New DiscretePropertiesCls

                Public Sub New(ByVal Line As String, ByVal Index As Integer)
                    ' Fields are 0 VAR, 1 path, 2 name, 3 type, 4 flags, 5 OID part, 6 unit, 7
                    ' properties and 8 value. Fields after the ninth are ignored, and fewer than
                    ' nine is an error.
                    Dim f As String() = Line.TrimEnd(vbCr).Split(vbTab)
                    If f.Length < 9 Then Throw New FormatException("Bad variable line: " & Line)
                    ' The file separates submenus with "/", while Path keeps "\".
                    Path = f(1).Replace("/", "\")
                    Name = f(2)
                    ' The type name is matched without regard to case, and its position in
                    ' TypeNames becomes the enum value.
                    Dim t As Integer = Array.IndexOf(TypeNames, f(3).ToUpperInvariant)
                    If t = -1 Then Throw New FormatException("Unknown variable type: " & f(3))
                    Type = t
                    ' Flags are single capital letters matched case-sensitively, so "RH" gives a
                    ' variable that is both read-only and hidden.
                    IsReadOnly = f(4).Contains("R")
                    IsHidden = f(4).Contains("H")
                    ' Parsed with the invariant culture, so -1 and any other integer read the same
                    ' on every system.
                    OIDPart = Integer.Parse(f(5), Invariant)
                    Me.Index = Index
                    Unit = f(6)
                    ' Example: "0;100;0.5;1" gives bottom 0, upper 100, step 0.5 and one decimal
                    ' place. An empty field keeps the defaults, with a step of 1, and fewer than
                    ' four parts raises IndexOutOfRangeException.
                    If Type = TextFileVariableType.Continuous AndAlso f(7).Length > 0 Then
                        Dim p As String() = f(7).Split(";"c)
                        With ContinuousProperties
                            .BottomValue = Decimal.Parse(p(0), Globalization.NumberStyles.Float, Invariant)
                            .UpperValue = Decimal.Parse(p(1), Globalization.NumberStyles.Float, Invariant)
                            .StepValue = Decimal.Parse(p(2), Globalization.NumberStyles.Float, Invariant)
                            .DecimalPlaces = Integer.Parse(p(3), Invariant)
                        End With
                    ElseIf Type = TextFileVariableType.Discrete Then
                        ' An empty field still yields one empty entry, because Split always
                        ' returns at least one element.
                        DiscreteProperties.ValuesList = f(7).Split("|"c)
                    End If
                    CurrentValue = f(8)
                End Sub

                Public Function ToLine() As String
                    Dim Props As String = ""
                    If Type = TextFileVariableType.Continuous Then
                        With ContinuousProperties
                            Props = String.Join(";", .BottomValue.ToString(Invariant), .UpperValue.ToString(Invariant), .StepValue.ToString(Invariant), .DecimalPlaces.ToString(Invariant))
                        End With
                    ElseIf Type = TextFileVariableType.Discrete Then
                        Props = String.Join("|", DiscreteProperties.ValuesList)
                    End If
                    ' Rebuilds the fields in the order the constructor reads them, turns "\" back
                    ' into "/" and writes the flags as R then H. Types other than continuous and
                    ' discrete get an empty properties field.
                    Return String.Join(vbTab, "VAR", Path.Replace("\", "/"), Name, TypeNames(Type), If(IsReadOnly, "R", "") & If(IsHidden, "H", ""),
                                       OIDPart.ToString(Invariant), Unit, Props, CurrentValue)
                End Function

                ''' <summary>The last part of the variable's SNMP OID: OIDPart, or Index + 3 when none.</summary>
                Public ReadOnly Property SnmpPart As Integer
                    Get
                        ' Example: a variable at index 2 with OID part -1 answers at 5.
                        Return If(OIDPart = -1, Index + 3, OIDPart)
                    End Get
                End Property

                ''' <summary>A value in alarm begins with "!".</summary>
                Public ReadOnly Property IsAlarmed As Boolean
                    Get
                        ' A Nothing value is never alarmed.
                        Return CurrentValue IsNot Nothing AndAlso CurrentValue.StartsWith("!")
                    End Get
                End Property

                Public ReadOnly Property IsC As Boolean
                    Get
                        Return Type = TextFileVariableType.Calc
                    End Get
                End Property

                Public ReadOnly Property IsS As Boolean
                    Get
                        Return Type = TextFileVariableType.Status
                    End Get
                End Property

                Public Class ContinuousPropertiesCls
                    Public Property BottomValue As Decimal
                    Public Property UpperValue As Decimal
                    Public Property StepValue As Decimal = 1
                    Public Property DecimalPlaces As Integer
                End Class

                Public Class DiscretePropertiesCls
                    Public Property ValuesList As String() = New String() {}
                End Class
            End Class
        End Class

        ''' <summary>A board's variables: by index, or by name ("Name", or "Path\Name").</summary>
        Public Class VariableCollection(Of T As TextFile.TextFileVariable)
            Inherits List(Of T)

            ''' <summary>Nothing when no variable has the name.</summary>
            Default Public Overloads ReadOnly Property Item(ByVal Key As Object) As T
                Get
                    ' A string key looks the variable up by name. Any other key is converted with
                    ' CInt and used as a position, which throws when out of range.
                    If Key Is Nothing Then Return Nothing
                    If TypeOf Key Is String Then
                        Dim i As Integer = IndexOf(CStr(Key))
                        Return If(i = -1, Nothing, MyBase.Item(i))
                    End If
                    Return MyBase.Item(CInt(Key))
                End Get
            End Property

            Public Overloads Function IndexOf(ByVal Name As String) As Integer
                Dim i As Integer = FindIndex(Function(v) v.Name = Name)
                ' Exact names are tried first, and only then is the key compared with Path\Name,
                ' treating "/" and "\" alike, so "Setup/Audio/Gain" finds Gain in Setup\Audio.
                ' Matching is case-sensitive, and the first match wins when names repeat.
                If i = -1 Then i = FindIndex(Function(v) (v.Path & "\" & v.Name).Replace("/", "\") = Name.Replace("/", "\"))
                Return i
            End Function

            ''' <summary>The variable answering the given last part of an SNMP OID.</summary>
            Public Function GetItemByOIDPart(ByVal OidPart As Integer) As T
                ' Find returns the first match, or Nothing when no variable has that SnmpPart.
                Return Find(Function(v) v.SnmpPart = OidPart)
            End Function
        End Class

    End Class

End Namespace
