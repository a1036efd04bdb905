''' <summary>
''' Defines the serializable project shapes SerializationProject_4 through _12, each gathering a
''' site array, a scheduler, alert settings and a password string into one object graph. The
''' numbered variants differ only in which members they carry and which site and mainframe types
''' those members use. Field initializers create the scheduler and alerts, so a newly constructed
''' project already holds 50 default scheduler events. Runtime serialization records field names and
''' types, so renaming or retyping a field changes what stored data it can read.
''' </summary>
<Serializable()> _
Public Class SerializationProject_4
    Public Sites() As SerializationSite_4
    Public MFRs() As SerializationMainframe_4
    Public Scheduler As New SchedulerCls
    Public Password As String
End Class

<Serializable()> _
Public Class SerializationProject_5
    Public Sites() As SerializationSite_5
    Public MFRs() As SerializationMainframe_5
    Public Scheduler As New SchedulerCls
    Public EmailAlert As New EmailAlertCls
    Public AcousticAlert As New AcousticAlertCls
    Public Password As String
End Class

<Serializable()> _
Public Class SerializationProject_6
    Public Sites() As SerializationSite_6
    Public MFRs() As SerializationMainframe_6
    Public Scheduler As New SchedulerCls
    Public EmailAlert As New EmailAlertCls
    Public AcousticAlert As New AcousticAlertCls
    Public Password As String
End Class

<Serializable()> _
Public Class SerializationProject_7
    Public Sites() As SerializationSite_7
    Public MFRs() As SerializationMainframe_7
    Public Scheduler As New SchedulerCls
    Public EmailAlert As New EmailAlertCls
    Public AcousticAlert As New AcousticAlertCls
    Public Password As String
End Class

<Serializable()> _
Public Class SerializationProject_8
    Public Sites() As SerializationSite_8
    Public MFRs() As SerializationMainframe_8
    Public Scheduler As New SchedulerCls
    Public EmailAlert As New EmailAlertCls
    Public AcousticAlert As New AcousticAlertCls
    Public Password As String
End Class

''' <summary>
''' Unlike _4 through _8, this variant has no top-level MFRs array, so mainframes are reached only
''' through each site.
''' </summary>
<Serializable()> _
Public Class SerializationProject_9
    Public Sites() As SerializationSite_9
    Public Scheduler As New SchedulerCls
    Public EmailAlert As New EmailAlertCls
    Public AcousticAlert As New AcousticAlertCls
    Public Password As String
End Class

''' <summary>
''' EmailAlert changes type here to EmailAlertCls10, unlike the EmailAlertCls used by _5 through _9.
''' </summary>
<Serializable()> _
Public Class SerializationProject_10
    Public Sites() As SerializationSite_10
    Public Scheduler As New SchedulerCls
    Public EmailAlert As New EmailAlertCls10
    Public AcousticAlert As New AcousticAlertCls
    Public Password As String
End Class

<Serializable()> _
Public Class SerializationProject_11
    Public Sites() As SerializationSite_11
    Public Scheduler As New SchedulerCls
    Public EmailAlert As New EmailAlertCls10
    Public AcousticAlert As New AcousticAlertCls
    Public Password As String
End Class

<Serializable()> _
Public Class SerializationProject_12
    Public Sites() As SerializationSite_12
    Public Scheduler As New SchedulerCls
    Public EmailAlert As New EmailAlertCls10
    Public AcousticAlert As New AcousticAlertCls
    Public Password As String
End Class
