''' <summary>
''' The acoustic alert settings that project files hold: on or off, and the PC buzzer or the sound
''' card.
''' </summary>
<Serializable()> _
Public Class AcousticAlertCls
    Public Enabled As Boolean
    Public UserPcBuzzer As Boolean
End Class
