' Declares the designer half of a panel class that derives from MiveTro.GraphicPanel and holds its
' child controls: shape controls, two matching groups (Base and Lite) with six numbered panels and
' a set button each, an indicator panel per group, state labels paired with value labels, plain
' labels and a board-temperature label. Each WithEvents field is Nothing until a control is
' assigned to it. The class ends with four private working fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GTW2Panel
    Inherits MiveTro.GraphicPanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets code in the same assembly reach these controls. With WithEvents, any handler
    ''' bound to a field through a Handles clause moves to whatever object is later assigned to that
    ''' field, and assigning Nothing detaches it.
    ''' </summary>
    Friend WithEvents MyShapeControl13 As MyShapeControl
    Friend WithEvents MyShapeControl12 As MyShapeControl
    Friend WithEvents MyShapeControl11 As MyShapeControl
    ''' <summary>
    ''' The six Base panels are declared in the order 1, 6, 5, 4, 3, 2, so declaration order gives
    ''' no index. Code that walks them should name each field rather than rely on their order.
    ''' </summary>
    Friend WithEvents pnlBasePlp1Vc As MyControls.MyPanel
    Friend WithEvents sbtBasePlp As SetButton
    Friend WithEvents pnlBasePlp6Vc As MyControls.MyPanel
    Friend WithEvents pnlBasePlp5Vc As MyControls.MyPanel
    Friend WithEvents pnlBasePlp4Vc As MyControls.MyPanel
    Friend WithEvents pnlBasePlp3Vc As MyControls.MyPanel
    Friend WithEvents pnlBasePlp2Vc As MyControls.MyPanel
    Friend WithEvents MyShapeControl14 As MyShapeControl
    Friend WithEvents MyShapeControl15 As MyShapeControl
    Friend WithEvents MyShapeControl16 As MyShapeControl
    Friend WithEvents MyShapeControl17 As MyShapeControl
    Friend WithEvents MyShapeControl18 As MyShapeControl
    Friend WithEvents MyShapeControl19 As MyShapeControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents MyShapeControl20 As MyShapeControl
    Friend WithEvents pnlLitePlp As MyControls.MyPanel
    Friend WithEvents sbtLitePlp As SetButton
    Friend WithEvents MyShapeControl1 As MyShapeControl
    Friend WithEvents MyShapeControl2 As MyShapeControl
    ''' <summary>
    ''' Each StateLabel here is declared next to a ValueStateLabel, giving six pairs from
    ''' StateLabel5/6 to StateLabel15/16. Each pair is preceded by its own MyShapeControl, from
    ''' MyShapeControl2 to MyShapeControl7.
    ''' </summary>
    Friend WithEvents StateLabel5 As StateLabel
    Friend WithEvents StateLabel6 As ValueStateLabel
    Friend WithEvents MyShapeControl3 As MyShapeControl
    Friend WithEvents StateLabel7 As StateLabel
    Friend WithEvents StateLabel8 As ValueStateLabel
    Friend WithEvents MyShapeControl4 As MyShapeControl
    Friend WithEvents StateLabel9 As StateLabel
    Friend WithEvents StateLabel10 As ValueStateLabel
    Friend WithEvents MyShapeControl5 As MyShapeControl
    Friend WithEvents StateLabel11 As StateLabel
    Friend WithEvents StateLabel12 As ValueStateLabel
    Friend WithEvents MyShapeControl6 As MyShapeControl
    Friend WithEvents StateLabel13 As StateLabel
    Friend WithEvents StateLabel14 As ValueStateLabel
    Friend WithEvents MyShapeControl7 As MyShapeControl
    Friend WithEvents StateLabel15 As StateLabel
    Friend WithEvents StateLabel16 As ValueStateLabel
    Friend WithEvents MyShapeControl21 As MyShapeControl
    Friend WithEvents MyShapeControl22 As MyShapeControl
    Friend WithEvents MyShapeControl23 As MyShapeControl
    Friend WithEvents MyShapeControl24 As MyShapeControl
    Friend WithEvents MyShapeControl25 As MyShapeControl
    ''' <summary>
    ''' The Lite group's six numbered panels are declared from 6 down to 1. Together with
    ''' sbtLitePlp, they mirror sbtBasePlp and the six Base panels.
    ''' </summary>
    Friend WithEvents pnlLitePlp6Vc As MyControls.MyPanel
    Friend WithEvents pnlLitePlp5Vc As MyControls.MyPanel
    Friend WithEvents pnlLitePlp4Vc As MyControls.MyPanel
    Friend WithEvents pnlLitePlp3Vc As MyControls.MyPanel
    Friend WithEvents pnlLitePlp2Vc As MyControls.MyPanel
    Friend WithEvents pnlLitePlp1Vc As MyControls.MyPanel
    Friend WithEvents MyShapeControl26 As MyShapeControl
    Friend WithEvents MyShapeControl27 As MyShapeControl
    Friend WithEvents StateLabel17 As StateLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents StateLabel19 As StateLabel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents StateLabel18 As StateLabel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents StateLabel20 As StateLabel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents MyShapeControl52 As MyShapeControl
    Friend WithEvents MyShapeControl53 As MyShapeControl
    Friend WithEvents MyShapeControl54 As MyShapeControl
    ''' <summary>
    ''' The Lite indicator is declared before the Base indicator, the reverse of the order used for
    ''' the two set buttons.
    ''' </summary>
    Friend WithEvents pnlLiteIndicator As MyControls.MyPanel
    Friend WithEvents pnlBaseIndicator As MyControls.MyPanel
    Friend WithEvents lblBoardTemp As System.Windows.Forms.Label
    ''' <summary>
    ''' Panel1 is a standard Windows Forms Panel, unlike the other panels, which are
    ''' MyControls.MyPanel.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Connecting, ConnectingOutput and oldEndPoint start as False, Nothing and (0,0). Code that
    ''' reads ConnectingOutput must check it for Nothing whenever Connecting could still be False.
    ''' </summary>
    Dim oldEndPoint As Point
    ''' <summary>
    ''' tempColor starts as Color.Empty, which compares unequal to Color.Transparent and Color.Black
    ''' even though its ARGB value is 0. Use IsEmpty to test for "not yet set".
    ''' </summary>
    Dim tempColor As Color
    ''' <summary>
    ''' pnlTableOut starts as Nothing and nothing here assigns it. Check it before use.
    ''' </summary>
    Dim pnlTableOut As TableOutPanel
    ''' <summary>
    ''' In Visual Basic, internal is an ordinary identifier and has no link to the Friend access
    ''' level. Dim makes this field private, and it starts as False.
    ''' </summary>
    Dim internal As Boolean

End Class
