''' <summary>
''' Pairs an Image with a Directionable flag; the constructor sets both, and both properties stay
''' writable afterwards.
''' </summary>
Public Class HctPointImage
    Property Image As Image
    Property Directionable As Boolean

    Sub New(ByVal image As Image, ByVal directionable As Boolean)
        Me.Image = image
        Me.Directionable = directionable
    End Sub
End Class
