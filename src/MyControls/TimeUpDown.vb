' Restricts a DateTimePicker to hours and minutes, changed with spin arrows. Hour and Minute
' rebuild Value from its date plus both parts, so either part can change without losing the other.
Namespace Global.MyControls

    ''' <summary>
    ''' Time of day, hours and minutes, set with the arrows or typed.
    ''' </summary>
    Public Class TimeUpDown
        Inherits DateTimePicker

        Public Sub New()
            Format = DateTimePickerFormat.Custom
            CustomFormat = "HH:mm"
            ShowUpDown = True
            Value = Today
        End Sub

        Public Property Hour As Integer
            Get
                Return Value.Hour
            End Get
            Set(value As Integer)
                ' AddHours carries overflow into the date: setting Hour to 25 at 10:15 gives 01:15
                ' on the next day.
                Me.Value = Me.Value.Date.AddHours(value).AddMinutes(Minute)
            End Set
        End Property

        Public Property Minute As Integer
            Get
                Return Value.Minute
            End Get
            Set(value As Integer)
                Me.Value = Me.Value.Date.AddHours(Hour).AddMinutes(value)
            End Set
        End Property

    End Class

End Namespace
