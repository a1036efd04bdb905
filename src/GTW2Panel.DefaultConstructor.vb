' Gives the panel a parameterless constructor that builds the base class, sets internal to False,
' then runs InitializeComponent followed by InitializePanel.
Imports System.Windows.Forms
Imports System.ComponentModel

Partial Public Class GTW2Panel
    Inherits GraphicPanel

    Private OutputPortNames As New List(Of String)
    Private InputPortNames As New List(Of String)
    Private firstTime As Boolean = True

    'Default constructor used for designer view
    Public Sub New()
        MyBase.New
        internal = False
        InitializeComponent()
        InitializePanel()
    End Sub
End Class
