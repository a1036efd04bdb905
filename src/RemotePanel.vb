''' <summary>
''' Position of the remote end shown beside the map: latitude, longitude, elevation and distance,
''' with the point's image and the persistence and direction switches for its track.
''' </summary>
Public Class RemotePanel
	Public Event ShowDirectionChanged(ByVal newValue As Boolean)
	Public Event ShowPersistenceChanged(ByVal newValue As Boolean)

#Region "Public Functions"
	Public Sub SetPointImage(image As HctPointImage)
		Me.tslImage.Image = image.Image
		Me.tsbDirection.Enabled = image.Directionable
		' Unchecking raises CheckedChanged, so listeners hear that direction is off.
		If Not Me.tsbDirection.Enabled AndAlso Me.tsbDirection.Checked Then Me.tsbDirection.Checked = False
	End Sub

	''' <summary>
	''' Degrees, minutes and seconds as LocalPanel shows them; Distance in kilometres.
	''' </summary>
	Public Sub SetPanel(ByVal LatDeg As Integer, ByVal LatMin As Integer, ByVal LatSec As Double, ByVal LonDeg As Integer, ByVal LonMin As Integer, ByVal LonSec As Double, ByVal Elevation As Integer, ByVal Distance As Double)
		Me.txtLatitude.Text = LatDeg & "°" & Format(LatMin, "00") & "'" & Format(LatSec, "00.00") & """" & If(LatDeg < 0, "S", "N")
		Me.txtLongitude.Text = LonDeg & "°" & Format(LonMin, "00") & "'" & Format(LonSec, "00.00") & """" & If(LonDeg < 0, "W", "E")
		Me.txtElevation.Text = Elevation & " m"
		Me.txtDistance.Text = Format(Distance, "0.00") & " km"
	End Sub
#End Region

	Private Sub tsbDirection_CheckedChanged(sender As Object, e As EventArgs) Handles tsbDirection.CheckedChanged
		Me.tsbDirection.ToolTipText = If(Me.tsbDirection.Checked, "Disable point rotation according to its movement direction", "Rotate point according to its movement direction")
		RaiseEvent ShowDirectionChanged(Me.tsbDirection.Checked)
	End Sub

	Private Sub tsbPersistence_CheckedChanged(sender As Object, e As EventArgs) Handles tsbPersistence.CheckedChanged
		Me.tsbPersistence.ToolTipText = If(Me.tsbPersistence.Checked, "Hide track persistence", "Show track persistence")
		RaiseEvent ShowPersistenceChanged(Me.tsbPersistence.Checked)
	End Sub

End Class
