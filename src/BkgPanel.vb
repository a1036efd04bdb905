''' <summary>
''' Adds no members to MyControls.MyPanel; everything it does is inherited.
''' </summary>
Public Class BkgPanel
    Inherits MyControls.MyPanel

End Class
