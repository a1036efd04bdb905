''' <summary>
''' Holds the scheduler's event table: SchedulerCls owns a SchedulerEventCollection pre-filled with
''' 50 SchedulerEvent slots, read and written by index. Each event targets a site, frame, board and
''' variable at a day and time, and Clear blanks a slot.
''' </summary>
<System.Serializable()> _
Public Class SchedulerCls
    Public Events As SchedulerEventCollection
    Public Sub New()
        Events = New SchedulerEventCollection
    End Sub
End Class

<System.Serializable()> _
Public Class SchedulerEventCollection
    Inherits CollectionBase
    Public Default Property Item(ByVal index As Integer) As SchedulerEvent
        Get
            ' Indexes outside 0 to Count-1 throw from the underlying list, so valid indexes are 0
            ' to 49 unless items are added or removed.
            Return CType(MyBase.List(index), SchedulerEvent)
        End Get
        Set(ByVal value As SchedulerEvent)
            MyBase.List(index) = value
        End Set
    End Property
    Public Shadows ReadOnly Property Count As Int32
        Get
            Return MyBase.Count
        End Get
    End Property
    ''' <summary>
    ''' Creates all 50 slots up front, so Count starts at 50, not 0, and every slot begins with Days
    ''' set to Every_Day and its strings set to Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.Capacity = 50
        Dim i = 0
        While i <= 49
            MyBase.List.Add(New SchedulerEvent)
            i += 1
        End While
    End Sub

    <System.Serializable()> _
    Public Class SchedulerEvent
        Public Enum DaysEnum
            Every_Day
            Monday
            Tuesday
            Wednesday
            Thursday
            Friday
            Saturday
            Sunday
        End Enum

        Public SiteName As String
        Public FrameLabel As String
        Public SnmpPort As UShort
        Public Slot As SByte
        Public BoardName As String
        Public VariableName As String
        Public VariableType As MyClasses.Mainframe.Board.VariableType

        Public Days As DaysEnum = DaysEnum.Every_Day
        Public TimeHour As Byte
        Public TimeMinute As Byte

        Public Value As Object

        Public Enabled As Boolean

        ''' <summary>
        ''' Resets a slot; unlike a new event, most strings become empty, while VariableName is
        ''' Nothing and Value holds an empty string.
        ''' </summary>
        Public Sub Clear()
            Me.SiteName = ""
            Me.FrameLabel = ""
            Me.SnmpPort = 0
            Me.Slot = 0
            Me.BoardName = ""
            Me.VariableName = Nothing
            Me.VariableType = Nothing
            Me.Days = DaysEnum.Every_Day
            Me.TimeHour = 0
            Me.TimeMinute = 0
            Me.Value = ""
            Me.Enabled = False
        End Sub
    End Class
End Class
