''' <summary>
''' Defines two serializable project shapes that hold sites in an IList instead of an array, plus a
''' scheduler, alert settings and password; SerProject_2 differs only by using SerSite_2.
''' </summary>
<Serializable()> _
Public Class SerProject_2
    Public Property Sites As IList(Of SerSite_2)
    Public Property Scheduler As New SchedulerCls
    Public Property EmailAlert As New EmailAlertCls10
    Public Property AcousticAlert As New AcousticAlertCls
    Public Property Password As String
End Class

<Serializable()> _
Public Class SerProject
    Public Property Sites As IList(Of SerSite)
    Public Property Scheduler As New SchedulerCls
    Public Property EmailAlert As New EmailAlertCls10
    Public Property AcousticAlert As New AcousticAlertCls
    Public Property Password As String
End Class
