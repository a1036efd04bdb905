''' <summary>
''' Holds one shared Boolean flag, reachable across the whole project.
''' </summary>
Module CbModule
    Public Enable_Delay_CbAlarm_Visible As Boolean

End Module
