Imports System.Globalization
Imports System.Runtime.Serialization.Formatters.Binary

Namespace Global.LogViewer

    ''' <summary>
    ''' A frame's alarm log as read by read_log, grouped by location and variable. Each line reads
    ''' "[n]", TAB, date and time, TAB, location ("Main", "Slot 4"...), TAB, variable, and optionally
    ''' TAB and value; n counts down to 1. Saved to and read from .lvf files with BinaryFormatter.
    ''' </summary>
    <Serializable>
    Public Class StructuredLog

        <Serializable>
        Public Class LogEvent
            Public [Date] As Date
            Public Value As String
        End Class

        ''' <summary>One row of the viewer: the events of one variable at one location, oldest first.</summary>
        <Serializable>
        Public Class StructuredLogItem
            Public Property Slot As String
            Public Property Variable As String
            Public Property Visible As Boolean = True
            Public ReadOnly Property Events As New List(Of LogEvent)
        End Class

        Private Shared ReadOnly DateFormats() As String = {"yyyy/MM/dd HH:mm:ss", "dd/MM/yyyy HH:mm:ss", "yyyy-MM-dd HH:mm:ss"}
        Private Shared ReadOnly NoYearFormats() As String = {"MM/dd HH:mm:ss", "dd/MM HH:mm:ss", "MMM dd HH:mm:ss", "MMM d HH:mm:ss"}

        Public Property Name As String
        ''' <summary>The location under which the frame's controller logs ("Slot 6", "Main", "Controller"); shown as "Main".</summary>
        Public Property MainLocation As String = "Main"
        Public Property DatesHaveYear As Boolean = True
        Public ReadOnly Property Items As New List(Of StructuredLogItem)
        Public Property TotalEvents As Integer
        ''' <summary>When the log was read (the frame's date then); the last values last until it.</summary>
        Public Property ReadDate As Date

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        ''' <summary>
        ''' Parses the read_log lines. Dates without a year take the year of currentDate, or the year
        ''' before when they would fall after it. progress gets the percentage done.
        ''' </summary>
        Public Sub Parse(ByVal lines() As String, ByVal currentDate As Date, Optional ByVal progress As Action(Of Integer) = Nothing)
            Items.Clear()
            TotalEvents = 0
            ReadDate = currentDate
            Dim lastPercent As Integer = -1
            For i As Integer = 0 To lines.Length - 1
                Dim f() As String = lines(i).Trim(ChrW(13)).Split(ControlChars.Tab)
                If f.Length >= 4 AndAlso f(0).StartsWith("[") Then
                    Dim d As Date
                    If ParseDate(f(1).Trim, currentDate, d) Then
                        Dim slot As String = f(2).Trim
                        If slot = MainLocation Then slot = "Main"
                        Dim variable As String = f(3).Trim
                        Dim item As StructuredLogItem = Items.Find(Function(x) x.Slot = slot AndAlso x.Variable = variable)
                        If item Is Nothing Then
                            item = New StructuredLogItem With {.Slot = slot, .Variable = variable}
                            Items.Add(item)
                        End If
                        item.Events.Add(New LogEvent With {.Date = d, .Value = If(f.Length > 4, f(4).Trim, "")})
                        TotalEvents += 1
                    End If
                End If
                Dim percent As Integer = (i + 1) * 100 \ lines.Length
                If progress IsNot Nothing AndAlso percent <> lastPercent Then progress(percent) : lastPercent = percent
            Next
            For Each item As StructuredLogItem In Items
                item.Events.Sort(Function(a, b) a.Date.CompareTo(b.Date))
            Next
            Items.Sort(Function(a, b) If(a.Slot = b.Slot, String.Compare(a.Variable, b.Variable), String.Compare(a.Slot, b.Slot)))
        End Sub

        Private Function ParseDate(ByVal s As String, ByVal currentDate As Date, ByRef d As Date) As Boolean
            Dim c As CultureInfo = CultureInfo.InvariantCulture
            If DatesHaveYear AndAlso Date.TryParseExact(s, DateFormats, c, DateTimeStyles.None, d) Then Return True
            If Date.TryParseExact(s, NoYearFormats, c, DateTimeStyles.None, d) Then
                d = New Date(currentDate.Year, d.Month, d.Day, d.Hour, d.Minute, d.Second)
                If d > currentDate Then d = d.AddYears(-1)
                Return True
            End If
            Return Date.TryParseExact(s, DateFormats, c, DateTimeStyles.None, d)
        End Function

        Public ReadOnly Property FirstDate As Date
            Get
                Dim all = Items.SelectMany(Function(x) x.Events)
                Return If(all.Any(), all.Min(Function(e) e.Date), Date.MinValue)
            End Get
        End Property

        Public ReadOnly Property LastDate As Date
            Get
                Dim all = Items.SelectMany(Function(x) x.Events)
                Return If(all.Any(), {all.Max(Function(e) e.Date), ReadDate}.Max(), Date.MinValue)
            End Get
        End Property

        Public Sub Save(ByVal path As String)
            Using fs As IO.FileStream = IO.File.Create(path)
                Dim bf As New BinaryFormatter
                bf.Serialize(fs, Me)
            End Using
        End Sub

    End Class

End Namespace
