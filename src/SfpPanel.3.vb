Partial Public Class SfpPanel
    Inherits GraphicPanel

    ' Create class-level arrays for all the OutputPorts on this panel. This allows for
    ' easy access when adding the ports to the internal connections of this panel 
    Private OutputPorts(0 To 8) As OutputPort
    ''' <summary>
    ''' Bounds are inclusive, so this array has fifteen slots, indices 0 to 14, and OutputPorts has
    ''' nine.
    ''' </summary>
    Private InputPorts(0 To 14) As InputPort

    ''' <summary>
    ''' Each slot starts as Nothing and stays so until a port is stored in it, so code reading these
    ''' arrays must expect unfilled entries.
    ''' </summary>
    Private SfpRxPorts(0 To 3) As OutputPort
    Private IntRxPorts(0 To 1) As OutputPort
    Private SfpTxPorts(0 To 3) As InputPort
    Private IntTxPorts(0 To 1) As InputPort
    Private AswInPorts(0 To 2) As InputPort
    ''' <summary>
    ''' MpaInPorts, MpaInVC and lblMpaIn each have six slots. If one index is used across all three,
    ''' their sizes must change together.
    ''' </summary>
    Private MpaInPorts(0 To 5) As InputPort

    ' Create class-level arrays for all the InputPortInterfaces on this panel.
    Private SfpRxInterfaces(0 To 3) As InputPortInterface
    Private IntRxInterfaces(0 To 1) As InputPortInterface
    Private SfpTxInterfaces(0 To 3) As OutputPortInterface
    Private IntTxInterfaces(0 To 1) As OutputPortInterface
    Private MpaInVC(0 To 5) As MyControls.MyPanel


    ' Create class-level arrays for all the StateLabels on this panel.
    Private SfpRxStates(0 To 3) As StateLabel
    Private IntRxStates(0 To 1) As StateLabel
    Private SfpTxStates(0 To 3) As StateLabel
    Private IntTxStates(0 To 1) As StateLabel
    ''' <summary>
    ''' AswInPorts, AswInStates and lblAswIn each have three slots and should stay the same size.
    ''' </summary>
    Private AswInStates(0 To 2) As StateLabel


    Private lblMpaIn(0 To 5) As Label
    Private lblAswIn(0 To 2) As Label

    ''' <summary>
    ''' This is an instance field, so each new panel starts with it True.
    ''' </summary>
    Private firstTime As Boolean = True

    ''' <summary>
    ''' InitializeComponent runs first so the controls above are created before anything else in the
    ''' constructor uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
