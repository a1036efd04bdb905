' Declares the designer-side controls and per-instance fields of a panel derived from
' GraphicPanel.
Imports MyControls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DTX2IPanel
    Inherits GraphicPanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in this class bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents pnlSfnMode As MyPanel

    ''' <summary>
    ''' Both name lists are created empty with each panel, so they start non-Nothing.
    ''' </summary>
    Dim OutputPortNames As New List(Of String)
    Dim InputPortNames As New List(Of String)
    Dim oldEndPoint As Point
    Dim tempColor As Color
    Dim internal As Boolean

End Class
