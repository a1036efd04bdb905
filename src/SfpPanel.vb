' Lays out the designer-managed parts of a panel derived from MiveTro.GraphicPanel: shape
' controls, labels, picture boxes, nested panels, input and output port interfaces, output ports,
' state labels and a paint timer. Each control sits in a Friend WithEvents field, so handler
' methods in other parts of this partial class can attach with Handles clauses. Assigning a new
' object to one of these fields moves those handlers to it. The DesignerGenerated attribute lets
' the Windows Forms designer own and rewrite these declarations, so hand edits here can be lost.
' Two ordinary fields at the end keep drawing state between calls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class SfpPanel
    Inherits MiveTro.GraphicPanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The numbers in these shape control names do not follow declaration order, so code that needs
    ''' a particular shape has to refer to it by name, not by its place in this list.
    ''' </summary>
    Friend WithEvents _ShapeControl94 As MyShapeControl
    Friend WithEvents _ShapeControl93 As MyShapeControl
    Friend WithEvents _ShapeControl47 As MyShapeControl
    Friend WithEvents _ShapeControl48 As MyShapeControl
    Friend WithEvents _ShapeControl49 As MyShapeControl
    Friend WithEvents _ShapeControl54 As MyShapeControl
    Friend WithEvents _ShapeControl53 As MyShapeControl
    Friend WithEvents _ShapeControl55 As MyShapeControl
    Friend WithEvents _ShapeControl56 As MyShapeControl
    Friend WithEvents _ShapeControl58 As MyShapeControl
    Friend WithEvents _ShapeControl57 As MyShapeControl
    Friend WithEvents _ShapeControl59 As MyShapeControl
    Friend WithEvents _ShapeControl60 As MyShapeControl
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' The receive-side interfaces come in two groups, four Sfp and three Int, and the
    ''' transmit-side group below has the same counts.
    ''' </summary>
    Friend WithEvents SfpRx1Interface As MiveTro.InputPortInterface
    Friend WithEvents SfpRx2Interface As MiveTro.InputPortInterface
    Friend WithEvents SfpRx3Interface As MiveTro.InputPortInterface
    Friend WithEvents SfpRx4Interface As MiveTro.InputPortInterface
    Friend WithEvents IntRx1Interface As MiveTro.InputPortInterface
    Friend WithEvents IntRx2Interface As MiveTro.InputPortInterface
    Friend WithEvents IntRx3Interface As MiveTro.InputPortInterface
    Friend WithEvents SfpTx1Interface As MiveTro.OutputPortInterface
    Friend WithEvents SfpTx2Interface As MiveTro.OutputPortInterface
    Friend WithEvents SfpTx3Interface As MiveTro.OutputPortInterface
    Friend WithEvents SfpTx4Interface As MiveTro.OutputPortInterface
    Friend WithEvents IntTx1Interface As MiveTro.OutputPortInterface
    Friend WithEvents IntTx2Interface As MiveTro.OutputPortInterface
    Friend WithEvents IntTx3Interface As MiveTro.OutputPortInterface
    Friend WithEvents StateLabel3 As StateLabel
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so a handler bound to it can touch these
    ''' controls directly without marshaling.
    ''' </summary>
    Friend WithEvents tmrPaintConnections As System.Windows.Forms.Timer
    Friend WithEvents pnlLaser3 As MyControls.MyPanel
    Friend WithEvents TransparentPictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlLaser2 As MyControls.MyPanel
    Friend WithEvents TransparentPictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents StateLabel5 As StateLabel
    Friend WithEvents StateLabel4 As StateLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents pnlRxGbE2 As MyControls.MyPanel
    Friend WithEvents pnlTxGbE4 As MyControls.MyPanel
    Friend WithEvents pnlRxGbE4 As MyControls.MyPanel
    Friend WithEvents pnlTxGbE2 As MyControls.MyPanel
    Friend WithEvents pnlTxGbE3 As MyControls.MyPanel
    Friend WithEvents pnlRxGbE3 As MyControls.MyPanel
    Friend WithEvents pnlLaser4 As MyControls.MyPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBoardTemp As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' All twelve port fields from here to the end of this list share the OutputPort type, whatever
    ''' direction their names suggest.
    ''' </summary>
    Friend WithEvents PclOutPort As MiveTro.OutputPort
    Friend WithEvents DmaOutPort As MiveTro.OutputPort
    Friend WithEvents IntRx3Port As MiveTro.OutputPort
    Friend WithEvents IntTx2InPort As MiveTro.OutputPort
    Friend WithEvents MpaOutPort As MiveTro.OutputPort
    Friend WithEvents AswOutPort As MiveTro.OutputPort
    Friend WithEvents IntRx2Port As MiveTro.OutputPort
    Friend WithEvents IntRx1Port As MiveTro.OutputPort
    Friend WithEvents SfpRx4Port As MiveTro.OutputPort
    Friend WithEvents SfpRx3Port As MiveTro.OutputPort
    Friend WithEvents SfpRx2Port As MiveTro.OutputPort
    Friend WithEvents SfpRx1Port As MiveTro.OutputPort

#Region " Members "

    ''' <summary>
    ''' Connecting starts False as a field default. Code that reads ConnectingOutput should expect
    ''' Nothing whenever no connection drag is in progress.
    ''' </summary>
    ''' <summary>
    ''' Point is a value type, so this starts at (0,0), which is also a valid client coordinate. The
    ''' default alone does not mean "no previous point".
    ''' </summary>
    Dim oldEndPoint As Point
    ''' <summary>
    ''' Color is a structure, so this field starts as Color.Empty rather than Nothing. IsEmpty stays
    ''' True until a non-empty color is assigned, so test it with IsEmpty and not with an Is Nothing
    ''' check.
    ''' </summary>
    Dim tempColor As Color

#End Region

End Class
