' Keeps a coordinate pair with the previous one and raises LatLonChanging before and LatLonChanged
' after an update. Direction is derived from the move between the previous and current
' coordinates. Clone returns a shallow MemberwiseClone copy, so the clone shares the same Image
' object.
Partial Public Class WayPoint
    Implements ICloneable

    Private _Lat As Double
    Private _Lon As Double
    Private _Image As HctPointImage
    Private PreviousLat As Double
    Private PreviousLon As Double

    Public ReadOnly Property Lat As Double
        Get
            Return _Lat
        End Get
    End Property
    Public ReadOnly Property Lon As Double
        Get
            Return _Lon
        End Get
    End Property

    Public Property Image As HctPointImage
        Get
            Return _Image
        End Get
        Set(value As HctPointImage)
            _Image = value
        End Set
    End Property

    Public Sub New(image As HctPointImage)
        _Image = image
    End Sub
    Public Overridable Sub SetLatLon(lat As Double, lon As Double)
        RaiseEvent LatLonChanging()

        'We need to know if the new coords are different than the old ones. Otherwise Direction change calcul will be perturbed
        Dim LatLonChanged As Boolean = False

        'Special case for the first Lat Lon entry
        If lat <> _Lat Or PreviousLat = Nothing Then
            PreviousLat = _Lat
            LatLonChanged = True
        End If

        'Special case for the first Lat Lon entry
        If lon <> _Lon Or PreviousLon = Nothing Then
            PreviousLon = _Lon
            LatLonChanged = True
        End If

        _Lat = lat
        _Lon = lon

        ' Calls that repeat known coordinates raise no LatLonChanged event.
        If LatLonChanged Then
            RaiseEvent LatLonChanged()
        End If
    End Sub

    Public ReadOnly Property Direction As Double
        Get
            ' Returns 0 while either previous coordinate is zero.
            If PreviousLat <> Nothing AndAlso PreviousLon <> Nothing Then

                Dim angle As Double = Math.Atan2(_Lat - PreviousLat, _Lon - PreviousLon) * 180 / Math.PI
                ' Turns the math angle into a clockwise bearing from north: moving north gives 0,
                ' east 90, and west -90.
                Return 90.0 - angle
            Else
                Return 0.0
            End If
        End Get
    End Property

    Public Event LatLonChanging()
    Public Event LatLonChanged()

    Public Function Clone() As WayPoint
        Return ICloneable_Clone()
    End Function

    Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
End Class
