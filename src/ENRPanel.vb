' Declares the controls of a panel built on MiveTro.GraphicPanel. These include shape controls,
' input and output ports, set buttons, level bars, radio buttons, labels, sub-panels, two Windows
' Forms timers and a tooltip. The class is Partial, so these declarations merge with the other
' parts of ENRPanel into one type at compile time. Every control field is declared WithEvents, so
' its events can be handled by a method with a Handles clause in any part of the class. The four
' Dim fields at the end are private per-instance state that starts at its type defaults.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ENRPanel
    Inherits MiveTro.GraphicPanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls directly, and
    ''' assigning a new object to a WithEvents field moves any Handles-based handlers to that
    ''' object.
    ''' </summary>
    Friend WithEvents MyShapeControl35 As MyShapeControl
    Friend WithEvents MyShapeControl36 As MyShapeControl
    Friend WithEvents Enc2OutPort As OutputPort
    Friend WithEvents Enc1OutPort As OutputPort
    Friend WithEvents ShapeControl136 As MyShapeControl
    Friend WithEvents ShapeControl135 As MyShapeControl
    Friend WithEvents sbnMuteEnc2 As SetButton
    Friend WithEvents MyShapeControl43 As MyShapeControl
    Friend WithEvents MyShapeControl44 As MyShapeControl
    Friend WithEvents MpxMainInPort As InputPort
    Friend WithEvents sbnAudio2Enable As SetButton
    Friend WithEvents sbnVideo1Enable As SetButton
    Friend WithEvents sbnAudio1Enable As SetButton
    Friend WithEvents sbnVideo2Enable As SetButton
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents MyShapeControl38 As MyShapeControl
    Friend WithEvents MyShapeControl46 As MyShapeControl
    Friend WithEvents MyShapeControl45 As MyShapeControl
    Friend WithEvents MyShapeControl39 As MyShapeControl
    ''' <summary>
    ''' Level bars come in L and R pairs, two per audio number; the order of field declarations has
    ''' no effect on layout.
    ''' </summary>
    Friend WithEvents vbrAudio2LevL As MyControls.ValueBar
    Friend WithEvents vbrAudio2LevR As MyControls.ValueBar
    Friend WithEvents sbnMuteEnc1 As SetButton
    Friend WithEvents vbrAudio1LevR As MyControls.ValueBar
    Friend WithEvents vbrAudio1LevL As MyControls.ValueBar
    Friend WithEvents MyShapeControl47 As MyShapeControl
    Friend WithEvents MyShapeControl48 As MyShapeControl
    Friend WithEvents MyPanel27 As MyControls.MyPanel
    Friend WithEvents rdbVideoTestHdEnc1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbVideoTestHdEnc2 As System.Windows.Forms.RadioButton
    Friend WithEvents MyShapeControl16 As MyShapeControl
    Friend WithEvents MyShapeControl17 As MyShapeControl
    Friend WithEvents MyPanel26 As MyControls.MyPanel
    Friend WithEvents MyShapeControl49 As MyShapeControl
    Friend WithEvents MyShapeControl50 As MyShapeControl
    Friend WithEvents MyPanel29 As MyControls.MyPanel
    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread, so its handlers can update these
    ''' controls without marshalling.
    ''' </summary>
    Friend WithEvents tmrPaintConnections As System.Windows.Forms.Timer
    Friend WithEvents tmrCancelDoingSet As System.Windows.Forms.Timer
    Friend WithEvents pnlSdi2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MyShapeControl2 As MyShapeControl
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents slblAudio2Grp As StateLabel
    Friend WithEvents StateLabel5 As StateLabel
    Friend WithEvents StateLabel6 As StateLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents pnlSdi1 As System.Windows.Forms.Panel
    Friend WithEvents pnlEncoder2 As System.Windows.Forms.Panel
    Friend WithEvents MyShapeControl52 As MyShapeControl
    Friend WithEvents MyShapeControl51 As MyShapeControl
    Friend WithEvents StateLabel1 As StateLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblFpgaV6 As StateLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblRamDisk As StateLabel
    Friend WithEvents lblDSP As StateLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblFpgaS6 As StateLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblBoardTemp As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Starts False until assigned.
    ''' </summary>
    Dim Internal As Boolean
    ''' <summary>
    ''' Starts as Point (0, 0) until assigned.
    ''' </summary>
    Dim oldEndPoint As Point
    ''' <summary>
    ''' Starts as Color.Empty until assigned.
    ''' </summary>
    Dim tempColor As Color

    ''' <summary>
    ''' Starts False, and as a class field it keeps its value between calls.
    ''' </summary>
    Dim DoingSet As Boolean
End Class
