' Wraps a WayPoint with a numeric Id and a 20-second watchdog. Each SetLatLon restarts the timer,
' and if no new position arrives within 20000 ms, the timer stops and Timeout is raised once.
Imports System.Windows.Forms
Public Class OtherPoint
    Inherits WayPoint

    Private _Id As UShort
    Public ReadOnly Property Id As UShort
        Get
            Return _Id
        End Get
    End Property

    Private WithEvents tmrTimeout As Timer
    Public Event Timeout(ByVal sender As OtherPoint)

    Public Sub New(Id As UShort)

        MyBase.New(Nothing)
        _Id = Id
        tmrTimeout = New Timer()
        ' The timer is not started here, so a point that never gets a position never times out.
        tmrTimeout.Interval = 20000


    End Sub

    Public Overrides Sub SetLatLon(lat As Double, lon As Double)
        MyBase.SetLatLon(lat, lon)
        tmrTimeout.Stop()
        tmrTimeout.Start()
    End Sub

    Private Sub tmrTimeout_Tick(sender As Object, e As EventArgs) Handles tmrTimeout.Tick
        tmrTimeout.Stop()
        RaiseEvent Timeout(Me)
    End Sub

End Class
