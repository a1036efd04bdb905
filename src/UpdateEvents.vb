''' <summary>Raised by a manager window before an update starts; a handler sets cancel to stop it.</summary>
Public Delegate Sub BeforeUpdateEventHandler(ByVal sender As Object, ByRef cancel As Boolean)

''' <summary>Raised by a manager window to run the update package at UpdatePkgPath, or the UpdatePackage it holds.</summary>
Public Delegate Sub DoUpdateEventHandler(ByVal sender As Object, ByVal UpdatePkgPath As Object)

''' <summary>A tab strip's selection is about to change; Cancel keeps the current tab.</summary>
Public Class SelectedTabChangingEventArgs
    Inherits ComponentModel.CancelEventArgs
End Class
