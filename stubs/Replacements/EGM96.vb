' Stands in for the outside EGM96 geoid library (not served by any registry). The geoid grid it reads
' cannot be had here, so this stand-in gives an offset of 0 m everywhere: heights are left as the
' frame reports them (ellipsoid heights), while isInitilizeDone is True as after a good init.
Namespace EGM96

    Public Structure Location
        Public Latitude As Double
        Public Longitude As Double
        Public Sub New(ByVal latitude As Double, ByVal longitude As Double)
            Me.Latitude = latitude
            Me.Longitude = longitude
        End Sub
    End Structure

    Public Class Geoid
        Private Shared _Done As Boolean

        Public Shared Sub init()
            _Done = True
        End Sub

        Public Shared Function isInitilizeDone() As Boolean
            Return _Done
        End Function

        ''' <summary>Geoid height above the ellipsoid in metres: 0 in this stand-in.</summary>
        Public Shared Function getOffset(ByVal location As Location) As Double
            Return 0
        End Function
    End Class

End Namespace
