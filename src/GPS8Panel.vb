' Declares the controls and private state of a panel that derives from GraphicPanel, as a
' designer-generated partial class. The controls are nested MyPanel containers, eight numbered
' 1PPS PictureBox indicators, shape controls, state labels, a set button, two output ports, plain
' panels and text labels, all held as Friend WithEvents fields. Three private fields keep a Board
' reference, a remembered Point and a Boolean flag.
Imports System.ComponentModel
Imports MyClasses.Mainframe
Imports MyClasses.Metadata
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GPS8Panel
    Inherits GraphicPanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, a Handles clause on one of them is wired to
    ''' whatever control the field currently holds, and it moves to the new control whenever the
    ''' field is reassigned; setting a field to Nothing detaches those handlers.
    ''' </summary>
    Friend WithEvents MyPanel15 As MyControls.MyPanel
    Friend WithEvents MyPanel17 As MyControls.MyPanel
    Friend WithEvents MyPanel16 As MyControls.MyPanel
    Friend WithEvents MyPanel5 As MyControls.MyPanel
    ''' <summary>
    ''' There are eight 1PPS indicators, numbered 1 to 8, matching the 10 MHz set above.
    ''' </summary>
    Friend WithEvents pct1PPS8 As PictureBox
    Friend WithEvents pct1PPS7 As PictureBox
    Friend WithEvents pct1PPS6 As PictureBox
    Friend WithEvents pct1PPS5 As PictureBox
    Friend WithEvents pct1PPS4 As PictureBox
    Friend WithEvents pct1PPS3 As PictureBox
    Friend WithEvents pct1PPS2 As PictureBox
    Friend WithEvents pct1PPS1 As PictureBox
    Friend WithEvents _ShapeControl60 As MyShapeControl
    Friend WithEvents _ShapeControl61 As MyShapeControl
    Friend WithEvents MyPanel14 As MyControls.MyPanel
    Friend WithEvents IntOutputPort As OutputPort
    Friend WithEvents Panel3 As Panel
    Friend WithEvents MyPanel19 As MyControls.MyPanel
    Friend WithEvents MyPanel18 As MyControls.MyPanel
    Friend WithEvents MyShapeControl48 As MyShapeControl
    Friend WithEvents MyShapeControl47 As MyShapeControl
    Friend WithEvents MyShapeControl45 As MyShapeControl
    Friend WithEvents MyShapeControl46 As MyShapeControl
    Friend WithEvents StateLabel10 As StateLabel
    Friend WithEvents MyShapeControl6 As MyShapeControl
    Friend WithEvents MyShapeControl44 As MyShapeControl
    Friend WithEvents StateLabel9 As StateLabel
    Friend WithEvents MyPanel29 As MyControls.MyPanel
    Friend WithEvents StateLabel12 As StateLabel
    Friend WithEvents Label19 As Label
    Friend WithEvents StateLabel13 As StateLabel
    Friend WithEvents Label20 As Label
    Friend WithEvents sbtATD As SetButton
    Friend WithEvents StateLabel14 As StateLabel
    Friend WithEvents Label21 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents OutputPort1 As OutputPort
    Friend WithEvents lblRamDisk As Label
    Friend WithEvents lblDSP As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblFPGA As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblCPLD As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblBoardTemp As Label
    Friend WithEvents Panel1 As Panel

    ''' <summary>
    ''' These fields are Private, unlike the Friend controls above. Only code inside this class,
    ''' across all its partial files, can change them.
    ''' </summary>
    Private board As Board
    ''' <summary>
    ''' Point is a structure, so this field keeps its own copy of the coordinates and stays at (0,
    ''' 0) until assigned.
    ''' </summary>
    Private oldEndPoint As Point
    ''' <summary>
    ''' Starts as False until set.
    ''' </summary>
    Private internal As Boolean

End Class
